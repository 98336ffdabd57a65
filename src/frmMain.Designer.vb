<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.cboComPortA = New System.Windows.Forms.ComboBox()
        Me.lblComPortSelect = New System.Windows.Forms.Label()
        Me.grpEnableA = New System.Windows.Forms.GroupBox()
        Me.rdoClosePortA = New System.Windows.Forms.RadioButton()
        Me.rdoOpenPortA = New System.Windows.Forms.RadioButton()
        Me.sPortA = New System.IO.Ports.SerialPort(Me.components)
        Me.stalblPortSwitchingA = New System.Windows.Forms.ToolStripStatusLabel()
        Me.staStripStatus = New System.Windows.Forms.StatusStrip()
        Me.stalblActivePortA = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stalblPortStatusA = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stalblSpace = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stalblPortSwitchingB = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stalblActivePortB = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stalblPortStatusB = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stalblSpace2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsbtnSetup = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsbtnSetupCustomizeLabels = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblDtrStatusA = New System.Windows.Forms.Label()
        Me.lblRtsStatusA = New System.Windows.Forms.Label()
        Me.grpSwitchingA = New System.Windows.Forms.GroupBox()
        Me.chkRtsA = New System.Windows.Forms.CheckBox()
        Me.chkDtrA = New System.Windows.Forms.CheckBox()
        Me.btnAbout = New System.Windows.Forms.Button()
        Me.ttComSwitcher = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.hlpHelp = New System.Windows.Forms.HelpProvider()
        Me.sPortB = New System.IO.Ports.SerialPort(Me.components)
        Me.cboComPortB = New System.Windows.Forms.ComboBox()
        Me.grpEnableB = New System.Windows.Forms.GroupBox()
        Me.rdoClosePortB = New System.Windows.Forms.RadioButton()
        Me.rdoOpenPortB = New System.Windows.Forms.RadioButton()
        Me.grpSwitchingB = New System.Windows.Forms.GroupBox()
        Me.chkRtsB = New System.Windows.Forms.CheckBox()
        Me.chkDtrB = New System.Windows.Forms.CheckBox()
        Me.lblDtrStatusB = New System.Windows.Forms.Label()
        Me.lblRtsStatusB = New System.Windows.Forms.Label()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.grpEnableA.SuspendLayout()
        Me.staStripStatus.SuspendLayout()
        Me.grpSwitchingA.SuspendLayout()
        Me.grpEnableB.SuspendLayout()
        Me.grpSwitchingB.SuspendLayout()
        Me.SuspendLayout()
        '
        'cboComPortA
        '
        Me.cboComPortA.FormattingEnabled = True
        Me.cboComPortA.Location = New System.Drawing.Point(10, 19)
        Me.cboComPortA.Name = "cboComPortA"
        Me.cboComPortA.Size = New System.Drawing.Size(118, 21)
        Me.cboComPortA.TabIndex = 0
        '
        'lblComPortSelect
        '
        Me.lblComPortSelect.AutoSize = True
        Me.lblComPortSelect.Location = New System.Drawing.Point(2, 3)
        Me.lblComPortSelect.Name = "lblComPortSelect"
        Me.lblComPortSelect.Size = New System.Drawing.Size(174, 13)
        Me.lblComPortSelect.TabIndex = 1
        Me.lblComPortSelect.Text = "Select the Port to Control Switching"
        '
        'grpEnableA
        '
        Me.grpEnableA.Controls.Add(Me.rdoClosePortA)
        Me.grpEnableA.Controls.Add(Me.rdoOpenPortA)
        Me.grpEnableA.Enabled = False
        Me.grpEnableA.Location = New System.Drawing.Point(10, 42)
        Me.grpEnableA.Name = "grpEnableA"
        Me.grpEnableA.Size = New System.Drawing.Size(96, 63)
        Me.grpEnableA.TabIndex = 6
        Me.grpEnableA.TabStop = False
        Me.grpEnableA.Text = "Port Enable"
        '
        'rdoClosePortA
        '
        Me.rdoClosePortA.AutoSize = True
        Me.rdoClosePortA.Location = New System.Drawing.Point(13, 44)
        Me.rdoClosePortA.Name = "rdoClosePortA"
        Me.rdoClosePortA.Size = New System.Drawing.Size(80, 17)
        Me.rdoClosePortA.TabIndex = 1
        Me.rdoClosePortA.TabStop = True
        Me.rdoClosePortA.Text = "Switch OFF"
        Me.rdoClosePortA.UseVisualStyleBackColor = True
        '
        'rdoOpenPortA
        '
        Me.rdoOpenPortA.AutoSize = True
        Me.rdoOpenPortA.Location = New System.Drawing.Point(13, 19)
        Me.rdoOpenPortA.Name = "rdoOpenPortA"
        Me.rdoOpenPortA.Size = New System.Drawing.Size(76, 17)
        Me.rdoOpenPortA.TabIndex = 0
        Me.rdoOpenPortA.TabStop = True
        Me.rdoOpenPortA.Text = "Switch ON"
        Me.rdoOpenPortA.UseVisualStyleBackColor = True
        '
        'stalblPortSwitchingA
        '
        Me.stalblPortSwitchingA.Name = "stalblPortSwitchingA"
        Me.stalblPortSwitchingA.Size = New System.Drawing.Size(98, 17)
        Me.stalblPortSwitchingA.Text = "Port A Switching:"
        '
        'staStripStatus
        '
        Me.staStripStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.stalblPortSwitchingA, Me.stalblActivePortA, Me.stalblPortStatusA, Me.stalblSpace, Me.stalblPortSwitchingB, Me.stalblActivePortB, Me.stalblPortStatusB, Me.stalblSpace2, Me.tsbtnSetup})
        Me.staStripStatus.Location = New System.Drawing.Point(0, 112)
        Me.staStripStatus.Name = "staStripStatus"
        Me.staStripStatus.Size = New System.Drawing.Size(566, 22)
        Me.staStripStatus.TabIndex = 7
        Me.staStripStatus.Text = "StatusStrip1"
        '
        'stalblActivePortA
        '
        Me.stalblActivePortA.Name = "stalblActivePortA"
        Me.stalblActivePortA.Size = New System.Drawing.Size(83, 17)
        Me.stalblActivePortA.Text = "None Selected"
        '
        'stalblPortStatusA
        '
        Me.stalblPortStatusA.Name = "stalblPortStatusA"
        Me.stalblPortStatusA.Size = New System.Drawing.Size(61, 17)
        Me.stalblPortStatusA.Text = "Active       "
        '
        'stalblSpace
        '
        Me.stalblSpace.Name = "stalblSpace"
        Me.stalblSpace.Size = New System.Drawing.Size(16, 17)
        Me.stalblSpace.Text = " | "
        '
        'stalblPortSwitchingB
        '
        Me.stalblPortSwitchingB.Name = "stalblPortSwitchingB"
        Me.stalblPortSwitchingB.Size = New System.Drawing.Size(97, 17)
        Me.stalblPortSwitchingB.Text = "Port B Switching:"
        '
        'stalblActivePortB
        '
        Me.stalblActivePortB.Name = "stalblActivePortB"
        Me.stalblActivePortB.Size = New System.Drawing.Size(83, 17)
        Me.stalblActivePortB.Text = "None Selected"
        '
        'stalblPortStatusB
        '
        Me.stalblPortStatusB.Name = "stalblPortStatusB"
        Me.stalblPortStatusB.Size = New System.Drawing.Size(73, 17)
        Me.stalblPortStatusB.Text = "Disabled       "
        '
        'stalblSpace2
        '
        Me.stalblSpace2.Name = "stalblSpace2"
        Me.stalblSpace2.Size = New System.Drawing.Size(16, 17)
        Me.stalblSpace2.Text = " | "
        '
        'tsbtnSetup
        '
        Me.tsbtnSetup.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbtnSetup.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbtnSetupCustomizeLabels})
        Me.tsbtnSetup.Image = CType(resources.GetObject("tsbtnSetup.Image"), System.Drawing.Image)
        Me.tsbtnSetup.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnSetup.Name = "tsbtnSetup"
        Me.tsbtnSetup.Size = New System.Drawing.Size(50, 19)
        Me.tsbtnSetup.Text = "Setup"
        Me.tsbtnSetup.ToolTipText = "Setup your own custom status labels."
        '
        'tsbtnSetupCustomizeLabels
        '
        Me.tsbtnSetupCustomizeLabels.Name = "tsbtnSetupCustomizeLabels"
        Me.tsbtnSetupCustomizeLabels.Size = New System.Drawing.Size(166, 22)
        Me.tsbtnSetupCustomizeLabels.Text = "Customize Labels"
        '
        'lblDtrStatusA
        '
        Me.lblDtrStatusA.AutoSize = True
        Me.lblDtrStatusA.Location = New System.Drawing.Point(109, 70)
        Me.lblDtrStatusA.Name = "lblDtrStatusA"
        Me.lblDtrStatusA.Size = New System.Drawing.Size(63, 13)
        Me.lblDtrStatusA.TabIndex = 8
        Me.lblDtrStatusA.Text = "DTR Status"
        '
        'lblRtsStatusA
        '
        Me.lblRtsStatusA.AutoSize = True
        Me.lblRtsStatusA.Location = New System.Drawing.Point(109, 92)
        Me.lblRtsStatusA.Name = "lblRtsStatusA"
        Me.lblRtsStatusA.Size = New System.Drawing.Size(62, 13)
        Me.lblRtsStatusA.TabIndex = 9
        Me.lblRtsStatusA.Text = "RTS Status"
        '
        'grpSwitchingA
        '
        Me.grpSwitchingA.Controls.Add(Me.chkRtsA)
        Me.grpSwitchingA.Controls.Add(Me.chkDtrA)
        Me.grpSwitchingA.Location = New System.Drawing.Point(182, 3)
        Me.grpSwitchingA.Name = "grpSwitchingA"
        Me.grpSwitchingA.Size = New System.Drawing.Size(89, 64)
        Me.grpSwitchingA.TabIndex = 10
        Me.grpSwitchingA.TabStop = False
        Me.grpSwitchingA.Text = "Switch States"
        '
        'chkRtsA
        '
        Me.chkRtsA.AutoSize = True
        Me.chkRtsA.Location = New System.Drawing.Point(23, 42)
        Me.chkRtsA.Name = "chkRtsA"
        Me.chkRtsA.Size = New System.Drawing.Size(48, 17)
        Me.chkRtsA.TabIndex = 1
        Me.chkRtsA.Text = "RTS"
        Me.chkRtsA.UseVisualStyleBackColor = True
        '
        'chkDtrA
        '
        Me.chkDtrA.AutoSize = True
        Me.chkDtrA.Location = New System.Drawing.Point(23, 19)
        Me.chkDtrA.Name = "chkDtrA"
        Me.chkDtrA.Size = New System.Drawing.Size(49, 17)
        Me.chkDtrA.TabIndex = 0
        Me.chkDtrA.Text = "DTR"
        Me.chkDtrA.UseVisualStyleBackColor = True
        '
        'btnAbout
        '
        Me.btnAbout.Image = My.Resources.Resources.connect2
        Me.btnAbout.Location = New System.Drawing.Point(146, 22)
        Me.btnAbout.Name = "btnAbout"
        Me.btnAbout.Size = New System.Drawing.Size(25, 23)
        Me.btnAbout.TabIndex = 11
        Me.ttComSwitcher.SetToolTip(Me.btnAbout, "About ComSwitcher")
        Me.btnAbout.UseVisualStyleBackColor = True
        '
        'btnHelp
        '
        Me.btnHelp.Location = New System.Drawing.Point(506, 12)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(48, 23)
        Me.btnHelp.TabIndex = 12
        Me.btnHelp.Text = "Help"
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'sPortB
        '
        Me.sPortB.PortName = "COM2"
        '
        'cboComPortB
        '
        Me.cboComPortB.FormattingEnabled = True
        Me.cboComPortB.Location = New System.Drawing.Point(277, 19)
        Me.cboComPortB.Name = "cboComPortB"
        Me.cboComPortB.Size = New System.Drawing.Size(121, 21)
        Me.cboComPortB.TabIndex = 13
        '
        'grpEnableB
        '
        Me.grpEnableB.Controls.Add(Me.rdoClosePortB)
        Me.grpEnableB.Controls.Add(Me.rdoOpenPortB)
        Me.grpEnableB.Enabled = False
        Me.grpEnableB.Location = New System.Drawing.Point(280, 46)
        Me.grpEnableB.Name = "grpEnableB"
        Me.grpEnableB.Size = New System.Drawing.Size(96, 63)
        Me.grpEnableB.TabIndex = 14
        Me.grpEnableB.TabStop = False
        Me.grpEnableB.Text = "Port Enable"
        '
        'rdoClosePortB
        '
        Me.rdoClosePortB.AutoSize = True
        Me.rdoClosePortB.Location = New System.Drawing.Point(13, 44)
        Me.rdoClosePortB.Name = "rdoClosePortB"
        Me.rdoClosePortB.Size = New System.Drawing.Size(80, 17)
        Me.rdoClosePortB.TabIndex = 1
        Me.rdoClosePortB.TabStop = True
        Me.rdoClosePortB.Text = "Switch OFF"
        Me.rdoClosePortB.UseVisualStyleBackColor = True
        '
        'rdoOpenPortB
        '
        Me.rdoOpenPortB.AutoSize = True
        Me.rdoOpenPortB.Location = New System.Drawing.Point(13, 19)
        Me.rdoOpenPortB.Name = "rdoOpenPortB"
        Me.rdoOpenPortB.Size = New System.Drawing.Size(76, 17)
        Me.rdoOpenPortB.TabIndex = 0
        Me.rdoOpenPortB.TabStop = True
        Me.rdoOpenPortB.Text = "Switch ON"
        Me.rdoOpenPortB.UseVisualStyleBackColor = True
        '
        'grpSwitchingB
        '
        Me.grpSwitchingB.Controls.Add(Me.chkRtsB)
        Me.grpSwitchingB.Controls.Add(Me.chkDtrB)
        Me.grpSwitchingB.Location = New System.Drawing.Point(404, 3)
        Me.grpSwitchingB.Name = "grpSwitchingB"
        Me.grpSwitchingB.Size = New System.Drawing.Size(89, 64)
        Me.grpSwitchingB.TabIndex = 15
        Me.grpSwitchingB.TabStop = False
        Me.grpSwitchingB.Text = "Switch States"
        '
        'chkRtsB
        '
        Me.chkRtsB.AutoSize = True
        Me.chkRtsB.Location = New System.Drawing.Point(23, 42)
        Me.chkRtsB.Name = "chkRtsB"
        Me.chkRtsB.Size = New System.Drawing.Size(48, 17)
        Me.chkRtsB.TabIndex = 1
        Me.chkRtsB.Text = "RTS"
        Me.chkRtsB.UseVisualStyleBackColor = True
        '
        'chkDtrB
        '
        Me.chkDtrB.AutoSize = True
        Me.chkDtrB.Location = New System.Drawing.Point(23, 19)
        Me.chkDtrB.Name = "chkDtrB"
        Me.chkDtrB.Size = New System.Drawing.Size(49, 17)
        Me.chkDtrB.TabIndex = 0
        Me.chkDtrB.Text = "DTR"
        Me.chkDtrB.UseVisualStyleBackColor = True
        '
        'lblDtrStatusB
        '
        Me.lblDtrStatusB.AutoSize = True
        Me.lblDtrStatusB.Location = New System.Drawing.Point(379, 70)
        Me.lblDtrStatusB.Name = "lblDtrStatusB"
        Me.lblDtrStatusB.Size = New System.Drawing.Size(63, 13)
        Me.lblDtrStatusB.TabIndex = 16
        Me.lblDtrStatusB.Text = "DTR Status"
        '
        'lblRtsStatusB
        '
        Me.lblRtsStatusB.AutoSize = True
        Me.lblRtsStatusB.Location = New System.Drawing.Point(380, 92)
        Me.lblRtsStatusB.Name = "lblRtsStatusB"
        Me.lblRtsStatusB.Size = New System.Drawing.Size(62, 13)
        Me.lblRtsStatusB.TabIndex = 17
        Me.lblRtsStatusB.Text = "RTS Status"
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(506, 39)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(48, 23)
        Me.btnExit.TabIndex = 18
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(566, 134)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.lblRtsStatusB)
        Me.Controls.Add(Me.lblDtrStatusB)
        Me.Controls.Add(Me.grpSwitchingB)
        Me.Controls.Add(Me.grpEnableB)
        Me.Controls.Add(Me.cboComPortB)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.btnAbout)
        Me.Controls.Add(Me.grpSwitchingA)
        Me.Controls.Add(Me.lblRtsStatusA)
        Me.Controls.Add(Me.lblDtrStatusA)
        Me.Controls.Add(Me.staStripStatus)
        Me.Controls.Add(Me.grpEnableA)
        Me.Controls.Add(Me.lblComPortSelect)
        Me.Controls.Add(Me.cboComPortA)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "COM Switcher"
        Me.grpEnableA.ResumeLayout(False)
        Me.grpEnableA.PerformLayout()
        Me.staStripStatus.ResumeLayout(False)
        Me.staStripStatus.PerformLayout()
        Me.grpSwitchingA.ResumeLayout(False)
        Me.grpSwitchingA.PerformLayout()
        Me.grpEnableB.ResumeLayout(False)
        Me.grpEnableB.PerformLayout()
        Me.grpSwitchingB.ResumeLayout(False)
        Me.grpSwitchingB.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cboComPortA As System.Windows.Forms.ComboBox
    Friend WithEvents lblComPortSelect As System.Windows.Forms.Label
    Friend WithEvents grpEnableA As System.Windows.Forms.GroupBox
    Friend WithEvents rdoClosePortA As System.Windows.Forms.RadioButton
    Friend WithEvents rdoOpenPortA As System.Windows.Forms.RadioButton
    Friend WithEvents sPortA As System.IO.Ports.SerialPort
    Friend WithEvents stalblPortSwitchingA As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents staStripStatus As System.Windows.Forms.StatusStrip
    Friend WithEvents stalblActivePortA As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblDtrStatusA As System.Windows.Forms.Label
    Friend WithEvents lblRtsStatusA As System.Windows.Forms.Label
    Friend WithEvents grpSwitchingA As System.Windows.Forms.GroupBox
    Friend WithEvents chkRtsA As System.Windows.Forms.CheckBox
    Friend WithEvents chkDtrA As System.Windows.Forms.CheckBox
    Friend WithEvents btnAbout As System.Windows.Forms.Button
    Friend WithEvents ttComSwitcher As System.Windows.Forms.ToolTip
    Friend WithEvents stalblPortStatusA As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsbtnSetup As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsbtnSetupCustomizeLabels As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents hlpHelp As System.Windows.Forms.HelpProvider
    Friend WithEvents stalblActivePortB As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents stalblPortStatusB As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents stalblPortSwitchingB As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sPortB As System.IO.Ports.SerialPort
    Friend WithEvents cboComPortB As System.Windows.Forms.ComboBox
    Friend WithEvents grpEnableB As System.Windows.Forms.GroupBox
    Friend WithEvents rdoClosePortB As System.Windows.Forms.RadioButton
    Friend WithEvents rdoOpenPortB As System.Windows.Forms.RadioButton
    Friend WithEvents grpSwitchingB As System.Windows.Forms.GroupBox
    Friend WithEvents chkRtsB As System.Windows.Forms.CheckBox
    Friend WithEvents chkDtrB As System.Windows.Forms.CheckBox
    Friend WithEvents lblDtrStatusB As System.Windows.Forms.Label
    Friend WithEvents lblRtsStatusB As System.Windows.Forms.Label
    Friend WithEvents stalblSpace As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents stalblSpace2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents btnExit As System.Windows.Forms.Button

End Class
