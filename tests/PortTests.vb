Imports System.Drawing
Imports System.IO.Ports
Imports ComSwitcherII

''' <summary>
''' Side A and side B of the main window, each through its own handlers.
''' </summary>
Public Class PortTests

    Public Sub New()
        ' Every test starts from default settings, so saved ports and texts from another test
        ' cannot leak in.
        ComSwitcherII.My.Settings.Reset()
    End Sub

    ''' <summary>
    ''' Each case builds the control names from strSide, so one body checks side A and side B
    ''' through their own handlers.
    ''' </summary>
    <Theory, InlineData("A"), InlineData("B")>
    Public Sub ChoosingAPortShowsItUnlocksEnableAndIsRestoredAtTheNextStart(strSide As String)
        Run(Sub(main)
                ' Setting SelectedItem raises the combo's selection-change events as a user's pick
                ' would.
                Part(Of ComboBox)(main, "cboComPort" & strSide).SelectedItem = "COM2"
                ' The status strip spaces the name: "COM2" shows as "COM 2".
                Assert.Equal("COM 2", Part(Of ToolStripStatusLabel)(main, "stalblActivePort" & strSide).Text)
                Assert.True(Part(Of GroupBox)(main, "grpEnable" & strSide).Enabled)
                Assert.Equal("COM2", Part(Of SerialPort)(main, "sPort" & strSide).PortName)
            End Sub)
        ' Reload reads what the program stored under MyComPort plus the side letter, before the
        ' second start restores it.
        ComSwitcherII.My.Settings.Reload()
        Assert.Equal("COM2", ComSwitcherII.My.Settings("MyComPort" & strSide))
        Run(Sub(main)
                Assert.Equal("COM2", Part(Of ComboBox)(main, "cboComPort" & strSide).Text)
                Assert.Equal("COM 2", Part(Of ToolStripStatusLabel)(main, "stalblActivePort" & strSide).Text)
                Assert.True(Part(Of GroupBox)(main, "grpEnable" & strSide).Enabled)
            End Sub)
    End Sub

    <Theory, InlineData("A"), InlineData("B")>
    Public Sub AnUnsupportedPortIsRefusedAndThePreviousOneKept(strSide As String)
        ' A COM25 entry in the port folder puts a port that the program refuses into the list.
        Dim strUnsupported As String = IO.Path.Combine(gstrPortFolder, "COM25")
        ' An empty file is enough, since only entry names are listed.
        IO.File.WriteAllText(strUnsupported, "")
        Try
            Run(Sub(main)
                    Dim cboPort As ComboBox = Part(Of ComboBox)(main, "cboComPort" & strSide)
                    ' The catcher is made before the selection because the error box is modal: the
                    ' selection returns only after the catcher's timer closes the box.
                    Using box As New MessageCatcher("Supported ports error...")
                        cboPort.SelectedItem = "COM25"
                        Assert.True(box.Seen)
                    End Using
                    ' With no earlier port to fall back on, Enable stays locked and no port is
                    ' stored.
                    Assert.False(Part(Of GroupBox)(main, "grpEnable" & strSide).Enabled)
                    Assert.Equal("", ComSwitcherII.My.Settings("MyComPort" & strSide))
                    ' A second refusal, now with COM1 chosen, must leave COM1 in the label, the
                    ' port and the settings.
                    cboPort.SelectedItem = "COM1"
                    Using box As New MessageCatcher("Supported ports error...")
                        cboPort.SelectedItem = "COM25"
                        Assert.True(box.Seen)
                    End Using
                    Assert.Equal("COM 1", Part(Of ToolStripStatusLabel)(main, "stalblActivePort" & strSide).Text)
                    Assert.Equal("COM1", Part(Of SerialPort)(main, "sPort" & strSide).PortName)
                    Assert.Equal("COM1", ComSwitcherII.My.Settings("MyComPort" & strSide))
                End Sub)
        Finally
            ' The entry is deleted even on failure, so later tests again see only COM1 and COM2.
            IO.File.Delete(strUnsupported)
        End Try
    End Sub

    <Theory, InlineData("A"), InlineData("B")>
    Public Sub SwitchOnOpensThePortAndLocksTheListSwitchOffUndoesIt(strSide As String)
        Run(Sub(main)
                Dim cboPort As ComboBox = Part(Of ComboBox)(main, "cboComPort" & strSide)
                Dim staStatus As ToolStripStatusLabel = Part(Of ToolStripStatusLabel)(main, "stalblPortStatus" & strSide)
                ' A port must be chosen before the switch can open it.
                cboPort.SelectedItem = "COM1"
                Part(Of RadioButton)(main, "rdoOpenPort" & strSide).PerformClick()
                Assert.True(Part(Of SerialPort)(main, "sPort" & strSide).IsOpen)
                Assert.Equal("Enabled", staStatus.Text)
                ' Enabled shows bold on light green; switching off clears the bold.
                Assert.True(staStatus.Font.Bold)
                Assert.Equal(Color.LightGreen, staStatus.BackColor)
                ' While the port is open, the port list is locked; closing the port unlocks it.
                Assert.False(cboPort.Enabled)
                Part(Of RadioButton)(main, "rdoClosePort" & strSide).PerformClick()
                Assert.False(Part(Of SerialPort)(main, "sPort" & strSide).IsOpen)
                Assert.Equal("Disabled", staStatus.Text)
                Assert.False(staStatus.Font.Bold)
                Assert.True(cboPort.Enabled)
            End Sub)
    End Sub

    <Theory, InlineData("A"), InlineData("B")>
    Public Sub APortThatCannotBeOpenedIsReportedAndLeftSwitchedOff(strSide As String)
        ' Listed, but no serial device behind it, as when it is unplugged after the list was made.
        Dim strGone As String = IO.Path.Combine(gstrPortFolder, "COM3")
        ' The entry is listed, but opening it as a serial port fails.
        IO.File.WriteAllText(strGone, "")
        Try
            Run(Sub(main)
                    Dim cboPort As ComboBox = Part(Of ComboBox)(main, "cboComPort" & strSide)
                    cboPort.SelectedItem = "COM3"
                    ' The catcher wraps the click because the open error shows in a modal box.
                    Using box As New MessageCatcher("Port open error...")
                        Part(Of RadioButton)(main, "rdoOpenPort" & strSide).PerformClick()
                        Assert.True(box.Seen)
                    End Using
                    Assert.False(Part(Of SerialPort)(main, "sPort" & strSide).IsOpen)
                    ' After the failure the switch is back on Close and the list is unlocked
                    ' again.
                    Assert.True(Part(Of RadioButton)(main, "rdoClosePort" & strSide).Checked)
                    Assert.Equal("Disabled", Part(Of ToolStripStatusLabel)(main, "stalblPortStatus" & strSide).Text)
                    Assert.True(cboPort.Enabled)
                End Sub)
        Finally
            IO.File.Delete(strGone)
        End Try
    End Sub

    <Theory, InlineData("A"), InlineData("B")>
    Public Sub DtrAndRtsSetTheLinesOpenOrClosedShowTheirTextsAndAreSaved(strSide As String)
        Run(Sub(main)
                Dim sPort As SerialPort = Part(Of SerialPort)(main, "sPort" & strSide)
                Dim lblDtr As Label = Part(Of Label)(main, "lblDtrStatus" & strSide)
                Dim lblRts As Label = Part(Of Label)(main, "lblRtsStatus" & strSide)
                Part(Of ComboBox)(main, "cboComPort" & strSide).SelectedItem = "COM1"
                ' RTS is set while the port is still closed: the line state is kept on the
                ' SerialPort and shown, whether the port is open or not.
                ClickOn(Part(Of CheckBox)(main, "chkRts" & strSide))
                Assert.True(sPort.RtsEnable)
                Assert.Equal("RTS Set Active High", lblRts.Text)
                Part(Of RadioButton)(main, "rdoOpenPort" & strSide).PerformClick()
                ClickOn(Part(Of CheckBox)(main, "chkDtr" & strSide))
                Assert.True(sPort.DtrEnable)
                Assert.Equal("DTR Set Active High", lblDtr.Text)
                ' An active-high line shows in bold red, and an active-low one in plain black.
                Assert.True(lblDtr.Font.Bold)
                Assert.Equal(Color.Red, lblDtr.ForeColor)
                ClickOn(Part(Of CheckBox)(main, "chkRts" & strSide))
                Assert.False(sPort.RtsEnable)
                Assert.Equal("RTS Set Active Low", lblRts.Text)
                Assert.False(lblRts.Font.Bold)
                Assert.Equal(Color.Black, lblRts.ForeColor)
            End Sub)
        ' After one DTR click and two RTS clicks, the stored states are DTR high and RTS low.
        ComSwitcherII.My.Settings.Reload()
        Assert.True(ComSwitcherII.My.Settings("MyDtrState" & strSide))
        Assert.False(ComSwitcherII.My.Settings("MyRtsState" & strSide))
    End Sub

End Class
