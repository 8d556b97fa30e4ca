Partial Class AutoSetMainForm
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Me.lblOddsBorderKaime4_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOddsBorderKaime4_2.ForeColor = System.Drawing.Color.Black
        Me.lblOddsBorderKaime4_2.Location = New System.Drawing.Point(315, 303)
        Me.lblOddsBorderKaime4_2.Name = "lblOddsBorderKaime4_2"
        Me.lblOddsBorderKaime4_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOddsBorderKaime4_2.Size = New System.Drawing.Size(35, 12)
        Me.lblOddsBorderKaime4_2.TabIndex = 140
        Me.lblOddsBorderKaime4_2.Text = "倍から"
        '
        'lblOddsBorderKaime4_1
        '
        Me.lblOddsBorderKaime4_1.AutoSize = True
        Me.lblOddsBorderKaime4_1.BackColor = System.Drawing.Color.Transparent
        Me.lblOddsBorderKaime4_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOddsBorderKaime4_1.ForeColor = System.Drawing.Color.Black
        Me.lblOddsBorderKaime4_1.Location = New System.Drawing.Point(207, 300)
        Me.lblOddsBorderKaime4_1.Name = "lblOddsBorderKaime4_1"
        Me.lblOddsBorderKaime4_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOddsBorderKaime4_1.Size = New System.Drawing.Size(41, 12)
        Me.lblOddsBorderKaime4_1.TabIndex = 139
        Me.lblOddsBorderKaime4_1.Text = "オッズが"
        Me.lblOddsBorderKaime4_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboOddsBorderFunaken3
        '
        Me.cboOddsBorderFunaken3.BackColor = System.Drawing.SystemColors.Window
        Me.cboOddsBorderFunaken3.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboOddsBorderFunaken3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOddsBorderFunaken3.Enabled = False
        Me.cboOddsBorderFunaken3.ForeColor = System.Drawing.Color.Black
        Me.cboOddsBorderFunaken3.Location = New System.Drawing.Point(131, 272)
        Me.cboOddsBorderFunaken3.Name = "cboOddsBorderFunaken3"
        Me.cboOddsBorderFunaken3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboOddsBorderFunaken3.Size = New System.Drawing.Size(70, 20)
        Me.cboOddsBorderFunaken3.TabIndex = 122
        '
        'txtTensu3
        '
        Me.txtTensu3.AcceptsReturn = True
        Me.txtTensu3.BackColor = System.Drawing.SystemColors.Window
        Me.txtTensu3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTensu3.Enabled = False
        Me.txtTensu3.ForeColor = System.Drawing.Color.Black
        Me.txtTensu3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTensu3.Location = New System.Drawing.Point(356, 274)
        Me.txtTensu3.MaxLength = 7
        Me.txtTensu3.Name = "txtTensu3"
        Me.txtTensu3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTensu3.Size = New System.Drawing.Size(55, 19)
        Me.txtTensu3.TabIndex = 125
        Me.txtTensu3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOdds3
        '
        Me.txtOdds3.AcceptsReturn = True
        Me.txtOdds3.BackColor = System.Drawing.SystemColors.Window
        Me.txtOdds3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOdds3.Enabled = False
        Me.txtOdds3.ForeColor = System.Drawing.Color.Black
        Me.txtOdds3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtOdds3.Location = New System.Drawing.Point(254, 274)
        Me.txtOdds3.MaxLength = 7
        Me.txtOdds3.Name = "txtOdds3"
        Me.txtOdds3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOdds3.Size = New System.Drawing.Size(55, 19)
        Me.txtOdds3.TabIndex = 124
        Me.txtOdds3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblOddsBorderKaime3_3
        '
        Me.lblOddsBorderKaime3_3.AutoSize = True
        Me.lblOddsBorderKaime3_3.BackColor = System.Drawing.Color.Transparent
        Me.lblOddsBorderKaime3_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOddsBorderKaime3_3.ForeColor = System.Drawing.Color.Black
        Me.lblOddsBorderKaime3_3.Location = New System.Drawing.Point(417, 277)
        Me.lblOddsBorderKaime3_3.Name = "lblOddsBorderKaime3_3"
        Me.lblOddsBorderKaime3_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOddsBorderKaime3_3.Size = New System.Drawing.Size(17, 12)
        Me.lblOddsBorderKaime3_3.TabIndex = 138
        Me.lblOddsBorderKaime3_3.Text = "点"
        '
        'lblOddsBorderKaime3_2
        '
        Me.lblOddsBorderKaime3_2.AutoSize = True
        Me.lblOddsBorderKaime3_2.BackColor = System.Drawing.Color.Transparent
        Me.lblOddsBorderKaime3_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOddsBorderKaime3_2.ForeColor = System.Drawing.Color.Black
        Me.lblOddsBorderKaime3_2.Location = New System.Drawing.Point(315, 277)
        Me.lblOddsBorderKaime3_2.Name = "lblOddsBorderKaime3_2"
        Me.lblOddsBorderKaime3_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOddsBorderKaime3_2.Size = New System.Drawing.Size(35, 12)
        Me.lblOddsBorderKaime3_2.TabIndex = 137
        Me.lblOddsBorderKaime3_2.Text = "倍から"
        '
        'lblOddsBorderKaime3_1
        '
        Me.lblOddsBorderKaime3_1.AutoSize = True
        Me.lblOddsBorderKaime3_1.BackColor = System.Drawing.Color.Transparent
        Me.lblOddsBorderKaime3_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOddsBorderKaime3_1.ForeColor = System.Drawing.Color.Black
        Me.lblOddsBorderKaime3_1.Location = New System.Drawing.Point(207, 274)
        Me.lblOddsBorderKaime3_1.Name = "lblOddsBorderKaime3_1"
        Me.lblOddsBorderKaime3_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOddsBorderKaime3_1.Size = New System.Drawing.Size(41, 12)
        Me.lblOddsBorderKaime3_1.TabIndex = 134
        Me.lblOddsBorderKaime3_1.Text = "オッズが"
        Me.lblOddsBorderKaime3_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboOddsBorderFunaken2
        '
        Me.cboOddsBorderFunaken2.BackColor = System.Drawing.SystemColors.Window
        Me.cboOddsBorderFunaken2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboOddsBorderFunaken2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOddsBorderFunaken2.Enabled = False
        Me.cboOddsBorderFunaken2.ForeColor = System.Drawing.Color.Black
        Me.cboOddsBorderFunaken2.Location = New System.Drawing.Point(131, 246)
        Me.cboOddsBorderFunaken2.Name = "cboOddsBorderFunaken2"
        Me.cboOddsBorderFunaken2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboOddsBorderFunaken2.Size = New System.Drawing.Size(70, 20)
        Me.cboOddsBorderFunaken2.TabIndex = 117
        '
        'txtTensu2
        '
        Me.txtTensu2.AcceptsReturn = True
        Me.txtTensu2.BackColor = System.Drawing.SystemColors.Window
        Me.txtTensu2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTensu2.Enabled = False
        Me.txtTensu2.ForeColor = System.Drawing.Color.Black
        Me.txtTensu2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTensu2.Location = New System.Drawing.Point(356, 248)
        Me.txtTensu2.MaxLength = 7
        Me.txtTensu2.Name = "txtTensu2"
        Me.txtTensu2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTensu2.Size = New System.Drawing.Size(55, 19)
        Me.txtTensu2.TabIndex = 120
        Me.txtTensu2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOdds2
        '
        Me.txtOdds2.AcceptsReturn = True
        Me.txtOdds2.BackColor = System.Drawing.SystemColors.Window
        Me.txtOdds2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOdds2.Enabled = False
        Me.txtOdds2.ForeColor = System.Drawing.Color.Black
        Me.txtOdds2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtOdds2.Location = New System.Drawing.Point(254, 248)
        Me.txtOdds2.MaxLength = 7
        Me.txtOdds2.Name = "txtOdds2"
        Me.txtOdds2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOdds2.Size = New System.Drawing.Size(55, 19)
        Me.txtOdds2.TabIndex = 119
        Me.txtOdds2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblOddsBorderKaime2_3
        '
        Me.lblOddsBorderKaime2_3.AutoSize = True
        Me.lblOddsBorderKaime2_3.BackColor = System.Drawing.Color.Transparent
        Me.lblOddsBorderKaime2_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOddsBorderKaime2_3.ForeColor = System.Drawing.Color.Black
        Me.lblOddsBorderKaime2_3.Location = New System.Drawing.Point(417, 251)
        Me.lblOddsBorderKaime2_3.Name = "lblOddsBorderKaime2_3"
        Me.lblOddsBorderKaime2_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOddsBorderKaime2_3.Size = New System.Drawing.Size(17, 12)
        Me.lblOddsBorderKaime2_3.TabIndex = 129
        Me.lblOddsBorderKaime2_3.Text = "点"
        '
        'lblOddsBorderKaime2_2
        '
        Me.lblOddsBorderKaime2_2.AutoSize = True
        Me.lblOddsBorderKaime2_2.BackColor = System.Drawing.Color.Transparent
        Me.lblOddsBorderKaime2_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOddsBorderKaime2_2.ForeColor = System.Drawing.Color.Black
        Me.lblOddsBorderKaime2_2.Location = New System.Drawing.Point(315, 251)
        Me.lblOddsBorderKaime2_2.Name = "lblOddsBorderKaime2_2"
        Me.lblOddsBorderKaime2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOddsBorderKaime2_2.Size = New System.Drawing.Size(35, 12)
        Me.lblOddsBorderKaime2_2.TabIndex = 128
        Me.lblOddsBorderKaime2_2.Text = "倍から"
        '
        'lblOddsBorderKaime2_1
        '
        Me.lblOddsBorderKaime2_1.AutoSize = True
        Me.lblOddsBorderKaime2_1.BackColor = System.Drawing.Color.Transparent
        Me.lblOddsBorderKaime2_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOddsBorderKaime2_1.ForeColor = System.Drawing.Color.Black
        Me.lblOddsBorderKaime2_1.Location = New System.Drawing.Point(207, 248)
        Me.lblOddsBorderKaime2_1.Name = "lblOddsBorderKaime2_1"
        Me.lblOddsBorderKaime2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOddsBorderKaime2_1.Size = New System.Drawing.Size(41, 12)
        Me.lblOddsBorderKaime2_1.TabIndex = 123
        Me.lblOddsBorderKaime2_1.Text = "オッズが"
        Me.lblOddsBorderKaime2_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboOddsBorderFunaken1
        '
        Me.cboOddsBorderFunaken1.BackColor = System.Drawing.SystemColors.Window
        Me.cboOddsBorderFunaken1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboOddsBorderFunaken1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOddsBorderFunaken1.Enabled = False
        Me.cboOddsBorderFunaken1.ForeColor = System.Drawing.Color.Black
        Me.cboOddsBorderFunaken1.Location = New System.Drawing.Point(131, 220)
        Me.cboOddsBorderFunaken1.Name = "cboOddsBorderFunaken1"
        Me.cboOddsBorderFunaken1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboOddsBorderFunaken1.Size = New System.Drawing.Size(70, 20)
        Me.cboOddsBorderFunaken1.TabIndex = 112
        '
        'txtTensu1
        '
        Me.txtTensu1.AcceptsReturn = True
        Me.txtTensu1.BackColor = System.Drawing.SystemColors.Window
        Me.txtTensu1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTensu1.Enabled = False
        Me.txtTensu1.ForeColor = System.Drawing.Color.Black
        Me.txtTensu1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTensu1.Location = New System.Drawing.Point(356, 222)
        Me.txtTensu1.MaxLength = 7
        Me.txtTensu1.Name = "txtTensu1"
        Me.txtTensu1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTensu1.Size = New System.Drawing.Size(55, 19)
        Me.txtTensu1.TabIndex = 114
        Me.txtTensu1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOdds1
        '
        Me.txtOdds1.AcceptsReturn = True
        Me.txtOdds1.BackColor = System.Drawing.SystemColors.Window
        Me.txtOdds1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOdds1.Enabled = False
        Me.txtOdds1.ForeColor = System.Drawing.Color.Black
        Me.txtOdds1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtOdds1.Location = New System.Drawing.Point(254, 222)
        Me.txtOdds1.MaxLength = 7
        Me.txtOdds1.Name = "txtOdds1"
        Me.txtOdds1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOdds1.Size = New System.Drawing.Size(55, 19)
        Me.txtOdds1.TabIndex = 113
        Me.txtOdds1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblOddsBorderKaime1_3
        '
        Me.lblOddsBorderKaime1_3.AutoSize = True
        Me.lblOddsBorderKaime1_3.BackColor = System.Drawing.Color.Transparent
        Me.lblOddsBorderKaime1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOddsBorderKaime1_3.ForeColor = System.Drawing.Color.Black
        Me.lblOddsBorderKaime1_3.Location = New System.Drawing.Point(417, 225)
        Me.lblOddsBorderKaime1_3.Name = "lblOddsBorderKaime1_3"
        Me.lblOddsBorderKaime1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOddsBorderKaime1_3.Size = New System.Drawing.Size(17, 12)
        Me.lblOddsBorderKaime1_3.TabIndex = 118
        Me.lblOddsBorderKaime1_3.Text = "点"
        '
        'lblOddsBorderKaime1_2
        '
        Me.lblOddsBorderKaime1_2.AutoSize = True
        Me.lblOddsBorderKaime1_2.BackColor = System.Drawing.Color.Transparent
        Me.lblOddsBorderKaime1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOddsBorderKaime1_2.ForeColor = System.Drawing.Color.Black
        Me.lblOddsBorderKaime1_2.Location = New System.Drawing.Point(315, 225)
        Me.lblOddsBorderKaime1_2.Name = "lblOddsBorderKaime1_2"
        Me.lblOddsBorderKaime1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOddsBorderKaime1_2.Size = New System.Drawing.Size(35, 12)
        Me.lblOddsBorderKaime1_2.TabIndex = 115
        Me.lblOddsBorderKaime1_2.Text = "倍から"
        '
        'lblOddsBorderKaime1_1
        '
        Me.lblOddsBorderKaime1_1.AutoSize = True
        Me.lblOddsBorderKaime1_1.BackColor = System.Drawing.Color.Transparent
        Me.lblOddsBorderKaime1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOddsBorderKaime1_1.ForeColor = System.Drawing.Color.Black
        Me.lblOddsBorderKaime1_1.Location = New System.Drawing.Point(207, 222)
        Me.lblOddsBorderKaime1_1.Name = "lblOddsBorderKaime1_1"
        Me.lblOddsBorderKaime1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOddsBorderKaime1_1.Size = New System.Drawing.Size(41, 12)
        Me.lblOddsBorderKaime1_1.TabIndex = 111
        Me.lblOddsBorderKaime1_1.Text = "オッズが"
        Me.lblOddsBorderKaime1_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkNinkiKaime4
        '
        Me.chkNinkiKaime4.AutoSize = True
        Me.chkNinkiKaime4.Checked = True
        Me.chkNinkiKaime4.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chkNinkiKaime4.ForeColor = System.Drawing.Color.Black
        Me.chkNinkiKaime4.Location = New System.Drawing.Point(13, 171)
        Me.chkNinkiKaime4.Name = "chkNinkiKaime4"
        Me.chkNinkiKaime4.Size = New System.Drawing.Size(96, 16)
        Me.chkNinkiKaime4.TabIndex = 80
        Me.chkNinkiKaime4.Text = "人気範囲買目"
        Me.chkNinkiKaime4.UseVisualStyleBackColor = True
        '
        'chkNinkiKaime3
        '
        Me.chkNinkiKaime3.AutoSize = True
        Me.chkNinkiKaime3.Checked = True
        Me.chkNinkiKaime3.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chkNinkiKaime3.ForeColor = System.Drawing.Color.Black
        Me.chkNinkiKaime3.Location = New System.Drawing.Point(13, 120)
        Me.chkNinkiKaime3.Name = "chkNinkiKaime3"
        Me.chkNinkiKaime3.Size = New System.Drawing.Size(96, 16)
        Me.chkNinkiKaime3.TabIndex = 72
        Me.chkNinkiKaime3.Text = "人気範囲買目"
        Me.chkNinkiKaime3.UseVisualStyleBackColor = True
        '
        'chkNinkiKaime2
        '
        Me.chkNinkiKaime2.AutoSize = True
        Me.chkNinkiKaime2.Checked = True
        Me.chkNinkiKaime2.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chkNinkiKaime2.ForeColor = System.Drawing.Color.Black
        Me.chkNinkiKaime2.Location = New System.Drawing.Point(13, 69)
        Me.chkNinkiKaime2.Name = "chkNinkiKaime2"
        Me.chkNinkiKaime2.Size = New System.Drawing.Size(96, 16)
        Me.chkNinkiKaime2.TabIndex = 63
        Me.chkNinkiKaime2.Text = "人気範囲買目"
        Me.chkNinkiKaime2.UseVisualStyleBackColor = True
        '
        'chkNinkiKaime1
        '
        Me.chkNinkiKaime1.AutoSize = True
        Me.chkNinkiKaime1.Checked = True
        Me.chkNinkiKaime1.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chkNinkiKaime1.ForeColor = System.Drawing.Color.Black
        Me.chkNinkiKaime1.Location = New System.Drawing.Point(13, 18)
        Me.chkNinkiKaime1.Name = "chkNinkiKaime1"
        Me.chkNinkiKaime1.Size = New System.Drawing.Size(96, 16)
        Me.chkNinkiKaime1.TabIndex = 55
        Me.chkNinkiKaime1.Text = "人気範囲買目"
        Me.chkNinkiKaime1.UseVisualStyleBackColor = True
        '
        'cboFunaken4
        '
        Me.cboFunaken4.BackColor = System.Drawing.SystemColors.Window
        Me.cboFunaken4.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboFunaken4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFunaken4.Enabled = False
        Me.cboFunaken4.ForeColor = System.Drawing.Color.Black
        Me.cboFunaken4.Location = New System.Drawing.Point(114, 169)
        Me.cboFunaken4.Name = "cboFunaken4"
        Me.cboFunaken4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboFunaken4.Size = New System.Drawing.Size(70, 20)
        Me.cboFunaken4.TabIndex = 82
        '
        'txtOddsT4
        '
        Me.txtOddsT4.AcceptsReturn = True
        Me.txtOddsT4.BackColor = System.Drawing.SystemColors.Window
        Me.txtOddsT4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOddsT4.Enabled = False
        Me.txtOddsT4.ForeColor = System.Drawing.Color.Black
        Me.txtOddsT4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtOddsT4.Location = New System.Drawing.Point(198, 195)
        Me.txtOddsT4.MaxLength = 7
        Me.txtOddsT4.Name = "txtOddsT4"
        Me.txtOddsT4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOddsT4.Size = New System.Drawing.Size(55, 19)
        Me.txtOddsT4.TabIndex = 88
        Me.txtOddsT4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOddsF4
        '
        Me.txtOddsF4.AcceptsReturn = True
        Me.txtOddsF4.BackColor = System.Drawing.SystemColors.Window
        Me.txtOddsF4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOddsF4.Enabled = False
        Me.txtOddsF4.ForeColor = System.Drawing.Color.Black
        Me.txtOddsF4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtOddsF4.Location = New System.Drawing.Point(114, 195)
        Me.txtOddsF4.MaxLength = 7
        Me.txtOddsF4.Name = "txtOddsF4"
        Me.txtOddsF4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOddsF4.Size = New System.Drawing.Size(55, 19)
        Me.txtOddsF4.TabIndex = 87
        Me.txtOddsF4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNinkiT4
        '
        Me.txtNinkiT4.AcceptsReturn = True
        Me.txtNinkiT4.BackColor = System.Drawing.SystemColors.Window
        Me.txtNinkiT4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNinkiT4.Enabled = False
        Me.txtNinkiT4.ForeColor = System.Drawing.Color.Black
        Me.txtNinkiT4.Location = New System.Drawing.Point(329, 170)
        Me.txtNinkiT4.MaxLength = 4
        Me.txtNinkiT4.Name = "txtNinkiT4"
        Me.txtNinkiT4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNinkiT4.Size = New System.Drawing.Size(40, 19)
        Me.txtNinkiT4.TabIndex = 85
        Me.txtNinkiT4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNinkiF4
        '
        Me.txtNinkiF4.AcceptsReturn = True
        Me.txtNinkiF4.BackColor = System.Drawing.SystemColors.Window
        Me.txtNinkiF4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNinkiF4.Enabled = False
        Me.txtNinkiF4.ForeColor = System.Drawing.Color.Black
        Me.txtNinkiF4.Location = New System.Drawing.Point(260, 170)
        Me.txtNinkiF4.MaxLength = 4
        Me.txtNinkiF4.Name = "txtNinkiF4"
        Me.txtNinkiF4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNinkiF4.Size = New System.Drawing.Size(40, 19)
        Me.txtNinkiF4.TabIndex = 83
        Me.txtNinkiF4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblNinkiKaime4_3
        '
        Me.lblNinkiKaime4_3.AutoSize = True
        Me.lblNinkiKaime4_3.BackColor = System.Drawing.Color.Transparent
        Me.lblNinkiKaime4_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNinkiKaime4_3.ForeColor = System.Drawing.Color.Black
        Me.lblNinkiKaime4_3.Location = New System.Drawing.Point(375, 173)
        Me.lblNinkiKaime4_3.Name = "lblNinkiKaime4_3"
        Me.lblNinkiKaime4_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNinkiKaime4_3.Size = New System.Drawing.Size(41, 12)
        Me.lblNinkiKaime4_3.TabIndex = 104
        Me.lblNinkiKaime4_3.Text = "番人気"
        Me.lblNinkiKaime4_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNinkiKaime4_5
        '
        Me.lblNinkiKaime4_5.AutoSize = True
        Me.lblNinkiKaime4_5.BackColor = System.Drawing.Color.Transparent
        Me.lblNinkiKaime4_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNinkiKaime4_5.ForeColor = System.Drawing.Color.Black
        Me.lblNinkiKaime4_5.Location = New System.Drawing.Point(259, 198)
        Me.lblNinkiKaime4_5.Name = "lblNinkiKaime4_5"
        Me.lblNinkiKaime4_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNinkiKaime4_5.Size = New System.Drawing.Size(193, 12)
        Me.lblNinkiKaime4_5.TabIndex = 103
        Me.lblNinkiKaime4_5.Text = "倍のオッズ範囲の買目のみ対象とする.。"
        '
        'lblNinkiKaime4_4
        '
        Me.lblNinkiKaime4_4.AutoSize = True
        Me.lblNinkiKaime4_4.BackColor = System.Drawing.Color.Transparent
        Me.lblNinkiKaime4_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNinkiKaime4_4.ForeColor = System.Drawing.Color.Black
        Me.lblNinkiKaime4_4.Location = New System.Drawing.Point(175, 198)
        Me.lblNinkiKaime4_4.Name = "lblNinkiKaime4_4"
        Me.lblNinkiKaime4_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNinkiKaime4_4.Size = New System.Drawing.Size(17, 12)
        Me.lblNinkiKaime4_4.TabIndex = 102
        Me.lblNinkiKaime4_4.Text = "～"
        '
        'lblNinkiKaime4_1
        '
        Me.lblNinkiKaime4_1.AutoSize = True
        Me.lblNinkiKaime4_1.BackColor = System.Drawing.Color.Transparent
        Me.lblNinkiKaime4_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNinkiKaime4_1.ForeColor = System.Drawing.Color.Black
        Me.lblNinkiKaime4_1.Location = New System.Drawing.Point(201, 173)
        Me.lblNinkiKaime4_1.Name = "lblNinkiKaime4_1"
        Me.lblNinkiKaime4_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNinkiKaime4_1.Size = New System.Drawing.Size(53, 12)
        Me.lblNinkiKaime4_1.TabIndex = 101
        Me.lblNinkiKaime4_1.Text = "人気範囲"
        Me.lblNinkiKaime4_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNinkiKaime4_2
        '
        Me.lblNinkiKaime4_2.AutoSize = True
        Me.lblNinkiKaime4_2.BackColor = System.Drawing.Color.Transparent
        Me.lblNinkiKaime4_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNinkiKaime4_2.ForeColor = System.Drawing.Color.Black
        Me.lblNinkiKaime4_2.Location = New System.Drawing.Point(306, 173)
        Me.lblNinkiKaime4_2.Name = "lblNinkiKaime4_2"
        Me.lblNinkiKaime4_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNinkiKaime4_2.Size = New System.Drawing.Size(17, 12)
        Me.lblNinkiKaime4_2.TabIndex = 100
        Me.lblNinkiKaime4_2.Text = "～"
        Me.lblNinkiKaime4_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboFunaken3
        '
        Me.cboFunaken3.BackColor = System.Drawing.SystemColors.Window
        Me.cboFunaken3.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboFunaken3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFunaken3.Enabled = False
        Me.cboFunaken3.ForeColor = System.Drawing.Color.Black
        Me.cboFunaken3.Location = New System.Drawing.Point(114, 118)
        Me.cboFunaken3.Name = "cboFunaken3"
        Me.cboFunaken3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboFunaken3.Size = New System.Drawing.Size(70, 20)
        Me.cboFunaken3.TabIndex = 73
        '
        'txtOddsT3
        '
        Me.txtOddsT3.AcceptsReturn = True
        Me.txtOddsT3.BackColor = System.Drawing.SystemColors.Window
        Me.txtOddsT3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOddsT3.Enabled = False
        Me.txtOddsT3.ForeColor = System.Drawing.Color.Black
        Me.txtOddsT3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtOddsT3.Location = New System.Drawing.Point(198, 144)
        Me.txtOddsT3.MaxLength = 7
        Me.txtOddsT3.Name = "txtOddsT3"
        Me.txtOddsT3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOddsT3.Size = New System.Drawing.Size(55, 19)
        Me.txtOddsT3.TabIndex = 79
        Me.txtOddsT3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOddsF3
        '
        Me.txtOddsF3.AcceptsReturn = True
        Me.txtOddsF3.BackColor = System.Drawing.SystemColors.Window
        Me.txtOddsF3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOddsF3.Enabled = False
        Me.txtOddsF3.ForeColor = System.Drawing.Color.Black
        Me.txtOddsF3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtOddsF3.Location = New System.Drawing.Point(114, 144)
        Me.txtOddsF3.MaxLength = 7
        Me.txtOddsF3.Name = "txtOddsF3"
        Me.txtOddsF3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOddsF3.Size = New System.Drawing.Size(55, 19)
        Me.txtOddsF3.TabIndex = 78
        Me.txtOddsF3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNinkiT3
        '
        Me.txtNinkiT3.AcceptsReturn = True
        Me.txtNinkiT3.BackColor = System.Drawing.SystemColors.Window
        Me.txtNinkiT3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNinkiT3.Enabled = False
        Me.txtNinkiT3.ForeColor = System.Drawing.Color.Black
        Me.txtNinkiT3.Location = New System.Drawing.Point(329, 119)
        Me.txtNinkiT3.MaxLength = 4
        Me.txtNinkiT3.Name = "txtNinkiT3"
        Me.txtNinkiT3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNinkiT3.Size = New System.Drawing.Size(40, 19)
        Me.txtNinkiT3.TabIndex = 77
        Me.txtNinkiT3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNinkiF3
        '
        Me.txtNinkiF3.AcceptsReturn = True
        Me.txtNinkiF3.BackColor = System.Drawing.SystemColors.Window
        Me.txtNinkiF3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNinkiF3.Enabled = False
        Me.txtNinkiF3.ForeColor = System.Drawing.Color.Black
        Me.txtNinkiF3.Location = New System.Drawing.Point(260, 119)
        Me.txtNinkiF3.MaxLength = 4
        Me.txtNinkiF3.Name = "txtNinkiF3"
        Me.txtNinkiF3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNinkiF3.Size = New System.Drawing.Size(40, 19)
        Me.txtNinkiF3.TabIndex = 76
        Me.txtNinkiF3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblNinkiKaime3_3
        '
        Me.lblNinkiKaime3_3.AutoSize = True
        Me.lblNinkiKaime3_3.BackColor = System.Drawing.Color.Transparent
        Me.lblNinkiKaime3_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNinkiKaime3_3.ForeColor = System.Drawing.Color.Black
        Me.lblNinkiKaime3_3.Location = New System.Drawing.Point(375, 122)
        Me.lblNinkiKaime3_3.Name = "lblNinkiKaime3_3"
        Me.lblNinkiKaime3_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNinkiKaime3_3.Size = New System.Drawing.Size(41, 12)
        Me.lblNinkiKaime3_3.TabIndex = 99
        Me.lblNinkiKaime3_3.Text = "番人気"
        Me.lblNinkiKaime3_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNinkiKaime3_5
        '
        Me.lblNinkiKaime3_5.AutoSize = True
        Me.lblNinkiKaime3_5.BackColor = System.Drawing.Color.Transparent
        Me.lblNinkiKaime3_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNinkiKaime3_5.ForeColor = System.Drawing.Color.Black
        Me.lblNinkiKaime3_5.Location = New System.Drawing.Point(259, 147)
        Me.lblNinkiKaime3_5.Name = "lblNinkiKaime3_5"
        Me.lblNinkiKaime3_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNinkiKaime3_5.Size = New System.Drawing.Size(193, 12)
        Me.lblNinkiKaime3_5.TabIndex = 98
        Me.lblNinkiKaime3_5.Text = "倍のオッズ範囲の買目のみ対象とする.。"
        '
        'lblNinkiKaime3_4
        '
        Me.lblNinkiKaime3_4.AutoSize = True
        Me.lblNinkiKaime3_4.BackColor = System.Drawing.Color.Transparent
        Me.lblNinkiKaime3_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNinkiKaime3_4.ForeColor = System.Drawing.Color.Black
        Me.lblNinkiKaime3_4.Location = New System.Drawing.Point(175, 147)
        Me.lblNinkiKaime3_4.Name = "lblNinkiKaime3_4"
        Me.lblNinkiKaime3_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNinkiKaime3_4.Size = New System.Drawing.Size(17, 12)
        Me.lblNinkiKaime3_4.TabIndex = 97
        Me.lblNinkiKaime3_4.Text = "～"
        '
        'lblNinkiKaime3_1
        '
        Me.lblNinkiKaime3_1.AutoSize = True
        Me.lblNinkiKaime3_1.BackColor = System.Drawing.Color.Transparent
        Me.lblNinkiKaime3_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNinkiKaime3_1.ForeColor = System.Drawing.Color.Black
        Me.lblNinkiKaime3_1.Location = New System.Drawing.Point(201, 122)
        Me.lblNinkiKaime3_1.Name = "lblNinkiKaime3_1"
        Me.lblNinkiKaime3_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNinkiKaime3_1.Size = New System.Drawing.Size(53, 12)
        Me.lblNinkiKaime3_1.TabIndex = 92
        Me.lblNinkiKaime3_1.Text = "人気範囲"
        Me.lblNinkiKaime3_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNinkiKaime3_2
        '
        Me.lblNinkiKaime3_2.AutoSize = True
        Me.lblNinkiKaime3_2.BackColor = System.Drawing.Color.Transparent
        Me.lblNinkiKaime3_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNinkiKaime3_2.ForeColor = System.Drawing.Color.Black
        Me.lblNinkiKaime3_2.Location = New System.Drawing.Point(306, 122)
        Me.lblNinkiKaime3_2.Name = "lblNinkiKaime3_2"
        Me.lblNinkiKaime3_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNinkiKaime3_2.Size = New System.Drawing.Size(17, 12)
        Me.lblNinkiKaime3_2.TabIndex = 90
        Me.lblNinkiKaime3_2.Text = "～"
        Me.lblNinkiKaime3_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboFunaken2
        '
        Me.cboFunaken2.BackColor = System.Drawing.SystemColors.Window
        Me.cboFunaken2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboFunaken2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFunaken2.Enabled = False
        Me.cboFunaken2.ForeColor = System.Drawing.Color.Black
        Me.cboFunaken2.Location = New System.Drawing.Point(114, 67)
        Me.cboFunaken2.Name = "cboFunaken2"
        Me.cboFunaken2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboFunaken2.Size = New System.Drawing.Size(70, 20)
        Me.cboFunaken2.TabIndex = 65
        '
        'txtOddsT2
        '
        Me.txtOddsT2.AcceptsReturn = True
        Me.txtOddsT2.BackColor = System.Drawing.SystemColors.Window
        Me.txtOddsT2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOddsT2.Enabled = False
        Me.txtOddsT2.ForeColor = System.Drawing.Color.Black
        Me.txtOddsT2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtOddsT2.Location = New System.Drawing.Point(198, 93)
        Me.txtOddsT2.MaxLength = 7
        Me.txtOddsT2.Name = "txtOddsT2"
        Me.txtOddsT2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOddsT2.Size = New System.Drawing.Size(55, 19)
        Me.txtOddsT2.TabIndex = 71
        Me.txtOddsT2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOddsF2
        '
        Me.txtOddsF2.AcceptsReturn = True
        Me.txtOddsF2.BackColor = System.Drawing.SystemColors.Window
        Me.txtOddsF2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOddsF2.Enabled = False
        Me.txtOddsF2.ForeColor = System.Drawing.Color.Black
        Me.txtOddsF2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtOddsF2.Location = New System.Drawing.Point(114, 93)
        Me.txtOddsF2.MaxLength = 7
        Me.txtOddsF2.Name = "txtOddsF2"
        Me.txtOddsF2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOddsF2.Size = New System.Drawing.Size(55, 19)
        Me.txtOddsF2.TabIndex = 70
        Me.txtOddsF2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNinkiT2
        '
        Me.txtNinkiT2.AcceptsReturn = True
        Me.txtNinkiT2.BackColor = System.Drawing.SystemColors.Window
        Me.txtNinkiT2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNinkiT2.Enabled = False
        Me.txtNinkiT2.ForeColor = System.Drawing.Color.Black
        Me.txtNinkiT2.Location = New System.Drawing.Point(329, 68)
        Me.txtNinkiT2.MaxLength = 4
        Me.txtNinkiT2.Name = "txtNinkiT2"
        Me.txtNinkiT2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNinkiT2.Size = New System.Drawing.Size(40, 19)
        Me.txtNinkiT2.TabIndex = 69
        Me.txtNinkiT2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNinkiF2
        '
        Me.txtNinkiF2.AcceptsReturn = True
        Me.txtNinkiF2.BackColor = System.Drawing.SystemColors.Window
        Me.txtNinkiF2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNinkiF2.Enabled = False
        Me.txtNinkiF2.ForeColor = System.Drawing.Color.Black
        Me.txtNinkiF2.Location = New System.Drawing.Point(260, 68)
        Me.txtNinkiF2.MaxLength = 4
        Me.txtNinkiF2.Name = "txtNinkiF2"
        Me.txtNinkiF2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNinkiF2.Size = New System.Drawing.Size(40, 19)
        Me.txtNinkiF2.TabIndex = 67
        Me.txtNinkiF2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblNinkiKaime2_3
        '
        Me.lblNinkiKaime2_3.AutoSize = True
        Me.lblNinkiKaime2_3.BackColor = System.Drawing.Color.Transparent
        Me.lblNinkiKaime2_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNinkiKaime2_3.ForeColor = System.Drawing.Color.Black
        Me.lblNinkiKaime2_3.Location = New System.Drawing.Point(375, 71)
        Me.lblNinkiKaime2_3.Name = "lblNinkiKaime2_3"
        Me.lblNinkiKaime2_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNinkiKaime2_3.Size = New System.Drawing.Size(41, 12)
        Me.lblNinkiKaime2_3.TabIndex = 86
        Me.lblNinkiKaime2_3.Text = "番人気"
        Me.lblNinkiKaime2_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNinkiKaime2_5
        '
        Me.lblNinkiKaime2_5.AutoSize = True
        Me.lblNinkiKaime2_5.BackColor = System.Drawing.Color.Transparent
        Me.lblNinkiKaime2_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNinkiKaime2_5.ForeColor = System.Drawing.Color.Black
        Me.lblNinkiKaime2_5.Location = New System.Drawing.Point(259, 96)
        Me.lblNinkiKaime2_5.Name = "lblNinkiKaime2_5"
        Me.lblNinkiKaime2_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNinkiKaime2_5.Size = New System.Drawing.Size(193, 12)
        Me.lblNinkiKaime2_5.TabIndex = 84
        Me.lblNinkiKaime2_5.Text = "倍のオッズ範囲の買目のみ対象とする.。"
        '
        'lblNinkiKaime2_4
        '
        Me.lblNinkiKaime2_4.AutoSize = True
        Me.lblNinkiKaime2_4.BackColor = System.Drawing.Color.Transparent
        Me.lblNinkiKaime2_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNinkiKaime2_4.ForeColor = System.Drawing.Color.Black
        Me.lblNinkiKaime2_4.Location = New System.Drawing.Point(175, 96)
        Me.lblNinkiKaime2_4.Name = "lblNinkiKaime2_4"
        Me.lblNinkiKaime2_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNinkiKaime2_4.Size = New System.Drawing.Size(17, 12)
        Me.lblNinkiKaime2_4.TabIndex = 81
        Me.lblNinkiKaime2_4.Text = "～"
        '
        'lblNinkiKaime2_1
        '
        Me.lblNinkiKaime2_1.AutoSize = True
        Me.lblNinkiKaime2_1.BackColor = System.Drawing.Color.Transparent
        Me.lblNinkiKaime2_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNinkiKaime2_1.ForeColor = System.Drawing.Color.Black
        Me.lblNinkiKaime2_1.Location = New System.Drawing.Point(201, 71)
        Me.lblNinkiKaime2_1.Name = "lblNinkiKaime2_1"
        Me.lblNinkiKaime2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNinkiKaime2_1.Size = New System.Drawing.Size(53, 12)
        Me.lblNinkiKaime2_1.TabIndex = 75
        Me.lblNinkiKaime2_1.Text = "人気範囲"
        Me.lblNinkiKaime2_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNinkiKaime2_2
        '
        Me.lblNinkiKaime2_2.AutoSize = True
        Me.lblNinkiKaime2_2.BackColor = System.Drawing.Color.Transparent
        Me.lblNinkiKaime2_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNinkiKaime2_2.ForeColor = System.Drawing.Color.Black
        Me.lblNinkiKaime2_2.Location = New System.Drawing.Point(306, 71)
        Me.lblNinkiKaime2_2.Name = "lblNinkiKaime2_2"
        Me.lblNinkiKaime2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNinkiKaime2_2.Size = New System.Drawing.Size(17, 12)
        Me.lblNinkiKaime2_2.TabIndex = 74
        Me.lblNinkiKaime2_2.Text = "～"
        Me.lblNinkiKaime2_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboFunaken1
        '
        Me.cboFunaken1.BackColor = System.Drawing.SystemColors.Window
        Me.cboFunaken1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboFunaken1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFunaken1.Enabled = False
        Me.cboFunaken1.ForeColor = System.Drawing.Color.Black
        Me.cboFunaken1.Location = New System.Drawing.Point(114, 16)
        Me.cboFunaken1.Name = "cboFunaken1"
        Me.cboFunaken1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboFunaken1.Size = New System.Drawing.Size(70, 20)
        Me.cboFunaken1.TabIndex = 58
        '
        'txtOddsT1
        '
        Me.txtOddsT1.AcceptsReturn = True
        Me.txtOddsT1.BackColor = System.Drawing.SystemColors.Window
        Me.txtOddsT1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOddsT1.Enabled = False
        Me.txtOddsT1.ForeColor = System.Drawing.Color.Black
        Me.txtOddsT1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtOddsT1.Location = New System.Drawing.Point(198, 42)
        Me.txtOddsT1.MaxLength = 7
        Me.txtOddsT1.Name = "txtOddsT1"
        Me.txtOddsT1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOddsT1.Size = New System.Drawing.Size(55, 19)
        Me.txtOddsT1.TabIndex = 62
        Me.txtOddsT1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOddsF1
        '
        Me.txtOddsF1.AcceptsReturn = True
        Me.txtOddsF1.BackColor = System.Drawing.SystemColors.Window
        Me.txtOddsF1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOddsF1.Enabled = False
        Me.txtOddsF1.ForeColor = System.Drawing.Color.Black
        Me.txtOddsF1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtOddsF1.Location = New System.Drawing.Point(114, 42)
        Me.txtOddsF1.MaxLength = 7
        Me.txtOddsF1.Name = "txtOddsF1"
        Me.txtOddsF1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOddsF1.Size = New System.Drawing.Size(55, 19)
        Me.txtOddsF1.TabIndex = 61
        Me.txtOddsF1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNinkiT1
        '
        Me.txtNinkiT1.AcceptsReturn = True
        Me.txtNinkiT1.BackColor = System.Drawing.SystemColors.Window
        Me.txtNinkiT1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNinkiT1.Enabled = False
        Me.txtNinkiT1.ForeColor = System.Drawing.Color.Black
        Me.txtNinkiT1.Location = New System.Drawing.Point(329, 17)
        Me.txtNinkiT1.MaxLength = 4
        Me.txtNinkiT1.Name = "txtNinkiT1"
        Me.txtNinkiT1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNinkiT1.Size = New System.Drawing.Size(40, 19)
        Me.txtNinkiT1.TabIndex = 60
        Me.txtNinkiT1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNinkiF1
        '
        Me.txtNinkiF1.AcceptsReturn = True
        Me.txtNinkiF1.BackColor = System.Drawing.SystemColors.Window
        Me.txtNinkiF1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNinkiF1.Enabled = False
        Me.txtNinkiF1.ForeColor = System.Drawing.Color.Black
        Me.txtNinkiF1.Location = New System.Drawing.Point(260, 17)
        Me.txtNinkiF1.MaxLength = 4
        Me.txtNinkiF1.Name = "txtNinkiF1"
        Me.txtNinkiF1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNinkiF1.Size = New System.Drawing.Size(40, 19)
        Me.txtNinkiF1.TabIndex = 59
        Me.txtNinkiF1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblNinkiKaime1_3
        '
        Me.lblNinkiKaime1_3.AutoSize = True
        Me.lblNinkiKaime1_3.BackColor = System.Drawing.Color.Transparent
        Me.lblNinkiKaime1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNinkiKaime1_3.ForeColor = System.Drawing.Color.Black
        Me.lblNinkiKaime1_3.Location = New System.Drawing.Point(375, 20)
        Me.lblNinkiKaime1_3.Name = "lblNinkiKaime1_3"
        Me.lblNinkiKaime1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNinkiKaime1_3.Size = New System.Drawing.Size(41, 12)
        Me.lblNinkiKaime1_3.TabIndex = 68
        Me.lblNinkiKaime1_3.Text = "番人気"
        Me.lblNinkiKaime1_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNinkiKaime1_5
        '
        Me.lblNinkiKaime1_5.AutoSize = True
        Me.lblNinkiKaime1_5.BackColor = System.Drawing.Color.Transparent
        Me.lblNinkiKaime1_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNinkiKaime1_5.ForeColor = System.Drawing.Color.Black
        Me.lblNinkiKaime1_5.Location = New System.Drawing.Point(259, 45)
        Me.lblNinkiKaime1_5.Name = "lblNinkiKaime1_5"
        Me.lblNinkiKaime1_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNinkiKaime1_5.Size = New System.Drawing.Size(193, 12)
        Me.lblNinkiKaime1_5.TabIndex = 66
        Me.lblNinkiKaime1_5.Text = "倍のオッズ範囲の買目のみ対象とする.。"
        '
        'lblNinkiKaime1_4
        '
        Me.lblNinkiKaime1_4.AutoSize = True
        Me.lblNinkiKaime1_4.BackColor = System.Drawing.Color.Transparent
        Me.lblNinkiKaime1_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNinkiKaime1_4.ForeColor = System.Drawing.Color.Black
        Me.lblNinkiKaime1_4.Location = New System.Drawing.Point(175, 45)
        Me.lblNinkiKaime1_4.Name = "lblNinkiKaime1_4"
        Me.lblNinkiKaime1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNinkiKaime1_4.Size = New System.Drawing.Size(17, 12)
        Me.lblNinkiKaime1_4.TabIndex = 64
        Me.lblNinkiKaime1_4.Text = "～"
        '
        'lblNinkiKaime1_1
        '
        Me.lblNinkiKaime1_1.AutoSize = True
        Me.lblNinkiKaime1_1.BackColor = System.Drawing.Color.Transparent
        Me.lblNinkiKaime1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNinkiKaime1_1.ForeColor = System.Drawing.Color.Black
        Me.lblNinkiKaime1_1.Location = New System.Drawing.Point(201, 20)
        Me.lblNinkiKaime1_1.Name = "lblNinkiKaime1_1"
        Me.lblNinkiKaime1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNinkiKaime1_1.Size = New System.Drawing.Size(53, 12)
        Me.lblNinkiKaime1_1.TabIndex = 57
        Me.lblNinkiKaime1_1.Text = "人気範囲"
        Me.lblNinkiKaime1_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNinkiKaime1_2
        '
        Me.lblNinkiKaime1_2.AutoSize = True
        Me.lblNinkiKaime1_2.BackColor = System.Drawing.Color.Transparent
        Me.lblNinkiKaime1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNinkiKaime1_2.ForeColor = System.Drawing.Color.Black
        Me.lblNinkiKaime1_2.Location = New System.Drawing.Point(306, 20)
        Me.lblNinkiKaime1_2.Name = "lblNinkiKaime1_2"
        Me.lblNinkiKaime1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNinkiKaime1_2.Size = New System.Drawing.Size(17, 12)
        Me.lblNinkiKaime1_2.TabIndex = 56
        Me.lblNinkiKaime1_2.Text = "～"
        Me.lblNinkiKaime1_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblAutoChoseiPerWk1)
        Me.GroupBox1.Controls.Add(Me.lblAutoKekkaTimeWk2)
        Me.GroupBox1.Controls.Add(Me.lblAutoTohyoTimeWk2)
        Me.GroupBox1.Controls.Add(Me.cboAutoKekkaTime)
        Me.GroupBox1.Controls.Add(Me.cboAutoOddsTime)
        Me.GroupBox1.Controls.Add(Me.lblAutoOddsTimeWk2)
        Me.GroupBox1.Controls.Add(Me.cboAutoChoseiPer)
        Me.GroupBox1.Controls.Add(Me.cboAutoTohyoTime)
        Me.GroupBox1.Controls.Add(Me.lblAutoTohyoTimeWk1)
        Me.GroupBox1.Controls.Add(Me.lblAutoOddsTimeWk1)
        Me.GroupBox1.Controls.Add(Me.lblAutoChoseiPerWk2)
        Me.GroupBox1.Controls.Add(Me.lblAutoKekkaTimeWk1)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(399, 101)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "基本設定"
        '
        'lblAutoChoseiPerWk1
        '
        Me.lblAutoChoseiPerWk1.AutoSize = True
        Me.lblAutoChoseiPerWk1.BackColor = System.Drawing.Color.Transparent
        Me.lblAutoChoseiPerWk1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAutoChoseiPerWk1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAutoChoseiPerWk1.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblAutoChoseiPerWk1.Location = New System.Drawing.Point(10, 22)
        Me.lblAutoChoseiPerWk1.Name = "lblAutoChoseiPerWk1"
        Me.lblAutoChoseiPerWk1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAutoChoseiPerWk1.Size = New System.Drawing.Size(55, 12)
        Me.lblAutoChoseiPerWk1.TabIndex = 142
        Me.lblAutoChoseiPerWk1.Text = "調整オッズ"
        '
        'lblAutoKekkaTimeWk2
        '
        Me.lblAutoKekkaTimeWk2.AutoSize = True
        Me.lblAutoKekkaTimeWk2.BackColor = System.Drawing.Color.Transparent
        Me.lblAutoKekkaTimeWk2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAutoKekkaTimeWk2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAutoKekkaTimeWk2.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblAutoKekkaTimeWk2.Location = New System.Drawing.Point(240, 73)
        Me.lblAutoKekkaTimeWk2.Name = "lblAutoKekkaTimeWk2"
        Me.lblAutoKekkaTimeWk2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAutoKekkaTimeWk2.Size = New System.Drawing.Size(148, 12)
        Me.lblAutoKekkaTimeWk2.TabIndex = 87
        Me.lblAutoKekkaTimeWk2.Text = "分後に結果の取得を開始する"
        '
        'lblAutoTohyoTimeWk2
        '
        Me.lblAutoTohyoTimeWk2.AutoSize = True
        Me.lblAutoTohyoTimeWk2.BackColor = System.Drawing.Color.Transparent
        Me.lblAutoTohyoTimeWk2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAutoTohyoTimeWk2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAutoTohyoTimeWk2.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblAutoTohyoTimeWk2.Location = New System.Drawing.Point(240, 47)
        Me.lblAutoTohyoTimeWk2.Name = "lblAutoTohyoTimeWk2"
        Me.lblAutoTohyoTimeWk2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAutoTohyoTimeWk2.Size = New System.Drawing.Size(81, 12)
        Me.lblAutoTohyoTimeWk2.TabIndex = 86
        Me.lblAutoTohyoTimeWk2.Text = "分前に投票する"
        '
        'cboAutoKekkaTime
        '
        Me.cboAutoKekkaTime.BackColor = System.Drawing.SystemColors.Window
        Me.cboAutoKekkaTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboAutoKekkaTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAutoKekkaTime.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboAutoKekkaTime.ForeColor = System.Drawing.Color.Black
        Me.cboAutoKekkaTime.Location = New System.Drawing.Point(192, 69)
        Me.cboAutoKekkaTime.Name = "cboAutoKekkaTime"
        Me.cboAutoKekkaTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboAutoKekkaTime.Size = New System.Drawing.Size(40, 20)
        Me.cboAutoKekkaTime.TabIndex = 0
        '
        'cboAutoOddsTime
        '
        Me.cboAutoOddsTime.BackColor = System.Drawing.SystemColors.Window
        Me.cboAutoOddsTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboAutoOddsTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAutoOddsTime.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboAutoOddsTime.ForeColor = System.Drawing.Color.Black
        Me.cboAutoOddsTime.Location = New System.Drawing.Point(192, 18)
        Me.cboAutoOddsTime.Name = "cboAutoOddsTime"
        Me.cboAutoOddsTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboAutoOddsTime.Size = New System.Drawing.Size(40, 20)
        Me.cboAutoOddsTime.TabIndex = 0
        '
        'lblAutoOddsTimeWk2
        '
        Me.lblAutoOddsTimeWk2.AutoSize = True
        Me.lblAutoOddsTimeWk2.BackColor = System.Drawing.Color.Transparent
        Me.lblAutoOddsTimeWk2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAutoOddsTimeWk2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAutoOddsTimeWk2.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblAutoOddsTimeWk2.Location = New System.Drawing.Point(240, 22)
        Me.lblAutoOddsTimeWk2.Name = "lblAutoOddsTimeWk2"
        Me.lblAutoOddsTimeWk2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAutoOddsTimeWk2.Size = New System.Drawing.Size(105, 12)
        Me.lblAutoOddsTimeWk2.TabIndex = 88
        Me.lblAutoOddsTimeWk2.Text = "分前に資金配分する"
        '
        'cboAutoChoseiPer
        '
        Me.cboAutoChoseiPer.BackColor = System.Drawing.SystemColors.Window
        Me.cboAutoChoseiPer.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboAutoChoseiPer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAutoChoseiPer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboAutoChoseiPer.Location = New System.Drawing.Point(12, 43)
        Me.cboAutoChoseiPer.Name = "cboAutoChoseiPer"
        Me.cboAutoChoseiPer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboAutoChoseiPer.Size = New System.Drawing.Size(51, 20)
        Me.cboAutoChoseiPer.TabIndex = 0
        '
        'cboAutoTohyoTime
        '
        Me.cboAutoTohyoTime.BackColor = System.Drawing.SystemColors.Window
        Me.cboAutoTohyoTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboAutoTohyoTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAutoTohyoTime.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboAutoTohyoTime.ForeColor = System.Drawing.Color.Black
        Me.cboAutoTohyoTime.Location = New System.Drawing.Point(192, 43)
        Me.cboAutoTohyoTime.Name = "cboAutoTohyoTime"
        Me.cboAutoTohyoTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboAutoTohyoTime.Size = New System.Drawing.Size(40, 20)
        Me.cboAutoTohyoTime.TabIndex = 0
        '
        'lblAutoTohyoTimeWk1
        '
        Me.lblAutoTohyoTimeWk1.AutoSize = True
        Me.lblAutoTohyoTimeWk1.BackColor = System.Drawing.Color.Transparent
        Me.lblAutoTohyoTimeWk1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAutoTohyoTimeWk1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAutoTohyoTimeWk1.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblAutoTohyoTimeWk1.Location = New System.Drawing.Point(107, 47)
        Me.lblAutoTohyoTimeWk1.Name = "lblAutoTohyoTimeWk1"
        Me.lblAutoTohyoTimeWk1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAutoTohyoTimeWk1.Size = New System.Drawing.Size(77, 12)
        Me.lblAutoTohyoTimeWk1.TabIndex = 89
        Me.lblAutoTohyoTimeWk1.Text = "締切予定時刻"
        '
        'lblAutoOddsTimeWk1
        '
        Me.lblAutoOddsTimeWk1.AutoSize = True
        Me.lblAutoOddsTimeWk1.BackColor = System.Drawing.Color.Transparent
        Me.lblAutoOddsTimeWk1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAutoOddsTimeWk1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAutoOddsTimeWk1.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblAutoOddsTimeWk1.Location = New System.Drawing.Point(107, 22)
        Me.lblAutoOddsTimeWk1.Name = "lblAutoOddsTimeWk1"
        Me.lblAutoOddsTimeWk1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAutoOddsTimeWk1.Size = New System.Drawing.Size(77, 12)
        Me.lblAutoOddsTimeWk1.TabIndex = 90
        Me.lblAutoOddsTimeWk1.Text = "締切予定時刻"
        '
        'lblAutoChoseiPerWk2
        '
        Me.lblAutoChoseiPerWk2.AutoSize = True
        Me.lblAutoChoseiPerWk2.BackColor = System.Drawing.Color.Transparent
        Me.lblAutoChoseiPerWk2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAutoChoseiPerWk2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAutoChoseiPerWk2.Location = New System.Drawing.Point(68, 47)
        Me.lblAutoChoseiPerWk2.Name = "lblAutoChoseiPerWk2"
        Me.lblAutoChoseiPerWk2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAutoChoseiPerWk2.Size = New System.Drawing.Size(17, 12)
        Me.lblAutoChoseiPerWk2.TabIndex = 80
        Me.lblAutoChoseiPerWk2.Text = "％"
        '
        'lblAutoKekkaTimeWk1
        '
        Me.lblAutoKekkaTimeWk1.AutoSize = True
        Me.lblAutoKekkaTimeWk1.BackColor = System.Drawing.Color.Transparent
        Me.lblAutoKekkaTimeWk1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAutoKekkaTimeWk1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAutoKekkaTimeWk1.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblAutoKekkaTimeWk1.Location = New System.Drawing.Point(107, 72)
        Me.lblAutoKekkaTimeWk1.Name = "lblAutoKekkaTimeWk1"
        Me.lblAutoKekkaTimeWk1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAutoKekkaTimeWk1.Size = New System.Drawing.Size(77, 12)
        Me.lblAutoKekkaTimeWk1.TabIndex = 90
        Me.lblAutoKekkaTimeWk1.Text = "締切予定時刻"
        '
        'tabP2
        '
        Me.tabP2.BackColor = System.Drawing.SystemColors.Control
        Me.tabP2.Controls.Add(Me.grpMiokuriF)
        Me.tabP2.Controls.Add(Me.grpMiokuriD)
        Me.tabP2.Controls.Add(Me.grpMiokuriE)
        Me.tabP2.Controls.Add(Me.grpMiokuriB)
        Me.tabP2.Controls.Add(Me.grpMiokuriC)
        Me.tabP2.Controls.Add(Me.grpMiokuriA)
        Me.tabP2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tabP2.Location = New System.Drawing.Point(4, 34)
        Me.tabP2.Name = "tabP2"
        Me.tabP2.Padding = New System.Windows.Forms.Padding(3)
        Me.tabP2.Size = New System.Drawing.Size(977, 584)
        Me.tabP2.TabIndex = 4
        Me.tabP2.Text = "２"
        '
        'grpMiokuriF
        '
        Me.grpMiokuriF.BackColor = System.Drawing.Color.Transparent
        Me.grpMiokuriF.Controls.Add(Me.txtSkipF2_Kingaku)
        Me.grpMiokuriF.Controls.Add(Me.lblMiokuriF2_2)
        Me.grpMiokuriF.Controls.Add(Me.lblMiokuriF2_1)
        Me.grpMiokuriF.Controls.Add(Me.chkMiokuriF2)
        Me.grpMiokuriF.Controls.Add(Me.txtSkipF1_Kingaku)
    End Sub
End Class
