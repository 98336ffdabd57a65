Imports ComSwitcherII

Public Class MainWindowTests

    Public Sub New()
        ' xUnit builds a new instance for every test, so this reset gives each test the default
        ' settings, whatever an earlier test saved.
        ComSwitcherII.My.Settings.Reset()
    End Sub

    <Fact>
    Public Sub StartShowsTitleAndRestoresSavedChoices()
        ' These are stored before the start, so the program restores them as a user's earlier
        ' choices; side B keeps its default texts.
        With ComSwitcherII.My.Settings
            .MyDtrStateA = True
            .MyRtsStateB = True
            .MyDtrHighA = "Lamp A on"
            .MyRtsLowA = "Fan A off"
            .Save()
        End With
        Run(Sub(main)
                Assert.Equal("ComSwitcherII Dual COM Port Version " & GetType(frmMain).Assembly.GetName().Version.ToString, main.Text)
                ' The list is the COMn entries of the working folder that Run sets, and that
                ' folder holds only COM1 and COM2.
                Assert.Equal({"COM1", "COM2"}, main.cboComPortA.Items.Cast(Of String))
                Assert.Equal({"COM1", "COM2"}, main.cboComPortB.Items.Cast(Of String))
                Assert.True(main.chkDtrA.Checked)
                Assert.True(main.sPortA.DtrEnable)
                Assert.Equal("Lamp A on", main.lblDtrStatusA.Text)
                Assert.Equal("Fan A off", main.lblRtsStatusA.Text)
                ' Side B had no custom texts saved, so its labels show the defaults: low for the
                ' unchecked DTR and high for the checked RTS.
                Assert.False(main.chkDtrB.Checked)
                Assert.Equal("DTR Set Active Low", main.lblDtrStatusB.Text)
                Assert.True(main.chkRtsB.Checked)
                Assert.Equal("RTS Set Active High", main.lblRtsStatusB.Text)
                ' Saved line states come back, but the port itself starts switched off.
                Assert.Equal("Disabled", main.stalblPortStatusA.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub NoPortsWarnsAndCloses()
        ' A fresh empty folder under the temp path, so the port list finds no COM entries.
        Dim strEmpty As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName
        ' No steps close the window here: Run returns only once the program has closed itself.
        Assert.True(Run(strFolder:=strEmpty, strMessage:="Port scan error..."))
    End Sub

    <Fact>
    Public Sub AboutOpensAndOkCloses()
        Run(Sub(main)
                main.btnAbout.PerformClick()
                ' My.Forms yields the default instance, so this passes only if the About button
                ' shows that one.
                Dim about As frmAbout = ComSwitcherII.My.Forms.frmAbout
                Assert.True(about.Visible)
                Assert.Equal("Version " & GetType(frmMain).Assembly.GetName().Version.ToString, about.lblVersion.Text)
                Assert.Equal("ComSwitcherII", about.lblTitle.Text)
                about.btnOK.PerformClick()
                Assert.True(about.IsDisposed)
            End Sub)
    End Sub

    <Fact>
    Public Sub HelpNamesTheChmInTheProgramsFolder()
        Run(Sub(main)
                ' Slashes in place of backslashes let GetDirectoryName split the path on a Unix
                ' runtime too.
                Dim strHelp As String = main.hlpHelp.HelpNamespace.Replace("\", "/")
                Assert.Equal(IO.Path.GetDirectoryName(GetType(frmMain).Assembly.Location), IO.Path.GetDirectoryName(strHelp))
                Assert.True(IO.File.Exists(strHelp))
            End Sub)
    End Sub

    <Fact>
    Public Sub ExitClosesThePortsAndTheNextStartRestoresThem()
        ' Kept from the first run so the port can be checked after that run's window has closed.
        Dim main As frmMain = Nothing
        Run(Sub(frm)
                main = frm
                main.cboComPortA.SelectedItem = "COM2"
                main.rdoOpenPortA.PerformClick()
                ClickOn(main.chkRtsA)
                main.btnExit.PerformClick()
            End Sub)
        Assert.False(main.sPortA.IsOpen)
        ' Reload drops the values in memory and reads the stored ones, so what follows proves that
        ' Exit saved them.
        ComSwitcherII.My.Settings.Reload()
        Run(Sub(frm)
                Assert.Equal("COM2", frm.cboComPortA.Text)
                Assert.Equal("COM 2", frm.stalblActivePortA.Text)
                Assert.True(frm.grpEnableA.Enabled)
                Assert.True(frm.chkRtsA.Checked)
                Assert.Equal("Disabled", frm.stalblPortStatusA.Text)
            End Sub)
    End Sub

End Class
