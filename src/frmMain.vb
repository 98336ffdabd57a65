''' <summary>
''' Main form driving two independent serial ports, A and B. Each side has a port list, a Switch
''' ON/OFF pair that opens or closes the port, and DTR/RTS check boxes. Every choice is written to
''' My.Settings as soon as it changes, and restored in frmMain_Load.
''' </summary>
Public Class frmMain


    ' *************************************** DECLARATIONS *********************************************
#Region "Declarations"

    ''' <summary>
    ''' Name of the last accepted port for side A. It stays empty until a name from COM1 to COM24 is
    ''' chosen in cboComPortA. An unsupported choice leaves the previous value in place.
    ''' </summary>
    Dim lstrComPortA As String

    ''' <summary>
    ''' Mirror of chkDtrA, written to My.Settings.MyDtrStateA on every DTR click.
    ''' </summary>
    Dim lblnDtrStateA As Boolean      ' Boolean state of DTR
    Dim lblnRtsStateA As Boolean      ' Boolean state of RTS

    ''' <summary>
    ''' Side B counterpart of lstrComPortA, with the same empty-until-valid rule.
    ''' </summary>
    Dim lstrComPortB As String

    Dim lblnDtrStateB As Boolean      ' Boolean state of DTR
    Dim lblnRtsStateB As Boolean      ' Boolean state of RTS

    Dim lstrVersion As String = String.Format("Version {0}", My.Application.Info.Version.ToString)      ' Setup assembly version info for display

#End Region


    ' *************************************** FORM CLOSING EVENT *********************************************
#Region "Form Closing Events"

    ''' <summary>
    ''' Runs for the Exit button, the title bar close and Me.Close calls made during load. Each port
    ''' is closed on its own, so one open and one closed port is handled.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If sPortA.IsOpen Then sPortA.Close()
        If sPortB.IsOpen Then sPortB.Close()

        ' Save users' settings for next use
        My.Settings.Save()

    End Sub

#End Region


    ' ************************************ GET PORTNAMES SUB **********************************************
#Region "Get Portnames Sub"

    ''' <summary>
    ''' Appends every port name Windows reports to both lists. It does not clear them first, so
    ''' callers must clear the lists beforehand or names repeat.
    ''' </summary>
    Private Sub GetSerialPortNames()
        ' Populate the lists with current ports

        ' Get a list of serial port names
        For Each portName As String In My.Computer.Ports.SerialPortNames

            cboComPortA.Items.Add(portName)             'Add all COM ports that are found to cboComPortA.Items()
            cboComPortB.Items.Add(portName)             'Add all COM ports that are found to cboComPortB.Items()

            ' Sorting is by string, not by number. With COM1, COM2 and COM10 present, the list
            ' reads COM1, COM10, COM2.
            cboComPortA.Sorted = True                   'Sort lists in logical order
            cboComPortB.Sorted = True                   'Sort lists in logical order

        Next

        ' With no ports, both lists stay empty and the user is told the program will close.
        If My.Computer.Ports.SerialPortNames.Count = 0 Then

            MessageBox.Show("No COM ports have been detected in your system!" & ControlChars.CrLf &
                            "Are you using a USB to RS-232 converter? If so, unplug it and reinsert it into the USB port and try again." & ControlChars.CrLf & ControlChars.CrLf &
                            "There must be COM ports listed in Windows Device Manger for this utility to work." & ControlChars.CrLf &
                            "This program will close.",
                            "Port scan error...",
                            MessageBoxButtons.OK, MessageBoxIcon.Error)

            ' Close does not end the calling method. frmMain_Load keeps running its port setup
            ' after this returns.
            Me.Close()

        End If

    End Sub

#End Region


    ' ************************************ FORM LOAD ROUTINES *********************************************
#Region "Main Form Load Function"

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Display utility name and version info at startup
        Me.Text = "ComSwitcherII Dual COM Port " & lstrVersion

#Region "Setup Form"

        ' Must run before GetSerialPortNames, which only appends.
        cboComPortA.Items.Clear()       ' Clear the port list
        cboComPortB.Items.Clear()       ' Clear the port list

        ' The lists must be filled before the saved port names are written to cboComPortA.Text and
        ' cboComPortB.Text below. Setting Text only selects an item that is already in the list.
        GetSerialPortNames()            ' Go fetch all COM ports and populate the boxes

        ' Make sure users computer is equipped with a serial port to RS-232 port
        ' show a warning message and close if none is detected
        If My.Computer.Ports.ToString = "" Then

            MessageBox.Show("No COM ports have been detected in your system!" & ControlChars.CrLf &
                            "Are you using a USB to RS-232 converter? If so, unplug it and reinsert it into the USB port and try again." & ControlChars.CrLf & ControlChars.CrLf &
                            "There must be COM ports listed in Windows Device Manger for this utility to work." & ControlChars.CrLf &
                            "This program will exit.",
                            "Port scan error...",
                            MessageBoxButtons.OK, MessageBoxIcon.Error)

            Me.Close()      ' Just close the program down if no serial ports are found

        End If

        ' Setup serial and port values used by the program
        With sPortA

            ' Add a few default and starting values
            .PortName = "COM1"                          ' set default serial port to COM1
            ' Fixed 9600 baud, 8 data bits, no parity, 1 stop bit. This form never reads or writes
            ' data, only the DTR and RTS lines, so these framing values do not affect switching.
            .BaudRate = 9600                            ' Baud rate
            .DataBits = 8                               ' Data bits
            .Parity = IO.Ports.Parity.None              ' Parity check
            .StopBits = IO.Ports.StopBits.One           ' Stop bits

            ' Setup DTR led status light and enter what kind of signal we are sending out 
            .DtrEnable = False                          ' Set pin 4 to +5vdc true on ComSwitcherI's pin 4 when not enabled
            ' Temporary text. The chkDtrA_Click call further down replaces it with the user's
            ' custom label.
            lblDtrStatusA.Text = "DTR State is Low"     ' Show low on DTR
            ' Setup RTS led status light and enter what kind of signal we are sending out 
            .RtsEnable = False                          ' set pin 7 to -12vdc false on ComSwitcherI's pin 7 when LED is off and COM port is disabled
            lblRtsStatusA.Text = "RTS State is Low"     ' Show low on RTS

            ' Set com port to user value
            If My.Settings.MyComPortA = "COM1" Then
                ' Only COM1 to COM24 are restored. When the saved name is in the list, setting
                ' Text selects it, which also runs cboComPortA_SelectedValueChanged and enables
                ' grpEnableA.
                .PortName = "COM1"
                cboComPortA.Text = ("COM1")
            ElseIf My.Settings.MyComPortA = "COM2" Then
                .PortName = "COM2"
                cboComPortA.Text = ("COM2")
            ElseIf My.Settings.MyComPortA = "COM3" Then
                .PortName = "COM3"
                cboComPortA.Text = ("COM3")
            ElseIf My.Settings.MyComPortA = "COM4" Then
                .PortName = "COM4"
                cboComPortA.Text = ("COM4")
            ElseIf My.Settings.MyComPortA = "COM5" Then
                .PortName = "COM5"
                cboComPortA.Text = ("COM5")
            ElseIf My.Settings.MyComPortA = "COM6" Then
                .PortName = "COM6"
                cboComPortA.Text = ("COM6")
            ElseIf My.Settings.MyComPortA = "COM7" Then
                .PortName = "COM7"
                cboComPortA.Text = ("COM7")
            ElseIf My.Settings.MyComPortA = "COM8" Then
                .PortName = "COM8"
                cboComPortA.Text = ("COM8")
            ElseIf My.Settings.MyComPortA = "COM9" Then
                .PortName = "COM9"
                cboComPortA.Text = ("COM9")
            ElseIf My.Settings.MyComPortA = "COM10" Then
                .PortName = "COM10"
                cboComPortA.Text = ("COM10")
            ElseIf My.Settings.MyComPortA = "COM11" Then
                .PortName = "COM11"
                cboComPortA.Text = ("COM11")
            ElseIf My.Settings.MyComPortA = "COM12" Then
                .PortName = "COM12"
                cboComPortA.Text = ("COM12")
            ElseIf My.Settings.MyComPortA = "COM13" Then
                .PortName = "COM13"
                cboComPortA.Text = ("COM13")
            ElseIf My.Settings.MyComPortA = "COM14" Then
                .PortName = "COM14"
                cboComPortA.Text = ("COM14")
            ElseIf My.Settings.MyComPortA = "COM15" Then
                .PortName = "COM15"
                cboComPortA.Text = ("COM15")
            ElseIf My.Settings.MyComPortA = "COM16" Then
                .PortName = "COM16"
                cboComPortA.Text = ("COM16")
            ElseIf My.Settings.MyComPortA = "COM17" Then
                .PortName = "COM17"
                cboComPortA.Text = ("COM17")
            ElseIf My.Settings.MyComPortA = "COM18" Then
                .PortName = "COM18"
                cboComPortA.Text = ("COM18")
            ElseIf My.Settings.MyComPortA = "COM19" Then
                .PortName = "COM19"
                cboComPortA.Text = ("COM19")
            ElseIf My.Settings.MyComPortA = "COM20" Then
                .PortName = "COM20"
                cboComPortA.Text = ("COM20")
            ElseIf My.Settings.MyComPortA = "COM21" Then
                .PortName = "COM21"
                cboComPortA.Text = ("COM21")
            ElseIf My.Settings.MyComPortA = "COM22" Then
                .PortName = "COM22"
                cboComPortA.Text = ("COM22")
            ElseIf My.Settings.MyComPortA = "COM23" Then
                .PortName = "COM23"
                cboComPortA.Text = ("COM23")
            ElseIf My.Settings.MyComPortA = "COM24" Then
                .PortName = "COM24"
                cboComPortA.Text = ("COM24")
            Else
                ' Any other saved value, including an empty one on first run, falls back to COM1
                ' and leaves cboComPortA.Text unchanged.
                .PortName = "COM1"
            End If

        End With

        ' Setting Checked from code does not raise rdoClosePortA.Click. The port simply starts
        ' closed and the Switch OFF button is shown as chosen.
        rdoClosePortA.Checked = True      ' Set control to turn the port off
        stalblPortStatusA.Text = "Disabled" ' Set the status light to show it is off

        ' If user has existing settings, use them
        ' otherwise, use the default for this program
        gstrUserDtrHighA = My.Settings.MyDtrHighA
        ' Custom label texts for side A's line states, as saved from the setup screen.
        gstrUserDtrLowA = My.Settings.MyDtrLowA
        gstrUserRtsHighA = My.Settings.MyRtsHighA
        gstrUserRtsLowA = My.Settings.MyRtsLowA

        ' An empty setting means no custom text was saved, so the built-in wording is used. These
        ' labels must be filled before chkDtrA_Click and chkRtsA_Click run below, or the status
        ' labels would show empty text.
        If My.Settings.MyDtrHighA = "" Then gstrUserDtrHighA = "DTR Set Active High"
        If My.Settings.MyDtrLowA = "" Then gstrUserDtrLowA = "DTR Set Active Low"
        If My.Settings.MyRtsHighA = "" Then gstrUserRtsHighA = "RTS Set Active High"
        If My.Settings.MyRtsLowA = "" Then gstrUserRtsLowA = "RTS Set Active Low"

        ' Setup DTR stuse at startup
        ' Readback user's settings and move switches to the last saved position 
        If My.Settings.MyDtrStateA = False Then
            chkDtrA.Checked = False
            chkDtrA_Click(sender, e)      ' Show DTR state
        ElseIf My.Settings.MyDtrStateA = True Then
            chkDtrA.Checked = True
            chkDtrA_Click(sender, e)      ' Show DTR state
        End If

        ' Setup RTS stuse at startup
        ' Readback user's settings and move switches to the last saved position 
        If My.Settings.MyRtsStateA = False Then
            chkRtsA.Checked = False
        ElseIf My.Settings.MyRtsStateA = True Then
            chkRtsA.Checked = True
        End If

        ' Runs once after either branch, so the RTS line, its label and its saved value all match
        ' the restored check box.
        chkRtsA_Click(sender, e)      ' Show RTS state

        ' Setup serial and port values used by the program
        With sPortB

            ' Add a few default and starting values

            .PortName = "COM2"                          ' set default serial port to COM2
            ' Same fixed framing as side A. Only the DTR and RTS lines are used.
            .BaudRate = 9600                            ' Baud rate
            .DataBits = 8                               ' Data bits
            .Parity = IO.Ports.Parity.None              ' Parity check
            .StopBits = IO.Ports.StopBits.One           ' Stop bits

            ' Setup DTR led status light and enter what kind of signal we are sending out 
            .DtrEnable = False                          '  Set pin 4 to +5vdc true on ComSwitcherI's pin 4 when not enabled
            ' Temporary text, replaced by the chkDtrB_Click call below.
            lblDtrStatusB.Text = "DTR State is Low"     ' Show low on DTR
            ' Setup RTS led status light and enter what kind of signal we are sending out 
            .RtsEnable = False                          ' Set pin 7 to -12vdc false on ComSwitcherI's pin 7 when LED is off and COM port is disabled
            lblRtsStatusB.Text = "RTS State is Low"     ' Show low on RTS

            ' Set com port to user value
            If My.Settings.MyComPortB = "COM1" Then
                ' Only COM1 to COM24 are restored. A matching Text selects the item and runs
                ' cboComPortB_SelectedValueChanged, which enables grpEnableB.
                .PortName = "COM1"
                cboComPortB.Text = ("COM1")
            ElseIf My.Settings.MyComPortB = "COM2" Then
                .PortName = "COM2"
                cboComPortB.Text = ("COM2")
            ElseIf My.Settings.MyComPortB = "COM3" Then
                .PortName = "COM3"
                cboComPortB.Text = ("COM3")
            ElseIf My.Settings.MyComPortB = "COM4" Then
                .PortName = "COM4"
                cboComPortB.Text = ("COM4")
            ElseIf My.Settings.MyComPortB = "COM5" Then
                .PortName = "COM5"
                cboComPortB.Text = ("COM5")
            ElseIf My.Settings.MyComPortB = "COM6" Then
                .PortName = "COM6"
                cboComPortB.Text = ("COM6")
            ElseIf My.Settings.MyComPortB = "COM7" Then
                .PortName = "COM7"
                cboComPortB.Text = ("COM7")
            ElseIf My.Settings.MyComPortB = "COM8" Then
                .PortName = "COM8"
                cboComPortB.Text = ("COM8")
            ElseIf My.Settings.MyComPortB = "COM9" Then
                .PortName = "COM9"
                cboComPortB.Text = ("COM9")
            ElseIf My.Settings.MyComPortB = "COM10" Then
                .PortName = "COM10"
                cboComPortB.Text = ("COM10")
            ElseIf My.Settings.MyComPortB = "COM11" Then
                .PortName = "COM11"
                cboComPortB.Text = ("COM11")
            ElseIf My.Settings.MyComPortB = "COM12" Then
                .PortName = "COM12"
                cboComPortB.Text = ("COM12")
            ElseIf My.Settings.MyComPortB = "COM13" Then
                .PortName = "COM13"
                cboComPortB.Text = ("COM13")
            ElseIf My.Settings.MyComPortB = "COM14" Then
                .PortName = "COM14"
                cboComPortB.Text = ("COM14")
            ElseIf My.Settings.MyComPortB = "COM15" Then
                .PortName = "COM15"
                cboComPortB.Text = ("COM15")
            ElseIf My.Settings.MyComPortB = "COM16" Then
                .PortName = "COM16"
                cboComPortB.Text = ("COM16")
            ElseIf My.Settings.MyComPortB = "COM17" Then
                .PortName = "COM17"
                cboComPortB.Text = ("COM17")
            ElseIf My.Settings.MyComPortB = "COM18" Then
                .PortName = "COM18"
                cboComPortB.Text = ("COM18")
            ElseIf My.Settings.MyComPortB = "COM19" Then
                .PortName = "COM19"
                cboComPortB.Text = ("COM19")
            ElseIf My.Settings.MyComPortB = "COM20" Then
                .PortName = "COM20"
                cboComPortB.Text = ("COM20")
            ElseIf My.Settings.MyComPortB = "COM21" Then
                .PortName = "COM21"
                cboComPortB.Text = ("COM21")
            ElseIf My.Settings.MyComPortB = "COM22" Then
                .PortName = "COM22"
                cboComPortB.Text = ("COM22")
            ElseIf My.Settings.MyComPortB = "COM23" Then
                .PortName = "COM23"
                cboComPortB.Text = ("COM23")
            ElseIf My.Settings.MyComPortB = "COM24" Then
                .PortName = "COM24"
                cboComPortB.Text = ("COM24")
            Else
                ' Any other saved value, including an empty one, falls back to COM2 and leaves
                ' cboComPortB.Text unchanged.
                .PortName = "COM2"
            End If
        End With

        ' Setting Checked from code does not raise Click. Port B starts closed.
        rdoClosePortB.Checked = True      ' Set control to turn the port off
        stalblPortStatusB.Text = "Disabled" ' Set the status light to show it is off

        ' If user has existing settings, use them
        ' otherwise, use the default for this program
        gstrUserDtrHighB = My.Settings.MyDtrHighB
        ' Custom label texts for side B, with the same empty-means-default rule as side A.
        gstrUserDtrLowB = My.Settings.MyDtrLowB
        gstrUserRtsHighB = My.Settings.MyRtsHighB
        gstrUserRtsLowB = My.Settings.MyRtsLowB

        ' Must be set before chkDtrB_Click and chkRtsB_Click run below, since those copy these
        ' texts into the status labels.
        If My.Settings.MyDtrHighB = "" Then gstrUserDtrHighB = "DTR Set Active High"
        If My.Settings.MyDtrLowB = "" Then gstrUserDtrLowB = "DTR Set Active Low"
        If My.Settings.MyRtsHighB = "" Then gstrUserRtsHighB = "RTS Set Active High"
        If My.Settings.MyRtsLowB = "" Then gstrUserRtsLowB = "RTS Set Active Low"

        ' Setup DTR stuse at startup
        ' Readback user's settings and move switches to the last saved position 
        If My.Settings.MyDtrStateB = False Then
            chkDtrB.Checked = False
            chkDtrB_Click(sender, e)      ' Show DTR state
        ElseIf My.Settings.MyDtrStateB = True Then
            chkDtrB.Checked = True
            chkDtrB_Click(sender, e)      ' Show DTR state
        End If

        ' Setup RTS stuse at startup
        ' Readback user's settings and move switches to the last saved position 
        If My.Settings.MyRtsStateB = False Then
            chkRtsB.Checked = False
        ElseIf My.Settings.MyRtsStateB = True Then
            chkRtsB.Checked = True
        End If

        ' Runs once after either branch so the RTS line, its label and its saved value agree.
        chkRtsB_Click(sender, e)      ' Show RTS state


#End Region


#Region "Setup Help File"
        ' Setup Help File route
        hlpHelp.HelpNamespace = mgstrAppPath & "\ComSwitcherII.chm"

#End Region

    End Sub

#End Region


    ' ********************************** SAVE COM PORT SELECTION *******************************************
#Region "Save COM Port Selection Function"

    ''' <summary>
    ''' Runs for user choices and when frmMain_Load sets cboComPortA.Text. SerialPort refuses a
    ''' PortName change while open, so the port is closed before PortName is changed below.
    ''' </summary>
    Private Sub cboComPortA_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboComPortA.SelectedValueChanged
        ' Select the right port to monitor user selection and close any open port and open the correct conenction
        ' Must be set BEFORE selecting a port via buttonClick

        ' Close port if open
        If sPortA.IsOpen Then sPortA.Close()         'Make sure the serial port is always closed until we need it

        ' Maps the list name to the status text, for example "COM7" becomes "COM 7". grpEnableA
        ' starts disabled, so Switch ON and OFF stay unusable until a supported name is chosen.
        If cboComPortA.Text = "COM1" Then
            lstrComPortA = "COM1"
            stalblActivePortA.Text = "COM 1"
            grpEnableA.Enabled = True
        ElseIf cboComPortA.Text = "COM2" Then
            lstrComPortA = "COM2"
            stalblActivePortA.Text = "COM 2"
            grpEnableA.Enabled = True
        ElseIf cboComPortA.Text = "COM3" Then
            lstrComPortA = "COM3"
            stalblActivePortA.Text = "COM 3"
            grpEnableA.Enabled = True
        ElseIf cboComPortA.Text = "COM4" Then
            lstrComPortA = "COM4"
            stalblActivePortA.Text = "COM 4"
            grpEnableA.Enabled = True
        ElseIf cboComPortA.Text = "COM5" Then
            lstrComPortA = "COM5"
            stalblActivePortA.Text = "COM 5"
            grpEnableA.Enabled = True
        ElseIf cboComPortA.Text = "COM6" Then
            lstrComPortA = "COM6"
            stalblActivePortA.Text = "COM 6"
            grpEnableA.Enabled = True
        ElseIf cboComPortA.Text = "COM7" Then
            lstrComPortA = "COM7"
            stalblActivePortA.Text = "COM 7"
            grpEnableA.Enabled = True
        ElseIf cboComPortA.Text = "COM8" Then
            lstrComPortA = "COM8"
            stalblActivePortA.Text = "COM 8"
            grpEnableA.Enabled = True
        ElseIf cboComPortA.Text = "COM9" Then
            lstrComPortA = "COM9"
            stalblActivePortA.Text = "COM 9"
            grpEnableA.Enabled = True
        ElseIf cboComPortA.Text = "COM10" Then
            lstrComPortA = "COM10"
            stalblActivePortA.Text = "COM 10"
            grpEnableA.Enabled = True
        ElseIf cboComPortA.Text = "COM11" Then
            lstrComPortA = "COM11"
            stalblActivePortA.Text = "COM 11"
            grpEnableA.Enabled = True
        ElseIf cboComPortA.Text = "COM12" Then
            lstrComPortA = "COM12"
            stalblActivePortA.Text = "COM 12"
            grpEnableA.Enabled = True
        ElseIf cboComPortA.Text = "COM13" Then
            lstrComPortA = "COM13"
            stalblActivePortA.Text = "COM 13"
            grpEnableA.Enabled = True
        ElseIf cboComPortA.Text = "COM14" Then
            lstrComPortA = "COM14"
            stalblActivePortA.Text = "COM 14"
            grpEnableA.Enabled = True
        ElseIf cboComPortA.Text = "COM15" Then
            lstrComPortA = "COM15"
            stalblActivePortA.Text = "COM 15"
            grpEnableA.Enabled = True
        ElseIf cboComPortA.Text = "COM16" Then
            lstrComPortA = "COM16"
            stalblActivePortA.Text = "COM 16"
            grpEnableA.Enabled = True
        ElseIf cboComPortA.Text = "COM17" Then
            lstrComPortA = "COM17"
            stalblActivePortA.Text = "COM 17"
            grpEnableA.Enabled = True
        ElseIf cboComPortA.Text = "COM18" Then
            lstrComPortA = "COM18"
            stalblActivePortA.Text = "COM 18"
            grpEnableA.Enabled = True
        ElseIf cboComPortA.Text = "COM19" Then
            lstrComPortA = "COM19"
            stalblActivePortA.Text = "COM 19"
            grpEnableA.Enabled = True
        ElseIf cboComPortA.Text = "COM20" Then
            lstrComPortA = "COM20"
            stalblActivePortA.Text = "COM 20"
            grpEnableA.Enabled = True
        ElseIf cboComPortA.Text = "COM21" Then
            lstrComPortA = "COM21"
            stalblActivePortA.Text = "COM 21"
            grpEnableA.Enabled = True
        ElseIf cboComPortA.Text = "COM22" Then
            lstrComPortA = "COM22"
            stalblActivePortA.Text = "COM 22"
            grpEnableA.Enabled = True
        ElseIf cboComPortA.Text = "COM23" Then
            lstrComPortA = "COM23"
            stalblActivePortA.Text = "COM 23"
            grpEnableA.Enabled = True
        ElseIf cboComPortA.Text = "COM24" Then
            lstrComPortA = "COM24"
            stalblActivePortA.Text = "COM 24"
            grpEnableA.Enabled = True
        Else
            ' A non supported serial port was fed to us. Display an error message.
            MessageBox.Show("Only COM 1 though COM 24 is supported by this program!", "Supported ports error...", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

        ' Empty only when no supported port has been chosen since start. After an unsupported
        ' choice the previous name is still held, so it is saved and applied again.
        If lstrComPortA = "" Then
            Exit Sub
        ElseIf lstrComPortA <> "" Then
            My.Settings.MyComPortA = lstrComPortA 'Save COM port selection to user's config file
            sPortA.PortName = lstrComPortA        ' Feed above starting values and your values to serial port
            ' Saved at once, so the choice survives even if the closing handler never runs.
            My.Settings.Save()
        End If

    End Sub

#End Region


    ' *************************************** COM PORT ENABLE - A *********************************************
#Region "Radio Button Control Functions"

    ''' <summary>
    ''' Does nothing when the port is already closed, so repeated clicks are harmless. Otherwise it
    ''' closes the port, resets the status colours and unlocks the port list.
    ''' </summary>
    Private Sub rdoClosePortA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoClosePortA.Click
        ' The region of program code with each Handles statemen that control the serial port

        If sPortA.IsOpen Then
            sPortA.Close()

            ' Set CLOSED colors
            stalblActivePortA.Font = New Font(stalblActivePortA.Font, FontStyle.Regular)
            stalblActivePortA.BackColor = System.Drawing.SystemColors.Control       'Set blank background

            stalblPortStatusA.Text = "Disabled"
            stalblPortStatusA.Font = New Font(stalblPortStatusA.Font, FontStyle.Regular)
            stalblPortStatusA.BackColor = System.Drawing.SystemColors.Control       'Set blank background

            ' The list is only re-enabled once the port is closed, which keeps PortName from
            ' changing on an open port.
            cboComPortA.Enabled = True ' Activate combo box so users can select a new COM port

        End If

    End Sub

    ''' <summary>
    ''' Opens side A using the PortName set by the port list and the DTR and RTS states already
    ''' chosen, which SerialPort applies when it opens. Does nothing if the port is already open.
    ''' </summary>
    Private Sub rdoOpenPortA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoOpenPortA.Click
        ' The region of program code with each Handles statemen that control the serial port

        If sPortA.IsOpen = False Then

            Try
                sPortA.Open()
            Catch ex As Exception
                ' In use, by the other side or another program, or unplugged: say so and stay switched OFF.
                MessageBox.Show(sPortA.PortName & " could not be opened: " & ex.Message, "Port open error...", MessageBoxButtons.OK, MessageBoxIcon.Error)
                rdoClosePortA.Checked = True
                Exit Sub
            End Try

            ' Set OPEN colors
            stalblActivePortA.Font = New Font(stalblActivePortA.Font, FontStyle.Bold)
            stalblActivePortA.BackColor = Color.LightGreen      'Set light green background

            stalblPortStatusA.Text = "Enabled"
            stalblPortStatusA.Font = New Font(stalblPortStatusA.Font, FontStyle.Bold)
            stalblPortStatusA.BackColor = Color.LightGreen      'Set light green background

            ' Locked while open so the port list cannot try to rename an open port.
            cboComPortA.Enabled = False ' Deactivate combo box while the port is open

        End If

    End Sub

#End Region


    ' *********************************** COM PORT SWITCHING - A *********************************************
#Region "Set DTR and RTS Mode"

    ''' <summary>
    ''' Sets the DTR line of sPortA from the check box. This works whether the port is open or
    ''' closed, and the state is saved on every click. frmMain_Load also calls this to restore the
    ''' saved state.
    ''' </summary>
    Private Sub chkDtrA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDtrA.Click
        ' The region of program code with each Handles statemen that control the serial port
        If chkDtrA.Checked Then
            sPortA.DtrEnable = True
            lblnDtrStateA = True
            lblDtrStatusA.Text = gstrUserDtrHighA
            lblDtrStatusA.Font = New Font(lblDtrStatusA.Font, FontStyle.Bold)
            lblDtrStatusA.ForeColor = Color.Red
        ElseIf chkDtrA.Checked = False Then
            sPortA.DtrEnable = False
            lblnDtrStateA = False
            lblDtrStatusA.Text = gstrUserDtrLowA
            lblDtrStatusA.Font = New Font(lblDtrStatusA.Font, FontStyle.Regular)
            lblDtrStatusA.ForeColor = Color.Black
        End If
        ' Saved every time, not just on exit, so the last switch position is restored on the next
        ' start.
        My.Settings.MyDtrStateA = lblnDtrStateA
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Sets the RTS line of sPortA from the check box and saves it. frmMain_Load calls this once to
    ''' restore the saved state.
    ''' </summary>
    Private Sub chkRtsA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRtsA.Click
        ' The region of program code with each Handles statemen that control the serial port
        If chkRtsA.Checked Then
            sPortA.RtsEnable = True
            lblnRtsStateA = True
            lblRtsStatusA.Text = gstrUserRtsHighA
            lblRtsStatusA.Font = New Font(lblDtrStatusA.Font, FontStyle.Bold)
            lblRtsStatusA.ForeColor = Color.Red
        ElseIf chkRtsA.Checked = False Then
            sPortA.RtsEnable = False
            lblnRtsStateA = False
            lblRtsStatusA.Text = gstrUserRtsLowA
            lblRtsStatusA.Font = New Font(lblDtrStatusA.Font, FontStyle.Regular)
            lblRtsStatusA.ForeColor = Color.Black
        End If
        My.Settings.MyRtsStateA = lblnRtsStateA
        My.Settings.Save()
    End Sub

#End Region


    ' ********************************** SAVE COM PORT SELECTION - B ******************************************
#Region "Save COM Port Selection Function"

    ''' <summary>
    ''' Side B counterpart of cboComPortA_SelectedValueChanged. The port is closed first because
    ''' PortName cannot change while it is open.
    ''' </summary>
    Private Sub cboComPortB_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboComPortB.SelectedValueChanged
        ' Select the right port to monitor user selection and close any open port and open the correct conenction
        ' Must be set BEFORE selecting a port via buttonClick

        ' Close port if open
        If sPortB.IsOpen Then sPortB.Close()         'Make sure the serial port is always closed until we need it

        ' Maps the list name to the status text, for example "COM12" becomes "COM 12". grpEnableB
        ' starts disabled until a supported name is chosen.
        If cboComPortB.Text = "COM1" Then
            lstrComPortB = "COM1"
            stalblActivePortB.Text = "COM 1"
            grpEnableB.Enabled = True
        ElseIf cboComPortB.Text = "COM2" Then
            lstrComPortB = "COM2"
            stalblActivePortB.Text = "COM 2"
            grpEnableB.Enabled = True
        ElseIf cboComPortB.Text = "COM3" Then
            lstrComPortB = "COM3"
            stalblActivePortB.Text = "COM 3"
            grpEnableB.Enabled = True
        ElseIf cboComPortB.Text = "COM4" Then
            lstrComPortB = "COM4"
            stalblActivePortB.Text = "COM 4"
            grpEnableB.Enabled = True
        ElseIf cboComPortB.Text = "COM5" Then
            lstrComPortB = "COM5"
            stalblActivePortB.Text = "COM 5"
            grpEnableB.Enabled = True
        ElseIf cboComPortB.Text = "COM6" Then
            lstrComPortB = "COM6"
            stalblActivePortB.Text = "COM 6"
            grpEnableB.Enabled = True
        ElseIf cboComPortB.Text = "COM7" Then
            lstrComPortB = "COM7"
            stalblActivePortB.Text = "COM 7"
            grpEnableB.Enabled = True
        ElseIf cboComPortB.Text = "COM8" Then
            lstrComPortB = "COM8"
            stalblActivePortB.Text = "COM 8"
            grpEnableB.Enabled = True
        ElseIf cboComPortB.Text = "COM9" Then
            lstrComPortB = "COM9"
            stalblActivePortB.Text = "COM 9"
            grpEnableB.Enabled = True
        ElseIf cboComPortB.Text = "COM10" Then
            lstrComPortB = "COM10"
            stalblActivePortB.Text = "COM 10"
            grpEnableB.Enabled = True
        ElseIf cboComPortB.Text = "COM11" Then
            lstrComPortB = "COM11"
            stalblActivePortB.Text = "COM 11"
            grpEnableB.Enabled = True
        ElseIf cboComPortB.Text = "COM12" Then
            lstrComPortB = "COM12"
            stalblActivePortB.Text = "COM 12"
            grpEnableB.Enabled = True
        ElseIf cboComPortB.Text = "COM13" Then
            lstrComPortB = "COM13"
            stalblActivePortB.Text = "COM 13"
            grpEnableB.Enabled = True
        ElseIf cboComPortB.Text = "COM14" Then
            lstrComPortB = "COM14"
            stalblActivePortB.Text = "COM 14"
            grpEnableB.Enabled = True
        ElseIf cboComPortB.Text = "COM15" Then
            lstrComPortB = "COM15"
            stalblActivePortB.Text = "COM 15"
            grpEnableB.Enabled = True
        ElseIf cboComPortB.Text = "COM16" Then
            lstrComPortB = "COM16"
            stalblActivePortB.Text = "COM 16"
            grpEnableB.Enabled = True
        ElseIf cboComPortB.Text = "COM17" Then
            lstrComPortB = "COM17"
            stalblActivePortB.Text = "COM 17"
            grpEnableB.Enabled = True
        ElseIf cboComPortB.Text = "COM18" Then
            lstrComPortB = "COM18"
            stalblActivePortB.Text = "COM 18"
            grpEnableB.Enabled = True
        ElseIf cboComPortB.Text = "COM19" Then
            lstrComPortB = "COM19"
            stalblActivePortB.Text = "COM 19"
            grpEnableB.Enabled = True
        ElseIf cboComPortB.Text = "COM20" Then
            lstrComPortB = "COM20"
            stalblActivePortB.Text = "COM 20"
            grpEnableB.Enabled = True
        ElseIf cboComPortB.Text = "COM21" Then
            lstrComPortB = "COM21"
            stalblActivePortB.Text = "COM 21"
            grpEnableB.Enabled = True
        ElseIf cboComPortB.Text = "COM22" Then
            lstrComPortB = "COM22"
            stalblActivePortB.Text = "COM 22"
            grpEnableB.Enabled = True
        ElseIf cboComPortB.Text = "COM23" Then
            lstrComPortB = "COM23"
            stalblActivePortB.Text = "COM 23"
            grpEnableB.Enabled = True
        ElseIf cboComPortB.Text = "COM24" Then
            lstrComPortB = "COM24"
            stalblActivePortB.Text = "COM 24"
            grpEnableB.Enabled = True
        Else
            ' A non supported serial port was fed to us. Display an error message.
            MessageBox.Show("Only COM 1 though COM 24 is supported by this program!", "Supported ports error...", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

        ' Empty only before the first supported choice. After an unsupported choice the previous
        ' name is saved and applied again.
        If lstrComPortB = "" Then
            Exit Sub
        ElseIf lstrComPortB <> "" Then
            My.Settings.MyComPortB = lstrComPortB  'Save COM port selection to user's config file
            sPortB.PortName = lstrComPortB                ' Feed above starting values and your values to serial port
            My.Settings.Save()
        End If

    End Sub

#End Region


    ' *************************************** COM PORT STATUS - B *********************************************
#Region "Radio Button Control Functions - B"

    ''' <summary>
    ''' Sets the DTR line of sPortB from the check box, open or closed, and saves it. frmMain_Load
    ''' calls this to restore the saved state.
    ''' </summary>
    Private Sub chkDtrB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDtrB.Click
        ' The region of program code with each Handles statemen that control the serial port
        If chkDtrB.Checked Then
            sPortB.DtrEnable = True
            lblnDtrStateB = True
            lblDtrStatusB.Text = gstrUserDtrHighB
            lblDtrStatusB.Font = New Font(lblDtrStatusB.Font, FontStyle.Bold)
            lblDtrStatusB.ForeColor = Color.Red
        ElseIf chkDtrB.Checked = False Then
            sPortB.DtrEnable = False
            lblnDtrStateB = False
            lblDtrStatusB.Text = gstrUserDtrLowB
            lblDtrStatusB.Font = New Font(lblDtrStatusB.Font, FontStyle.Regular)
            lblDtrStatusB.ForeColor = Color.Black
        End If
        My.Settings.MyDtrStateB = lblnDtrStateB
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Sets the RTS line of sPortB from the check box and saves it. Also called once from
    ''' frmMain_Load.
    ''' </summary>
    Private Sub chkRtsB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRtsB.Click
        ' The region of program code with each Handles statemen that control the serial port
        If chkRtsB.Checked Then
            sPortB.RtsEnable = True
            lblnRtsStateB = True
            lblRtsStatusB.Text = gstrUserRtsHighB
            lblRtsStatusB.Font = New Font(lblDtrStatusB.Font, FontStyle.Bold)
            lblRtsStatusB.ForeColor = Color.Red
        ElseIf chkRtsB.Checked = False Then
            sPortB.RtsEnable = False
            lblnRtsStateB = False
            lblRtsStatusB.Text = gstrUserRtsLowB
            lblRtsStatusB.Font = New Font(lblDtrStatusB.Font, FontStyle.Regular)
            lblRtsStatusB.ForeColor = Color.Black
        End If
        My.Settings.MyRtsStateB = lblnRtsStateB
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Acts only when port B is open. It closes the port, resets the status display and unlocks
    ''' cboComPortB.
    ''' </summary>
    Private Sub rdoClosePortB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoClosePortB.Click
        ' The region of program code with each Handles statemen that control the serial port

        If sPortB.IsOpen Then
            sPortB.Close()

            ' Set CLOSED startup colors
            stalblActivePortB.Font = New Font(stalblActivePortB.Font, FontStyle.Regular)
            stalblActivePortB.BackColor = System.Drawing.SystemColors.Control   'Set blank background

            stalblPortStatusB.Text = "Disabled"
            stalblPortStatusB.Font = New Font(stalblPortStatusA.Font, FontStyle.Regular)
            stalblPortStatusB.BackColor = System.Drawing.SystemColors.Control   'Set blank background

            cboComPortB.Enabled = True          ' Activate combo box so users can select a new COM port

        End If

    End Sub

    ''' <summary>
    ''' Opens side B with its chosen PortName and pending DTR and RTS states. Does nothing if the
    ''' port is already open.
    ''' </summary>
    Private Sub rdoOpenPortB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoOpenPortB.Click
        ' The region of program code with each Handles statemen that control the serial port

        If sPortB.IsOpen = False Then

            Try
                sPortB.Open()
            Catch ex As Exception
                ' In use, by the other side or another program, or unplugged: say so and stay switched OFF.
                MessageBox.Show(sPortB.PortName & " could not be opened: " & ex.Message, "Port open error...", MessageBoxButtons.OK, MessageBoxIcon.Error)
                rdoClosePortB.Checked = True
                Exit Sub
            End Try

            ' Set status startup colors
            stalblActivePortB.Font = New Font(stalblActivePortB.Font, FontStyle.Bold)
            stalblActivePortB.BackColor = Color.LightGreen      'Set light green background

            stalblPortStatusB.Text = "Enabled"
            stalblPortStatusB.Font = New Font(stalblPortStatusA.Font, FontStyle.Bold)
            stalblPortStatusB.BackColor = Color.LightGreen      'Set light green background

            ' Locked while open so the port list cannot try to rename an open port.
            cboComPortB.Enabled = False ' Deactivate combo box while the port is open

        End If

    End Sub

#End Region


    ' **************************************** ABOUT AND SETUP ************************************************
#Region "Exit From the About & Setup Form"

    ''' <summary>
    ''' Show is modeless, so the main form and its switches stay usable while About is displayed.
    ''' </summary>
    Private Sub btnAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbout.Click
        ' Show the About screen
        frmAbout.Show()

    End Sub

    ''' <summary>
    ''' Modeless. When frmSetup closes, it puts the current custom texts into the status labels.
    ''' </summary>
    Private Sub tsbtnSetupCustomizeLabels_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnSetupCustomizeLabels.Click
        ' Show the setup screen
        frmSetup.Show()
    End Sub

    ''' <summary>
    ''' HelpNamespace is set in frmMain_Load to ComSwitcherII.chm under mgstrAppPath.
    ''' </summary>
    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        ' Show help file
        Help.ShowHelp(Me, hlpHelp.HelpNamespace)
    End Sub

#End Region


    ' ********************************************** EXIT ****************************************************
#Region "Exit From the Applications"
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Closing goes through frmMain_FormClosing, so both ports are closed and settings saved on
        ' this path too.
        Me.Close()  ' The form_closing event will terminate program
    End Sub

#End Region

End Class
