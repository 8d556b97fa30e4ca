Partial Class AutoSetMainForm
	Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart2()
		
		'
		'txtShokaiSogaku
		'
		Me.txtShokaiSogaku.Name = "txtShokaiSogaku"
		Me.txtShokaiSogaku.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtShokaiSogaku.Size = New System.Drawing.Size(55, 19)
		Me.txtShokaiSogaku.TabIndex = 10
		Me.txtShokaiSogaku.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'optAutoShikinHaibun1
		'
		Me.optAutoShikinHaibun1.AutoSize = True
		Me.optAutoShikinHaibun1.BackColor = System.Drawing.Color.Transparent
		Me.optAutoShikinHaibun1.Cursor = System.Windows.Forms.Cursors.Default
		Me.optAutoShikinHaibun1.Font = New System.Drawing.Font("MS UI Gothic", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.optAutoShikinHaibun1.ForeColor = System.Drawing.Color.Black
		Me.optAutoShikinHaibun1.Location = New System.Drawing.Point(12, 65)
		Me.optAutoShikinHaibun1.Name = "optAutoShikinHaibun1"
		Me.optAutoShikinHaibun1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optAutoShikinHaibun1.Size = New System.Drawing.Size(97, 16)
		Me.optAutoShikinHaibun1.TabIndex = 6
		Me.optAutoShikinHaibun1.Text = "目標利益プラン"
		Me.optAutoShikinHaibun1.UseVisualStyleBackColor = False


		'
		'GroupBox4
		'
		Me.GroupBox4.Controls.Add(lblKirisute4_3)
		Me.GroupBox4.Controls.Add(cboKirisute4Jyun)
		Me.GroupBox4.Controls.Add(lblKirisute4_2)
		Me.GroupBox4.Controls.Add(cboKirisute4Tensu)
		Me.GroupBox4.Controls.Add(lblKirisute4_1)
		Me.GroupBox4.Controls.Add(chkKirisute4)
		Me.GroupBox4.Controls.Add(txtOddsKirisute2)
		Me.GroupBox4.Controls.Add(lblKirisute3_2)
		Me.GroupBox4.Controls.Add(lblKirisute2_2)
		Me.GroupBox4.Controls.Add(txtOddsKirisute3_T)
		Me.GroupBox4.Controls.Add(lblKirisute5_3)
		Me.GroupBox4.Controls.Add(chkKirisute3)
		Me.GroupBox4.Controls.Add(lblKirisute1_1)
		Me.GroupBox4.Controls.Add(cboKirisute5Jyun)
		Me.GroupBox4.Controls.Add(txtOddsKirisute1)
		Me.GroupBox4.Controls.Add(txtOddsKirisute3_F)
		Me.GroupBox4.Controls.Add(lblKirisute5_2)
		Me.GroupBox4.Controls.Add(lblKirisute3_1)
		Me.GroupBox4.Controls.Add(chkKirisute2)
		Me.GroupBox4.Controls.Add(lblKirisute3_3)
		Me.GroupBox4.Controls.Add(lblKirisute2_1)
		Me.GroupBox4.Controls.Add(cboKirisute5Kaishuritsu)
		Me.GroupBox4.Controls.Add(lblKirisute5_1)
		Me.GroupBox4.Controls.Add(lblKirisute1_2)
		Me.GroupBox4.Controls.Add(chkKirisute1)
		Me.GroupBox4.Controls.Add(chkKirisute5)
		Me.GroupBox4.Location = New System.Drawing.Point(518, 113)
		Me.GroupBox4.Name = "GroupBox4"
		Me.GroupBox4.Size = New System.Drawing.Size(446, 231)
		Me.GroupBox4.TabIndex = 0
		Me.GroupBox4.TabStop = False
		Me.GroupBox4.Text = "買目切捨設定"
		'
		'lblKirisute4_3
		'
		Me.lblKirisute4_3.AutoSize = True
		Me.lblKirisute4_3.BackColor = System.Drawing.Color.Transparent
		Me.lblKirisute4_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblKirisute4_3.Font = New System.Drawing.Font("MS UI Gothic", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblKirisute4_3.ForeColor = System.Drawing.Color.Black
		Me.lblKirisute4_3.Location = New System.Drawing.Point(250, 148)
		Me.lblKirisute4_3.Name = "lblKirisute4_3"
		Me.lblKirisute4_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblKirisute4_3.Size = New System.Drawing.Size(118, 12)
		Me.lblKirisute4_3.TabIndex = 99
		Me.lblKirisute4_3.Text = "順から買目を切り捨てる"
		'
		'cboKirisute4Jyun
		'
		Me.cboKirisute4Jyun.BackColor = System.Drawing.SystemColors.Window
		Me.cboKirisute4Jyun.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboKirisute4Jyun.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboKirisute4Jyun.Enabled = False
		Me.cboKirisute4Jyun.Font = New System.Drawing.Font("MS UI Gothic", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.cboKirisute4Jyun.ForeColor = System.Drawing.Color.Black
		Me.cboKirisute4Jyun.Location = New System.Drawing.Point(183, 144)
		Me.cboKirisute4Jyun.Name = "cboKirisute4Jyun"
		Me.cboKirisute4Jyun.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboKirisute4Jyun.Size = New System.Drawing.Size(61, 20)
		Me.cboKirisute4Jyun.TabIndex = 98
		'
		'lblKirisute4_2
		'
		Me.lblKirisute4_2.AutoSize = True
		Me.lblKirisute4_2.BackColor = System.Drawing.Color.Transparent
		Me.lblKirisute4_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblKirisute4_2.Font = New System.Drawing.Font("MS UI Gothic", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblKirisute4_2.ForeColor = System.Drawing.Color.Black
		Me.lblKirisute4_2.Location = New System.Drawing.Point(250, 122)
		Me.lblKirisute4_2.Name = "lblKirisute4_2"
		Me.lblKirisute4_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblKirisute4_2.Size = New System.Drawing.Size(124, 12)
		Me.lblKirisute4_2.TabIndex = 97
		Me.lblKirisute4_2.Text = "点以下になるまでオッズの"
		Me.lblKirisute4_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'cboKirisute4Tensu
		'
		Me.cboKirisute4Tensu.BackColor = System.Drawing.SystemColors.Window
		Me.cboKirisute4Tensu.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboKirisute4Tensu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboKirisute4Tensu.Enabled = False
		Me.cboKirisute4Tensu.Font = New System.Drawing.Font("MS UI Gothic", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.cboKirisute4Tensu.ForeColor = System.Drawing.Color.Black
		Me.cboKirisute4Tensu.Location = New System.Drawing.Point(183, 118)
		Me.cboKirisute4Tensu.Name = "cboKirisute4Tensu"
		Me.cboKirisute4Tensu.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboKirisute4Tensu.Size = New System.Drawing.Size(61, 20)
		Me.cboKirisute4Tensu.TabIndex = 96
		'
		'lblKirisute4_1
		'
		Me.lblKirisute4_1.AutoSize = True
		Me.lblKirisute4_1.BackColor = System.Drawing.Color.Transparent
		Me.lblKirisute4_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblKirisute4_1.Font = New System.Drawing.Font("MS UI Gothic", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblKirisute4_1.ForeColor = System.Drawing.Color.Black
		Me.lblKirisute4_1.Location = New System.Drawing.Point(80, 122)
		Me.lblKirisute4_1.Name = "lblKirisute4_1"
		Me.lblKirisute4_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblKirisute4_1.Size = New System.Drawing.Size(97, 12)
		Me.lblKirisute4_1.TabIndex = 95
		Me.lblKirisute4_1.Text = "買目の購入点数が"
		Me.lblKirisute4_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'chkKirisute4
		'
		Me.chkKirisute4.AutoSize = True
		Me.chkKirisute4.BackColor = System.Drawing.Color.Transparent
		Me.chkKirisute4.Checked = True
		Me.chkKirisute4.CheckState = System.Windows.Forms.CheckState.Indeterminate
		Me.chkKirisute4.Font = New System.Drawing.Font("MS UI Gothic", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.chkKirisute4.Location = New System.Drawing.Point(12, 120)
		Me.chkKirisute4.Name = "chkKirisute4"
		Me.chkKirisute4.Size = New System.Drawing.Size(62, 16)
		Me.chkKirisute4.TabIndex = 94
		Me.chkKirisute4.Text = "切捨４："
		Me.chkKirisute4.UseVisualStyleBackColor = False
		'
		'txtOddsKirisute2
		'
		Me.txtOddsKirisute2.AcceptsReturn = True
		Me.txtOddsKirisute2.BackColor = System.Drawing.SystemColors.Window
		Me.txtOddsKirisute2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtOddsKirisute2.Enabled = False
		Me.txtOddsKirisute2.Font = New System.Drawing.Font("MS UI Gothic", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.txtOddsKirisute2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtOddsKirisute2.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtOddsKirisute2.Location = New System.Drawing.Point(197, 42)
		Me.txtOddsKirisute2.MaxLength = 7
		Me.txtOddsKirisute2.Name = "txtOddsKirisute2"
		Me.txtOddsKirisute2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtOddsKirisute2.Size = New System.Drawing.Size(55, 19)
		Me.txtOddsKirisute2.TabIndex = 61
		Me.txtOddsKirisute2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'lblKirisute3_2
		'
		Me.lblKirisute3_2.AutoSize = True
		Me.lblKirisute3_2.BackColor = System.Drawing.Color.Transparent
		Me.lblKirisute3_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblKirisute3_2.Font = New System.Drawing.Font("MS UI Gothic", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblKirisute3_2.ForeColor = System.Drawing.Color.Black
		Me.lblKirisute3_2.Location = New System.Drawing.Point(258, 71)
		Me.lblKirisute3_2.Name = "lblKirisute3_2"
		Me.lblKirisute3_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblKirisute3_2.Size = New System.Drawing.Size(41, 12)
		Me.lblKirisute3_2.TabIndex = 88
		Me.lblKirisute3_2.Text = "以上～"
		Me.lblKirisute3_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lblKirisute2_2
		'
		Me.lblKirisute2_2.AutoSize = True
		Me.lblKirisute2_2.BackColor = System.Drawing.Color.Transparent
		Me.lblKirisute2_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblKirisute2_2.Font = New System.Drawing.Font("MS UI Gothic", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblKirisute2_2.ForeColor = System.Drawing.Color.Black
		Me.lblKirisute2_2.Location = New System.Drawing.Point(258, 45)
		Me.lblKirisute2_2.Name = "lblKirisute2_2"
		Me.lblKirisute2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblKirisute2_2.Size = New System.Drawing.Size(123, 12)
		Me.lblKirisute2_2.TabIndex = 84
		Me.lblKirisute2_2.Text = "以上の買目は切り捨てる"
		Me.lblKirisute2_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'txtOddsKirisute3_T
		'
		Me.txtOddsKirisute3_T.AcceptsReturn = True
		Me.txtOddsKirisute3_T.BackColor = System.Drawing.SystemColors.Window
		Me.txtOddsKirisute3_T.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtOddsKirisute3_T.Enabled = False
		Me.txtOddsKirisute3_T.Font = New System.Drawing.Font("MS UI Gothic", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.txtOddsKirisute3_T.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtOddsKirisute3_T.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtOddsKirisute3_T.Location = New System.Drawing.Point(197, 93)
		Me.txtOddsKirisute3_T.MaxLength = 7
		Me.txtOddsKirisute3_T.Name = "txtOddsKirisute3_T"
		Me.txtOddsKirisute3_T.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtOddsKirisute3_T.Size = New System.Drawing.Size(55, 19)
		Me.txtOddsKirisute3_T.TabIndex = 64
		Me.txtOddsKirisute3_T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'lblKirisute5_3
		'
		Me.lblKirisute5_3.AutoSize = True
		Me.lblKirisute5_3.BackColor = System.Drawing.Color.Transparent
		Me.lblKirisute5_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblKirisute5_3.Font = New System.Drawing.Font("MS UI Gothic", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblKirisute5_3.ForeColor = System.Drawing.Color.Black
		Me.lblKirisute5_3.Location = New System.Drawing.Point(250, 200)
		Me.lblKirisute5_3.Name = "lblKirisute5_3"
		Me.lblKirisute5_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblKirisute5_3.Size = New System.Drawing.Size(118, 12)
		Me.lblKirisute5_3.TabIndex = 77
		Me.lblKirisute5_3.Text = "順から買目を切り捨てる"
		'
		'chkKirisute3
		'
		Me.chkKirisute3.AutoSize = True
		Me.chkKirisute3.BackColor = System.Drawing.Color.Transparent
		Me.chkKirisute3.Checked = True
		Me.chkKirisute3.CheckState = System.Windows.Forms.CheckState.Indeterminate
		Me.chkKirisute3.Font = New System.Drawing.Font("MS UI Gothic", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.chkKirisute3.Location = New System.Drawing.Point(12, 69)
		Me.chkKirisute3.Name = "chkKirisute3"
		Me.chkKirisute3.Size = New System.Drawing.Size(62, 16)
		Me.chkKirisute3.TabIndex = 62
		Me.chkKirisute3.Text = "切捨３："
		Me.chkKirisute3.UseVisualStyleBackColor = False
		'
		'lblKirisute1_1
		'
		Me.lblKirisute1_1.AutoSize = True
		Me.lblKirisute1_1.BackColor = System.Drawing.Color.Transparent
		Me.lblKirisute1_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblKirisute1_1.Font = New System.Drawing.Font("MS UI Gothic", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblKirisute1_1.ForeColor = System.Drawing.Color.Black
		Me.lblKirisute1_1.Location = New System.Drawing.Point(80, 20)
		Me.lblKirisute1_1.Name = "lblKirisute1_1"
		Me.lblKirisute1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblKirisute1_1.Size = New System.Drawing.Size(111, 12)
		Me.lblKirisute1_1.TabIndex = 81
		Me.lblKirisute1_1.Text = "調整前の計算オッズが"
		Me.lblKirisute1_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'cboKirisute5Jyun
		'
		Me.cboKirisute5Jyun.BackColor = System.Drawing.SystemColors.Window
		Me.cboKirisute5Jyun.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboKirisute5Jyun.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboKirisute5Jyun.Enabled = False
		Me.cboKirisute5Jyun.Font = New System.Drawing.Font("MS UI Gothic", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.cboKirisute5Jyun.ForeColor = System.Drawing.Color.Black
		Me.cboKirisute5Jyun.Location = New System.Drawing.Point(183, 196)
		Me.cboKirisute5Jyun.Name = "cboKirisute5Jyun"
		Me.cboKirisute5Jyun.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboKirisute5Jyun.Size = New System.Drawing.Size(61, 20)
		Me.cboKirisute5Jyun.TabIndex = 67
		'
		'txtOddsKirisute1
		'
		Me.txtOddsKirisute1.AcceptsReturn = True
		Me.txtOddsKirisute1.BackColor = System.Drawing.SystemColors.Window
		Me.txtOddsKirisute1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtOddsKirisute1.Enabled = False
		Me.txtOddsKirisute1.Font = New System.Drawing.Font("MS UI Gothic", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.txtOddsKirisute1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtOddsKirisute1.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtOddsKirisute1.Location = New System.Drawing.Point(197, 17)
		Me.txtOddsKirisute1.MaxLength = 7
		Me.txtOddsKirisute1.Name = "txtOddsKirisute1"
		Me.txtOddsKirisute1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtOddsKirisute1.Size = New System.Drawing.Size(55, 19)
		Me.txtOddsKirisute1.TabIndex = 59
		Me.txtOddsKirisute1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtOddsKirisute3_F
		'
		Me.txtOddsKirisute3_F.AcceptsReturn = True
		Me.txtOddsKirisute3_F.BackColor = System.Drawing.SystemColors.Window
		Me.txtOddsKirisute3_F.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtOddsKirisute3_F.Enabled = False
		Me.txtOddsKirisute3_F.Font = New System.Drawing.Font("MS UI Gothic", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.txtOddsKirisute3_F.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtOddsKirisute3_F.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtOddsKirisute3_F.Location = New System.Drawing.Point(197, 68)
		Me.txtOddsKirisute3_F.MaxLength = 7
		Me.txtOddsKirisute3_F.Name = "txtOddsKirisute3_F"
		Me.txtOddsKirisute3_F.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtOddsKirisute3_F.Size = New System.Drawing.Size(55, 19)
		Me.txtOddsKirisute3_F.TabIndex = 63
		Me.txtOddsKirisute3_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'lblKirisute5_2
		'
		Me.lblKirisute5_2.AutoSize = True
		Me.lblKirisute5_2.BackColor = System.Drawing.Color.Transparent
		Me.lblKirisute5_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblKirisute5_2.Font = New System.Drawing.Font("MS UI Gothic", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblKirisute5_2.ForeColor = System.Drawing.Color.Black
		Me.lblKirisute5_2.Location = New System.Drawing.Point(250, 174)
		Me.lblKirisute5_2.Name = "lblKirisute5_2"
		Me.lblKirisute5_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblKirisute5_2.Size = New System.Drawing.Size(124, 12)
		Me.lblKirisute5_2.TabIndex = 76
		Me.lblKirisute5_2.Text = "％以上になるまでオッズの"
		Me.lblKirisute5_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lblKirisute3_1
		'
		Me.lblKirisute3_1.AutoSize = True
		Me.lblKirisute3_1.BackColor = System.Drawing.Color.Transparent
		Me.lblKirisute3_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblKirisute3_1.Font = New System.Drawing.Font("MS UI Gothic", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblKirisute3_1.ForeColor = System.Drawing.Color.Black
		Me.lblKirisute3_1.Location = New System.Drawing.Point(80, 71)
		Me.lblKirisute3_1.Name = "lblKirisute3_1"
		Me.lblKirisute3_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblKirisute3_1.Size = New System.Drawing.Size(111, 12)
		Me.lblKirisute3_1.TabIndex = 89
		Me.lblKirisute3_1.Text = "調整前の計算オッズが"
		Me.lblKirisute3_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'chkKirisute2
		'
		Me.chkKirisute2.AutoSize = True
		Me.chkKirisute2.BackColor = System.Drawing.Color.Transparent
		Me.chkKirisute2.Checked = True
		Me.chkKirisute2.CheckState = System.Windows.Forms.CheckState.Indeterminate
		Me.chkKirisute2.Font = New System.Drawing.Font("MS UI Gothic", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.chkKirisute2.Location = New System.Drawing.Point(12, 43)
		Me.chkKirisute2.Name = "chkKirisute2"
		Me.chkKirisute2.Size = New System.Drawing.Size(62, 16)
		Me.chkKirisute2.TabIndex = 60
		Me.chkKirisute2.Text = "切捨２："
		Me.chkKirisute2.UseVisualStyleBackColor = False
		'
		'lblKirisute3_3
		'
		Me.lblKirisute3_3.AutoSize = True
		Me.lblKirisute3_3.BackColor = System.Drawing.Color.Transparent
		Me.lblKirisute3_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblKirisute3_3.Font = New System.Drawing.Font("MS UI Gothic", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblKirisute3_3.ForeColor = System.Drawing.Color.Black
		Me.lblKirisute3_3.Location = New System.Drawing.Point(258, 96)
		Me.lblKirisute3_3.Name = "lblKirisute3_3"
		Me.lblKirisute3_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblKirisute3_3.Size = New System.Drawing.Size(123, 12)
		Me.lblKirisute3_3.TabIndex = 92
		Me.lblKirisute3_3.Text = "以下の買目は切り捨てる"
		Me.lblKirisute3_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lblKirisute2_1
		'
		Me.lblKirisute2_1.AutoSize = True
		Me.lblKirisute2_1.BackColor = System.Drawing.Color.Transparent
		Me.lblKirisute2_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblKirisute2_1.Font = New System.Drawing.Font("MS UI Gothic", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblKirisute2_1.ForeColor = System.Drawing.Color.Black
		Me.lblKirisute2_1.Location = New System.Drawing.Point(80, 45)
		Me.lblKirisute2_1.Name = "lblKirisute2_1"
		Me.lblKirisute2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblKirisute2_1.Size = New System.Drawing.Size(111, 12)
		Me.lblKirisute2_1.TabIndex = 85
		Me.lblKirisute2_1.Text = "調整前の計算オッズが"
		Me.lblKirisute2_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'cboKirisute5Kaishuritsu
		'
		Me.cboKirisute5Kaishuritsu.BackColor = System.Drawing.SystemColors.Window
		Me.cboKirisute5Kaishuritsu.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboKirisute5Kaishuritsu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboKirisute5Kaishuritsu.Enabled = False
		Me.cboKirisute5Kaishuritsu.Font = New System.Drawing.Font("MS UI Gothic", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.cboKirisute5Kaishuritsu.ForeColor = System.Drawing.Color.Black
		Me.cboKirisute5Kaishuritsu.Location = New System.Drawing.Point(183, 170)
		Me.cboKirisute5Kaishuritsu.Name = "cboKirisute5Kaishuritsu"
		Me.cboKirisute5Kaishuritsu.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboKirisute5Kaishuritsu.Size = New System.Drawing.Size(61, 20)
		Me.cboKirisute5Kaishuritsu.TabIndex = 66
		'
		'lblKirisute5_1
		'
		Me.lblKirisute5_1.AutoSize = True
		Me.lblKirisute5_1.BackColor = System.Drawing.Color.Transparent
		Me.lblKirisute5_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblKirisute5_1.Font = New System.Drawing.Font("MS UI Gothic", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblKirisute5_1.ForeColor = System.Drawing.Color.Black
		Me.lblKirisute5_1.Location = New System.Drawing.Point(80, 174)
		Me.lblKirisute5_1.Name = "lblKirisute5_1"
		Me.lblKirisute5_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblKirisute5_1.Size = New System.Drawing.Size(99, 12)
		Me.lblKirisute5_1.TabIndex = 93
		Me.lblKirisute5_1.Text = "調整平均回収率が"
		Me.lblKirisute5_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lblKirisute1_2
		'
		Me.lblKirisute1_2.AutoSize = True
		Me.lblKirisute1_2.BackColor = System.Drawing.Color.Transparent
		Me.lblKirisute1_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblKirisute1_2.Font = New System.Drawing.Font("MS UI Gothic", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblKirisute1_2.ForeColor = System.Drawing.Color.Black
		Me.lblKirisute1_2.Location = New System.Drawing.Point(258, 20)
		Me.lblKirisute1_2.Name = "lblKirisute1_2"
		Me.lblKirisute1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblKirisute1_2.Size = New System.Drawing.Size(123, 12)
		Me.lblKirisute1_2.TabIndex = 80
		Me.lblKirisute1_2.Text = "以下の買目は切り捨てる"
		Me.lblKirisute1_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'chkKirisute1
		'
		Me.chkKirisute1.AutoSize = True
		Me.chkKirisute1.BackColor = System.Drawing.Color.Transparent
		Me.chkKirisute1.Checked = True
		Me.chkKirisute1.CheckState = System.Windows.Forms.CheckState.Indeterminate
		Me.chkKirisute1.Font = New System.Drawing.Font("MS UI Gothic", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.chkKirisute1.Location = New System.Drawing.Point(12, 18)
		Me.chkKirisute1.Name = "chkKirisute1"
		Me.chkKirisute1.Size = New System.Drawing.Size(62, 16)
		Me.chkKirisute1.TabIndex = 58
		Me.chkKirisute1.Text = "切捨１："
		Me.chkKirisute1.UseVisualStyleBackColor = False
		'
		'chkKirisute5
		'
		Me.chkKirisute5.AutoSize = True
		Me.chkKirisute5.BackColor = System.Drawing.Color.Transparent
		Me.chkKirisute5.Checked = True
		Me.chkKirisute5.CheckState = System.Windows.Forms.CheckState.Indeterminate
		Me.chkKirisute5.Font = New System.Drawing.Font("MS UI Gothic", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.chkKirisute5.Location = New System.Drawing.Point(12, 172)
		Me.chkKirisute5.Name = "chkKirisute5"
		Me.chkKirisute5.Size = New System.Drawing.Size(62, 16)
		Me.chkKirisute5.TabIndex = 65
		Me.chkKirisute5.Text = "切捨５："
		Me.chkKirisute5.UseVisualStyleBackColor = False
		'
		'GroupBox2
		'
		Me.GroupBox2.Controls.Add(Me.chkTeibanKotei3TKaime1Teiban6)
		Me.GroupBox2.Controls.Add(Me.chkTeibanKotei3TKaime1Teiban5)
		Me.GroupBox2.Controls.Add(Me.chkTeibanKotei3TKaime1Teiban4)
		Me.GroupBox2.Controls.Add(Me.chkTeibanKotei3TKaime1Teiban3)
		Me.GroupBox2.Controls.Add(Me.chkTeibanKotei3TKaime1Teiban2)
		Me.GroupBox2.Controls.Add(Me.chkTeibanKotei3TKaime1Teiban1)
		Me.GroupBox2.Controls.Add(Me.chkTeibanKotei3TKaime1)
		Me.GroupBox2.Controls.Add(Me.lblNagashi3TKaime3)
		Me.GroupBox2.Controls.Add(Me.cboNagashi3TTeiban3)
		Me.GroupBox2.Controls.Add(Me.chkNagashi3TKaime3)
		Me.GroupBox2.Controls.Add(Me.lblNagashi2TKaime2)
		Me.GroupBox2.Controls.Add(Me.cboNagashi2TTeiban2)
		Me.GroupBox2.Controls.Add(Me.chkNagashi2TKaime2)
		Me.GroupBox2.Controls.Add(Me.lblNagashi2TKaime1)
		Me.GroupBox2.Controls.Add(Me.cboNagashi2TTeiban1)
		Me.GroupBox2.Controls.Add(Me.chkNagashi2TKaime1)
		Me.GroupBox2.Controls.Add(Me.lblNagashi3TKaime2)
		Me.GroupBox2.Controls.Add(Me.cboNagashi3TTeiban2)
		Me.GroupBox2.Controls.Add(Me.chkNagashi3TKaime2)
		Me.GroupBox2.Controls.Add(Me.lblNagashi3TKaime1)
		Me.GroupBox2.Controls.Add(Me.cboNagashi3TTeiban1)
		Me.GroupBox2.Controls.Add(Me.chkNagashi3TKaime1)
		Me.GroupBox2.Controls.Add(Me.chkOddsBorderKaime4)
		Me.GroupBox2.Controls.Add(Me.chkOddsBorderKaime3)
		Me.GroupBox2.Controls.Add(Me.chkOddsBorderKaime2)
		Me.GroupBox2.Controls.Add(Me.chkOddsBorderKaime1)
		Me.GroupBox2.Controls.Add(Me.cboOddsBorderFunaken4)
		Me.GroupBox2.Controls.Add(Me.txtTensu4)
		Me.GroupBox2.Controls.Add(Me.txtOdds4)
		Me.GroupBox2.Controls.Add(Me.lblOddsBorderKaime4_3)
		Me.GroupBox2.Controls.Add(Me.lblOddsBorderKaime4_2)
		Me.GroupBox2.Controls.Add(Me.lblOddsBorderKaime4_1)
		Me.GroupBox2.Controls.Add(Me.cboOddsBorderFunaken3)
		Me.GroupBox2.Controls.Add(Me.txtTensu3)
		Me.GroupBox2.Controls.Add(Me.txtOdds3)
		Me.GroupBox2.Controls.Add(Me.lblOddsBorderKaime3_3)
		Me.GroupBox2.Controls.Add(Me.lblOddsBorderKaime3_2)
		Me.GroupBox2.Controls.Add(Me.lblOddsBorderKaime3_1)
		Me.GroupBox2.Controls.Add(Me.cboOddsBorderFunaken2)
		Me.GroupBox2.Controls.Add(Me.txtTensu2)
		Me.GroupBox2.Controls.Add(Me.txtOdds2)
		Me.GroupBox2.Controls.Add(Me.lblOddsBorderKaime2_3)
		Me.GroupBox2.Controls.Add(Me.lblOddsBorderKaime2_2)
		Me.GroupBox2.Controls.Add(Me.lblOddsBorderKaime2_1)
		Me.GroupBox2.Controls.Add(Me.cboOddsBorderFunaken1)
		Me.GroupBox2.Controls.Add(Me.txtTensu1)
		Me.GroupBox2.Controls.Add(Me.txtOdds1)
		Me.GroupBox2.Controls.Add(Me.lblOddsBorderKaime1_3)
		Me.GroupBox2.Controls.Add(Me.lblOddsBorderKaime1_2)
		Me.GroupBox2.Controls.Add(Me.lblOddsBorderKaime1_1)
		Me.GroupBox2.Controls.Add(Me.chkNinkiKaime4)
		Me.GroupBox2.Controls.Add(Me.chkNinkiKaime3)
		Me.GroupBox2.Controls.Add(Me.chkNinkiKaime2)
		Me.GroupBox2.Controls.Add(Me.chkNinkiKaime1)
		Me.GroupBox2.Controls.Add(Me.cboFunaken4)
		Me.GroupBox2.Controls.Add(Me.txtOddsT4)
		Me.GroupBox2.Controls.Add(Me.txtOddsF4)
		Me.GroupBox2.Controls.Add(Me.txtNinkiT4)
		Me.GroupBox2.Controls.Add(Me.txtNinkiF4)
		Me.GroupBox2.Controls.Add(Me.lblNinkiKaime4_3)
		Me.GroupBox2.Controls.Add(Me.lblNinkiKaime4_5)
		Me.GroupBox2.Controls.Add(Me.lblNinkiKaime4_4)
		Me.GroupBox2.Controls.Add(Me.lblNinkiKaime4_1)
		Me.GroupBox2.Controls.Add(Me.lblNinkiKaime4_2)
		Me.GroupBox2.Controls.Add(Me.cboFunaken3)
		Me.GroupBox2.Controls.Add(Me.txtOddsT3)
		Me.GroupBox2.Controls.Add(Me.txtOddsF3)
		Me.GroupBox2.Controls.Add(Me.txtNinkiT3)
		Me.GroupBox2.Controls.Add(Me.txtNinkiF3)
		Me.GroupBox2.Controls.Add(Me.lblNinkiKaime3_3)
		Me.GroupBox2.Controls.Add(Me.lblNinkiKaime3_5)
		Me.GroupBox2.Controls.Add(Me.lblNinkiKaime3_4)
		Me.GroupBox2.Controls.Add(Me.lblNinkiKaime3_1)
		Me.GroupBox2.Controls.Add(Me.lblNinkiKaime3_2)
		Me.GroupBox2.Controls.Add(Me.cboFunaken2)
		Me.GroupBox2.Controls.Add(Me.txtOddsT2)
		Me.GroupBox2.Controls.Add(Me.txtOddsF2)
		Me.GroupBox2.Controls.Add(Me.txtNinkiT2)
		Me.GroupBox2.Controls.Add(Me.txtNinkiF2)
		Me.GroupBox2.Controls.Add(Me.lblNinkiKaime2_3)
		Me.GroupBox2.Controls.Add(Me.lblNinkiKaime2_5)
		Me.GroupBox2.Controls.Add(Me.lblNinkiKaime2_4)
		Me.GroupBox2.Controls.Add(Me.lblNinkiKaime2_1)
		Me.GroupBox2.Controls.Add(Me.lblNinkiKaime2_2)
		Me.GroupBox2.Controls.Add(Me.cboFunaken1)
		Me.GroupBox2.Controls.Add(Me.txtOddsT1)
		Me.GroupBox2.Controls.Add(Me.txtOddsF1)
		Me.GroupBox2.Controls.Add(Me.txtNinkiT1)
		Me.GroupBox2.Controls.Add(Me.txtNinkiF1)
		Me.GroupBox2.Controls.Add(Me.lblNinkiKaime1_3)
		Me.GroupBox2.Controls.Add(Me.lblNinkiKaime1_5)
		Me.GroupBox2.Controls.Add(Me.lblNinkiKaime1_4)
		Me.GroupBox2.Controls.Add(Me.lblNinkiKaime1_1)
		Me.GroupBox2.Controls.Add(Me.lblNinkiKaime1_2)
		Me.GroupBox2.Location = New System.Drawing.Point(10, 113)
		Me.GroupBox2.Name = "GroupBox2"
		Me.GroupBox2.Size = New System.Drawing.Size(501, 463)
		Me.GroupBox2.TabIndex = 0
		Me.GroupBox2.TabStop = False
		Me.GroupBox2.Text = "買目設定"
		'
		'chkTeibanKotei3TKaime1Teiban6
		'
		Me.chkTeibanKotei3TKaime1Teiban6.AutoSize = True
		Me.chkTeibanKotei3TKaime1Teiban6.BackColor = System.Drawing.Color.Transparent
		Me.chkTeibanKotei3TKaime1Teiban6.Checked = True
		Me.chkTeibanKotei3TKaime1Teiban6.CheckState = System.Windows.Forms.CheckState.Indeterminate
		Me.chkTeibanKotei3TKaime1Teiban6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.chkTeibanKotei3TKaime1Teiban6.Location = New System.Drawing.Point(411, 412)
		Me.chkTeibanKotei3TKaime1Teiban6.Name = "chkTeibanKotei3TKaime1Teiban6"
		Me.chkTeibanKotei3TKaime1Teiban6.Padding = New System.Windows.Forms.Padding(3)
		Me.chkTeibanKotei3TKaime1Teiban6.Size = New System.Drawing.Size(48, 25)
		Me.chkTeibanKotei3TKaime1Teiban6.TabIndex = 164
		Me.chkTeibanKotei3TKaime1Teiban6.Text = "⑥"
		Me.chkTeibanKotei3TKaime1Teiban6.UseVisualStyleBackColor = False
		'
		'chkTeibanKotei3TKaime1Teiban5
		'
		Me.chkTeibanKotei3TKaime1Teiban5.AutoSize = True
		Me.chkTeibanKotei3TKaime1Teiban5.BackColor = System.Drawing.Color.Transparent
		Me.chkTeibanKotei3TKaime1Teiban5.Checked = True
		Me.chkTeibanKotei3TKaime1Teiban5.CheckState = System.Windows.Forms.CheckState.Indeterminate
		Me.chkTeibanKotei3TKaime1Teiban5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.chkTeibanKotei3TKaime1Teiban5.Location = New System.Drawing.Point(356, 412)
		Me.chkTeibanKotei3TKaime1Teiban5.Name = "chkTeibanKotei3TKaime1Teiban5"
		Me.chkTeibanKotei3TKaime1Teiban5.Padding = New System.Windows.Forms.Padding(3)
		Me.chkTeibanKotei3TKaime1Teiban5.Size = New System.Drawing.Size(48, 25)
		Me.chkTeibanKotei3TKaime1Teiban5.TabIndex = 163
		Me.chkTeibanKotei3TKaime1Teiban5.Text = "⑤"
		Me.chkTeibanKotei3TKaime1Teiban5.UseVisualStyleBackColor = False
		'
		'chkTeibanKotei3TKaime1Teiban4
		'
		Me.chkTeibanKotei3TKaime1Teiban4.AutoSize = True
		Me.chkTeibanKotei3TKaime1Teiban4.BackColor = System.Drawing.Color.Transparent
		Me.chkTeibanKotei3TKaime1Teiban4.Checked = True
		Me.chkTeibanKotei3TKaime1Teiban4.CheckState = System.Windows.Forms.CheckState.Indeterminate
		Me.chkTeibanKotei3TKaime1Teiban4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.chkTeibanKotei3TKaime1Teiban4.Location = New System.Drawing.Point(301, 412)
		Me.chkTeibanKotei3TKaime1Teiban4.Name = "chkTeibanKotei3TKaime1Teiban4"
		Me.chkTeibanKotei3TKaime1Teiban4.Padding = New System.Windows.Forms.Padding(3)
		Me.chkTeibanKotei3TKaime1Teiban4.Size = New System.Drawing.Size(48, 25)
		Me.chkTeibanKotei3TKaime1Teiban4.TabIndex = 162
		Me.chkTeibanKotei3TKaime1Teiban4.Text = "④"
		Me.chkTeibanKotei3TKaime1Teiban4.UseVisualStyleBackColor = False
		'
		'chkTeibanKotei3TKaime1Teiban3
		'
		Me.chkTeibanKotei3TKaime1Teiban3.AutoSize = True
		Me.chkTeibanKotei3TKaime1Teiban3.BackColor = System.Drawing.Color.Transparent
		Me.chkTeibanKotei3TKaime1Teiban3.Checked = True
		Me.chkTeibanKotei3TKaime1Teiban3.CheckState = System.Windows.Forms.CheckState.Indeterminate
		Me.chkTeibanKotei3TKaime1Teiban3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.chkTeibanKotei3TKaime1Teiban3.Location = New System.Drawing.Point(411, 380)
		Me.chkTeibanKotei3TKaime1Teiban3.Name = "chkTeibanKotei3TKaime1Teiban3"
		Me.chkTeibanKotei3TKaime1Teiban3.Padding = New System.Windows.Forms.Padding(3)
		Me.chkTeibanKotei3TKaime1Teiban3.Size = New System.Drawing.Size(48, 25)
		Me.chkTeibanKotei3TKaime1Teiban3.TabIndex = 161
		Me.chkTeibanKotei3TKaime1Teiban3.Text = "③"
		Me.chkTeibanKotei3TKaime1Teiban3.UseVisualStyleBackColor = False
		'
		'chkTeibanKotei3TKaime1Teiban2
		'
		Me.chkTeibanKotei3TKaime1Teiban2.AutoSize = True
		Me.chkTeibanKotei3TKaime1Teiban2.BackColor = System.Drawing.Color.Transparent
		Me.chkTeibanKotei3TKaime1Teiban2.Checked = True
		Me.chkTeibanKotei3TKaime1Teiban2.CheckState = System.Windows.Forms.CheckState.Indeterminate
		Me.chkTeibanKotei3TKaime1Teiban2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.chkTeibanKotei3TKaime1Teiban2.Location = New System.Drawing.Point(356, 380)
		Me.chkTeibanKotei3TKaime1Teiban2.Name = "chkTeibanKotei3TKaime1Teiban2"
		Me.chkTeibanKotei3TKaime1Teiban2.Padding = New System.Windows.Forms.Padding(3)
		Me.chkTeibanKotei3TKaime1Teiban2.Size = New System.Drawing.Size(48, 25)
		Me.chkTeibanKotei3TKaime1Teiban2.TabIndex = 160
		Me.chkTeibanKotei3TKaime1Teiban2.Text = "②"
		Me.chkTeibanKotei3TKaime1Teiban2.UseVisualStyleBackColor = False
		'
		'chkTeibanKotei3TKaime1Teiban1
		'
		Me.chkTeibanKotei3TKaime1Teiban1.AutoSize = True
		Me.chkTeibanKotei3TKaime1Teiban1.BackColor = System.Drawing.Color.Transparent
		Me.chkTeibanKotei3TKaime1Teiban1.Checked = True
		Me.chkTeibanKotei3TKaime1Teiban1.CheckState = System.Windows.Forms.CheckState.Indeterminate
		Me.chkTeibanKotei3TKaime1Teiban1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.chkTeibanKotei3TKaime1Teiban1.Location = New System.Drawing.Point(301, 380)
		Me.chkTeibanKotei3TKaime1Teiban1.Name = "chkTeibanKotei3TKaime1Teiban1"
		Me.chkTeibanKotei3TKaime1Teiban1.Padding = New System.Windows.Forms.Padding(3)
		Me.chkTeibanKotei3TKaime1Teiban1.Size = New System.Drawing.Size(48, 25)
		Me.chkTeibanKotei3TKaime1Teiban1.TabIndex = 159
		Me.chkTeibanKotei3TKaime1Teiban1.Text = "①"
		Me.chkTeibanKotei3TKaime1Teiban1.UseVisualStyleBackColor = False
		'
		'chkTeibanKotei3TKaime1
		'
		Me.chkTeibanKotei3TKaime1.AutoSize = True
		Me.chkTeibanKotei3TKaime1.Checked = True
		Me.chkTeibanKotei3TKaime1.CheckState = System.Windows.Forms.CheckState.Indeterminate
		Me.chkTeibanKotei3TKaime1.ForeColor = System.Drawing.Color.Black
		Me.chkTeibanKotei3TKaime1.Location = New System.Drawing.Point(276, 352)
		Me.chkTeibanKotei3TKaime1.Name = "chkTeibanKotei3TKaime1"
		Me.chkTeibanKotei3TKaime1.Size = New System.Drawing.Size(140, 16)
		Me.chkTeibanKotei3TKaime1.TabIndex = 157
		Me.chkTeibanKotei3TKaime1.Text = "艇番固定買目（３連単）"
		Me.chkTeibanKotei3TKaime1.UseVisualStyleBackColor = True
		Me.chkTeibanKotei3TKaime1.Visible = False
		'
		'lblNagashi3TKaime3
		'
		Me.lblNagashi3TKaime3.AutoSize = True
		Me.lblNagashi3TKaime3.BackColor = System.Drawing.Color.Transparent
		Me.lblNagashi3TKaime3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblNagashi3TKaime3.ForeColor = System.Drawing.Color.Black
		Me.lblNagashi3TKaime3.Location = New System.Drawing.Point(200, 380)
		Me.lblNagashi3TKaime3.Name = "lblNagashi3TKaime3"
		Me.lblNagashi3TKaime3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblNagashi3TKaime3.Size = New System.Drawing.Size(55, 12)
		Me.lblNagashi3TKaime3.TabIndex = 156
		Me.lblNagashi3TKaime3.Text = "を３着流し"
		Me.lblNagashi3TKaime3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'cboNagashi3TTeiban3
		'
		Me.cboNagashi3TTeiban3.BackColor = System.Drawing.SystemColors.Window
		Me.cboNagashi3TTeiban3.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboNagashi3TTeiban3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboNagashi3TTeiban3.Enabled = False
		Me.cboNagashi3TTeiban3.ForeColor = System.Drawing.Color.Black
		Me.cboNagashi3TTeiban3.Location = New System.Drawing.Point(134, 376)
		Me.cboNagashi3TTeiban3.Name = "cboNagashi3TTeiban3"
		Me.cboNagashi3TTeiban3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboNagashi3TTeiban3.Size = New System.Drawing.Size(60, 20)
		Me.cboNagashi3TTeiban3.TabIndex = 155
		'
		'chkNagashi3TKaime3
		'
		Me.chkNagashi3TKaime3.AutoSize = True
		Me.chkNagashi3TKaime3.Checked = True
		Me.chkNagashi3TKaime3.CheckState = System.Windows.Forms.CheckState.Indeterminate
		Me.chkNagashi3TKaime3.ForeColor = System.Drawing.Color.Black
		Me.chkNagashi3TKaime3.Location = New System.Drawing.Point(13, 378)
		Me.chkNagashi3TKaime3.Name = "chkNagashi3TKaime3"
		Me.chkNagashi3TKaime3.Size = New System.Drawing.Size(113, 16)
		Me.chkNagashi3TKaime3.TabIndex = 154
		Me.chkNagashi3TKaime3.Text = "流し買目（３連単）"
		Me.chkNagashi3TKaime3.UseVisualStyleBackColor = True
		'
		'lblNagashi2TKaime2
		'
		Me.lblNagashi2TKaime2.AutoSize = True
		Me.lblNagashi2TKaime2.BackColor = System.Drawing.Color.Transparent
		Me.lblNagashi2TKaime2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblNagashi2TKaime2.ForeColor = System.Drawing.Color.Black
		Me.lblNagashi2TKaime2.Location = New System.Drawing.Point(200, 432)
		Me.lblNagashi2TKaime2.Name = "lblNagashi2TKaime2"
		Me.lblNagashi2TKaime2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblNagashi2TKaime2.Size = New System.Drawing.Size(55, 12)
		Me.lblNagashi2TKaime2.TabIndex = 153
		Me.lblNagashi2TKaime2.Text = "を２着流し"
		Me.lblNagashi2TKaime2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'cboNagashi2TTeiban2
		'
		Me.cboNagashi2TTeiban2.BackColor = System.Drawing.SystemColors.Window
		Me.cboNagashi2TTeiban2.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboNagashi2TTeiban2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboNagashi2TTeiban2.Enabled = False
		Me.cboNagashi2TTeiban2.ForeColor = System.Drawing.Color.Black
		Me.cboNagashi2TTeiban2.Location = New System.Drawing.Point(134, 428)
		Me.cboNagashi2TTeiban2.Name = "cboNagashi2TTeiban2"
		Me.cboNagashi2TTeiban2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboNagashi2TTeiban2.Size = New System.Drawing.Size(60, 20)
		Me.cboNagashi2TTeiban2.TabIndex = 152
		'
		'chkNagashi2TKaime2
		'
		Me.chkNagashi2TKaime2.AutoSize = True
		Me.chkNagashi2TKaime2.Checked = True
		Me.chkNagashi2TKaime2.CheckState = System.Windows.Forms.CheckState.Indeterminate
		Me.chkNagashi2TKaime2.ForeColor = System.Drawing.Color.Black
		Me.chkNagashi2TKaime2.Location = New System.Drawing.Point(13, 430)
		Me.chkNagashi2TKaime2.Name = "chkNagashi2TKaime2"
		Me.chkNagashi2TKaime2.Size = New System.Drawing.Size(113, 16)
		Me.chkNagashi2TKaime2.TabIndex = 151
		Me.chkNagashi2TKaime2.Text = "流し買目（２連単）"
		Me.chkNagashi2TKaime2.UseVisualStyleBackColor = True
		'
		'lblNagashi2TKaime1
		'
		Me.lblNagashi2TKaime1.AutoSize = True
		Me.lblNagashi2TKaime1.BackColor = System.Drawing.Color.Transparent
		Me.lblNagashi2TKaime1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblNagashi2TKaime1.ForeColor = System.Drawing.Color.Black
		Me.lblNagashi2TKaime1.Location = New System.Drawing.Point(200, 406)
		Me.lblNagashi2TKaime1.Name = "lblNagashi2TKaime1"
		Me.lblNagashi2TKaime1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblNagashi2TKaime1.Size = New System.Drawing.Size(55, 12)
		Me.lblNagashi2TKaime1.TabIndex = 150
		Me.lblNagashi2TKaime1.Text = "を１着流し"
		Me.lblNagashi2TKaime1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'cboNagashi2TTeiban1
		'
		Me.cboNagashi2TTeiban1.BackColor = System.Drawing.SystemColors.Window
		Me.cboNagashi2TTeiban1.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboNagashi2TTeiban1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboNagashi2TTeiban1.Enabled = False
		Me.cboNagashi2TTeiban1.ForeColor = System.Drawing.Color.Black
		Me.cboNagashi2TTeiban1.Location = New System.Drawing.Point(134, 402)
		Me.cboNagashi2TTeiban1.Name = "cboNagashi2TTeiban1"
		Me.cboNagashi2TTeiban1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboNagashi2TTeiban1.Size = New System.Drawing.Size(60, 20)
		Me.cboNagashi2TTeiban1.TabIndex = 149
		'
		'chkNagashi2TKaime1
		'
		Me.chkNagashi2TKaime1.AutoSize = True
		Me.chkNagashi2TKaime1.Checked = True
		Me.chkNagashi2TKaime1.CheckState = System.Windows.Forms.CheckState.Indeterminate
		Me.chkNagashi2TKaime1.ForeColor = System.Drawing.Color.Black
		Me.chkNagashi2TKaime1.Location = New System.Drawing.Point(13, 404)
		Me.chkNagashi2TKaime1.Name = "chkNagashi2TKaime1"
		Me.chkNagashi2TKaime1.Size = New System.Drawing.Size(113, 16)
		Me.chkNagashi2TKaime1.TabIndex = 148
		Me.chkNagashi2TKaime1.Text = "流し買目（２連単）"
		Me.chkNagashi2TKaime1.UseVisualStyleBackColor = True
		'
		'lblNagashi3TKaime2
		'
		Me.lblNagashi3TKaime2.AutoSize = True
		Me.lblNagashi3TKaime2.BackColor = System.Drawing.Color.Transparent
		Me.lblNagashi3TKaime2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblNagashi3TKaime2.ForeColor = System.Drawing.Color.Black
		Me.lblNagashi3TKaime2.Location = New System.Drawing.Point(200, 354)
		Me.lblNagashi3TKaime2.Name = "lblNagashi3TKaime2"
		Me.lblNagashi3TKaime2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblNagashi3TKaime2.Size = New System.Drawing.Size(55, 12)
		Me.lblNagashi3TKaime2.TabIndex = 147
		Me.lblNagashi3TKaime2.Text = "を２着流し"
		Me.lblNagashi3TKaime2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'cboNagashi3TTeiban2
		'
		Me.cboNagashi3TTeiban2.BackColor = System.Drawing.SystemColors.Window
		Me.cboNagashi3TTeiban2.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboNagashi3TTeiban2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboNagashi3TTeiban2.Enabled = False
		Me.cboNagashi3TTeiban2.ForeColor = System.Drawing.Color.Black
		Me.cboNagashi3TTeiban2.Location = New System.Drawing.Point(134, 350)
		Me.cboNagashi3TTeiban2.Name = "cboNagashi3TTeiban2"
		Me.cboNagashi3TTeiban2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboNagashi3TTeiban2.Size = New System.Drawing.Size(60, 20)
		Me.cboNagashi3TTeiban2.TabIndex = 146
		'
		'chkNagashi3TKaime2
		'
		Me.chkNagashi3TKaime2.AutoSize = True
		Me.chkNagashi3TKaime2.Checked = True
		Me.chkNagashi3TKaime2.CheckState = System.Windows.Forms.CheckState.Indeterminate
		Me.chkNagashi3TKaime2.ForeColor = System.Drawing.Color.Black
		Me.chkNagashi3TKaime2.Location = New System.Drawing.Point(13, 352)
		Me.chkNagashi3TKaime2.Name = "chkNagashi3TKaime2"
		Me.chkNagashi3TKaime2.Size = New System.Drawing.Size(113, 16)
		Me.chkNagashi3TKaime2.TabIndex = 145
		Me.chkNagashi3TKaime2.Text = "流し買目（３連単）"
		Me.chkNagashi3TKaime2.UseVisualStyleBackColor = True
		'
		'lblNagashi3TKaime1
		'
		Me.lblNagashi3TKaime1.AutoSize = True
		Me.lblNagashi3TKaime1.BackColor = System.Drawing.Color.Transparent
		Me.lblNagashi3TKaime1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblNagashi3TKaime1.ForeColor = System.Drawing.Color.Black
		Me.lblNagashi3TKaime1.Location = New System.Drawing.Point(200, 327)
		Me.lblNagashi3TKaime1.Name = "lblNagashi3TKaime1"
		Me.lblNagashi3TKaime1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblNagashi3TKaime1.Size = New System.Drawing.Size(55, 12)
		Me.lblNagashi3TKaime1.TabIndex = 144
		Me.lblNagashi3TKaime1.Text = "を１着流し"
		Me.lblNagashi3TKaime1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'cboNagashi3TTeiban1
		'
		Me.cboNagashi3TTeiban1.BackColor = System.Drawing.SystemColors.Window
		Me.cboNagashi3TTeiban1.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboNagashi3TTeiban1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboNagashi3TTeiban1.Enabled = False
		Me.cboNagashi3TTeiban1.ForeColor = System.Drawing.Color.Black
		Me.cboNagashi3TTeiban1.Location = New System.Drawing.Point(134, 324)
		Me.cboNagashi3TTeiban1.Name = "cboNagashi3TTeiban1"
		Me.cboNagashi3TTeiban1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboNagashi3TTeiban1.Size = New System.Drawing.Size(60, 20)
		Me.cboNagashi3TTeiban1.TabIndex = 143
		'
		'chkNagashi3TKaime1
		'
		Me.chkNagashi3TKaime1.AutoSize = True
		Me.chkNagashi3TKaime1.Checked = True
		Me.chkNagashi3TKaime1.CheckState = System.Windows.Forms.CheckState.Indeterminate
		Me.chkNagashi3TKaime1.ForeColor = System.Drawing.Color.Black
		Me.chkNagashi3TKaime1.Location = New System.Drawing.Point(13, 326)
		Me.chkNagashi3TKaime1.Name = "chkNagashi3TKaime1"
		Me.chkNagashi3TKaime1.Size = New System.Drawing.Size(113, 16)
		Me.chkNagashi3TKaime1.TabIndex = 142
		Me.chkNagashi3TKaime1.Text = "流し買目（３連単）"
		Me.chkNagashi3TKaime1.UseVisualStyleBackColor = True
		'
		'chkOddsBorderKaime4
		'
		Me.chkOddsBorderKaime4.AutoSize = True
		Me.chkOddsBorderKaime4.Checked = True
		Me.chkOddsBorderKaime4.CheckState = System.Windows.Forms.CheckState.Indeterminate
		Me.chkOddsBorderKaime4.ForeColor = System.Drawing.Color.Black
		Me.chkOddsBorderKaime4.Location = New System.Drawing.Point(13, 300)
		Me.chkOddsBorderKaime4.Name = "chkOddsBorderKaime4"
		Me.chkOddsBorderKaime4.Size = New System.Drawing.Size(113, 16)
		Me.chkOddsBorderKaime4.TabIndex = 126
		Me.chkOddsBorderKaime4.Text = "オッズボーダー買目"
		Me.chkOddsBorderKaime4.UseVisualStyleBackColor = True
		'
		'chkOddsBorderKaime3
		'
		Me.chkOddsBorderKaime3.AutoSize = True
		Me.chkOddsBorderKaime3.Checked = True
		Me.chkOddsBorderKaime3.CheckState = System.Windows.Forms.CheckState.Indeterminate
		Me.chkOddsBorderKaime3.ForeColor = System.Drawing.Color.Black
		Me.chkOddsBorderKaime3.Location = New System.Drawing.Point(13, 274)
		Me.chkOddsBorderKaime3.Name = "chkOddsBorderKaime3"
		Me.chkOddsBorderKaime3.Size = New System.Drawing.Size(113, 16)
		Me.chkOddsBorderKaime3.TabIndex = 121
		Me.chkOddsBorderKaime3.Text = "オッズボーダー買目"
		Me.chkOddsBorderKaime3.UseVisualStyleBackColor = True
		'
		'chkOddsBorderKaime2
		'
		Me.chkOddsBorderKaime2.AutoSize = True
		Me.chkOddsBorderKaime2.Checked = True
		Me.chkOddsBorderKaime2.CheckState = System.Windows.Forms.CheckState.Indeterminate
		Me.chkOddsBorderKaime2.ForeColor = System.Drawing.Color.Black
		Me.chkOddsBorderKaime2.Location = New System.Drawing.Point(13, 248)
		Me.chkOddsBorderKaime2.Name = "chkOddsBorderKaime2"
		Me.chkOddsBorderKaime2.Size = New System.Drawing.Size(113, 16)
		Me.chkOddsBorderKaime2.TabIndex = 116
		Me.chkOddsBorderKaime2.Text = "オッズボーダー買目"
		Me.chkOddsBorderKaime2.UseVisualStyleBackColor = True
		'
		'chkOddsBorderKaime1
		'
		Me.chkOddsBorderKaime1.AutoSize = True
		Me.chkOddsBorderKaime1.Checked = True
		Me.chkOddsBorderKaime1.CheckState = System.Windows.Forms.CheckState.Indeterminate
		Me.chkOddsBorderKaime1.ForeColor = System.Drawing.Color.Black
		Me.chkOddsBorderKaime1.Location = New System.Drawing.Point(13, 222)
		Me.chkOddsBorderKaime1.Name = "chkOddsBorderKaime1"
		Me.chkOddsBorderKaime1.Size = New System.Drawing.Size(113, 16)
		Me.chkOddsBorderKaime1.TabIndex = 110
		Me.chkOddsBorderKaime1.Text = "オッズボーダー買目"
		Me.chkOddsBorderKaime1.UseVisualStyleBackColor = True
		'
		'cboOddsBorderFunaken4
		'
		Me.cboOddsBorderFunaken4.BackColor = System.Drawing.SystemColors.Window
		Me.cboOddsBorderFunaken4.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboOddsBorderFunaken4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboOddsBorderFunaken4.Enabled = False
		Me.cboOddsBorderFunaken4.ForeColor = System.Drawing.Color.Black
		Me.cboOddsBorderFunaken4.Location = New System.Drawing.Point(131, 298)
		Me.cboOddsBorderFunaken4.Name = "cboOddsBorderFunaken4"
		Me.cboOddsBorderFunaken4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboOddsBorderFunaken4.Size = New System.Drawing.Size(70, 20)
		Me.cboOddsBorderFunaken4.TabIndex = 127
		'
		'txtTensu4
		'
		Me.txtTensu4.AcceptsReturn = True
		Me.txtTensu4.BackColor = System.Drawing.SystemColors.Window
		Me.txtTensu4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtTensu4.Enabled = False
		Me.txtTensu4.ForeColor = System.Drawing.Color.Black
		Me.txtTensu4.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtTensu4.Location = New System.Drawing.Point(356, 300)
		Me.txtTensu4.MaxLength = 7
		Me.txtTensu4.Name = "txtTensu4"
		Me.txtTensu4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTensu4.Size = New System.Drawing.Size(55, 19)
		Me.txtTensu4.TabIndex = 131
		Me.txtTensu4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtOdds4
		'
		Me.txtOdds4.AcceptsReturn = True
		Me.txtOdds4.BackColor = System.Drawing.SystemColors.Window
		Me.txtOdds4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtOdds4.Enabled = False
		Me.txtOdds4.ForeColor = System.Drawing.Color.Black
		Me.txtOdds4.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtOdds4.Location = New System.Drawing.Point(254, 300)
		Me.txtOdds4.MaxLength = 7
		Me.txtOdds4.Name = "txtOdds4"
		Me.txtOdds4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtOdds4.Size = New System.Drawing.Size(55, 19)
		Me.txtOdds4.TabIndex = 130
		Me.txtOdds4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'lblOddsBorderKaime4_3
		'
		Me.lblOddsBorderKaime4_3.AutoSize = True
		Me.lblOddsBorderKaime4_3.BackColor = System.Drawing.Color.Transparent
		Me.lblOddsBorderKaime4_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblOddsBorderKaime4_3.ForeColor = System.Drawing.Color.Black
		Me.lblOddsBorderKaime4_3.Location = New System.Drawing.Point(417, 303)
		Me.lblOddsBorderKaime4_3.Name = "lblOddsBorderKaime4_3"
		Me.lblOddsBorderKaime4_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblOddsBorderKaime4_3.Size = New System.Drawing.Size(17, 12)
		Me.lblOddsBorderKaime4_3.TabIndex = 141
		Me.lblOddsBorderKaime4_3.Text = "点"
		'
		'lblOddsBorderKaime4_2
		'
		Me.lblOddsBorderKaime4_2.AutoSize = True
		Me.lblOddsBorderKaime4_2.BackColor = System.Drawing.Color.Transparent
	End Sub
#End Region 
End Class
