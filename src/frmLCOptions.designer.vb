<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmLCOptions
#Region "Windows Form Designer generated code " 
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	Private components As System.ComponentModel.IContainer
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.chkCutbefBL = New System.Windows.Forms.CheckBox
        Me.cmdBLDefaults = New System.Windows.Forms.Button
        Me.tbParamBLp = New System.Windows.Forms.TextBox
        Me.tbParamBLs = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblBLp = New System.Windows.Forms.Label
        Me.lblBLs = New System.Windows.Forms.Label
        Me.fraBLCut = New System.Windows.Forms.GroupBox
        Me.chkMMatBL = New System.Windows.Forms.CheckBox
        Me.chkMMatRL = New System.Windows.Forms.CheckBox
        Me.chkMMatTL = New System.Windows.Forms.CheckBox
        Me.cmdRLDefaults = New System.Windows.Forms.Button
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.rbRLToggleLeft = New System.Windows.Forms.RadioButton
        Me.rbRLToggleRight = New System.Windows.Forms.RadioButton
        Me.rbRLToggleLeftThenRight = New System.Windows.Forms.RadioButton
        Me.rbRLToggleLeftAndRight = New System.Windows.Forms.RadioButton
        Me.tbParamRLr = New System.Windows.Forms.TextBox
        Me.tbParamRLs = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.lblRLr = New System.Windows.Forms.Label
        Me.lblRLs = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.cmdWMDefaults = New System.Windows.Forms.Button
        Me.tbParamWMr = New System.Windows.Forms.TextBox
        Me.tbParamWMs = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.lblWMr = New System.Windows.Forms.Label
        Me.lblWMs = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.cmdApply = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cmdTLDefaults = New System.Windows.Forms.Button
        Me.tbParamTLs = New System.Windows.Forms.TextBox
        Me.tbParamTLp = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblTLs = New System.Windows.Forms.Label
        Me.lblTLp = New System.Windows.Forms.Label
        Me.picOptions = New Microsoft.VisualBasic.Compatibility.VB6.PanelArray(Me.components)
        Me.tabControlOptions = New System.Windows.Forms.TabControl
        Me.tab1_topLogo = New System.Windows.Forms.TabPage
        Me.tab2_bottomLogo = New System.Windows.Forms.TabPage
        Me.tab3_watermark = New System.Windows.Forms.TabPage
        Me.tab4_marginMessage = New System.Windows.Forms.TabPage
        Me.trackbarTopLogo = New System.Windows.Forms.TrackBar
        Me.trackbarBottomLogo = New System.Windows.Forms.TrackBar
        Me.fraBLCut.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.picOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabControlOptions.SuspendLayout()
        Me.tab1_topLogo.SuspendLayout()
        Me.tab2_bottomLogo.SuspendLayout()
        Me.tab3_watermark.SuspendLayout()
        Me.tab4_marginMessage.SuspendLayout()
        CType(Me.trackbarTopLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trackbarBottomLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkCutbefBL
        '
        Me.chkCutbefBL.BackColor = System.Drawing.SystemColors.Control
        Me.chkCutbefBL.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkCutbefBL.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCutbefBL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCutbefBL.Location = New System.Drawing.Point(10, 272)
        Me.chkCutbefBL.Name = "chkCutbefBL"
        Me.chkCutbefBL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkCutbefBL.Size = New System.Drawing.Size(212, 24)
        Me.chkCutbefBL.TabIndex = 56
        Me.chkCutbefBL.Text = "Cut before all bottom graphics"
        Me.chkCutbefBL.Visible = False
        '
        'cmdBLDefaults
        '
        Me.cmdBLDefaults.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBLDefaults.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdBLDefaults.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBLDefaults.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBLDefaults.Location = New System.Drawing.Point(160, 299)
        Me.cmdBLDefaults.Name = "cmdBLDefaults"
        Me.cmdBLDefaults.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdBLDefaults.Size = New System.Drawing.Size(92, 33)
        Me.cmdBLDefaults.TabIndex = 34
        Me.cmdBLDefaults.Text = "&Defaults"
        '
        'tbParamBLp
        '
        Me.tbParamBLp.AcceptsReturn = True
        Me.tbParamBLp.AutoSize = False
        Me.tbParamBLp.BackColor = System.Drawing.SystemColors.Window
        Me.tbParamBLp.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tbParamBLp.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbParamBLp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbParamBLp.Location = New System.Drawing.Point(340, 117)
        Me.tbParamBLp.MaxLength = 3
        Me.tbParamBLp.Name = "tbParamBLp"
        Me.tbParamBLp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbParamBLp.Size = New System.Drawing.Size(51, 26)
        Me.tbParamBLp.TabIndex = 16
        Me.tbParamBLp.Text = ""
        '
        'tbParamBLs
        '
        Me.tbParamBLs.AcceptsReturn = True
        Me.tbParamBLs.AutoSize = False
        Me.tbParamBLs.BackColor = System.Drawing.SystemColors.Window
        Me.tbParamBLs.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tbParamBLs.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbParamBLs.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbParamBLs.Location = New System.Drawing.Point(340, 75)
        Me.tbParamBLs.MaxLength = 3
        Me.tbParamBLs.Name = "tbParamBLs"
        Me.tbParamBLs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbParamBLs.Size = New System.Drawing.Size(51, 25)
        Me.tbParamBLs.TabIndex = 15
        Me.tbParamBLs.Text = ""
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.SystemColors.Control
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(160, 190)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(92, 23)
        Me.Label24.TabIndex = 50
        Me.Label24.Text = "Medium"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.SystemColors.Control
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(85, 160)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(242, 23)
        Me.Label23.TabIndex = 48
        Me.Label23.Text = "Bottom Logo Print Speed"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.SystemColors.Control
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(20, 190)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(92, 23)
        Me.Label22.TabIndex = 47
        Me.Label22.Text = "Low"
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(300, 190)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(92, 23)
        Me.Label21.TabIndex = 46
        Me.Label21.Text = "High"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(0, 11)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(411, 22)
        Me.Label15.TabIndex = 38
        Me.Label15.Text = "All parameters are in dot rows, unless otherwise noted."
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(0, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(411, 22)
        Me.Label4.TabIndex = 37
        Me.Label4.Text = "(1 dot = 0.125 mm = 1/200"")"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblBLp
        '
        Me.lblBLp.BackColor = System.Drawing.SystemColors.Control
        Me.lblBLp.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBLp.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBLp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBLp.Location = New System.Drawing.Point(0, 117)
        Me.lblBLp.Name = "lblBLp"
        Me.lblBLp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBLp.Size = New System.Drawing.Size(331, 23)
        Me.lblBLp.TabIndex = 14
        Me.lblBLp.Text = "Distance from end of bottom logo to end of receipt"
        Me.lblBLp.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblBLs
        '
        Me.lblBLs.BackColor = System.Drawing.SystemColors.Control
        Me.lblBLs.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBLs.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBLs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBLs.Location = New System.Drawing.Point(22, 75)
        Me.lblBLs.Name = "lblBLs"
        Me.lblBLs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBLs.Size = New System.Drawing.Size(315, 40)
        Me.lblBLs.TabIndex = 13
        Me.lblBLs.Text = "Distance from bottom of print data to start of bottom logo"
        '
        'fraBLCut
        '
        Me.fraBLCut.BackColor = System.Drawing.SystemColors.Control
        Me.fraBLCut.Controls.Add(Me.chkMMatBL)
        Me.fraBLCut.Controls.Add(Me.chkMMatRL)
        Me.fraBLCut.Controls.Add(Me.chkMMatTL)
        Me.fraBLCut.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraBLCut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraBLCut.Location = New System.Drawing.Point(200, 160)
        Me.fraBLCut.Name = "fraBLCut"
        Me.fraBLCut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraBLCut.Size = New System.Drawing.Size(212, 119)
        Me.fraBLCut.TabIndex = 52
        Me.fraBLCut.TabStop = False
        Me.fraBLCut.Text = "Margin Message"
        Me.fraBLCut.Visible = False
        '
        'chkMMatBL
        '
        Me.chkMMatBL.BackColor = System.Drawing.SystemColors.Control
        Me.chkMMatBL.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMMatBL.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMMatBL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMMatBL.Location = New System.Drawing.Point(20, 87)
        Me.chkMMatBL.Name = "chkMMatBL"
        Me.chkMMatBL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMMatBL.Size = New System.Drawing.Size(162, 24)
        Me.chkMMatBL.TabIndex = 55
        Me.chkMMatBL.Text = "at bottom logo"
        '
        'chkMMatRL
        '
        Me.chkMMatRL.BackColor = System.Drawing.SystemColors.Control
        Me.chkMMatRL.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMMatRL.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMMatRL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMMatRL.Location = New System.Drawing.Point(20, 47)
        Me.chkMMatRL.Name = "chkMMatRL"
        Me.chkMMatRL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMMatRL.Size = New System.Drawing.Size(152, 34)
        Me.chkMMatRL.TabIndex = 54
        Me.chkMMatRL.Text = "at bar codes and middle logos"
        '
        'chkMMatTL
        '
        Me.chkMMatTL.BackColor = System.Drawing.SystemColors.Control
        Me.chkMMatTL.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMMatTL.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMMatTL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMMatTL.Location = New System.Drawing.Point(20, 18)
        Me.chkMMatTL.Name = "chkMMatTL"
        Me.chkMMatTL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMMatTL.Size = New System.Drawing.Size(132, 24)
        Me.chkMMatTL.TabIndex = 53
        Me.chkMMatTL.Text = "at top logo"
        '
        'cmdRLDefaults
        '
        Me.cmdRLDefaults.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRLDefaults.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRLDefaults.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRLDefaults.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRLDefaults.Location = New System.Drawing.Point(160, 299)
        Me.cmdRLDefaults.Name = "cmdRLDefaults"
        Me.cmdRLDefaults.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRLDefaults.Size = New System.Drawing.Size(92, 33)
        Me.cmdRLDefaults.TabIndex = 36
        Me.cmdRLDefaults.Text = "&Defaults"
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.rbRLToggleLeft)
        Me.Frame1.Controls.Add(Me.rbRLToggleRight)
        Me.Frame1.Controls.Add(Me.rbRLToggleLeftThenRight)
        Me.Frame1.Controls.Add(Me.rbRLToggleLeftAndRight)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(0, 160)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(191, 118)
        Me.Frame1.TabIndex = 29
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "&Toggle Mode"
        '
        'rbRLToggleLeft
        '
        Me.rbRLToggleLeft.BackColor = System.Drawing.SystemColors.Control
        Me.rbRLToggleLeft.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbRLToggleLeft.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbRLToggleLeft.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbRLToggleLeft.Location = New System.Drawing.Point(20, 85)
        Me.rbRLToggleLeft.Name = "rbRLToggleLeft"
        Me.rbRLToggleLeft.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbRLToggleLeft.Size = New System.Drawing.Size(163, 23)
        Me.rbRLToggleLeft.TabIndex = 33
        Me.rbRLToggleLeft.TabStop = True
        Me.rbRLToggleLeft.Text = "&Left Margin Only"
        '
        'rbRLToggleRight
        '
        Me.rbRLToggleRight.BackColor = System.Drawing.SystemColors.Control
        Me.rbRLToggleRight.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbRLToggleRight.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbRLToggleRight.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbRLToggleRight.Location = New System.Drawing.Point(20, 64)
        Me.rbRLToggleRight.Name = "rbRLToggleRight"
        Me.rbRLToggleRight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbRLToggleRight.Size = New System.Drawing.Size(163, 22)
        Me.rbRLToggleRight.TabIndex = 32
        Me.rbRLToggleRight.TabStop = True
        Me.rbRLToggleRight.Text = "&Right Margin Only"
        '
        'rbRLToggleLeftThenRight
        '
        Me.rbRLToggleLeftThenRight.BackColor = System.Drawing.SystemColors.Control
        Me.rbRLToggleLeftThenRight.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbRLToggleLeftThenRight.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbRLToggleLeftThenRight.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbRLToggleLeftThenRight.Location = New System.Drawing.Point(20, 43)
        Me.rbRLToggleLeftThenRight.Name = "rbRLToggleLeftThenRight"
        Me.rbRLToggleLeftThenRight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbRLToggleLeftThenRight.Size = New System.Drawing.Size(163, 22)
        Me.rbRLToggleLeftThenRight.TabIndex = 31
        Me.rbRLToggleLeftThenRight.TabStop = True
        Me.rbRLToggleLeftThenRight.Text = "&Alternating"
        '
        'rbRLToggleLeftAndRight
        '
        Me.rbRLToggleLeftAndRight.BackColor = System.Drawing.SystemColors.Control
        Me.rbRLToggleLeftAndRight.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbRLToggleLeftAndRight.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbRLToggleLeftAndRight.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbRLToggleLeftAndRight.Location = New System.Drawing.Point(20, 21)
        Me.rbRLToggleLeftAndRight.Name = "rbRLToggleLeftAndRight"
        Me.rbRLToggleLeftAndRight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbRLToggleLeftAndRight.Size = New System.Drawing.Size(163, 23)
        Me.rbRLToggleLeftAndRight.TabIndex = 30
        Me.rbRLToggleLeftAndRight.TabStop = True
        Me.rbRLToggleLeftAndRight.Text = "&Both Sides"
        '
        'tbParamRLr
        '
        Me.tbParamRLr.AcceptsReturn = True
        Me.tbParamRLr.AutoSize = False
        Me.tbParamRLr.BackColor = System.Drawing.SystemColors.Window
        Me.tbParamRLr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tbParamRLr.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbParamRLr.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbParamRLr.Location = New System.Drawing.Point(340, 117)
        Me.tbParamRLr.MaxLength = 3
        Me.tbParamRLr.Name = "tbParamRLr"
        Me.tbParamRLr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbParamRLr.Size = New System.Drawing.Size(51, 26)
        Me.tbParamRLr.TabIndex = 28
        Me.tbParamRLr.Text = ""
        '
        'tbParamRLs
        '
        Me.tbParamRLs.AcceptsReturn = True
        Me.tbParamRLs.AutoSize = False
        Me.tbParamRLs.BackColor = System.Drawing.SystemColors.Window
        Me.tbParamRLs.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tbParamRLs.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbParamRLs.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbParamRLs.Location = New System.Drawing.Point(340, 75)
        Me.tbParamRLs.MaxLength = 3
        Me.tbParamRLs.Name = "tbParamRLs"
        Me.tbParamRLs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbParamRLs.Size = New System.Drawing.Size(51, 25)
        Me.tbParamRLs.TabIndex = 27
        Me.tbParamRLs.Text = ""
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(0, 32)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(411, 22)
        Me.Label14.TabIndex = 26
        Me.Label14.Text = "(1 dot = 0.125 mm = 1/200"")"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblRLr
        '
        Me.lblRLr.BackColor = System.Drawing.SystemColors.Control
        Me.lblRLr.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRLr.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRLr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRLr.Location = New System.Drawing.Point(0, 117)
        Me.lblRLr.Name = "lblRLr"
        Me.lblRLr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRLr.Size = New System.Drawing.Size(331, 23)
        Me.lblRLr.TabIndex = 25
        Me.lblRLr.Text = "Dist. between consecutive margin messages in mm"
        Me.lblRLr.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblRLs
        '
        Me.lblRLs.BackColor = System.Drawing.SystemColors.Control
        Me.lblRLs.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRLs.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRLs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRLs.Location = New System.Drawing.Point(0, 75)
        Me.lblRLs.Name = "lblRLs"
        Me.lblRLs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRLs.Size = New System.Drawing.Size(331, 22)
        Me.lblRLs.TabIndex = 24
        Me.lblRLs.Text = "Distance from start of print data to margin message"
        Me.lblRLs.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(0, 11)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(411, 22)
        Me.Label11.TabIndex = 23
        Me.Label11.Text = "All parameters are in dot rows, unless otherwise noted."
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmdWMDefaults
        '
        Me.cmdWMDefaults.BackColor = System.Drawing.SystemColors.Control
        Me.cmdWMDefaults.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdWMDefaults.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdWMDefaults.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdWMDefaults.Location = New System.Drawing.Point(160, 299)
        Me.cmdWMDefaults.Name = "cmdWMDefaults"
        Me.cmdWMDefaults.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdWMDefaults.Size = New System.Drawing.Size(92, 33)
        Me.cmdWMDefaults.TabIndex = 35
        Me.cmdWMDefaults.Text = "&Defaults"
        '
        'tbParamWMr
        '
        Me.tbParamWMr.AcceptsReturn = True
        Me.tbParamWMr.AutoSize = False
        Me.tbParamWMr.BackColor = System.Drawing.SystemColors.Window
        Me.tbParamWMr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tbParamWMr.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbParamWMr.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbParamWMr.Location = New System.Drawing.Point(340, 117)
        Me.tbParamWMr.MaxLength = 3
        Me.tbParamWMr.Name = "tbParamWMr"
        Me.tbParamWMr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbParamWMr.Size = New System.Drawing.Size(51, 26)
        Me.tbParamWMr.TabIndex = 22
        Me.tbParamWMr.Text = ""
        '
        'tbParamWMs
        '
        Me.tbParamWMs.AcceptsReturn = True
        Me.tbParamWMs.AutoSize = False
        Me.tbParamWMs.BackColor = System.Drawing.SystemColors.Window
        Me.tbParamWMs.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tbParamWMs.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbParamWMs.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbParamWMs.Location = New System.Drawing.Point(340, 75)
        Me.tbParamWMs.MaxLength = 3
        Me.tbParamWMs.Name = "tbParamWMs"
        Me.tbParamWMs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbParamWMs.Size = New System.Drawing.Size(51, 25)
        Me.tbParamWMs.TabIndex = 21
        Me.tbParamWMs.Text = ""
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(0, 32)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(411, 22)
        Me.Label10.TabIndex = 20
        Me.Label10.Text = "(1 dot = 0.125 mm = 1/200"")"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblWMr
        '
        Me.lblWMr.BackColor = System.Drawing.SystemColors.Control
        Me.lblWMr.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblWMr.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWMr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWMr.Location = New System.Drawing.Point(0, 117)
        Me.lblWMr.Name = "lblWMr"
        Me.lblWMr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWMr.Size = New System.Drawing.Size(331, 23)
        Me.lblWMr.TabIndex = 19
        Me.lblWMr.Text = "Distance between consecutive watermarks in mm"
        Me.lblWMr.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblWMs
        '
        Me.lblWMs.BackColor = System.Drawing.SystemColors.Control
        Me.lblWMs.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblWMs.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWMs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWMs.Location = New System.Drawing.Point(0, 75)
        Me.lblWMs.Name = "lblWMs"
        Me.lblWMs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWMs.Size = New System.Drawing.Size(331, 22)
        Me.lblWMs.TabIndex = 18
        Me.lblWMs.Text = "Distance from start of print data to watermark"
        Me.lblWMs.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(0, 11)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(411, 22)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "All parameters are in dot rows, unless otherwise noted."
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmdApply
        '
        Me.cmdApply.BackColor = System.Drawing.SystemColors.Control
        Me.cmdApply.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdApply.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdApply.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdApply.Location = New System.Drawing.Point(280, 397)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdApply.Size = New System.Drawing.Size(92, 33)
        Me.cmdApply.TabIndex = 5
        Me.cmdApply.Text = "&Apply"
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(180, 395)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(92, 33)
        Me.cmdCancel.TabIndex = 4
        Me.cmdCancel.Text = "Cancel"
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(80, 395)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(92, 33)
        Me.cmdOK.TabIndex = 3
        Me.cmdOK.Text = "OK"
        '
        'cmdTLDefaults
        '
        Me.cmdTLDefaults.BackColor = System.Drawing.SystemColors.Control
        Me.cmdTLDefaults.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdTLDefaults.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTLDefaults.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdTLDefaults.Location = New System.Drawing.Point(160, 299)
        Me.cmdTLDefaults.Name = "cmdTLDefaults"
        Me.cmdTLDefaults.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdTLDefaults.Size = New System.Drawing.Size(92, 33)
        Me.cmdTLDefaults.TabIndex = 2
        Me.cmdTLDefaults.Text = "&Defaults"
        '
        'tbParamTLs
        '
        Me.tbParamTLs.AcceptsReturn = True
        Me.tbParamTLs.AutoSize = False
        Me.tbParamTLs.BackColor = System.Drawing.SystemColors.Window
        Me.tbParamTLs.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tbParamTLs.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbParamTLs.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbParamTLs.Location = New System.Drawing.Point(340, 75)
        Me.tbParamTLs.MaxLength = 3
        Me.tbParamTLs.Name = "tbParamTLs"
        Me.tbParamTLs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbParamTLs.Size = New System.Drawing.Size(51, 25)
        Me.tbParamTLs.TabIndex = 0
        Me.tbParamTLs.Text = ""
        '
        'tbParamTLp
        '
        Me.tbParamTLp.AcceptsReturn = True
        Me.tbParamTLp.AutoSize = False
        Me.tbParamTLp.BackColor = System.Drawing.SystemColors.Window
        Me.tbParamTLp.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tbParamTLp.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbParamTLp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbParamTLp.Location = New System.Drawing.Point(340, 117)
        Me.tbParamTLp.MaxLength = 3
        Me.tbParamTLp.Name = "tbParamTLp"
        Me.tbParamTLp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbParamTLp.Size = New System.Drawing.Size(51, 26)
        Me.tbParamTLp.TabIndex = 1
        Me.tbParamTLp.Text = ""
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(60, 96)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(201, 22)
        Me.Label1.TabIndex = 51
        Me.Label1.Text = "(*This value can be negative.)"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(160, 210)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(92, 23)
        Me.Label18.TabIndex = 45
        Me.Label18.Text = "Medium"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(85, 160)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(242, 23)
        Me.Label20.TabIndex = 43
        Me.Label20.Text = "Top Logo Print Speed"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(20, 210)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(92, 23)
        Me.Label19.TabIndex = 42
        Me.Label19.Text = "Low"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(300, 210)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(92, 23)
        Me.Label17.TabIndex = 41
        Me.Label17.Text = "High"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(0, 11)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(339, 19)
        Me.Label16.TabIndex = 40
        Me.Label16.Text = "All parameters are in dot rows, unless otherwise noted."
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(0, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(411, 22)
        Me.Label2.TabIndex = 39
        Me.Label2.Text = "(1 dot = 0.125 mm = 1/200"")"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTLs
        '
        Me.lblTLs.BackColor = System.Drawing.SystemColors.Control
        Me.lblTLs.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTLs.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTLs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTLs.Location = New System.Drawing.Point(10, 75)
        Me.lblTLs.Name = "lblTLs"
        Me.lblTLs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTLs.Size = New System.Drawing.Size(321, 22)
        Me.lblTLs.TabIndex = 12
        Me.lblTLs.Text = "Distance from top of receipt to start of top logo*"
        Me.lblTLs.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTLp
        '
        Me.lblTLp.BackColor = System.Drawing.SystemColors.Control
        Me.lblTLp.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTLp.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTLp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTLp.Location = New System.Drawing.Point(8, 117)
        Me.lblTLp.Name = "lblTLp"
        Me.lblTLp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTLp.Size = New System.Drawing.Size(328, 23)
        Me.lblTLp.TabIndex = 11
        Me.lblTLp.Text = "Distance from bottom of top logo to start of print data "
        Me.lblTLp.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tabControlOptions
        '
        Me.tabControlOptions.Controls.Add(Me.tab1_topLogo)
        Me.tabControlOptions.Controls.Add(Me.tab2_bottomLogo)
        Me.tabControlOptions.Controls.Add(Me.tab3_watermark)
        Me.tabControlOptions.Controls.Add(Me.tab4_marginMessage)
        Me.tabControlOptions.Location = New System.Drawing.Point(16, 16)
        Me.tabControlOptions.Name = "tabControlOptions"
        Me.tabControlOptions.SelectedIndex = 0
        Me.tabControlOptions.Size = New System.Drawing.Size(416, 368)
        Me.tabControlOptions.TabIndex = 11
        '
        'tab1_topLogo
        '
        Me.tab1_topLogo.BackColor = System.Drawing.SystemColors.Control
        Me.tab1_topLogo.Controls.Add(Me.trackbarTopLogo)
        Me.tab1_topLogo.Controls.Add(Me.cmdTLDefaults)
        Me.tab1_topLogo.Controls.Add(Me.tbParamTLs)
        Me.tab1_topLogo.Controls.Add(Me.tbParamTLp)
        Me.tab1_topLogo.Controls.Add(Me.Label1)
        Me.tab1_topLogo.Controls.Add(Me.Label18)
        Me.tab1_topLogo.Controls.Add(Me.Label20)
        Me.tab1_topLogo.Controls.Add(Me.Label19)
        Me.tab1_topLogo.Controls.Add(Me.Label17)
        Me.tab1_topLogo.Controls.Add(Me.Label16)
        Me.tab1_topLogo.Controls.Add(Me.Label2)
        Me.tab1_topLogo.Controls.Add(Me.lblTLs)
        Me.tab1_topLogo.Controls.Add(Me.lblTLp)
        Me.tab1_topLogo.Cursor = System.Windows.Forms.Cursors.Default
        Me.tab1_topLogo.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tab1_topLogo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tab1_topLogo.Location = New System.Drawing.Point(4, 25)
        Me.tab1_topLogo.Name = "tab1_topLogo"
        Me.tab1_topLogo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tab1_topLogo.Size = New System.Drawing.Size(408, 339)
        Me.tab1_topLogo.TabIndex = 0
        Me.tab1_topLogo.Text = "Top Logo"
        '
        'tab2_bottomLogo
        '
        Me.tab2_bottomLogo.BackColor = System.Drawing.SystemColors.Control
        Me.tab2_bottomLogo.Controls.Add(Me.trackbarBottomLogo)
        Me.tab2_bottomLogo.Controls.Add(Me.chkCutbefBL)
        Me.tab2_bottomLogo.Controls.Add(Me.cmdBLDefaults)
        Me.tab2_bottomLogo.Controls.Add(Me.tbParamBLp)
        Me.tab2_bottomLogo.Controls.Add(Me.tbParamBLs)
        Me.tab2_bottomLogo.Controls.Add(Me.Label24)
        Me.tab2_bottomLogo.Controls.Add(Me.Label23)
        Me.tab2_bottomLogo.Controls.Add(Me.Label22)
        Me.tab2_bottomLogo.Controls.Add(Me.Label21)
        Me.tab2_bottomLogo.Controls.Add(Me.Label15)
        Me.tab2_bottomLogo.Controls.Add(Me.Label4)
        Me.tab2_bottomLogo.Controls.Add(Me.lblBLp)
        Me.tab2_bottomLogo.Controls.Add(Me.lblBLs)
        Me.tab2_bottomLogo.Cursor = System.Windows.Forms.Cursors.Default
        Me.tab2_bottomLogo.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tab2_bottomLogo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tab2_bottomLogo.Location = New System.Drawing.Point(4, 25)
        Me.tab2_bottomLogo.Name = "tab2_bottomLogo"
        Me.tab2_bottomLogo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tab2_bottomLogo.Size = New System.Drawing.Size(408, 339)
        Me.tab2_bottomLogo.TabIndex = 1
        Me.tab2_bottomLogo.Text = "Bottom Logo"
        '
        'tab3_watermark
        '
        Me.tab3_watermark.BackColor = System.Drawing.SystemColors.Control
        Me.tab3_watermark.Controls.Add(Me.cmdWMDefaults)
        Me.tab3_watermark.Controls.Add(Me.tbParamWMr)
        Me.tab3_watermark.Controls.Add(Me.tbParamWMs)
        Me.tab3_watermark.Controls.Add(Me.Label10)
        Me.tab3_watermark.Controls.Add(Me.lblWMr)
        Me.tab3_watermark.Controls.Add(Me.lblWMs)
        Me.tab3_watermark.Controls.Add(Me.Label7)
        Me.tab3_watermark.Cursor = System.Windows.Forms.Cursors.Default
        Me.tab3_watermark.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tab3_watermark.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tab3_watermark.Location = New System.Drawing.Point(4, 25)
        Me.tab3_watermark.Name = "tab3_watermark"
        Me.tab3_watermark.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tab3_watermark.Size = New System.Drawing.Size(408, 339)
        Me.tab3_watermark.TabIndex = 2
        Me.tab3_watermark.Text = "Watermark"
        '
        'tab4_marginMessage
        '
        Me.tab4_marginMessage.BackColor = System.Drawing.SystemColors.Control
        Me.tab4_marginMessage.Controls.Add(Me.fraBLCut)
        Me.tab4_marginMessage.Controls.Add(Me.cmdRLDefaults)
        Me.tab4_marginMessage.Controls.Add(Me.Frame1)
        Me.tab4_marginMessage.Controls.Add(Me.tbParamRLr)
        Me.tab4_marginMessage.Controls.Add(Me.tbParamRLs)
        Me.tab4_marginMessage.Controls.Add(Me.Label14)
        Me.tab4_marginMessage.Controls.Add(Me.lblRLr)
        Me.tab4_marginMessage.Controls.Add(Me.lblRLs)
        Me.tab4_marginMessage.Controls.Add(Me.Label11)
        Me.tab4_marginMessage.Cursor = System.Windows.Forms.Cursors.Default
        Me.tab4_marginMessage.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tab4_marginMessage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tab4_marginMessage.Location = New System.Drawing.Point(4, 25)
        Me.tab4_marginMessage.Name = "tab4_marginMessage"
        Me.tab4_marginMessage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tab4_marginMessage.Size = New System.Drawing.Size(408, 339)
        Me.tab4_marginMessage.TabIndex = 3
        Me.tab4_marginMessage.Text = "Margin Message"
        '
        'trackbarTopLogo
        '
        Me.trackbarTopLogo.Location = New System.Drawing.Point(16, 240)
        Me.trackbarTopLogo.Maximum = 100
        Me.trackbarTopLogo.Name = "trackbarTopLogo"
        Me.trackbarTopLogo.Size = New System.Drawing.Size(376, 56)
        Me.trackbarTopLogo.TabIndex = 52
        Me.trackbarTopLogo.TickFrequency = 10
        '
        'trackbarBottomLogo
        '
        Me.trackbarBottomLogo.Location = New System.Drawing.Point(16, 216)
        Me.trackbarBottomLogo.Maximum = 100
        Me.trackbarBottomLogo.Name = "trackbarBottomLogo"
        Me.trackbarBottomLogo.Size = New System.Drawing.Size(384, 56)
        Me.trackbarBottomLogo.TabIndex = 57
        Me.trackbarBottomLogo.TickFrequency = 10
        '
        'frmLCOptions
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 16)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(450, 458)
        Me.Controls.Add(Me.tabControlOptions)
        Me.Controls.Add(Me.cmdApply)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(214, 125)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLCOptions"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Advanced Legacy Colorization Parameters"
        Me.fraBLCut.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        CType(Me.picOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabControlOptions.ResumeLayout(False)
        Me.tab1_topLogo.ResumeLayout(False)
        Me.tab2_bottomLogo.ResumeLayout(False)
        Me.tab3_watermark.ResumeLayout(False)
        Me.tab4_marginMessage.ResumeLayout(False)
        CType(Me.trackbarTopLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trackbarBottomLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents chkCutbefBL As System.Windows.Forms.CheckBox
    Public WithEvents cmdBLDefaults As System.Windows.Forms.Button
    Public WithEvents tbParamBLp As System.Windows.Forms.TextBox
    Public WithEvents tbParamBLs As System.Windows.Forms.TextBox
    Public WithEvents Label24 As System.Windows.Forms.Label
    Public WithEvents Label23 As System.Windows.Forms.Label
    Public WithEvents Label22 As System.Windows.Forms.Label
    Public WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents lblBLp As System.Windows.Forms.Label
    Public WithEvents lblBLs As System.Windows.Forms.Label
    Public WithEvents chkMMatBL As System.Windows.Forms.CheckBox
    Public WithEvents chkMMatRL As System.Windows.Forms.CheckBox
    Public WithEvents chkMMatTL As System.Windows.Forms.CheckBox
    Public WithEvents lblRLs As System.Windows.Forms.Label
    Public WithEvents fraBLCut As System.Windows.Forms.GroupBox
    Public WithEvents cmdRLDefaults As System.Windows.Forms.Button
    Public WithEvents rbRLToggleLeft As System.Windows.Forms.RadioButton
    Public WithEvents tbParamTLs As System.Windows.Forms.TextBox
    Public WithEvents rbRLToggleRight As System.Windows.Forms.RadioButton
    Public WithEvents rbRLToggleLeftThenRight As System.Windows.Forms.RadioButton
    Public WithEvents rbRLToggleLeftAndRight As System.Windows.Forms.RadioButton
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents tbParamRLr As System.Windows.Forms.TextBox
    Public WithEvents tbParamRLs As System.Windows.Forms.TextBox
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents lblRLr As System.Windows.Forms.Label
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents cmdWMDefaults As System.Windows.Forms.Button
    Public WithEvents tbParamWMr As System.Windows.Forms.TextBox
    Public WithEvents tbParamWMs As System.Windows.Forms.TextBox
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents lblWMr As System.Windows.Forms.Label
    Public WithEvents lblWMs As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents cmdApply As System.Windows.Forms.Button
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents cmdOK As System.Windows.Forms.Button
    Public WithEvents cmdTLDefaults As System.Windows.Forms.Button
    Public WithEvents tbParamTLp As System.Windows.Forms.TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents lblTLs As System.Windows.Forms.Label
    Public WithEvents lblTLp As System.Windows.Forms.Label
    Public WithEvents picOptions As Microsoft.VisualBasic.Compatibility.VB6.PanelArray
    Friend WithEvents tabControlOptions As System.Windows.Forms.TabControl
    Friend WithEvents tab1_topLogo As System.Windows.Forms.TabPage
    Friend WithEvents tab2_bottomLogo As System.Windows.Forms.TabPage
    Friend WithEvents tab3_watermark As System.Windows.Forms.TabPage
    Friend WithEvents tab4_marginMessage As System.Windows.Forms.TabPage
    Friend WithEvents trackbarTopLogo As System.Windows.Forms.TrackBar
    Friend WithEvents trackbarBottomLogo As System.Windows.Forms.TrackBar
#End Region 
End Class
