Partial Class AutoSetMainForm
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナーで生成されたコード "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart4()

        Me.grpMiokuriF.Controls.Add(Me.lblMiokuriF1_2)
        Me.grpMiokuriF.Controls.Add(Me.lblMiokuriF1_1)
        Me.grpMiokuriF.Controls.Add(Me.chkMiokuriF1)
        Me.grpMiokuriF.Location = New System.Drawing.Point(458, 443)
        Me.grpMiokuriF.Name = "grpMiokuriF"
        Me.grpMiokuriF.Size = New System.Drawing.Size(502, 89)
        Me.grpMiokuriF.TabIndex = 149
        Me.grpMiokuriF.TabStop = False
        Me.grpMiokuriF.Text = "見送条件Ｆ設定"
        '
        'txtSkipF2_Kingaku
        '
        Me.txtSkipF2_Kingaku.AcceptsReturn = True
        Me.txtSkipF2_Kingaku.BackColor = System.Drawing.SystemColors.Window
        Me.txtSkipF2_Kingaku.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSkipF2_Kingaku.Enabled = False
        Me.txtSkipF2_Kingaku.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSkipF2_Kingaku.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSkipF2_Kingaku.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSkipF2_Kingaku.Location = New System.Drawing.Point(224, 45)
        Me.txtSkipF2_Kingaku.MaxLength = 7
        Me.txtSkipF2_Kingaku.Name = "txtSkipF2_Kingaku"
        Me.txtSkipF2_Kingaku.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSkipF2_Kingaku.Size = New System.Drawing.Size(55, 19)
        Me.txtSkipF2_Kingaku.TabIndex = 86
        Me.txtSkipF2_Kingaku.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblMiokuriF2_2
        '
        Me.lblMiokuriF2_2.AutoSize = True
        Me.lblMiokuriF2_2.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriF2_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriF2_2.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriF2_2.Location = New System.Drawing.Point(287, 48)
        Me.lblMiokuriF2_2.Name = "lblMiokuriF2_2"
        Me.lblMiokuriF2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMiokuriF2_2.Size = New System.Drawing.Size(171, 12)
        Me.lblMiokuriF2_2.TabIndex = 85
        Me.lblMiokuriF2_2.Text = "円以上になる場合、レースを見送る"
        '
        'lblMiokuriF2_1
        '
        Me.lblMiokuriF2_1.AutoSize = True
        Me.lblMiokuriF2_1.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriF2_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriF2_1.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriF2_1.Location = New System.Drawing.Point(90, 48)
        Me.lblMiokuriF2_1.Name = "lblMiokuriF2_1"
        Me.lblMiokuriF2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMiokuriF2_1.Size = New System.Drawing.Size(126, 12)
        Me.lblMiokuriF2_1.TabIndex = 84
        Me.lblMiokuriF2_1.Text = "全体で、一時的に損失が"
        '
        'chkMiokuriF2
        '
        Me.chkMiokuriF2.AutoSize = True
        Me.chkMiokuriF2.BackColor = System.Drawing.Color.Transparent
        Me.chkMiokuriF2.Checked = True
        Me.chkMiokuriF2.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chkMiokuriF2.Location = New System.Drawing.Point(12, 46)
        Me.chkMiokuriF2.Name = "chkMiokuriF2"
        Me.chkMiokuriF2.Size = New System.Drawing.Size(70, 16)
        Me.chkMiokuriF2.TabIndex = 83
        Me.chkMiokuriF2.Text = "条件Ｆ２："
        Me.chkMiokuriF2.UseVisualStyleBackColor = False
        '
        'txtSkipF1_Kingaku
        '
        Me.txtSkipF1_Kingaku.AcceptsReturn = True
        Me.txtSkipF1_Kingaku.BackColor = System.Drawing.SystemColors.Window
        Me.txtSkipF1_Kingaku.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSkipF1_Kingaku.Enabled = False
        Me.txtSkipF1_Kingaku.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSkipF1_Kingaku.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSkipF1_Kingaku.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSkipF1_Kingaku.Location = New System.Drawing.Point(260, 20)
        Me.txtSkipF1_Kingaku.MaxLength = 7
        Me.txtSkipF1_Kingaku.Name = "txtSkipF1_Kingaku"
        Me.txtSkipF1_Kingaku.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSkipF1_Kingaku.Size = New System.Drawing.Size(55, 19)
        Me.txtSkipF1_Kingaku.TabIndex = 82
        Me.txtSkipF1_Kingaku.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblMiokuriF1_2
        '
        Me.lblMiokuriF1_2.AutoSize = True
        Me.lblMiokuriF1_2.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriF1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriF1_2.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriF1_2.Location = New System.Drawing.Point(323, 23)
        Me.lblMiokuriF1_2.Name = "lblMiokuriF1_2"
        Me.lblMiokuriF1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMiokuriF1_2.Size = New System.Drawing.Size(171, 12)
        Me.lblMiokuriF1_2.TabIndex = 81
        Me.lblMiokuriF1_2.Text = "円以上になる場合、レースを見送る"
        '
        'lblMiokuriF1_1
        '
        Me.lblMiokuriF1_1.AutoSize = True
        Me.lblMiokuriF1_1.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriF1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriF1_1.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriF1_1.Location = New System.Drawing.Point(90, 23)
        Me.lblMiokuriF1_1.Name = "lblMiokuriF1_1"
        Me.lblMiokuriF1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMiokuriF1_1.Size = New System.Drawing.Size(162, 12)
        Me.lblMiokuriF1_1.TabIndex = 80
        Me.lblMiokuriF1_1.Text = "追上経路毎で、一時的に損失が"
        '
        'chkMiokuriF1
        '
        Me.chkMiokuriF1.AutoSize = True
        Me.chkMiokuriF1.BackColor = System.Drawing.Color.Transparent
        Me.chkMiokuriF1.Checked = True
        Me.chkMiokuriF1.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chkMiokuriF1.Location = New System.Drawing.Point(12, 21)
        Me.chkMiokuriF1.Name = "chkMiokuriF1"
        Me.chkMiokuriF1.Size = New System.Drawing.Size(70, 16)
        Me.chkMiokuriF1.TabIndex = 0
        Me.chkMiokuriF1.Text = "条件Ｆ１："
        Me.chkMiokuriF1.UseVisualStyleBackColor = False
        '
        'grpMiokuriD
        '
        Me.grpMiokuriD.BackColor = System.Drawing.Color.Transparent
        Me.grpMiokuriD.Controls.Add(Me.cboMiokuriD3_Course)
        Me.grpMiokuriD.Controls.Add(Me.lblMiokuriD3_1)
        Me.grpMiokuriD.Controls.Add(Me.cboMiokuriD6_Course)
        Me.grpMiokuriD.Controls.Add(Me.lblMiokuriD3_2)
        Me.grpMiokuriD.Controls.Add(Me.lblMiokuriD6_1)
        Me.grpMiokuriD.Controls.Add(Me.lblMiokuriD4_2)
        Me.grpMiokuriD.Controls.Add(Me.lblMiokuriD6_2)
        Me.grpMiokuriD.Controls.Add(Me.lblMiokuriD4_1)
        Me.grpMiokuriD.Controls.Add(Me.cboMiokuriD2_Course)
        Me.grpMiokuriD.Controls.Add(Me.cboMiokuriD4_Course)
        Me.grpMiokuriD.Controls.Add(Me.lblMiokuriD1_2)
        Me.grpMiokuriD.Controls.Add(Me.lblMiokuriD2_1)
        Me.grpMiokuriD.Controls.Add(Me.cboMiokuriD5_Course)
        Me.grpMiokuriD.Controls.Add(Me.lblMiokuriD1_1)
        Me.grpMiokuriD.Controls.Add(Me.lblMiokuriD2_2)
        Me.grpMiokuriD.Controls.Add(Me.lblMiokuriD5_1)
        Me.grpMiokuriD.Controls.Add(Me.lblMiokuriD5_2)
        Me.grpMiokuriD.Controls.Add(Me.cboMiokuriD1_Course)
        Me.grpMiokuriD.Controls.Add(Me.chkMiokuriD1)
        Me.grpMiokuriD.Controls.Add(Me.chkMiokuriD6)
        Me.grpMiokuriD.Controls.Add(Me.chkMiokuriD3)
        Me.grpMiokuriD.Controls.Add(Me.chkMiokuriD2)
        Me.grpMiokuriD.Controls.Add(Me.chkMiokuriD5)
        Me.grpMiokuriD.Controls.Add(Me.chkMiokuriD4)
        Me.grpMiokuriD.Location = New System.Drawing.Point(458, 160)
        Me.grpMiokuriD.Name = "grpMiokuriD"
        Me.grpMiokuriD.Size = New System.Drawing.Size(502, 182)
        Me.grpMiokuriD.TabIndex = 3
        Me.grpMiokuriD.TabStop = False
        Me.grpMiokuriD.Text = "見送条件Ｄ設定（スタート展示）"
        '
        'cboMiokuriD3_Course
        '
        Me.cboMiokuriD3_Course.BackColor = System.Drawing.Color.White
        Me.cboMiokuriD3_Course.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboMiokuriD3_Course.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMiokuriD3_Course.ForeColor = System.Drawing.Color.Black
        Me.cboMiokuriD3_Course.Location = New System.Drawing.Point(243, 70)
        Me.cboMiokuriD3_Course.Name = "cboMiokuriD3_Course"
        Me.cboMiokuriD3_Course.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboMiokuriD3_Course.Size = New System.Drawing.Size(45, 20)
        Me.cboMiokuriD3_Course.TabIndex = 164
        '
        'lblMiokuriD3_1
        '
        Me.lblMiokuriD3_1.AutoSize = True
        Me.lblMiokuriD3_1.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriD3_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriD3_1.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriD3_1.Location = New System.Drawing.Point(91, 74)
        Me.lblMiokuriD3_1.Name = "lblMiokuriD3_1"
        Me.lblMiokuriD3_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMiokuriD3_1.Size = New System.Drawing.Size(144, 12)
        Me.lblMiokuriD3_1.TabIndex = 166
        Me.lblMiokuriD3_1.Text = "単独人気３位の進入コースが"
        '
        'cboMiokuriD6_Course
        '
        Me.cboMiokuriD6_Course.BackColor = System.Drawing.Color.White
        Me.cboMiokuriD6_Course.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboMiokuriD6_Course.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMiokuriD6_Course.ForeColor = System.Drawing.Color.Black
        Me.cboMiokuriD6_Course.Location = New System.Drawing.Point(243, 148)
        Me.cboMiokuriD6_Course.Name = "cboMiokuriD6_Course"
        Me.cboMiokuriD6_Course.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboMiokuriD6_Course.Size = New System.Drawing.Size(45, 20)
        Me.cboMiokuriD6_Course.TabIndex = 173
        '
        'lblMiokuriD3_2
        '
        Me.lblMiokuriD3_2.AutoSize = True
        Me.lblMiokuriD3_2.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriD3_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriD3_2.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriD3_2.Location = New System.Drawing.Point(296, 74)
        Me.lblMiokuriD3_2.Name = "lblMiokuriD3_2"
        Me.lblMiokuriD3_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMiokuriD3_2.Size = New System.Drawing.Size(165, 12)
        Me.lblMiokuriD3_2.TabIndex = 165
        Me.lblMiokuriD3_2.Text = "コースでない場合、レースは見送る"
        '
        'lblMiokuriD6_1
        '
        Me.lblMiokuriD6_1.AutoSize = True
        Me.lblMiokuriD6_1.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriD6_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriD6_1.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriD6_1.Location = New System.Drawing.Point(91, 152)
        Me.lblMiokuriD6_1.Name = "lblMiokuriD6_1"
        Me.lblMiokuriD6_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMiokuriD6_1.Size = New System.Drawing.Size(144, 12)
        Me.lblMiokuriD6_1.TabIndex = 175
        Me.lblMiokuriD6_1.Text = "単独人気６位の進入コースが"
        '
        'lblMiokuriD4_2
        '
        Me.lblMiokuriD4_2.AutoSize = True
        Me.lblMiokuriD4_2.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriD4_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriD4_2.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriD4_2.Location = New System.Drawing.Point(296, 100)
        Me.lblMiokuriD4_2.Name = "lblMiokuriD4_2"
        Me.lblMiokuriD4_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMiokuriD4_2.Size = New System.Drawing.Size(165, 12)
        Me.lblMiokuriD4_2.TabIndex = 168
        Me.lblMiokuriD4_2.Text = "コースでない場合、レースは見送る"
        '
        'lblMiokuriD6_2
        '
        Me.lblMiokuriD6_2.AutoSize = True
        Me.lblMiokuriD6_2.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriD6_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriD6_2.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriD6_2.Location = New System.Drawing.Point(296, 152)
        Me.lblMiokuriD6_2.Name = "lblMiokuriD6_2"
        Me.lblMiokuriD6_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMiokuriD6_2.Size = New System.Drawing.Size(165, 12)
        Me.lblMiokuriD6_2.TabIndex = 174
        Me.lblMiokuriD6_2.Text = "コースでない場合、レースは見送る"
        '
        'lblMiokuriD4_1
        '
        Me.lblMiokuriD4_1.AutoSize = True
        Me.lblMiokuriD4_1.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriD4_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriD4_1.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriD4_1.Location = New System.Drawing.Point(91, 100)
        Me.lblMiokuriD4_1.Name = "lblMiokuriD4_1"
        Me.lblMiokuriD4_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMiokuriD4_1.Size = New System.Drawing.Size(144, 12)
        Me.lblMiokuriD4_1.TabIndex = 169
        Me.lblMiokuriD4_1.Text = "単独人気４位の進入コースが"
        '
        'cboMiokuriD2_Course
        '
        Me.cboMiokuriD2_Course.BackColor = System.Drawing.Color.White
        Me.cboMiokuriD2_Course.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboMiokuriD2_Course.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMiokuriD2_Course.ForeColor = System.Drawing.Color.Black
        Me.cboMiokuriD2_Course.Location = New System.Drawing.Point(243, 44)
        Me.cboMiokuriD2_Course.Name = "cboMiokuriD2_Course"
        Me.cboMiokuriD2_Course.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboMiokuriD2_Course.Size = New System.Drawing.Size(45, 20)
        Me.cboMiokuriD2_Course.TabIndex = 161
        '
        'cboMiokuriD4_Course
        '
        Me.cboMiokuriD4_Course.BackColor = System.Drawing.Color.White
        Me.cboMiokuriD4_Course.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboMiokuriD4_Course.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMiokuriD4_Course.ForeColor = System.Drawing.Color.Black
        Me.cboMiokuriD4_Course.Location = New System.Drawing.Point(243, 96)
        Me.cboMiokuriD4_Course.Name = "cboMiokuriD4_Course"
        Me.cboMiokuriD4_Course.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboMiokuriD4_Course.Size = New System.Drawing.Size(45, 20)
        Me.cboMiokuriD4_Course.TabIndex = 167
        '
        'lblMiokuriD1_2
        '
        Me.lblMiokuriD1_2.AutoSize = True
        Me.lblMiokuriD1_2.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriD1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriD1_2.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriD1_2.Location = New System.Drawing.Point(296, 22)
        Me.lblMiokuriD1_2.Name = "lblMiokuriD1_2"
        Me.lblMiokuriD1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMiokuriD1_2.Size = New System.Drawing.Size(165, 12)
        Me.lblMiokuriD1_2.TabIndex = 159
        Me.lblMiokuriD1_2.Text = "コースでない場合、レースは見送る"
        '
        'lblMiokuriD2_1
        '
        Me.lblMiokuriD2_1.AutoSize = True
        Me.lblMiokuriD2_1.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriD2_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriD2_1.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriD2_1.Location = New System.Drawing.Point(91, 48)
        Me.lblMiokuriD2_1.Name = "lblMiokuriD2_1"
        Me.lblMiokuriD2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMiokuriD2_1.Size = New System.Drawing.Size(144, 12)
        Me.lblMiokuriD2_1.TabIndex = 163
        Me.lblMiokuriD2_1.Text = "単独人気２位の進入コースが"
        '
        'cboMiokuriD5_Course
        '
        Me.cboMiokuriD5_Course.BackColor = System.Drawing.Color.White
        Me.cboMiokuriD5_Course.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboMiokuriD5_Course.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMiokuriD5_Course.ForeColor = System.Drawing.Color.Black
        Me.cboMiokuriD5_Course.Location = New System.Drawing.Point(243, 122)
        Me.cboMiokuriD5_Course.Name = "cboMiokuriD5_Course"
        Me.cboMiokuriD5_Course.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboMiokuriD5_Course.Size = New System.Drawing.Size(45, 20)
        Me.cboMiokuriD5_Course.TabIndex = 170
        '
        'lblMiokuriD1_1
        '
        Me.lblMiokuriD1_1.AutoSize = True
        Me.lblMiokuriD1_1.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriD1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriD1_1.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriD1_1.Location = New System.Drawing.Point(91, 22)
        Me.lblMiokuriD1_1.Name = "lblMiokuriD1_1"
        Me.lblMiokuriD1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMiokuriD1_1.Size = New System.Drawing.Size(144, 12)
        Me.lblMiokuriD1_1.TabIndex = 160
        Me.lblMiokuriD1_1.Text = "単独人気１位の進入コースが"
        '
        'lblMiokuriD2_2
        '
        Me.lblMiokuriD2_2.AutoSize = True
        Me.lblMiokuriD2_2.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriD2_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriD2_2.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriD2_2.Location = New System.Drawing.Point(296, 48)
        Me.lblMiokuriD2_2.Name = "lblMiokuriD2_2"
        Me.lblMiokuriD2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMiokuriD2_2.Size = New System.Drawing.Size(165, 12)
        Me.lblMiokuriD2_2.TabIndex = 162
        Me.lblMiokuriD2_2.Text = "コースでない場合、レースは見送る"
        '
        'lblMiokuriD5_1
        '
        Me.lblMiokuriD5_1.AutoSize = True
        Me.lblMiokuriD5_1.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriD5_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriD5_1.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriD5_1.Location = New System.Drawing.Point(91, 126)
        Me.lblMiokuriD5_1.Name = "lblMiokuriD5_1"
        Me.lblMiokuriD5_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMiokuriD5_1.Size = New System.Drawing.Size(144, 12)
        Me.lblMiokuriD5_1.TabIndex = 172
        Me.lblMiokuriD5_1.Text = "単独人気５位の進入コースが"
        '
        'lblMiokuriD5_2
        '
        Me.lblMiokuriD5_2.AutoSize = True
        Me.lblMiokuriD5_2.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriD5_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriD5_2.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriD5_2.Location = New System.Drawing.Point(296, 126)
        Me.lblMiokuriD5_2.Name = "lblMiokuriD5_2"
        Me.lblMiokuriD5_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMiokuriD5_2.Size = New System.Drawing.Size(165, 12)
        Me.lblMiokuriD5_2.TabIndex = 171
        Me.lblMiokuriD5_2.Text = "コースでない場合、レースは見送る"
        '
        'cboMiokuriD1_Course
        '
        Me.cboMiokuriD1_Course.BackColor = System.Drawing.Color.White
        Me.cboMiokuriD1_Course.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboMiokuriD1_Course.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMiokuriD1_Course.ForeColor = System.Drawing.Color.Black
        Me.cboMiokuriD1_Course.Location = New System.Drawing.Point(243, 18)
        Me.cboMiokuriD1_Course.Name = "cboMiokuriD1_Course"
        Me.cboMiokuriD1_Course.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboMiokuriD1_Course.Size = New System.Drawing.Size(45, 20)
        Me.cboMiokuriD1_Course.TabIndex = 158
        '
        'chkMiokuriD1
        '
        Me.chkMiokuriD1.AutoSize = True
        Me.chkMiokuriD1.BackColor = System.Drawing.Color.Transparent
        Me.chkMiokuriD1.Checked = True
        Me.chkMiokuriD1.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chkMiokuriD1.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMiokuriD1.ForeColor = System.Drawing.Color.Black
        Me.chkMiokuriD1.Location = New System.Drawing.Point(12, 20)
        Me.chkMiokuriD1.Name = "chkMiokuriD1"
        Me.chkMiokuriD1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMiokuriD1.Size = New System.Drawing.Size(71, 16)
        Me.chkMiokuriD1.TabIndex = 134
        Me.chkMiokuriD1.Text = "条件Ｄ１："
        Me.chkMiokuriD1.UseVisualStyleBackColor = False
        '
        'chkMiokuriD6
        '
        Me.chkMiokuriD6.AutoSize = True
        Me.chkMiokuriD6.BackColor = System.Drawing.Color.Transparent
        Me.chkMiokuriD6.Checked = True
        Me.chkMiokuriD6.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chkMiokuriD6.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMiokuriD6.ForeColor = System.Drawing.Color.Black
        Me.chkMiokuriD6.Location = New System.Drawing.Point(12, 150)
        Me.chkMiokuriD6.Name = "chkMiokuriD6"
        Me.chkMiokuriD6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMiokuriD6.Size = New System.Drawing.Size(71, 16)
        Me.chkMiokuriD6.TabIndex = 154
        Me.chkMiokuriD6.Text = "条件Ｄ６："
        Me.chkMiokuriD6.UseVisualStyleBackColor = False
        '
        'chkMiokuriD3
        '
        Me.chkMiokuriD3.AutoSize = True
        Me.chkMiokuriD3.BackColor = System.Drawing.Color.Transparent
        Me.chkMiokuriD3.Checked = True
        Me.chkMiokuriD3.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chkMiokuriD3.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMiokuriD3.ForeColor = System.Drawing.Color.Black
        Me.chkMiokuriD3.Location = New System.Drawing.Point(12, 72)
        Me.chkMiokuriD3.Name = "chkMiokuriD3"
        Me.chkMiokuriD3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMiokuriD3.Size = New System.Drawing.Size(71, 16)
        Me.chkMiokuriD3.TabIndex = 142
        Me.chkMiokuriD3.Text = "条件Ｄ３："
        Me.chkMiokuriD3.UseVisualStyleBackColor = False
        '
        'chkMiokuriD2
        '
        Me.chkMiokuriD2.AutoSize = True
        Me.chkMiokuriD2.BackColor = System.Drawing.Color.Transparent
        Me.chkMiokuriD2.Checked = True
        Me.chkMiokuriD2.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chkMiokuriD2.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMiokuriD2.ForeColor = System.Drawing.Color.Black
        Me.chkMiokuriD2.Location = New System.Drawing.Point(12, 46)
        Me.chkMiokuriD2.Name = "chkMiokuriD2"
        Me.chkMiokuriD2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMiokuriD2.Size = New System.Drawing.Size(71, 16)
        Me.chkMiokuriD2.TabIndex = 138
        Me.chkMiokuriD2.Text = "条件Ｄ２："
        Me.chkMiokuriD2.UseVisualStyleBackColor = False
        '
        'chkMiokuriD5
        '
        Me.chkMiokuriD5.AutoSize = True
        Me.chkMiokuriD5.BackColor = System.Drawing.Color.Transparent
        Me.chkMiokuriD5.Checked = True
        Me.chkMiokuriD5.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chkMiokuriD5.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMiokuriD5.ForeColor = System.Drawing.Color.Black
        Me.chkMiokuriD5.Location = New System.Drawing.Point(12, 124)
        Me.chkMiokuriD5.Name = "chkMiokuriD5"
        Me.chkMiokuriD5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMiokuriD5.Size = New System.Drawing.Size(71, 16)
        Me.chkMiokuriD5.TabIndex = 150
        Me.chkMiokuriD5.Text = "条件Ｄ５："
        Me.chkMiokuriD5.UseVisualStyleBackColor = False
        '
        'chkMiokuriD4
        '
        Me.chkMiokuriD4.AutoSize = True
        Me.chkMiokuriD4.BackColor = System.Drawing.Color.Transparent
        Me.chkMiokuriD4.Checked = True
        Me.chkMiokuriD4.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chkMiokuriD4.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMiokuriD4.ForeColor = System.Drawing.Color.Black
        Me.chkMiokuriD4.Location = New System.Drawing.Point(12, 98)
        Me.chkMiokuriD4.Name = "chkMiokuriD4"
        Me.chkMiokuriD4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMiokuriD4.Size = New System.Drawing.Size(71, 16)
        Me.chkMiokuriD4.TabIndex = 146
        Me.chkMiokuriD4.Text = "条件Ｄ４："
        Me.chkMiokuriD4.UseVisualStyleBackColor = False
        '
        'grpMiokuriE
        '
        Me.grpMiokuriE.BackColor = System.Drawing.Color.Transparent
        Me.grpMiokuriE.Controls.Add(Me.lblMiokuriE2_1)
        Me.grpMiokuriE.Controls.Add(Me.cboKirisuteAtoKaishuritsu)
        Me.grpMiokuriE.Controls.Add(Me.chkMiokuriE2)
        Me.grpMiokuriE.Controls.Add(Me.lblMiokuriE1_2)
        Me.grpMiokuriE.Controls.Add(Me.lblMiokuriE1_1)
        Me.grpMiokuriE.Controls.Add(Me.chkMiokuriE1)
        Me.grpMiokuriE.Controls.Add(Me.lblMiokuriE2_2)
        Me.grpMiokuriE.Controls.Add(Me.cboKirisuteAtoTensu)
        Me.grpMiokuriE.Location = New System.Drawing.Point(458, 348)
        Me.grpMiokuriE.Name = "grpMiokuriE"
        Me.grpMiokuriE.Size = New System.Drawing.Size(502, 89)
        Me.grpMiokuriE.TabIndex = 148
        Me.grpMiokuriE.TabStop = False
        Me.grpMiokuriE.Text = "見送条件Ｅ設定"
        '
        'lblMiokuriE2_1
        '
        Me.lblMiokuriE2_1.AutoSize = True
        Me.lblMiokuriE2_1.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriE2_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriE2_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMiokuriE2_1.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriE2_1.Location = New System.Drawing.Point(95, 49)
        Me.lblMiokuriE2_1.Name = "lblMiokuriE2_1"
        Me.lblMiokuriE2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMiokuriE2_1.Size = New System.Drawing.Size(99, 12)
        Me.lblMiokuriE2_1.TabIndex = 96
        Me.lblMiokuriE2_1.Text = "調整平均回収率が"
        Me.lblMiokuriE2_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboKirisuteAtoKaishuritsu
        '
        Me.cboKirisuteAtoKaishuritsu.BackColor = System.Drawing.SystemColors.Window
        Me.cboKirisuteAtoKaishuritsu.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboKirisuteAtoKaishuritsu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboKirisuteAtoKaishuritsu.Enabled = False
        Me.cboKirisuteAtoKaishuritsu.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboKirisuteAtoKaishuritsu.ForeColor = System.Drawing.Color.Black
        Me.cboKirisuteAtoKaishuritsu.Location = New System.Drawing.Point(202, 45)
        Me.cboKirisuteAtoKaishuritsu.Name = "cboKirisuteAtoKaishuritsu"
        Me.cboKirisuteAtoKaishuritsu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboKirisuteAtoKaishuritsu.Size = New System.Drawing.Size(60, 20)
        Me.cboKirisuteAtoKaishuritsu.TabIndex = 94
        '
        'chkMiokuriE2
        '
        Me.chkMiokuriE2.AutoSize = True
        Me.chkMiokuriE2.BackColor = System.Drawing.Color.Transparent
        Me.chkMiokuriE2.Checked = True
        Me.chkMiokuriE2.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chkMiokuriE2.Location = New System.Drawing.Point(12, 47)
        Me.chkMiokuriE2.Name = "chkMiokuriE2"
        Me.chkMiokuriE2.Size = New System.Drawing.Size(71, 16)
        Me.chkMiokuriE2.TabIndex = 82
        Me.chkMiokuriE2.Text = "条件Ｅ２："
        Me.chkMiokuriE2.UseVisualStyleBackColor = False
        '
        'lblMiokuriE1_2
        '
        Me.lblMiokuriE1_2.AutoSize = True
        Me.lblMiokuriE1_2.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriE1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriE1_2.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriE1_2.Location = New System.Drawing.Point(257, 23)
        Me.lblMiokuriE1_2.Name = "lblMiokuriE1_2"
        Me.lblMiokuriE1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMiokuriE1_2.Size = New System.Drawing.Size(155, 12)
        Me.lblMiokuriE1_2.TabIndex = 81
        Me.lblMiokuriE1_2.Text = "点以下の場合はレースを見送る"
        '
        'lblMiokuriE1_1
        '
        Me.lblMiokuriE1_1.AutoSize = True
        Me.lblMiokuriE1_1.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriE1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriE1_1.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriE1_1.Location = New System.Drawing.Point(95, 23)
        Me.lblMiokuriE1_1.Name = "lblMiokuriE1_1"
        Me.lblMiokuriE1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMiokuriE1_1.Size = New System.Drawing.Size(106, 12)
        Me.lblMiokuriE1_1.TabIndex = 80
        Me.lblMiokuriE1_1.Text = "購入する買目点数が"
        '
        'chkMiokuriE1
        '
        Me.chkMiokuriE1.AutoSize = True
        Me.chkMiokuriE1.BackColor = System.Drawing.Color.Transparent
        Me.chkMiokuriE1.Checked = True
        Me.chkMiokuriE1.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chkMiokuriE1.Location = New System.Drawing.Point(12, 21)
        Me.chkMiokuriE1.Name = "chkMiokuriE1"
        Me.chkMiokuriE1.Size = New System.Drawing.Size(71, 16)
        Me.chkMiokuriE1.TabIndex = 0
        Me.chkMiokuriE1.Text = "条件Ｅ１："
        Me.chkMiokuriE1.UseVisualStyleBackColor = False
        '
        'lblMiokuriE2_2
        '
        Me.lblMiokuriE2_2.AutoSize = True
        Me.lblMiokuriE2_2.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriE2_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriE2_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMiokuriE2_2.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriE2_2.Location = New System.Drawing.Point(270, 49)
        Me.lblMiokuriE2_2.Name = "lblMiokuriE2_2"
        Me.lblMiokuriE2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMiokuriE2_2.Size = New System.Drawing.Size(155, 12)
        Me.lblMiokuriE2_2.TabIndex = 95
        Me.lblMiokuriE2_2.Text = "％以下の場合はレースを見送る"
        Me.lblMiokuriE2_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboKirisuteAtoTensu
        '
        Me.cboKirisuteAtoTensu.BackColor = System.Drawing.SystemColors.Window
        Me.cboKirisuteAtoTensu.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboKirisuteAtoTensu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboKirisuteAtoTensu.Enabled = False
        Me.cboKirisuteAtoTensu.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboKirisuteAtoTensu.Location = New System.Drawing.Point(209, 19)
        Me.cboKirisuteAtoTensu.Name = "cboKirisuteAtoTensu"
        Me.cboKirisuteAtoTensu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboKirisuteAtoTensu.Size = New System.Drawing.Size(40, 20)
        Me.cboKirisuteAtoTensu.TabIndex = 1
        '
        'grpMiokuriB
        '
        Me.grpMiokuriB.BackColor = System.Drawing.Color.Transparent
        Me.grpMiokuriB.Controls.Add(Me.lblMiokuriB6_2)
        Me.grpMiokuriB.Controls.Add(Me.lblMiokuriB6_1)
        Me.grpMiokuriB.Controls.Add(Me.cboMiokuriB1_Ninki)
        Me.grpMiokuriB.Controls.Add(Me.cboMiokuriB6_Ninki)
        Me.grpMiokuriB.Controls.Add(Me.lblMiokuriB1_1)
        Me.grpMiokuriB.Controls.Add(Me.lblMiokuriB1_2)
        Me.grpMiokuriB.Controls.Add(Me.lblMiokuriB5_2)
        Me.grpMiokuriB.Controls.Add(Me.lblMiokuriB5_1)
        Me.grpMiokuriB.Controls.Add(Me.cboMiokuriB2_Ninki)
        Me.grpMiokuriB.Controls.Add(Me.cboMiokuriB5_Ninki)
        Me.grpMiokuriB.Controls.Add(Me.lblMiokuriB2_1)
        Me.grpMiokuriB.Controls.Add(Me.lblMiokuriB2_2)
        Me.grpMiokuriB.Controls.Add(Me.lblMiokuriB4_2)
        Me.grpMiokuriB.Controls.Add(Me.lblMiokuriB4_1)
        Me.grpMiokuriB.Controls.Add(Me.cboMiokuriB3_Ninki)
        Me.grpMiokuriB.Controls.Add(Me.cboMiokuriB4_Ninki)
        Me.grpMiokuriB.Controls.Add(Me.lblMiokuriB3_1)
        Me.grpMiokuriB.Controls.Add(Me.lblMiokuriB3_2)
        Me.grpMiokuriB.Controls.Add(Me.chkMiokuriB1)
        Me.grpMiokuriB.Controls.Add(Me.chkMiokuriB6)
        Me.grpMiokuriB.Controls.Add(Me.chkMiokuriB2)
        Me.grpMiokuriB.Controls.Add(Me.chkMiokuriB5)
        Me.grpMiokuriB.Controls.Add(Me.chkMiokuriB3)
        Me.grpMiokuriB.Controls.Add(Me.chkMiokuriB4)
        Me.grpMiokuriB.Location = New System.Drawing.Point(10, 158)
        Me.grpMiokuriB.Name = "grpMiokuriB"
        Me.grpMiokuriB.Size = New System.Drawing.Size(441, 184)
        Me.grpMiokuriB.TabIndex = 2
        Me.grpMiokuriB.TabStop = False
        Me.grpMiokuriB.Text = "見送条件Ｂ設定"
        '
        'lblMiokuriB6_2
        '
        Me.lblMiokuriB6_2.AutoSize = True
        Me.lblMiokuriB6_2.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriB6_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriB6_2.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriB6_2.Location = New System.Drawing.Point(256, 152)
        Me.lblMiokuriB6_2.Name = "lblMiokuriB6_2"
        Me.lblMiokuriB6_2.Size = New System.Drawing.Size(174, 12)
        Me.lblMiokuriB6_2.TabIndex = 12
        Me.lblMiokuriB6_2.Text = "番人気でない場合、レースは見送る"
        '
        'lblMiokuriB6_1
        '
        Me.lblMiokuriB6_1.AutoSize = True
        Me.lblMiokuriB6_1.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriB6_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriB6_1.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriB6_1.Location = New System.Drawing.Point(90, 152)
        Me.lblMiokuriB6_1.Name = "lblMiokuriB6_1"
        Me.lblMiokuriB6_1.Size = New System.Drawing.Size(105, 12)
        Me.lblMiokuriB6_1.TabIndex = 13
        Me.lblMiokuriB6_1.Text = "６号艇の単独人気が"
        '
        'cboMiokuriB1_Ninki
        '
        Me.cboMiokuriB1_Ninki.BackColor = System.Drawing.Color.White
        Me.cboMiokuriB1_Ninki.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboMiokuriB1_Ninki.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMiokuriB1_Ninki.ForeColor = System.Drawing.Color.Black
        Me.cboMiokuriB1_Ninki.Location = New System.Drawing.Point(203, 18)
        Me.cboMiokuriB1_Ninki.Name = "cboMiokuriB1_Ninki"
        Me.cboMiokuriB1_Ninki.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboMiokuriB1_Ninki.Size = New System.Drawing.Size(45, 20)
        Me.cboMiokuriB1_Ninki.TabIndex = 10
        '
        'cboMiokuriB6_Ninki
        '
        Me.cboMiokuriB6_Ninki.BackColor = System.Drawing.Color.White
        Me.cboMiokuriB6_Ninki.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboMiokuriB6_Ninki.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMiokuriB6_Ninki.ForeColor = System.Drawing.Color.Black
        Me.cboMiokuriB6_Ninki.Location = New System.Drawing.Point(203, 148)
        Me.cboMiokuriB6_Ninki.Name = "cboMiokuriB6_Ninki"
        Me.cboMiokuriB6_Ninki.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboMiokuriB6_Ninki.Size = New System.Drawing.Size(45, 20)
        Me.cboMiokuriB6_Ninki.TabIndex = 11
        '
        'lblMiokuriB1_1
        '
        Me.lblMiokuriB1_1.AutoSize = True
        Me.lblMiokuriB1_1.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriB1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriB1_1.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriB1_1.Location = New System.Drawing.Point(90, 22)
        Me.lblMiokuriB1_1.Name = "lblMiokuriB1_1"
        Me.lblMiokuriB1_1.Size = New System.Drawing.Size(105, 12)
        Me.lblMiokuriB1_1.TabIndex = 14
        Me.lblMiokuriB1_1.Text = "１号艇の単独人気が"
        '
        'lblMiokuriB1_2
        '
        Me.lblMiokuriB1_2.AutoSize = True
        Me.lblMiokuriB1_2.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriB1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriB1_2.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriB1_2.Location = New System.Drawing.Point(256, 22)
        Me.lblMiokuriB1_2.Name = "lblMiokuriB1_2"
        Me.lblMiokuriB1_2.Size = New System.Drawing.Size(174, 12)
        Me.lblMiokuriB1_2.TabIndex = 17
        Me.lblMiokuriB1_2.Text = "番人気でない場合、レースは見送る"
        '
        'lblMiokuriB5_2
        '
        Me.lblMiokuriB5_2.AutoSize = True
        Me.lblMiokuriB5_2.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriB5_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriB5_2.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriB5_2.Location = New System.Drawing.Point(256, 126)
        Me.lblMiokuriB5_2.Name = "lblMiokuriB5_2"
        Me.lblMiokuriB5_2.Size = New System.Drawing.Size(174, 12)
        Me.lblMiokuriB5_2.TabIndex = 18
        Me.lblMiokuriB5_2.Text = "番人気でない場合、レースは見送る"
        '
        'lblMiokuriB5_1
        '
        Me.lblMiokuriB5_1.AutoSize = True
        Me.lblMiokuriB5_1.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriB5_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriB5_1.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriB5_1.Location = New System.Drawing.Point(90, 126)
        Me.lblMiokuriB5_1.Name = "lblMiokuriB5_1"
        Me.lblMiokuriB5_1.Size = New System.Drawing.Size(105, 12)
        Me.lblMiokuriB5_1.TabIndex = 15
        Me.lblMiokuriB5_1.Text = "５号艇の単独人気が"
        '
        'cboMiokuriB2_Ninki
        '
        Me.cboMiokuriB2_Ninki.BackColor = System.Drawing.Color.White
        Me.cboMiokuriB2_Ninki.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboMiokuriB2_Ninki.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMiokuriB2_Ninki.ForeColor = System.Drawing.Color.Black
        Me.cboMiokuriB2_Ninki.Location = New System.Drawing.Point(203, 44)
        Me.cboMiokuriB2_Ninki.Name = "cboMiokuriB2_Ninki"
        Me.cboMiokuriB2_Ninki.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboMiokuriB2_Ninki.Size = New System.Drawing.Size(45, 20)
        Me.cboMiokuriB2_Ninki.TabIndex = 16
        '
        'cboMiokuriB5_Ninki
        '
        Me.cboMiokuriB5_Ninki.BackColor = System.Drawing.Color.White
        Me.cboMiokuriB5_Ninki.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboMiokuriB5_Ninki.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMiokuriB5_Ninki.ForeColor = System.Drawing.Color.Black
        Me.cboMiokuriB5_Ninki.Location = New System.Drawing.Point(203, 122)
        Me.cboMiokuriB5_Ninki.Name = "cboMiokuriB5_Ninki"
        Me.cboMiokuriB5_Ninki.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboMiokuriB5_Ninki.Size = New System.Drawing.Size(45, 20)
        Me.cboMiokuriB5_Ninki.TabIndex = 3
        '
        'lblMiokuriB2_1
        '
        Me.lblMiokuriB2_1.AutoSize = True
        Me.lblMiokuriB2_1.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriB2_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriB2_1.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriB2_1.Location = New System.Drawing.Point(90, 48)
        Me.lblMiokuriB2_1.Name = "lblMiokuriB2_1"
        Me.lblMiokuriB2_1.Size = New System.Drawing.Size(105, 12)
        Me.lblMiokuriB2_1.TabIndex = 4
        Me.lblMiokuriB2_1.Text = "２号艇の単独人気が"
        '
        'lblMiokuriB2_2
        '
        Me.lblMiokuriB2_2.AutoSize = True
        Me.lblMiokuriB2_2.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriB2_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriB2_2.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriB2_2.Location = New System.Drawing.Point(256, 48)
        Me.lblMiokuriB2_2.Name = "lblMiokuriB2_2"
        Me.lblMiokuriB2_2.Size = New System.Drawing.Size(174, 12)
        Me.lblMiokuriB2_2.TabIndex = 1
        Me.lblMiokuriB2_2.Text = "番人気でない場合、レースは見送る"
        '
        'lblMiokuriB4_2
        '
        Me.lblMiokuriB4_2.AutoSize = True
        Me.lblMiokuriB4_2.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriB4_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriB4_2.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriB4_2.Location = New System.Drawing.Point(256, 100)
        Me.lblMiokuriB4_2.Name = "lblMiokuriB4_2"
        Me.lblMiokuriB4_2.Size = New System.Drawing.Size(174, 12)
        Me.lblMiokuriB4_2.TabIndex = 2
        Me.lblMiokuriB4_2.Text = "番人気でない場合、レースは見送る"
        '
        'lblMiokuriB4_1
        '
        Me.lblMiokuriB4_1.AutoSize = True
        Me.lblMiokuriB4_1.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriB4_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriB4_1.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriB4_1.Location = New System.Drawing.Point(90, 100)
        Me.lblMiokuriB4_1.Name = "lblMiokuriB4_1"
        Me.lblMiokuriB4_1.Size = New System.Drawing.Size(105, 12)
        Me.lblMiokuriB4_1.TabIndex = 5
        Me.lblMiokuriB4_1.Text = "４号艇の単独人気が"
        '
        'cboMiokuriB3_Ninki
        '
        Me.cboMiokuriB3_Ninki.BackColor = System.Drawing.Color.White
        Me.cboMiokuriB3_Ninki.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboMiokuriB3_Ninki.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMiokuriB3_Ninki.ForeColor = System.Drawing.Color.Black
        Me.cboMiokuriB3_Ninki.Location = New System.Drawing.Point(203, 70)
        Me.cboMiokuriB3_Ninki.Name = "cboMiokuriB3_Ninki"
        Me.cboMiokuriB3_Ninki.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboMiokuriB3_Ninki.Size = New System.Drawing.Size(45, 20)
        Me.cboMiokuriB3_Ninki.TabIndex = 8
        '
        'cboMiokuriB4_Ninki
        '
        Me.cboMiokuriB4_Ninki.BackColor = System.Drawing.Color.White
        Me.cboMiokuriB4_Ninki.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboMiokuriB4_Ninki.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMiokuriB4_Ninki.ForeColor = System.Drawing.Color.Black
        Me.cboMiokuriB4_Ninki.Location = New System.Drawing.Point(203, 96)
        Me.cboMiokuriB4_Ninki.Name = "cboMiokuriB4_Ninki"
        Me.cboMiokuriB4_Ninki.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboMiokuriB4_Ninki.Size = New System.Drawing.Size(45, 20)
        Me.cboMiokuriB4_Ninki.TabIndex = 9
        '
        'lblMiokuriB3_1
        '
        Me.lblMiokuriB3_1.AutoSize = True
        Me.lblMiokuriB3_1.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriB3_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriB3_1.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriB3_1.Location = New System.Drawing.Point(90, 74)
        Me.lblMiokuriB3_1.Name = "lblMiokuriB3_1"
        Me.lblMiokuriB3_1.Size = New System.Drawing.Size(105, 12)
        Me.lblMiokuriB3_1.TabIndex = 6
        Me.lblMiokuriB3_1.Text = "３号艇の単独人気が"
        '
        'lblMiokuriB3_2
        '
        Me.lblMiokuriB3_2.AutoSize = True
        Me.lblMiokuriB3_2.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriB3_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriB3_2.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriB3_2.Location = New System.Drawing.Point(256, 74)
        Me.lblMiokuriB3_2.Name = "lblMiokuriB3_2"
        Me.lblMiokuriB3_2.Size = New System.Drawing.Size(174, 12)
        Me.lblMiokuriB3_2.TabIndex = 7
        Me.lblMiokuriB3_2.Text = "番人気でない場合、レースは見送る"
        '
        'chkMiokuriB1
        '
        Me.chkMiokuriB1.AutoSize = True
        Me.chkMiokuriB1.BackColor = System.Drawing.Color.Transparent
        Me.chkMiokuriB1.Checked = True
        Me.chkMiokuriB1.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chkMiokuriB1.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMiokuriB1.ForeColor = System.Drawing.Color.Black
        Me.chkMiokuriB1.Location = New System.Drawing.Point(12, 20)
        Me.chkMiokuriB1.Name = "chkMiokuriB1"
        Me.chkMiokuriB1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMiokuriB1.Size = New System.Drawing.Size(70, 16)
        Me.chkMiokuriB1.TabIndex = 0
        Me.chkMiokuriB1.Text = "条件B１："
        Me.chkMiokuriB1.UseVisualStyleBackColor = False
        '
        'chkMiokuriB6
        '
        Me.chkMiokuriB6.AutoSize = True
        Me.chkMiokuriB6.BackColor = System.Drawing.Color.Transparent
        Me.chkMiokuriB6.Checked = True
        Me.chkMiokuriB6.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chkMiokuriB6.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMiokuriB6.ForeColor = System.Drawing.Color.Black
        Me.chkMiokuriB6.Location = New System.Drawing.Point(12, 150)
        Me.chkMiokuriB6.Name = "chkMiokuriB6"
        Me.chkMiokuriB6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMiokuriB6.Size = New System.Drawing.Size(70, 16)
        Me.chkMiokuriB6.TabIndex = 0
        Me.chkMiokuriB6.Text = "条件B６："
        Me.chkMiokuriB6.UseVisualStyleBackColor = False
        '
        'chkMiokuriB2
        '
        Me.chkMiokuriB2.AutoSize = True
        Me.chkMiokuriB2.BackColor = System.Drawing.Color.Transparent
        Me.chkMiokuriB2.Checked = True
        Me.chkMiokuriB2.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chkMiokuriB2.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMiokuriB2.ForeColor = System.Drawing.Color.Black
        Me.chkMiokuriB2.Location = New System.Drawing.Point(12, 46)
        Me.chkMiokuriB2.Name = "chkMiokuriB2"
        Me.chkMiokuriB2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMiokuriB2.Size = New System.Drawing.Size(70, 16)
        Me.chkMiokuriB2.TabIndex = 0
        Me.chkMiokuriB2.Text = "条件B２："
        Me.chkMiokuriB2.UseVisualStyleBackColor = False
        '
        'chkMiokuriB5
        '
        Me.chkMiokuriB5.AutoSize = True
        Me.chkMiokuriB5.BackColor = System.Drawing.Color.Transparent
        Me.chkMiokuriB5.Checked = True
        Me.chkMiokuriB5.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chkMiokuriB5.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMiokuriB5.ForeColor = System.Drawing.Color.Black
        Me.chkMiokuriB5.Location = New System.Drawing.Point(12, 124)
        Me.chkMiokuriB5.Name = "chkMiokuriB5"
        Me.chkMiokuriB5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMiokuriB5.Size = New System.Drawing.Size(70, 16)
        Me.chkMiokuriB5.TabIndex = 0
        Me.chkMiokuriB5.Text = "条件B５："
        Me.chkMiokuriB5.UseVisualStyleBackColor = False
        '
        'chkMiokuriB3
        '
        Me.chkMiokuriB3.AutoSize = True
        Me.chkMiokuriB3.BackColor = System.Drawing.Color.Transparent
        Me.chkMiokuriB3.Checked = True
        Me.chkMiokuriB3.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chkMiokuriB3.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMiokuriB3.ForeColor = System.Drawing.Color.Black
        Me.chkMiokuriB3.Location = New System.Drawing.Point(12, 72)
        Me.chkMiokuriB3.Name = "chkMiokuriB3"
        Me.chkMiokuriB3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMiokuriB3.Size = New System.Drawing.Size(70, 16)
        Me.chkMiokuriB3.TabIndex = 0
        Me.chkMiokuriB3.Text = "条件B３："
        Me.chkMiokuriB3.UseVisualStyleBackColor = False
        '
        'chkMiokuriB4
        '
        Me.chkMiokuriB4.AutoSize = True
        Me.chkMiokuriB4.BackColor = System.Drawing.Color.Transparent
        Me.chkMiokuriB4.Checked = True
        Me.chkMiokuriB4.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chkMiokuriB4.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMiokuriB4.ForeColor = System.Drawing.Color.Black
        Me.chkMiokuriB4.Location = New System.Drawing.Point(12, 98)
        Me.chkMiokuriB4.Name = "chkMiokuriB4"
        Me.chkMiokuriB4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMiokuriB4.Size = New System.Drawing.Size(70, 16)
        Me.chkMiokuriB4.TabIndex = 0
        Me.chkMiokuriB4.Text = "条件B４："
        Me.chkMiokuriB4.UseVisualStyleBackColor = False
        '
        'grpMiokuriC
        '
        Me.grpMiokuriC.BackColor = System.Drawing.Color.Transparent
        Me.grpMiokuriC.Controls.Add(Me.lblMiokuriC6_2)
        Me.grpMiokuriC.Controls.Add(Me.lblMiokuriC6_1)
        Me.grpMiokuriC.Controls.Add(Me.cboMiokuriC1_Course)
        Me.grpMiokuriC.Controls.Add(Me.cboMiokuriC6_Course)
        Me.grpMiokuriC.Controls.Add(Me.lblMiokuriC1_1)
        Me.grpMiokuriC.Controls.Add(Me.lblMiokuriC1_2)
        Me.grpMiokuriC.Controls.Add(Me.lblMiokuriC5_2)
        Me.grpMiokuriC.Controls.Add(Me.lblMiokuriC5_1)
        Me.grpMiokuriC.Controls.Add(Me.cboMiokuriC2_Course)
        Me.grpMiokuriC.Controls.Add(Me.cboMiokuriC5_Course)
        Me.grpMiokuriC.Controls.Add(Me.lblMiokuriC2_1)
        Me.grpMiokuriC.Controls.Add(Me.lblMiokuriC2_2)
        Me.grpMiokuriC.Controls.Add(Me.lblMiokuriC4_2)
        Me.grpMiokuriC.Controls.Add(Me.lblMiokuriC4_1)
        Me.grpMiokuriC.Controls.Add(Me.cboMiokuriC3_Course)
        Me.grpMiokuriC.Controls.Add(Me.cboMiokuriC4_Course)
        Me.grpMiokuriC.Controls.Add(Me.lblMiokuriC3_1)
        Me.grpMiokuriC.Controls.Add(Me.lblMiokuriC3_2)
        Me.grpMiokuriC.Controls.Add(Me.chkMiokuriC1)
        Me.grpMiokuriC.Controls.Add(Me.chkMiokuriC6)
        Me.grpMiokuriC.Controls.Add(Me.chkMiokuriC2)
        Me.grpMiokuriC.Controls.Add(Me.chkMiokuriC5)
        Me.grpMiokuriC.Controls.Add(Me.chkMiokuriC3)
        Me.grpMiokuriC.Controls.Add(Me.chkMiokuriC4)
        Me.grpMiokuriC.Location = New System.Drawing.Point(10, 348)
        Me.grpMiokuriC.Name = "grpMiokuriC"
        Me.grpMiokuriC.Size = New System.Drawing.Size(441, 184)
        Me.grpMiokuriC.TabIndex = 1
        Me.grpMiokuriC.TabStop = False
        Me.grpMiokuriC.Text = "見送条件Ｃ設定（スタート展示）"
        '
        'lblMiokuriC6_2
        '
        Me.lblMiokuriC6_2.AutoSize = True
        Me.lblMiokuriC6_2.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriC6_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriC6_2.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriC6_2.Location = New System.Drawing.Point(260, 152)
        Me.lblMiokuriC6_2.Name = "lblMiokuriC6_2"
        Me.lblMiokuriC6_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMiokuriC6_2.Size = New System.Drawing.Size(165, 12)
        Me.lblMiokuriC6_2.TabIndex = 150
        Me.lblMiokuriC6_2.Text = "コースでない場合、レースは見送る"
        '
        'lblMiokuriC6_1
        '
        Me.lblMiokuriC6_1.AutoSize = True
        Me.lblMiokuriC6_1.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriC6_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriC6_1.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriC6_1.Location = New System.Drawing.Point(91, 152)
        Me.lblMiokuriC6_1.Name = "lblMiokuriC6_1"
        Me.lblMiokuriC6_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMiokuriC6_1.Size = New System.Drawing.Size(108, 12)
        Me.lblMiokuriC6_1.TabIndex = 151
        Me.lblMiokuriC6_1.Text = "６号艇の進入コースが"
        '
        'cboMiokuriC1_Course
        '
        Me.cboMiokuriC1_Course.BackColor = System.Drawing.Color.White
        Me.cboMiokuriC1_Course.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboMiokuriC1_Course.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMiokuriC1_Course.ForeColor = System.Drawing.Color.Black
        Me.cboMiokuriC1_Course.Location = New System.Drawing.Point(207, 18)
        Me.cboMiokuriC1_Course.Name = "cboMiokuriC1_Course"
        Me.cboMiokuriC1_Course.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboMiokuriC1_Course.Size = New System.Drawing.Size(45, 20)
        Me.cboMiokuriC1_Course.TabIndex = 134
        '
        'cboMiokuriC6_Course
        '
        Me.cboMiokuriC6_Course.BackColor = System.Drawing.Color.White
        Me.cboMiokuriC6_Course.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboMiokuriC6_Course.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMiokuriC6_Course.ForeColor = System.Drawing.Color.Black
        Me.cboMiokuriC6_Course.Location = New System.Drawing.Point(207, 148)
        Me.cboMiokuriC6_Course.Name = "cboMiokuriC6_Course"
        Me.cboMiokuriC6_Course.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboMiokuriC6_Course.Size = New System.Drawing.Size(45, 20)
        Me.cboMiokuriC6_Course.TabIndex = 149
        '
        'lblMiokuriC1_1
        '
        Me.lblMiokuriC1_1.AutoSize = True
        Me.lblMiokuriC1_1.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriC1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriC1_1.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriC1_1.Location = New System.Drawing.Point(91, 22)
        Me.lblMiokuriC1_1.Name = "lblMiokuriC1_1"
        Me.lblMiokuriC1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMiokuriC1_1.Size = New System.Drawing.Size(108, 12)
        Me.lblMiokuriC1_1.TabIndex = 136
        Me.lblMiokuriC1_1.Text = "１号艇の進入コースが"
        '
        'lblMiokuriC1_2
        '
        Me.lblMiokuriC1_2.AutoSize = True
        Me.lblMiokuriC1_2.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriC1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriC1_2.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriC1_2.Location = New System.Drawing.Point(260, 22)
        Me.lblMiokuriC1_2.Name = "lblMiokuriC1_2"
        Me.lblMiokuriC1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMiokuriC1_2.Size = New System.Drawing.Size(165, 12)
        Me.lblMiokuriC1_2.TabIndex = 135
        Me.lblMiokuriC1_2.Text = "コースでない場合、レースは見送る"
        '
        'lblMiokuriC5_2
        '
        Me.lblMiokuriC5_2.AutoSize = True
        Me.lblMiokuriC5_2.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriC5_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriC5_2.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriC5_2.Location = New System.Drawing.Point(260, 126)
        Me.lblMiokuriC5_2.Name = "lblMiokuriC5_2"
        Me.lblMiokuriC5_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMiokuriC5_2.Size = New System.Drawing.Size(165, 12)
        Me.lblMiokuriC5_2.TabIndex = 147
        Me.lblMiokuriC5_2.Text = "コースでない場合、レースは見送る"
        '
        'lblMiokuriC5_1
        '
        Me.lblMiokuriC5_1.AutoSize = True
        Me.lblMiokuriC5_1.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriC5_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriC5_1.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriC5_1.Location = New System.Drawing.Point(91, 126)
        Me.lblMiokuriC5_1.Name = "lblMiokuriC5_1"
        Me.lblMiokuriC5_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMiokuriC5_1.Size = New System.Drawing.Size(108, 12)
        Me.lblMiokuriC5_1.TabIndex = 148
        Me.lblMiokuriC5_1.Text = "５号艇の進入コースが"
        '
        'cboMiokuriC2_Course
        '
        Me.cboMiokuriC2_Course.BackColor = System.Drawing.Color.White
        Me.cboMiokuriC2_Course.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboMiokuriC2_Course.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMiokuriC2_Course.ForeColor = System.Drawing.Color.Black
        Me.cboMiokuriC2_Course.Location = New System.Drawing.Point(207, 44)
        Me.cboMiokuriC2_Course.Name = "cboMiokuriC2_Course"
    End Sub
#End Region
End Class
