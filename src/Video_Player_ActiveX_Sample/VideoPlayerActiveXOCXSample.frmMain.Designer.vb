<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmMain
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents lblTitle As System.Windows.Forms.Label
    Public WithEvents lblAddress As System.Windows.Forms.Label
    Public WithEvents picLogo As System.Windows.Forms.Panel
    Public WithEvents cVideoPlayer1 As AxVideo_Player_ActiveX.AxcVideoPlayer
    Public WithEvents Command2 As System.Windows.Forms.Button
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents chkAudioMode As System.Windows.Forms.CheckBox
    Public WithEvents chkVideoMode As System.Windows.Forms.CheckBox
    Public WithEvents cmdOriginalSize As System.Windows.Forms.Button
    Public WithEvents cmdResize As System.Windows.Forms.Button
    Public WithEvents txtHeight As System.Windows.Forms.TextBox
    Public WithEvents txtWidth As System.Windows.Forms.TextBox
    Public CommonDialog1Open As System.Windows.Forms.OpenFileDialog
    Public WithEvents txtLeftVol As System.Windows.Forms.TextBox
    Public WithEvents txtRightVol As System.Windows.Forms.TextBox
    Public WithEvents cmdReplay As System.Windows.Forms.Button
    Public WithEvents cmdBack As System.Windows.Forms.Button
    Public WithEvents cmdGotoNext As System.Windows.Forms.Button
    Public WithEvents lblPos As System.Windows.Forms.TextBox
    Public WithEvents lblTotal As System.Windows.Forms.TextBox
    Public WithEvents txtJumpFrame As System.Windows.Forms.TextBox
    Public WithEvents cmdPlay As System.Windows.Forms.Button
    Public WithEvents cmdStop As System.Windows.Forms.Button
    Public WithEvents cmdFullScreen As System.Windows.Forms.Button
    Public WithEvents cmdPause As System.Windows.Forms.Button
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents cmdSelect As System.Windows.Forms.Button
    Public WithEvents sldPosition As AxMSComctlLib.AxSlider
    Public WithEvents Slider1 As AxMSComctlLib.AxSlider
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents lblMovieFile As System.Windows.Forms.Label
    Public WithEvents PicPlayerControl As System.Windows.Forms.Panel
    Public WithEvents txtStatus As System.Windows.Forms.TextBox
    Public WithEvents lblStatus As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.picLogo = New System.Windows.Forms.Panel
        Me.lblTitle = New System.Windows.Forms.Label
        Me.lblAddress = New System.Windows.Forms.Label
        Me.cVideoPlayer1 = New AxVideo_Player_ActiveX.AxcVideoPlayer
        Me.PicPlayerControl = New System.Windows.Forms.Panel
        Me.Command2 = New System.Windows.Forms.Button
        Me.Command1 = New System.Windows.Forms.Button
        Me.chkAudioMode = New System.Windows.Forms.CheckBox
        Me.chkVideoMode = New System.Windows.Forms.CheckBox
        Me.cmdOriginalSize = New System.Windows.Forms.Button
        Me.cmdResize = New System.Windows.Forms.Button
        Me.txtHeight = New System.Windows.Forms.TextBox
        Me.txtWidth = New System.Windows.Forms.TextBox
        Me.txtLeftVol = New System.Windows.Forms.TextBox
        Me.txtRightVol = New System.Windows.Forms.TextBox
        Me.cmdReplay = New System.Windows.Forms.Button
        Me.cmdBack = New System.Windows.Forms.Button
        Me.cmdGotoNext = New System.Windows.Forms.Button
        Me.lblPos = New System.Windows.Forms.TextBox
        Me.lblTotal = New System.Windows.Forms.TextBox
        Me.txtJumpFrame = New System.Windows.Forms.TextBox
        Me.cmdPlay = New System.Windows.Forms.Button
        Me.cmdStop = New System.Windows.Forms.Button
        Me.cmdFullScreen = New System.Windows.Forms.Button
        Me.cmdPause = New System.Windows.Forms.Button
        Me.cmdSelect = New System.Windows.Forms.Button
        Me.sldPosition = New AxMSComctlLib.AxSlider
        Me.Slider1 = New AxMSComctlLib.AxSlider
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblMovieFile = New System.Windows.Forms.Label
        Me.CommonDialog1Open = New System.Windows.Forms.OpenFileDialog
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.txtStatus = New System.Windows.Forms.TextBox
        Me.lblStatus = New System.Windows.Forms.Label
        Me.picLogo.SuspendLayout()
        CType(Me.cVideoPlayer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PicPlayerControl.SuspendLayout()
        CType(Me.sldPosition, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Slider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picLogo
        '
        Me.picLogo.BackColor = System.Drawing.SystemColors.ControlText
        Me.picLogo.Controls.Add(Me.lblTitle)
        Me.picLogo.Controls.Add(Me.lblAddress)
        Me.picLogo.Cursor = System.Windows.Forms.Cursors.Default
        Me.picLogo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picLogo.Location = New System.Drawing.Point(40, 80)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picLogo.Size = New System.Drawing.Size(457, 169)
        Me.picLogo.TabIndex = 36
        Me.picLogo.TabStop = True
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.Red
        Me.lblTitle.Location = New System.Drawing.Point(8, 32)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle.Size = New System.Drawing.Size(465, 49)
        Me.lblTitle.TabIndex = 38
        Me.lblTitle.Text = "Video Player ActiveX 1.0"
        '
        'lblAddress
        '
        Me.lblAddress.AutoSize = True
        Me.lblAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblAddress.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAddress.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblAddress.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblAddress.Location = New System.Drawing.Point(96, 88)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAddress.Size = New System.Drawing.Size(265, 19)
        Me.lblAddress.TabIndex = 37
        Me.lblAddress.Text = "http://www.sample-vendor.example"
        '
        'cVideoPlayer1
        '
        Me.cVideoPlayer1.Enabled = True
        Me.cVideoPlayer1.Location = New System.Drawing.Point(8, 16)
        Me.cVideoPlayer1.Name = "cVideoPlayer1"
        Me.cVideoPlayer1.OcxState = CType(resources.GetObject("cVideoPlayer1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.cVideoPlayer1.Size = New System.Drawing.Size(521, 289)
        Me.cVideoPlayer1.TabIndex = 35
        '
        'PicPlayerControl
        '
        Me.PicPlayerControl.BackColor = System.Drawing.SystemColors.Control
        Me.PicPlayerControl.Controls.Add(Me.Command2)
        Me.PicPlayerControl.Controls.Add(Me.Command1)
        Me.PicPlayerControl.Controls.Add(Me.chkAudioMode)
        Me.PicPlayerControl.Controls.Add(Me.chkVideoMode)
        Me.PicPlayerControl.Controls.Add(Me.cmdOriginalSize)
        Me.PicPlayerControl.Controls.Add(Me.cmdResize)
        Me.PicPlayerControl.Controls.Add(Me.txtHeight)
        Me.PicPlayerControl.Controls.Add(Me.txtWidth)
        Me.PicPlayerControl.Controls.Add(Me.txtLeftVol)
        Me.PicPlayerControl.Controls.Add(Me.txtRightVol)
        Me.PicPlayerControl.Controls.Add(Me.cmdReplay)
        Me.PicPlayerControl.Controls.Add(Me.cmdBack)
        Me.PicPlayerControl.Controls.Add(Me.cmdGotoNext)
        Me.PicPlayerControl.Controls.Add(Me.lblPos)
        Me.PicPlayerControl.Controls.Add(Me.lblTotal)
        Me.PicPlayerControl.Controls.Add(Me.txtJumpFrame)
        Me.PicPlayerControl.Controls.Add(Me.cmdPlay)
        Me.PicPlayerControl.Controls.Add(Me.cmdStop)
        Me.PicPlayerControl.Controls.Add(Me.cmdFullScreen)
        Me.PicPlayerControl.Controls.Add(Me.cmdPause)
        Me.PicPlayerControl.Controls.Add(Me.cmdSelect)
        Me.PicPlayerControl.Controls.Add(Me.sldPosition)
        Me.PicPlayerControl.Controls.Add(Me.Slider1)
        Me.PicPlayerControl.Controls.Add(Me.Label9)
        Me.PicPlayerControl.Controls.Add(Me.Label8)
        Me.PicPlayerControl.Controls.Add(Me.Label7)
        Me.PicPlayerControl.Controls.Add(Me.Label6)
        Me.PicPlayerControl.Controls.Add(Me.Label5)
        Me.PicPlayerControl.Controls.Add(Me.Label2)
        Me.PicPlayerControl.Controls.Add(Me.Label3)
        Me.PicPlayerControl.Controls.Add(Me.Label4)
        Me.PicPlayerControl.Controls.Add(Me.lblMovieFile)
        Me.PicPlayerControl.Cursor = System.Windows.Forms.Cursors.Default
        Me.PicPlayerControl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PicPlayerControl.Location = New System.Drawing.Point(8, 312)
        Me.PicPlayerControl.Name = "PicPlayerControl"
        Me.PicPlayerControl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PicPlayerControl.Size = New System.Drawing.Size(777, 273)
        Me.PicPlayerControl.TabIndex = 2
        Me.PicPlayerControl.TabStop = True
        '
        'Command2
        '
        Me.Command2.BackColor = System.Drawing.SystemColors.Control
        Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2.Location = New System.Drawing.Point(624, 72)
        Me.Command2.Name = "Command2"
        Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command2.Size = New System.Drawing.Size(97, 25)
        Me.Command2.TabIndex = 34
        Me.Command2.Text = "License"
        Me.Command2.UseVisualStyleBackColor = False
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(624, 40)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(97, 25)
        Me.Command1.TabIndex = 33
        Me.Command1.Text = "About"
        Me.Command1.UseVisualStyleBackColor = False
        '
        'chkAudioMode
        '
        Me.chkAudioMode.BackColor = System.Drawing.SystemColors.Control
        Me.chkAudioMode.Checked = True
        Me.chkAudioMode.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAudioMode.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkAudioMode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAudioMode.Location = New System.Drawing.Point(552, 144)
        Me.chkAudioMode.Name = "chkAudioMode"
        Me.chkAudioMode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkAudioMode.Size = New System.Drawing.Size(169, 17)
        Me.chkAudioMode.TabIndex = 32
        Me.chkAudioMode.Text = "Audio Mode"
        Me.chkAudioMode.UseVisualStyleBackColor = False
        '
        'chkVideoMode
        '
        Me.chkVideoMode.BackColor = System.Drawing.SystemColors.Control
        Me.chkVideoMode.Checked = True
        Me.chkVideoMode.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVideoMode.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkVideoMode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkVideoMode.Location = New System.Drawing.Point(552, 120)
        Me.chkVideoMode.Name = "chkVideoMode"
        Me.chkVideoMode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkVideoMode.Size = New System.Drawing.Size(169, 17)
        Me.chkVideoMode.TabIndex = 31
        Me.chkVideoMode.Text = "Video Mode"
        Me.chkVideoMode.UseVisualStyleBackColor = False
        '
        'cmdOriginalSize
        '
        Me.cmdOriginalSize.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOriginalSize.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOriginalSize.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOriginalSize.Location = New System.Drawing.Point(520, 224)
        Me.cmdOriginalSize.Name = "cmdOriginalSize"
        Me.cmdOriginalSize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOriginalSize.Size = New System.Drawing.Size(97, 25)
        Me.cmdOriginalSize.TabIndex = 30
        Me.cmdOriginalSize.Text = "Original"
        Me.cmdOriginalSize.UseVisualStyleBackColor = False
        '
        'cmdResize
        '
        Me.cmdResize.BackColor = System.Drawing.SystemColors.Control
        Me.cmdResize.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdResize.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdResize.Location = New System.Drawing.Point(416, 224)
        Me.cmdResize.Name = "cmdResize"
        Me.cmdResize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdResize.Size = New System.Drawing.Size(97, 25)
        Me.cmdResize.TabIndex = 29
        Me.cmdResize.Text = "Resize"
        Me.cmdResize.UseVisualStyleBackColor = False
        '
        'txtHeight
        '
        Me.txtHeight.AcceptsReturn = True
        Me.txtHeight.BackColor = System.Drawing.SystemColors.Window
        Me.txtHeight.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHeight.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHeight.Location = New System.Drawing.Point(232, 224)
        Me.txtHeight.MaxLength = 0
        Me.txtHeight.Name = "txtHeight"
        Me.txtHeight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHeight.Size = New System.Drawing.Size(81, 25)
        Me.txtHeight.TabIndex = 26
        Me.txtHeight.Text = "340"
        '
        'txtWidth
        '
        Me.txtWidth.AcceptsReturn = True
        Me.txtWidth.BackColor = System.Drawing.SystemColors.Window
        Me.txtWidth.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtWidth.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtWidth.Location = New System.Drawing.Point(328, 224)
        Me.txtWidth.MaxLength = 0
        Me.txtWidth.Name = "txtWidth"
        Me.txtWidth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtWidth.Size = New System.Drawing.Size(81, 25)
        Me.txtWidth.TabIndex = 25
        Me.txtWidth.Text = "260"
        '
        'txtLeftVol
        '
        Me.txtLeftVol.AcceptsReturn = True
        Me.txtLeftVol.BackColor = System.Drawing.SystemColors.Window
        Me.txtLeftVol.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLeftVol.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLeftVol.Location = New System.Drawing.Point(104, 224)
        Me.txtLeftVol.MaxLength = 0
        Me.txtLeftVol.Name = "txtLeftVol"
        Me.txtLeftVol.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLeftVol.Size = New System.Drawing.Size(81, 25)
        Me.txtLeftVol.TabIndex = 21
        Me.txtLeftVol.Text = "80"
        '
        'txtRightVol
        '
        Me.txtRightVol.AcceptsReturn = True
        Me.txtRightVol.BackColor = System.Drawing.SystemColors.Window
        Me.txtRightVol.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRightVol.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRightVol.Location = New System.Drawing.Point(8, 224)
        Me.txtRightVol.MaxLength = 0
        Me.txtRightVol.Name = "txtRightVol"
        Me.txtRightVol.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRightVol.Size = New System.Drawing.Size(81, 25)
        Me.txtRightVol.TabIndex = 19
        Me.txtRightVol.Text = "80"
        '
        'cmdReplay
        '
        Me.cmdReplay.BackColor = System.Drawing.SystemColors.Control
        Me.cmdReplay.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdReplay.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdReplay.Location = New System.Drawing.Point(520, 40)
        Me.cmdReplay.Name = "cmdReplay"
        Me.cmdReplay.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdReplay.Size = New System.Drawing.Size(97, 25)
        Me.cmdReplay.TabIndex = 18
        Me.cmdReplay.Text = "Replay"
        Me.cmdReplay.UseVisualStyleBackColor = False
        '
        'cmdBack
        '
        Me.cmdBack.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBack.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdBack.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBack.Location = New System.Drawing.Point(208, 128)
        Me.cmdBack.Name = "cmdBack"
        Me.cmdBack.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdBack.Size = New System.Drawing.Size(97, 25)
        Me.cmdBack.TabIndex = 17
        Me.cmdBack.Text = "<< Back"
        Me.cmdBack.UseVisualStyleBackColor = False
        '
        'cmdGotoNext
        '
        Me.cmdGotoNext.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGotoNext.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdGotoNext.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGotoNext.Location = New System.Drawing.Point(416, 128)
        Me.cmdGotoNext.Name = "cmdGotoNext"
        Me.cmdGotoNext.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdGotoNext.Size = New System.Drawing.Size(97, 25)
        Me.cmdGotoNext.TabIndex = 13
        Me.cmdGotoNext.Text = "Next >>"
        Me.cmdGotoNext.UseVisualStyleBackColor = False
        '
        'lblPos
        '
        Me.lblPos.AcceptsReturn = True
        Me.lblPos.BackColor = System.Drawing.SystemColors.Window
        Me.lblPos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.lblPos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblPos.Location = New System.Drawing.Point(8, 128)
        Me.lblPos.MaxLength = 0
        Me.lblPos.Name = "lblPos"
        Me.lblPos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPos.Size = New System.Drawing.Size(81, 25)
        Me.lblPos.TabIndex = 12
        Me.lblPos.Text = "0:00:00"
        '
        'lblTotal
        '
        Me.lblTotal.AcceptsReturn = True
        Me.lblTotal.BackColor = System.Drawing.SystemColors.Window
        Me.lblTotal.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.lblTotal.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblTotal.Location = New System.Drawing.Point(104, 128)
        Me.lblTotal.MaxLength = 0
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTotal.Size = New System.Drawing.Size(81, 25)
        Me.lblTotal.TabIndex = 11
        Me.lblTotal.Text = "0:00:00"
        '
        'txtJumpFrame
        '
        Me.txtJumpFrame.AcceptsReturn = True
        Me.txtJumpFrame.BackColor = System.Drawing.SystemColors.Window
        Me.txtJumpFrame.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtJumpFrame.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtJumpFrame.Location = New System.Drawing.Point(312, 128)
        Me.txtJumpFrame.MaxLength = 0
        Me.txtJumpFrame.Name = "txtJumpFrame"
        Me.txtJumpFrame.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtJumpFrame.Size = New System.Drawing.Size(97, 25)
        Me.txtJumpFrame.TabIndex = 10
        Me.txtJumpFrame.Text = "60"
        '
        'cmdPlay
        '
        Me.cmdPlay.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlay.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPlay.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlay.Location = New System.Drawing.Point(104, 40)
        Me.cmdPlay.Name = "cmdPlay"
        Me.cmdPlay.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPlay.Size = New System.Drawing.Size(97, 25)
        Me.cmdPlay.TabIndex = 8
        Me.cmdPlay.Text = "Play"
        Me.cmdPlay.UseVisualStyleBackColor = False
        '
        'cmdStop
        '
        Me.cmdStop.BackColor = System.Drawing.SystemColors.Control
        Me.cmdStop.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdStop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStop.Location = New System.Drawing.Point(312, 40)
        Me.cmdStop.Name = "cmdStop"
        Me.cmdStop.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdStop.Size = New System.Drawing.Size(97, 25)
        Me.cmdStop.TabIndex = 7
        Me.cmdStop.Text = "Stop"
        Me.cmdStop.UseVisualStyleBackColor = False
        '
        'cmdFullScreen
        '
        Me.cmdFullScreen.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFullScreen.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdFullScreen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFullScreen.Location = New System.Drawing.Point(416, 40)
        Me.cmdFullScreen.Name = "cmdFullScreen"
        Me.cmdFullScreen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdFullScreen.Size = New System.Drawing.Size(97, 25)
        Me.cmdFullScreen.TabIndex = 6
        Me.cmdFullScreen.Text = "Full Screen"
        Me.cmdFullScreen.UseVisualStyleBackColor = False
        '
        'cmdPause
        '
        Me.cmdPause.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPause.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPause.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPause.Location = New System.Drawing.Point(208, 40)
        Me.cmdPause.Name = "cmdPause"
        Me.cmdPause.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPause.Size = New System.Drawing.Size(97, 25)
        Me.cmdPause.TabIndex = 5
        Me.cmdPause.Text = "Pause"
        Me.cmdPause.UseVisualStyleBackColor = False
        '
        'cmdSelect
        '
        Me.cmdSelect.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSelect.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSelect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelect.Location = New System.Drawing.Point(8, 40)
        Me.cmdSelect.Name = "cmdSelect"
        Me.cmdSelect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSelect.Size = New System.Drawing.Size(89, 25)
        Me.cmdSelect.TabIndex = 4
        Me.cmdSelect.Text = "Select Video"
        Me.cmdSelect.UseVisualStyleBackColor = False
        '
        'sldPosition
        '
        Me.sldPosition.Location = New System.Drawing.Point(8, 0)
        Me.sldPosition.Name = "sldPosition"
        Me.sldPosition.OcxState = CType(resources.GetObject("sldPosition.OcxState"), System.Windows.Forms.AxHost.State)
        Me.sldPosition.Size = New System.Drawing.Size(761, 33)
        Me.sldPosition.TabIndex = 3
        '
        'Slider1
        '
        Me.Slider1.Location = New System.Drawing.Point(0, 176)
        Me.Slider1.Name = "Slider1"
        Me.Slider1.OcxState = CType(resources.GetObject("Slider1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Slider1.Size = New System.Drawing.Size(193, 25)
        Me.Slider1.TabIndex = 23
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(232, 208)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(73, 17)
        Me.Label9.TabIndex = 28
        Me.Label9.Text = "Height:"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(328, 208)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(73, 17)
        Me.Label8.TabIndex = 27
        Me.Label8.Text = "Width:"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(8, 160)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(73, 17)
        Me.Label7.TabIndex = 24
        Me.Label7.Text = "Volume:"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(104, 208)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(73, 17)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = "Left Vol:"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 208)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(73, 17)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "Right Vol:"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 112)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(73, 17)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Position"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(104, 112)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(73, 17)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Length"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(312, 112)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(73, 17)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Frame"
        '
        'lblMovieFile
        '
        Me.lblMovieFile.AutoSize = True
        Me.lblMovieFile.BackColor = System.Drawing.SystemColors.Control
        Me.lblMovieFile.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMovieFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMovieFile.Location = New System.Drawing.Point(16, 80)
        Me.lblMovieFile.Name = "lblMovieFile"
        Me.lblMovieFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMovieFile.Size = New System.Drawing.Size(0, 13)
        Me.lblMovieFile.TabIndex = 9
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'txtStatus
        '
        Me.txtStatus.AcceptsReturn = True
        Me.txtStatus.BackColor = System.Drawing.SystemColors.Window
        Me.txtStatus.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtStatus.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtStatus.Location = New System.Drawing.Point(536, 16)
        Me.txtStatus.MaxLength = 0
        Me.txtStatus.Multiline = True
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtStatus.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtStatus.Size = New System.Drawing.Size(249, 289)
        Me.txtStatus.TabIndex = 0
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.BackColor = System.Drawing.SystemColors.Control
        Me.lblStatus.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStatus.Location = New System.Drawing.Point(536, 0)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStatus.Size = New System.Drawing.Size(42, 13)
        Me.lblStatus.TabIndex = 1
        Me.lblStatus.Text = "Status:"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(794, 639)
        Me.Controls.Add(Me.picLogo)
        Me.Controls.Add(Me.cVideoPlayer1)
        Me.Controls.Add(Me.PicPlayerControl)
        Me.Controls.Add(Me.txtStatus)
        Me.Controls.Add(Me.lblStatus)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMain"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Video Player ActiveX Sample"
        Me.picLogo.ResumeLayout(False)
        Me.picLogo.PerformLayout()
        CType(Me.cVideoPlayer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PicPlayerControl.ResumeLayout(False)
        Me.PicPlayerControl.PerformLayout()
        CType(Me.sldPosition, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Slider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
