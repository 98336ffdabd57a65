Imports ComSwitcherII

''' <summary>
''' Setup > Customize Labels on the main window's status strip.
''' </summary>
Public Class SetupTests

    Public Sub New()
        ' Settings are reset, then custom DTR-high texts are saved for both sides, so each test
        ' can tell custom texts from defaults.
        ComSwitcherII.My.Settings.Reset()
        ComSwitcherII.My.Settings.MyDtrHighA = "Lamp A on"
        ComSwitcherII.My.Settings.MyDtrHighB = "Pump B on"
        ComSwitcherII.My.Settings.Save()
    End Sub

    <Fact>
    Public Sub SaveAndExitStoresTheTextsAndTheMainWindowShowsThem()
        Run(Sub(main)
                ' Side B's DTR goes high, so its label shows the DTR-high text that this test then
                ' blanks.
                ClickOn(main.chkDtrB)
                main.tsbtnSetupCustomizeLabels.PerformClick()
                Dim setup As frmSetup = ComSwitcherII.My.Forms.frmSetup
                Assert.Equal("Pump B on", setup.txtDtrHighB.Text)
                ' Texts that were never customized show their defaults in the setup boxes.
                Assert.Equal("DTR Set Active Low", setup.txtDtrLowA.Text)
                setup.txtDtrLowA.Text = "Lamp A off"
                ' A blank text is stored and shown as the default one.
                setup.txtDtrHighB.Text = ""
                setup.btnSet.PerformClick()
                ' Set both closes the setup window and updates the main window's labels at once.
                Assert.True(setup.IsDisposed)
                Assert.Equal("Lamp A off", main.lblDtrStatusA.Text)
                Assert.Equal("DTR Set Active High", main.lblDtrStatusB.Text)
            End Sub)
        ComSwitcherII.My.Settings.Reload()
        Assert.Equal("Lamp A off", ComSwitcherII.My.Settings.MyDtrLowA)
        Assert.Equal("DTR Set Active High", ComSwitcherII.My.Settings.MyDtrHighB)
    End Sub

    <Fact>
    Public Sub ResetToDefaultsFillsOnlyItsOwnSideAndStoresNothing()
        Run(Sub(main)
                main.tsbtnSetupCustomizeLabels.PerformClick()
                Dim setup As frmSetup = ComSwitcherII.My.Forms.frmSetup
                ' Each defaults button fills only its own side's boxes; side A keeps its custom
                ' text until its own button is pressed.
                setup.btnDefaultsB.PerformClick()
                Assert.Equal("DTR Set Active High", setup.txtDtrHighB.Text)
                Assert.Equal("RTS Set Active Low", setup.txtRtsLowB.Text)
                Assert.Equal("Lamp A on", setup.txtDtrHighA.Text)
                setup.btnDefaultsA.PerformClick()
                Assert.Equal("DTR Set Active High", setup.txtDtrHighA.Text)
                ' The defaults only fill the boxes: without Set, the stored text stays unchanged.
                Assert.Equal("Pump B on", ComSwitcherII.My.Settings.MyDtrHighB)
                setup.Close()
            End Sub)
    End Sub

End Class
