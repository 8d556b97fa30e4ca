Partial Class AutoSetMainForm
	Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
	'警告: 以下のプロシージャはウィンドウ フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。  
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponentPart6()
		'
		'chkUchidomeCom2_1
		'
		Me.chkUchidomeCom2_1.Name = "chkUchidomeCom2_1"
		Me.chkUchidomeCom2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkUchidomeCom2_1.Size = New System.Drawing.Size(66, 16)
		Me.chkUchidomeCom2_1.TabIndex = 23
		Me.chkUchidomeCom2_1.Text = "条件12："
		Me.chkUchidomeCom2_1.UseVisualStyleBackColor = False
		'
		'txtUchidomeCom2_Kingaku
		'
		Me.txtUchidomeCom2_Kingaku.AcceptsReturn = True
		Me.txtUchidomeCom2_Kingaku.BackColor = System.Drawing.SystemColors.Window
		Me.txtUchidomeCom2_Kingaku.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtUchidomeCom2_Kingaku.Enabled = False
		Me.txtUchidomeCom2_Kingaku.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.txtUchidomeCom2_Kingaku.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtUchidomeCom2_Kingaku.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtUchidomeCom2_Kingaku.Location = New System.Drawing.Point(175, 310)
		Me.txtUchidomeCom2_Kingaku.MaxLength = 7
		Me.txtUchidomeCom2_Kingaku.Name = "txtUchidomeCom2_Kingaku"
		Me.txtUchidomeCom2_Kingaku.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtUchidomeCom2_Kingaku.Size = New System.Drawing.Size(55, 19)
		Me.txtUchidomeCom2_Kingaku.TabIndex = 24
		Me.txtUchidomeCom2_Kingaku.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'chkUchidome1_2
		'
		Me.chkUchidome1_2.AutoSize = True
		Me.chkUchidome1_2.BackColor = System.Drawing.Color.Transparent
		Me.chkUchidome1_2.Checked = True
		Me.chkUchidome1_2.CheckState = System.Windows.Forms.CheckState.Indeterminate
		Me.chkUchidome1_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkUchidome1_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.chkUchidome1_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkUchidome1_2.Location = New System.Drawing.Point(16, 29)
		Me.chkUchidome1_2.Name = "chkUchidome1_2"
		Me.chkUchidome1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkUchidome1_2.Size = New System.Drawing.Size(62, 16)
		Me.chkUchidome1_2.TabIndex = 1
		Me.chkUchidome1_2.Text = "条件１："
		Me.chkUchidome1_2.UseVisualStyleBackColor = False
		'
		'cboUchidomeCom2_RenzokuKaisu
		'
		Me.cboUchidomeCom2_RenzokuKaisu.BackColor = System.Drawing.SystemColors.Window
		Me.cboUchidomeCom2_RenzokuKaisu.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboUchidomeCom2_RenzokuKaisu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboUchidomeCom2_RenzokuKaisu.Enabled = False
		Me.cboUchidomeCom2_RenzokuKaisu.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.cboUchidomeCom2_RenzokuKaisu.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboUchidomeCom2_RenzokuKaisu.Location = New System.Drawing.Point(187, 259)
		Me.cboUchidomeCom2_RenzokuKaisu.Name = "cboUchidomeCom2_RenzokuKaisu"
		Me.cboUchidomeCom2_RenzokuKaisu.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboUchidomeCom2_RenzokuKaisu.Size = New System.Drawing.Size(40, 20)
		Me.cboUchidomeCom2_RenzokuKaisu.TabIndex = 16
		'
		'chkUchidome2_1
		'
		Me.chkUchidome2_1.AutoSize = True
		Me.chkUchidome2_1.BackColor = System.Drawing.Color.Transparent
		Me.chkUchidome2_1.Checked = True
		Me.chkUchidome2_1.CheckState = System.Windows.Forms.CheckState.Indeterminate
		Me.chkUchidome2_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkUchidome2_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.chkUchidome2_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkUchidome2_1.Location = New System.Drawing.Point(16, 157)
		Me.chkUchidome2_1.Name = "chkUchidome2_1"
		Me.chkUchidome2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkUchidome2_1.Size = New System.Drawing.Size(62, 16)
		Me.chkUchidome2_1.TabIndex = 19
		Me.chkUchidome2_1.Text = "条件６："
		Me.chkUchidome2_1.UseVisualStyleBackColor = False
		'
		'lblUchidomeCom2_3_2
		'
		Me.lblUchidomeCom2_3_2.AutoSize = True
		Me.lblUchidomeCom2_3_2.BackColor = System.Drawing.Color.Transparent
		Me.lblUchidomeCom2_3_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblUchidomeCom2_3_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblUchidomeCom2_3_2.ForeColor = System.Drawing.Color.Black
		Me.lblUchidomeCom2_3_2.Location = New System.Drawing.Point(236, 263)
		Me.lblUchidomeCom2_3_2.Name = "lblUchidomeCom2_3_2"
		Me.lblUchidomeCom2_3_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblUchidomeCom2_3_2.Size = New System.Drawing.Size(222, 12)
		Me.lblUchidomeCom2_3_2.TabIndex = 18
		Me.lblUchidomeCom2_3_2.Text = "回連続発生した場合、全ての処理を停止する"
		'
		'chkUchidomeCom1_3
		'
		Me.chkUchidomeCom1_3.AutoSize = True
		Me.chkUchidomeCom1_3.BackColor = System.Drawing.Color.Transparent
		Me.chkUchidomeCom1_3.Checked = True
		Me.chkUchidomeCom1_3.CheckState = System.Windows.Forms.CheckState.Indeterminate
		Me.chkUchidomeCom1_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkUchidomeCom1_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.chkUchidomeCom1_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkUchidomeCom1_3.Location = New System.Drawing.Point(16, 211)
		Me.chkUchidomeCom1_3.Name = "chkUchidomeCom1_3"
		Me.chkUchidomeCom1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkUchidomeCom1_3.Size = New System.Drawing.Size(62, 16)
		Me.chkUchidomeCom1_3.TabIndex = 11
		Me.chkUchidomeCom1_3.Text = "条件８："
		Me.chkUchidomeCom1_3.UseVisualStyleBackColor = False
		'
		'lblUchidomeCom2_2_2
		'
		Me.lblUchidomeCom2_2_2.AutoSize = True
		Me.lblUchidomeCom2_2_2.BackColor = System.Drawing.Color.Transparent
		Me.lblUchidomeCom2_2_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblUchidomeCom2_2_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblUchidomeCom2_2_2.ForeColor = System.Drawing.Color.Black
		Me.lblUchidomeCom2_2_2.Location = New System.Drawing.Point(236, 237)
		Me.lblUchidomeCom2_2_2.Name = "lblUchidomeCom2_2_2"
		Me.lblUchidomeCom2_2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblUchidomeCom2_2_2.Size = New System.Drawing.Size(198, 12)
		Me.lblUchidomeCom2_2_2.TabIndex = 9
		Me.lblUchidomeCom2_2_2.Text = "回発生した場合、全ての処理を停止する"
		'
		'chkUchidome2_2
		'
		Me.chkUchidome2_2.AutoSize = True
		Me.chkUchidome2_2.BackColor = System.Drawing.Color.Transparent
		Me.chkUchidome2_2.Checked = True
		Me.chkUchidome2_2.CheckState = System.Windows.Forms.CheckState.Indeterminate
		Me.chkUchidome2_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkUchidome2_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.chkUchidome2_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkUchidome2_2.Location = New System.Drawing.Point(16, 81)
		Me.chkUchidome2_2.Name = "chkUchidome2_2"
		Me.chkUchidome2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkUchidome2_2.Size = New System.Drawing.Size(62, 16)
		Me.chkUchidome2_2.TabIndex = 5
		Me.chkUchidome2_2.Text = "条件３："
		Me.chkUchidome2_2.UseVisualStyleBackColor = False
		'
		'lblUchidomeCom2_1_2
		'
		Me.lblUchidomeCom2_1_2.AutoSize = True
		Me.lblUchidomeCom2_1_2.BackColor = System.Drawing.Color.Transparent
		Me.lblUchidomeCom2_1_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblUchidomeCom2_1_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblUchidomeCom2_1_2.ForeColor = System.Drawing.Color.Black
		Me.lblUchidomeCom2_1_2.Location = New System.Drawing.Point(236, 313)
		Me.lblUchidomeCom2_1_2.Name = "lblUchidomeCom2_1_2"
		Me.lblUchidomeCom2_1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblUchidomeCom2_1_2.Size = New System.Drawing.Size(216, 12)
		Me.lblUchidomeCom2_1_2.TabIndex = 8
		Me.lblUchidomeCom2_1_2.Text = "円以上になった場合、全ての処理を停止する"
		'
		'chkUchidome2_3
		'
		Me.chkUchidome2_3.AutoSize = True
		Me.chkUchidome2_3.BackColor = System.Drawing.Color.Transparent
		Me.chkUchidome2_3.Checked = True
		Me.chkUchidome2_3.CheckState = System.Windows.Forms.CheckState.Indeterminate
		Me.chkUchidome2_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkUchidome2_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.chkUchidome2_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkUchidome2_3.Location = New System.Drawing.Point(16, 107)
		Me.chkUchidome2_3.Name = "chkUchidome2_3"
		Me.chkUchidome2_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkUchidome2_3.Size = New System.Drawing.Size(62, 16)
		Me.chkUchidome2_3.TabIndex = 7
		Me.chkUchidome2_3.Text = "条件４："
		Me.chkUchidome2_3.UseVisualStyleBackColor = False
		'
		'cboUchidomeCom1_Kaisu
		'
		Me.cboUchidomeCom1_Kaisu.BackColor = System.Drawing.SystemColors.Window
		Me.cboUchidomeCom1_Kaisu.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboUchidomeCom1_Kaisu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboUchidomeCom1_Kaisu.Enabled = False
		Me.cboUchidomeCom1_Kaisu.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.cboUchidomeCom1_Kaisu.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboUchidomeCom1_Kaisu.Location = New System.Drawing.Point(175, 181)
		Me.cboUchidomeCom1_Kaisu.Name = "cboUchidomeCom1_Kaisu"
		Me.cboUchidomeCom1_Kaisu.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboUchidomeCom1_Kaisu.Size = New System.Drawing.Size(40, 20)
		Me.cboUchidomeCom1_Kaisu.TabIndex = 10
		'
		'cboUchidome2_Kaisu
		'
		Me.cboUchidome2_Kaisu.BackColor = System.Drawing.SystemColors.Window
		Me.cboUchidome2_Kaisu.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboUchidome2_Kaisu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboUchidome2_Kaisu.Enabled = False
		Me.cboUchidome2_Kaisu.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.cboUchidome2_Kaisu.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboUchidome2_Kaisu.Location = New System.Drawing.Point(223, 79)
		Me.cboUchidome2_Kaisu.Name = "cboUchidome2_Kaisu"
		Me.cboUchidome2_Kaisu.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboUchidome2_Kaisu.Size = New System.Drawing.Size(40, 20)
		Me.cboUchidome2_Kaisu.TabIndex = 6
		'
		'chkUchidome1_1
		'
		Me.chkUchidome1_1.AutoSize = True
		Me.chkUchidome1_1.BackColor = System.Drawing.Color.Transparent
		Me.chkUchidome1_1.Checked = True
		Me.chkUchidome1_1.CheckState = System.Windows.Forms.CheckState.Indeterminate
		Me.chkUchidome1_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkUchidome1_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.chkUchidome1_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkUchidome1_1.Location = New System.Drawing.Point(16, 132)
		Me.chkUchidome1_1.Name = "chkUchidome1_1"
		Me.chkUchidome1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkUchidome1_1.Size = New System.Drawing.Size(62, 16)
		Me.chkUchidome1_1.TabIndex = 17
		Me.chkUchidome1_1.Text = "条件５："
		Me.chkUchidome1_1.UseVisualStyleBackColor = False
		'
		'lblUchidome2_1_2
		'
		Me.lblUchidome2_1_2.AutoSize = True
		Me.lblUchidome2_1_2.BackColor = System.Drawing.Color.Transparent
		Me.lblUchidome2_1_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblUchidome2_1_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblUchidome2_1_2.ForeColor = System.Drawing.Color.Black
		Me.lblUchidome2_1_2.Location = New System.Drawing.Point(272, 159)
		Me.lblUchidome2_1_2.Name = "lblUchidome2_1_2"
		Me.lblUchidome2_1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblUchidome2_1_2.Size = New System.Drawing.Size(238, 12)
		Me.lblUchidome2_1_2.TabIndex = 31
		Me.lblUchidome2_1_2.Text = "円以上になった場合、その経路の処理を停止する"
		'
		'lblUchidome2_2_2
		'
		Me.lblUchidome2_2_2.AutoSize = True
		Me.lblUchidome2_2_2.BackColor = System.Drawing.Color.Transparent
		Me.lblUchidome2_2_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblUchidome2_2_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblUchidome2_2_2.ForeColor = System.Drawing.Color.Black
		Me.lblUchidome2_2_2.Location = New System.Drawing.Point(269, 83)
		Me.lblUchidome2_2_2.Name = "lblUchidome2_2_2"
		Me.lblUchidome2_2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblUchidome2_2_2.Size = New System.Drawing.Size(220, 12)
		Me.lblUchidome2_2_2.TabIndex = 30
		Me.lblUchidome2_2_2.Text = "回発生した場合、その経路の処理を停止する"
		'
		'txtUchidomeCom1_Kingaku
		'
		Me.txtUchidomeCom1_Kingaku.AcceptsReturn = True
		Me.txtUchidomeCom1_Kingaku.BackColor = System.Drawing.SystemColors.Window
		Me.txtUchidomeCom1_Kingaku.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtUchidomeCom1_Kingaku.Enabled = False
		Me.txtUchidomeCom1_Kingaku.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.txtUchidomeCom1_Kingaku.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtUchidomeCom1_Kingaku.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtUchidomeCom1_Kingaku.Location = New System.Drawing.Point(175, 285)
		Me.txtUchidomeCom1_Kingaku.MaxLength = 7
		Me.txtUchidomeCom1_Kingaku.Name = "txtUchidomeCom1_Kingaku"
		Me.txtUchidomeCom1_Kingaku.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtUchidomeCom1_Kingaku.Size = New System.Drawing.Size(55, 19)
		Me.txtUchidomeCom1_Kingaku.TabIndex = 22
		Me.txtUchidomeCom1_Kingaku.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'lblUchidome2_3_2
		'
		Me.lblUchidome2_3_2.AutoSize = True
		Me.lblUchidome2_3_2.BackColor = System.Drawing.Color.Transparent
		Me.lblUchidome2_3_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblUchidome2_3_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblUchidome2_3_2.ForeColor = System.Drawing.Color.Black
		Me.lblUchidome2_3_2.Location = New System.Drawing.Point(269, 109)
		Me.lblUchidome2_3_2.Name = "lblUchidome2_3_2"
		Me.lblUchidome2_3_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblUchidome2_3_2.Size = New System.Drawing.Size(244, 12)
		Me.lblUchidome2_3_2.TabIndex = 29
		Me.lblUchidome2_3_2.Text = "回連続発生した場合、その経路の処理を停止する"
		'
		'chkUchidomeCom1_1
		'
		Me.chkUchidomeCom1_1.AutoSize = True
		Me.chkUchidomeCom1_1.BackColor = System.Drawing.Color.Transparent
		Me.chkUchidomeCom1_1.Checked = True
		Me.chkUchidomeCom1_1.CheckState = System.Windows.Forms.CheckState.Indeterminate
		Me.chkUchidomeCom1_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkUchidomeCom1_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.chkUchidomeCom1_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkUchidomeCom1_1.Location = New System.Drawing.Point(16, 286)
		Me.chkUchidomeCom1_1.Name = "chkUchidomeCom1_1"
		Me.chkUchidomeCom1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkUchidomeCom1_1.Size = New System.Drawing.Size(66, 16)
		Me.chkUchidomeCom1_1.TabIndex = 21
		Me.chkUchidomeCom1_1.Text = "条件11："
		Me.chkUchidomeCom1_1.UseVisualStyleBackColor = False
		'
		'chkUchidomeCom1_2
		'
		Me.chkUchidomeCom1_2.AutoSize = True
		Me.chkUchidomeCom1_2.BackColor = System.Drawing.Color.Transparent
		Me.chkUchidomeCom1_2.Checked = True
		Me.chkUchidomeCom1_2.CheckState = System.Windows.Forms.CheckState.Indeterminate
		Me.chkUchidomeCom1_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkUchidomeCom1_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.chkUchidomeCom1_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkUchidomeCom1_2.Location = New System.Drawing.Point(16, 183)
		Me.chkUchidomeCom1_2.Name = "chkUchidomeCom1_2"
		Me.chkUchidomeCom1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkUchidomeCom1_2.Size = New System.Drawing.Size(62, 16)
		Me.chkUchidomeCom1_2.TabIndex = 9
		Me.chkUchidomeCom1_2.Text = "条件７："
		Me.chkUchidomeCom1_2.UseVisualStyleBackColor = False
		'
		'txtUchidome1_Kingaku
		'
		Me.txtUchidome1_Kingaku.AcceptsReturn = True
		Me.txtUchidome1_Kingaku.BackColor = System.Drawing.SystemColors.Window
		Me.txtUchidome1_Kingaku.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtUchidome1_Kingaku.Enabled = False
		Me.txtUchidome1_Kingaku.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.txtUchidome1_Kingaku.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtUchidome1_Kingaku.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtUchidome1_Kingaku.Location = New System.Drawing.Point(211, 131)
		Me.txtUchidome1_Kingaku.MaxLength = 7
		Me.txtUchidome1_Kingaku.Name = "txtUchidome1_Kingaku"
		Me.txtUchidome1_Kingaku.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtUchidome1_Kingaku.Size = New System.Drawing.Size(55, 19)
		Me.txtUchidome1_Kingaku.TabIndex = 18
		Me.txtUchidome1_Kingaku.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'lblUchidomeCom1_3_2
		'
		Me.lblUchidomeCom1_3_2.AutoSize = True
		Me.lblUchidomeCom1_3_2.BackColor = System.Drawing.Color.Transparent
		Me.lblUchidomeCom1_3_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblUchidomeCom1_3_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblUchidomeCom1_3_2.ForeColor = System.Drawing.Color.Black
		Me.lblUchidomeCom1_3_2.Location = New System.Drawing.Point(221, 212)
		Me.lblUchidomeCom1_3_2.Name = "lblUchidomeCom1_3_2"
		Me.lblUchidomeCom1_3_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblUchidomeCom1_3_2.Size = New System.Drawing.Size(222, 12)
		Me.lblUchidomeCom1_3_2.TabIndex = 21
		Me.lblUchidomeCom1_3_2.Text = "回連続発生した場合、全ての処理を停止する"
		'
		'cboUchidome1_Kaisu
		'
		Me.cboUchidome1_Kaisu.BackColor = System.Drawing.SystemColors.Window
		Me.cboUchidome1_Kaisu.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboUchidome1_Kaisu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboUchidome1_Kaisu.Enabled = False
		Me.cboUchidome1_Kaisu.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.cboUchidome1_Kaisu.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboUchidome1_Kaisu.Location = New System.Drawing.Point(211, 27)
		Me.cboUchidome1_Kaisu.Name = "cboUchidome1_Kaisu"
		Me.cboUchidome1_Kaisu.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboUchidome1_Kaisu.Size = New System.Drawing.Size(40, 20)
		Me.cboUchidome1_Kaisu.TabIndex = 2
		'
		'lblUchidomeCom1_1_2
		'
		Me.lblUchidomeCom1_1_2.AutoSize = True
		Me.lblUchidomeCom1_1_2.BackColor = System.Drawing.Color.Transparent
		Me.lblUchidomeCom1_1_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblUchidomeCom1_1_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblUchidomeCom1_1_2.ForeColor = System.Drawing.Color.Black
		Me.lblUchidomeCom1_1_2.Location = New System.Drawing.Point(236, 288)
		Me.lblUchidomeCom1_1_2.Name = "lblUchidomeCom1_1_2"
		Me.lblUchidomeCom1_1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblUchidomeCom1_1_2.Size = New System.Drawing.Size(216, 12)
		Me.lblUchidomeCom1_1_2.TabIndex = 15
		Me.lblUchidomeCom1_1_2.Text = "円以上になった場合、全ての処理を停止する"
		'
		'lblUchidomeCom1_2_2
		'
		Me.lblUchidomeCom1_2_2.AutoSize = True
		Me.lblUchidomeCom1_2_2.BackColor = System.Drawing.Color.Transparent
		Me.lblUchidomeCom1_2_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblUchidomeCom1_2_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblUchidomeCom1_2_2.ForeColor = System.Drawing.Color.Black
		Me.lblUchidomeCom1_2_2.Location = New System.Drawing.Point(221, 185)
		Me.lblUchidomeCom1_2_2.Name = "lblUchidomeCom1_2_2"
		Me.lblUchidomeCom1_2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblUchidomeCom1_2_2.Size = New System.Drawing.Size(198, 12)
		Me.lblUchidomeCom1_2_2.TabIndex = 14
		Me.lblUchidomeCom1_2_2.Text = "回発生した場合、全ての処理を停止する"
		'
		'chkUchidome1_3
		'
		Me.chkUchidome1_3.AutoSize = True
		Me.chkUchidome1_3.BackColor = System.Drawing.Color.Transparent
		Me.chkUchidome1_3.Checked = True
		Me.chkUchidome1_3.CheckState = System.Windows.Forms.CheckState.Indeterminate
		Me.chkUchidome1_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkUchidome1_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.chkUchidome1_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkUchidome1_3.Location = New System.Drawing.Point(15, 55)
		Me.chkUchidome1_3.Name = "chkUchidome1_3"
		Me.chkUchidome1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkUchidome1_3.Size = New System.Drawing.Size(62, 16)
		Me.chkUchidome1_3.TabIndex = 3
		Me.chkUchidome1_3.Text = "条件２："
		Me.chkUchidome1_3.UseVisualStyleBackColor = False
		'
		'lblUchidome1_1_2
		'
		Me.lblUchidome1_1_2.AutoSize = True
		Me.lblUchidome1_1_2.BackColor = System.Drawing.Color.Transparent
		Me.lblUchidome1_1_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblUchidome1_1_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblUchidome1_1_2.ForeColor = System.Drawing.Color.Black
		Me.lblUchidome1_1_2.Location = New System.Drawing.Point(272, 134)
		Me.lblUchidome1_1_2.Name = "lblUchidome1_1_2"
		Me.lblUchidome1_1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblUchidome1_1_2.Size = New System.Drawing.Size(238, 12)
		Me.lblUchidome1_1_2.TabIndex = 20
		Me.lblUchidome1_1_2.Text = "円以上になった場合、その経路の処理を停止する"
		'
		'cboUchidome1_RenzokuKaisu
		'
		Me.cboUchidome1_RenzokuKaisu.BackColor = System.Drawing.SystemColors.Window
		Me.cboUchidome1_RenzokuKaisu.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboUchidome1_RenzokuKaisu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboUchidome1_RenzokuKaisu.Enabled = False
		Me.cboUchidome1_RenzokuKaisu.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.cboUchidome1_RenzokuKaisu.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboUchidome1_RenzokuKaisu.Location = New System.Drawing.Point(211, 53)
		Me.cboUchidome1_RenzokuKaisu.Name = "cboUchidome1_RenzokuKaisu"
		Me.cboUchidome1_RenzokuKaisu.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboUchidome1_RenzokuKaisu.Size = New System.Drawing.Size(40, 20)
		Me.cboUchidome1_RenzokuKaisu.TabIndex = 4
		'
		'lblUchidome1_3_2
		'
		Me.lblUchidome1_3_2.AutoSize = True
		Me.lblUchidome1_3_2.BackColor = System.Drawing.Color.Transparent
		Me.lblUchidome1_3_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblUchidome1_3_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblUchidome1_3_2.ForeColor = System.Drawing.Color.Black
		Me.lblUchidome1_3_2.Location = New System.Drawing.Point(257, 57)
		Me.lblUchidome1_3_2.Name = "lblUchidome1_3_2"
		Me.lblUchidome1_3_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblUchidome1_3_2.Size = New System.Drawing.Size(244, 12)
		Me.lblUchidome1_3_2.TabIndex = 19
		Me.lblUchidome1_3_2.Text = "回連続発生した場合、その経路の処理を停止する"
		'
		'lblUchidome1_2_2
		'
		Me.lblUchidome1_2_2.AutoSize = True
		Me.lblUchidome1_2_2.BackColor = System.Drawing.Color.Transparent
		Me.lblUchidome1_2_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblUchidome1_2_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblUchidome1_2_2.ForeColor = System.Drawing.Color.Black
		Me.lblUchidome1_2_2.Location = New System.Drawing.Point(259, 31)
		Me.lblUchidome1_2_2.Name = "lblUchidome1_2_2"
		Me.lblUchidome1_2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblUchidome1_2_2.Size = New System.Drawing.Size(220, 12)
		Me.lblUchidome1_2_2.TabIndex = 21
		Me.lblUchidome1_2_2.Text = "回発生した場合、その経路の処理を停止する"
		'
		'frmAutoSetMain
		'
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
		Me.ClientSize = New System.Drawing.Size(1004, 682)
		Me.Controls.Add(Me.TabControl1)
		Me.Controls.Add(Me.cmdClose)
		Me.Controls.Add(Me.cmdSet)
		Me.DoubleBuffered = True
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmAutoSetMain"
		Me.ShowInTaskbar = False
		Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "自動運転設定"
		Me.TabControl1.ResumeLayout(False)
		Me.tabP1.ResumeLayout(False)
		Me.GroupBox12.ResumeLayout(False)
		Me.GroupBox12.PerformLayout()
		Me.GroupBox11.ResumeLayout(False)
		Me.GroupBox11.PerformLayout()
		Me.GroupBoxSonkinRegion.ResumeLayout(False)
		Me.GroupBoxSonkinRegion.PerformLayout()
		Me.GroupBox8.ResumeLayout(False)
		Me.GroupBox8.PerformLayout()
		Me.GroupBox5.ResumeLayout(False)
		Me.GroupBox5.PerformLayout()
		Me.GroupBox4.ResumeLayout(False)
		Me.GroupBox4.PerformLayout()
		Me.GroupBox2.ResumeLayout(False)
		Me.GroupBox2.PerformLayout()
		Me.GroupBox1.ResumeLayout(False)
		Me.GroupBox1.PerformLayout()
		Me.tabP2.ResumeLayout(False)
		Me.grpMiokuriF.ResumeLayout(False)
		Me.grpMiokuriF.PerformLayout()
		Me.grpMiokuriD.ResumeLayout(False)
		Me.grpMiokuriD.PerformLayout()
		Me.grpMiokuriE.ResumeLayout(False)
		Me.grpMiokuriE.PerformLayout()
		Me.grpMiokuriB.ResumeLayout(False)
		Me.grpMiokuriB.PerformLayout()
		Me.grpMiokuriC.ResumeLayout(False)
		Me.grpMiokuriC.PerformLayout()
		Me.grpMiokuriA.ResumeLayout(False)
		Me.grpMiokuriA.PerformLayout()
		Me.tabP3.ResumeLayout(False)
		Me.GroupBox7.ResumeLayout(False)
		Me.GroupBox7.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
#End Region
End Class
