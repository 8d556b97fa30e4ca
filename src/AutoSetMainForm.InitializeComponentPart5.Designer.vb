Partial Class AutoSetMainForm
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Me.cboMiokuriC2_Course.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboMiokuriC2_Course.Size = New System.Drawing.Size(45, 20)
        Me.cboMiokuriC2_Course.TabIndex = 137
        '
        'cboMiokuriC5_Course
        '
        Me.cboMiokuriC5_Course.BackColor = System.Drawing.Color.White
        Me.cboMiokuriC5_Course.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboMiokuriC5_Course.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMiokuriC5_Course.ForeColor = System.Drawing.Color.Black
        Me.cboMiokuriC5_Course.Location = New System.Drawing.Point(207, 122)
        Me.cboMiokuriC5_Course.Name = "cboMiokuriC5_Course"
        Me.cboMiokuriC5_Course.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboMiokuriC5_Course.Size = New System.Drawing.Size(45, 20)
        Me.cboMiokuriC5_Course.TabIndex = 146
        '
        'lblMiokuriC2_1
        '
        Me.lblMiokuriC2_1.AutoSize = True
        Me.lblMiokuriC2_1.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriC2_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriC2_1.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriC2_1.Location = New System.Drawing.Point(91, 48)
        Me.lblMiokuriC2_1.Name = "lblMiokuriC2_1"
        Me.lblMiokuriC2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMiokuriC2_1.Size = New System.Drawing.Size(108, 12)
        Me.lblMiokuriC2_1.TabIndex = 139
        Me.lblMiokuriC2_1.Text = "２号艇の進入コースが"
        '
        'lblMiokuriC2_2
        '
        Me.lblMiokuriC2_2.AutoSize = True
        Me.lblMiokuriC2_2.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriC2_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriC2_2.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriC2_2.Location = New System.Drawing.Point(260, 48)
        Me.lblMiokuriC2_2.Name = "lblMiokuriC2_2"
        Me.lblMiokuriC2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMiokuriC2_2.Size = New System.Drawing.Size(165, 12)
        Me.lblMiokuriC2_2.TabIndex = 138
        Me.lblMiokuriC2_2.Text = "コースでない場合、レースは見送る"
        '
        'lblMiokuriC4_2
        '
        Me.lblMiokuriC4_2.AutoSize = True
        Me.lblMiokuriC4_2.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriC4_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriC4_2.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriC4_2.Location = New System.Drawing.Point(260, 100)
        Me.lblMiokuriC4_2.Name = "lblMiokuriC4_2"
        Me.lblMiokuriC4_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMiokuriC4_2.Size = New System.Drawing.Size(165, 12)
        Me.lblMiokuriC4_2.TabIndex = 144
        Me.lblMiokuriC4_2.Text = "コースでない場合、レースは見送る"
        '
        'lblMiokuriC4_1
        '
        Me.lblMiokuriC4_1.AutoSize = True
        Me.lblMiokuriC4_1.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriC4_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriC4_1.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriC4_1.Location = New System.Drawing.Point(91, 100)
        Me.lblMiokuriC4_1.Name = "lblMiokuriC4_1"
        Me.lblMiokuriC4_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMiokuriC4_1.Size = New System.Drawing.Size(108, 12)
        Me.lblMiokuriC4_1.TabIndex = 145
        Me.lblMiokuriC4_1.Text = "４号艇の進入コースが"
        '
        'cboMiokuriC3_Course
        '
        Me.cboMiokuriC3_Course.BackColor = System.Drawing.Color.White
        Me.cboMiokuriC3_Course.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboMiokuriC3_Course.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMiokuriC3_Course.ForeColor = System.Drawing.Color.Black
        Me.cboMiokuriC3_Course.Location = New System.Drawing.Point(207, 70)
        Me.cboMiokuriC3_Course.Name = "cboMiokuriC3_Course"
        Me.cboMiokuriC3_Course.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboMiokuriC3_Course.Size = New System.Drawing.Size(45, 20)
        Me.cboMiokuriC3_Course.TabIndex = 140
        '
        'cboMiokuriC4_Course
        '
        Me.cboMiokuriC4_Course.BackColor = System.Drawing.Color.White
        Me.cboMiokuriC4_Course.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboMiokuriC4_Course.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMiokuriC4_Course.ForeColor = System.Drawing.Color.Black
        Me.cboMiokuriC4_Course.Location = New System.Drawing.Point(207, 96)
        Me.cboMiokuriC4_Course.Name = "cboMiokuriC4_Course"
        Me.cboMiokuriC4_Course.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboMiokuriC4_Course.Size = New System.Drawing.Size(45, 20)
        Me.cboMiokuriC4_Course.TabIndex = 143
        '
        'lblMiokuriC3_1
        '
        Me.lblMiokuriC3_1.AutoSize = True
        Me.lblMiokuriC3_1.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriC3_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriC3_1.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriC3_1.Location = New System.Drawing.Point(91, 74)
        Me.lblMiokuriC3_1.Name = "lblMiokuriC3_1"
        Me.lblMiokuriC3_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMiokuriC3_1.Size = New System.Drawing.Size(108, 12)
        Me.lblMiokuriC3_1.TabIndex = 142
        Me.lblMiokuriC3_1.Text = "３号艇の進入コースが"
        '
        'lblMiokuriC3_2
        '
        Me.lblMiokuriC3_2.AutoSize = True
        Me.lblMiokuriC3_2.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriC3_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriC3_2.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriC3_2.Location = New System.Drawing.Point(260, 74)
        Me.lblMiokuriC3_2.Name = "lblMiokuriC3_2"
        Me.lblMiokuriC3_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMiokuriC3_2.Size = New System.Drawing.Size(165, 12)
        Me.lblMiokuriC3_2.TabIndex = 141
        Me.lblMiokuriC3_2.Text = "コースでない場合、レースは見送る"
        '
        'chkMiokuriC1
        '
        Me.chkMiokuriC1.AutoSize = True
        Me.chkMiokuriC1.BackColor = System.Drawing.Color.Transparent
        Me.chkMiokuriC1.Checked = True
        Me.chkMiokuriC1.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chkMiokuriC1.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMiokuriC1.ForeColor = System.Drawing.Color.Black
        Me.chkMiokuriC1.Location = New System.Drawing.Point(12, 20)
        Me.chkMiokuriC1.Name = "chkMiokuriC1"
        Me.chkMiokuriC1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMiokuriC1.Size = New System.Drawing.Size(71, 16)
        Me.chkMiokuriC1.TabIndex = 0
        Me.chkMiokuriC1.Text = "条件Ｃ１："
        Me.chkMiokuriC1.UseVisualStyleBackColor = False
        '
        'chkMiokuriC6
        '
        Me.chkMiokuriC6.AutoSize = True
        Me.chkMiokuriC6.BackColor = System.Drawing.Color.Transparent
        Me.chkMiokuriC6.Checked = True
        Me.chkMiokuriC6.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chkMiokuriC6.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMiokuriC6.ForeColor = System.Drawing.Color.Black
        Me.chkMiokuriC6.Location = New System.Drawing.Point(12, 150)
        Me.chkMiokuriC6.Name = "chkMiokuriC6"
        Me.chkMiokuriC6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMiokuriC6.Size = New System.Drawing.Size(71, 16)
        Me.chkMiokuriC6.TabIndex = 0
        Me.chkMiokuriC6.Text = "条件Ｃ６："
        Me.chkMiokuriC6.UseVisualStyleBackColor = False
        '
        'chkMiokuriC2
        '
        Me.chkMiokuriC2.AutoSize = True
        Me.chkMiokuriC2.BackColor = System.Drawing.Color.Transparent
        Me.chkMiokuriC2.Checked = True
        Me.chkMiokuriC2.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chkMiokuriC2.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMiokuriC2.ForeColor = System.Drawing.Color.Black
        Me.chkMiokuriC2.Location = New System.Drawing.Point(12, 46)
        Me.chkMiokuriC2.Name = "chkMiokuriC2"
        Me.chkMiokuriC2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMiokuriC2.Size = New System.Drawing.Size(71, 16)
        Me.chkMiokuriC2.TabIndex = 0
        Me.chkMiokuriC2.Text = "条件Ｃ２："
        Me.chkMiokuriC2.UseVisualStyleBackColor = False
        '
        'chkMiokuriC5
        '
        Me.chkMiokuriC5.AutoSize = True
        Me.chkMiokuriC5.BackColor = System.Drawing.Color.Transparent
        Me.chkMiokuriC5.Checked = True
        Me.chkMiokuriC5.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chkMiokuriC5.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMiokuriC5.ForeColor = System.Drawing.Color.Black
        Me.chkMiokuriC5.Location = New System.Drawing.Point(12, 124)
        Me.chkMiokuriC5.Name = "chkMiokuriC5"
        Me.chkMiokuriC5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMiokuriC5.Size = New System.Drawing.Size(71, 16)
        Me.chkMiokuriC5.TabIndex = 0
        Me.chkMiokuriC5.Text = "条件Ｃ５："
        Me.chkMiokuriC5.UseVisualStyleBackColor = False
        '
        'chkMiokuriC3
        '
        Me.chkMiokuriC3.AutoSize = True
        Me.chkMiokuriC3.BackColor = System.Drawing.Color.Transparent
        Me.chkMiokuriC3.Checked = True
        Me.chkMiokuriC3.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chkMiokuriC3.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMiokuriC3.ForeColor = System.Drawing.Color.Black
        Me.chkMiokuriC3.Location = New System.Drawing.Point(12, 72)
        Me.chkMiokuriC3.Name = "chkMiokuriC3"
        Me.chkMiokuriC3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMiokuriC3.Size = New System.Drawing.Size(71, 16)
        Me.chkMiokuriC3.TabIndex = 0
        Me.chkMiokuriC3.Text = "条件Ｃ３："
        Me.chkMiokuriC3.UseVisualStyleBackColor = False
        '
        'chkMiokuriC4
        '
        Me.chkMiokuriC4.AutoSize = True
        Me.chkMiokuriC4.BackColor = System.Drawing.Color.Transparent
        Me.chkMiokuriC4.Checked = True
        Me.chkMiokuriC4.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chkMiokuriC4.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMiokuriC4.ForeColor = System.Drawing.Color.Black
        Me.chkMiokuriC4.Location = New System.Drawing.Point(12, 98)
        Me.chkMiokuriC4.Name = "chkMiokuriC4"
        Me.chkMiokuriC4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMiokuriC4.Size = New System.Drawing.Size(71, 16)
        Me.chkMiokuriC4.TabIndex = 0
        Me.chkMiokuriC4.Text = "条件Ｃ４："
        Me.chkMiokuriC4.UseVisualStyleBackColor = False
        '
        'grpMiokuriA
        '
        Me.grpMiokuriA.BackColor = System.Drawing.Color.Transparent
        Me.grpMiokuriA.Controls.Add(Me.chkMiokuriA1)
        Me.grpMiokuriA.Controls.Add(Me.cboMiokuriA1_Ninki)
        Me.grpMiokuriA.Controls.Add(Me.lblMiokuriA3_2)
        Me.grpMiokuriA.Controls.Add(Me.cboMiokuriA3_Jyoken)
        Me.grpMiokuriA.Controls.Add(Me.lblMiokuriA2_2)
        Me.grpMiokuriA.Controls.Add(Me.lblMiokuriA1_1)
        Me.grpMiokuriA.Controls.Add(Me.lblMiokuriA2_4)
        Me.grpMiokuriA.Controls.Add(Me.lblMiokuriA3_3)
        Me.grpMiokuriA.Controls.Add(Me.lblMiokuriA4_4)
        Me.grpMiokuriA.Controls.Add(Me.lblMiokuriA2_3)
        Me.grpMiokuriA.Controls.Add(Me.lblMiokuriA1_4)
        Me.grpMiokuriA.Controls.Add(Me.lblMiokuriA3_4)
        Me.grpMiokuriA.Controls.Add(Me.chkMiokuriA3)
        Me.grpMiokuriA.Controls.Add(Me.lblMiokuriA3_1)
        Me.grpMiokuriA.Controls.Add(Me.chkMiokuriA2)
        Me.grpMiokuriA.Controls.Add(Me.cboMiokuriA1_Jyoken)
        Me.grpMiokuriA.Controls.Add(Me.cboMiokuriA4_Jyoken)
        Me.grpMiokuriA.Controls.Add(Me.chkMiokuriA4)
        Me.grpMiokuriA.Controls.Add(Me.cboMiokuriA3_Ninki)
        Me.grpMiokuriA.Controls.Add(Me.lblMiokuriA1_3)
        Me.grpMiokuriA.Controls.Add(Me.cboMiokuriA2_Ninki)
        Me.grpMiokuriA.Controls.Add(Me.lblMiokuriA4_2)
        Me.grpMiokuriA.Controls.Add(Me.txtMiokuriA1_Odds)
        Me.grpMiokuriA.Controls.Add(Me.lblMiokuriA4_1)
        Me.grpMiokuriA.Controls.Add(Me.txtMiokuriA4_Odds)
        Me.grpMiokuriA.Controls.Add(Me.txtMiokuriA2_Odds)
        Me.grpMiokuriA.Controls.Add(Me.lblMiokuriA4_3)
        Me.grpMiokuriA.Controls.Add(Me.lblMiokuriA2_1)
        Me.grpMiokuriA.Controls.Add(Me.lblMiokuriA1_2)
        Me.grpMiokuriA.Controls.Add(Me.cboMiokuriA4_Ninki)
        Me.grpMiokuriA.Controls.Add(Me.txtMiokuriA3_Odds)
        Me.grpMiokuriA.Controls.Add(Me.cboMiokuriA2_Jyoken)
        Me.grpMiokuriA.Location = New System.Drawing.Point(10, 15)
        Me.grpMiokuriA.Name = "grpMiokuriA"
        Me.grpMiokuriA.Size = New System.Drawing.Size(950, 137)
        Me.grpMiokuriA.TabIndex = 0
        Me.grpMiokuriA.TabStop = False
        Me.grpMiokuriA.Text = "見送条件Ａ設定"
        '
        'chkMiokuriA1
        '
        Me.chkMiokuriA1.AutoSize = True
        Me.chkMiokuriA1.BackColor = System.Drawing.Color.Transparent
        Me.chkMiokuriA1.Checked = True
        Me.chkMiokuriA1.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chkMiokuriA1.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMiokuriA1.ForeColor = System.Drawing.Color.Black
        Me.chkMiokuriA1.Location = New System.Drawing.Point(12, 21)
        Me.chkMiokuriA1.Name = "chkMiokuriA1"
        Me.chkMiokuriA1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMiokuriA1.Size = New System.Drawing.Size(71, 16)
        Me.chkMiokuriA1.TabIndex = 0
        Me.chkMiokuriA1.Text = "条件Ａ１："
        Me.chkMiokuriA1.UseVisualStyleBackColor = False
        '
        'cboMiokuriA1_Ninki
        '
        Me.cboMiokuriA1_Ninki.BackColor = System.Drawing.Color.White
        Me.cboMiokuriA1_Ninki.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboMiokuriA1_Ninki.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMiokuriA1_Ninki.Enabled = False
        Me.cboMiokuriA1_Ninki.ForeColor = System.Drawing.Color.Black
        Me.cboMiokuriA1_Ninki.Location = New System.Drawing.Point(136, 19)
        Me.cboMiokuriA1_Ninki.Name = "cboMiokuriA1_Ninki"
        Me.cboMiokuriA1_Ninki.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboMiokuriA1_Ninki.Size = New System.Drawing.Size(45, 20)
        Me.cboMiokuriA1_Ninki.TabIndex = 0
        '
        'lblMiokuriA3_2
        '
        Me.lblMiokuriA3_2.AutoSize = True
        Me.lblMiokuriA3_2.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriA3_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriA3_2.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriA3_2.Location = New System.Drawing.Point(189, 74)
        Me.lblMiokuriA3_2.Name = "lblMiokuriA3_2"
        Me.lblMiokuriA3_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMiokuriA3_2.Size = New System.Drawing.Size(80, 12)
        Me.lblMiokuriA3_2.TabIndex = 0
        Me.lblMiokuriA3_2.Text = "番人気オッズﾞが"
        '
        'cboMiokuriA3_Jyoken
        '
        Me.cboMiokuriA3_Jyoken.BackColor = System.Drawing.Color.White
        Me.cboMiokuriA3_Jyoken.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboMiokuriA3_Jyoken.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMiokuriA3_Jyoken.Enabled = False
        Me.cboMiokuriA3_Jyoken.ForeColor = System.Drawing.Color.Black
        Me.cboMiokuriA3_Jyoken.Location = New System.Drawing.Point(344, 70)
        Me.cboMiokuriA3_Jyoken.Name = "cboMiokuriA3_Jyoken"
        Me.cboMiokuriA3_Jyoken.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboMiokuriA3_Jyoken.Size = New System.Drawing.Size(54, 20)
        Me.cboMiokuriA3_Jyoken.TabIndex = 0
        '
        'lblMiokuriA2_2
        '
        Me.lblMiokuriA2_2.AutoSize = True
        Me.lblMiokuriA2_2.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriA2_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriA2_2.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriA2_2.Location = New System.Drawing.Point(189, 48)
        Me.lblMiokuriA2_2.Name = "lblMiokuriA2_2"
        Me.lblMiokuriA2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMiokuriA2_2.Size = New System.Drawing.Size(80, 12)
        Me.lblMiokuriA2_2.TabIndex = 0
        Me.lblMiokuriA2_2.Text = "番人気オッズﾞが"
        '
        'lblMiokuriA1_1
        '
        Me.lblMiokuriA1_1.AutoSize = True
        Me.lblMiokuriA1_1.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriA1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriA1_1.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriA1_1.Location = New System.Drawing.Point(91, 23)
        Me.lblMiokuriA1_1.Name = "lblMiokuriA1_1"
        Me.lblMiokuriA1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMiokuriA1_1.Size = New System.Drawing.Size(37, 12)
        Me.lblMiokuriA1_1.TabIndex = 0
        Me.lblMiokuriA1_1.Text = "２連単"
        '
        'lblMiokuriA2_4
        '
        Me.lblMiokuriA2_4.AutoSize = True
        Me.lblMiokuriA2_4.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriA2_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriA2_4.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriA2_4.Location = New System.Drawing.Point(406, 48)
        Me.lblMiokuriA2_4.Name = "lblMiokuriA2_4"
        Me.lblMiokuriA2_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMiokuriA2_4.Size = New System.Drawing.Size(86, 12)
        Me.lblMiokuriA2_4.TabIndex = 0
        Me.lblMiokuriA2_4.Text = "のレースは見送る"
        '
        'lblMiokuriA3_3
        '
        Me.lblMiokuriA3_3.AutoSize = True
        Me.lblMiokuriA3_3.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriA3_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriA3_3.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriA3_3.Location = New System.Drawing.Point(319, 74)
        Me.lblMiokuriA3_3.Name = "lblMiokuriA3_3"
        Me.lblMiokuriA3_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMiokuriA3_3.Size = New System.Drawing.Size(17, 12)
        Me.lblMiokuriA3_3.TabIndex = 0
        Me.lblMiokuriA3_3.Text = "倍"
        '
        'lblMiokuriA4_4
        '
        Me.lblMiokuriA4_4.AutoSize = True
        Me.lblMiokuriA4_4.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriA4_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriA4_4.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriA4_4.Location = New System.Drawing.Point(406, 100)
        Me.lblMiokuriA4_4.Name = "lblMiokuriA4_4"
        Me.lblMiokuriA4_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMiokuriA4_4.Size = New System.Drawing.Size(86, 12)
        Me.lblMiokuriA4_4.TabIndex = 0
        Me.lblMiokuriA4_4.Text = "のレースは見送る"
        '
        'lblMiokuriA2_3
        '
        Me.lblMiokuriA2_3.AutoSize = True
        Me.lblMiokuriA2_3.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriA2_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriA2_3.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriA2_3.Location = New System.Drawing.Point(319, 48)
        Me.lblMiokuriA2_3.Name = "lblMiokuriA2_3"
        Me.lblMiokuriA2_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMiokuriA2_3.Size = New System.Drawing.Size(17, 12)
        Me.lblMiokuriA2_3.TabIndex = 0
        Me.lblMiokuriA2_3.Text = "倍"
        '
        'lblMiokuriA1_4
        '
        Me.lblMiokuriA1_4.AutoSize = True
        Me.lblMiokuriA1_4.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriA1_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriA1_4.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriA1_4.Location = New System.Drawing.Point(406, 23)
        Me.lblMiokuriA1_4.Name = "lblMiokuriA1_4"
        Me.lblMiokuriA1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMiokuriA1_4.Size = New System.Drawing.Size(86, 12)
        Me.lblMiokuriA1_4.TabIndex = 0
        Me.lblMiokuriA1_4.Text = "のレースは見送る"
        '
        'lblMiokuriA3_4
        '
        Me.lblMiokuriA3_4.AutoSize = True
        Me.lblMiokuriA3_4.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriA3_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriA3_4.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriA3_4.Location = New System.Drawing.Point(406, 74)
        Me.lblMiokuriA3_4.Name = "lblMiokuriA3_4"
        Me.lblMiokuriA3_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMiokuriA3_4.Size = New System.Drawing.Size(86, 12)
        Me.lblMiokuriA3_4.TabIndex = 0
        Me.lblMiokuriA3_4.Text = "のレースは見送る"
        '
        'chkMiokuriA3
        '
        Me.chkMiokuriA3.AutoSize = True
        Me.chkMiokuriA3.BackColor = System.Drawing.Color.Transparent
        Me.chkMiokuriA3.Checked = True
        Me.chkMiokuriA3.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chkMiokuriA3.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMiokuriA3.ForeColor = System.Drawing.Color.Black
        Me.chkMiokuriA3.Location = New System.Drawing.Point(12, 72)
        Me.chkMiokuriA3.Name = "chkMiokuriA3"
        Me.chkMiokuriA3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMiokuriA3.Size = New System.Drawing.Size(71, 16)
        Me.chkMiokuriA3.TabIndex = 0
        Me.chkMiokuriA3.Text = "条件Ａ３："
        Me.chkMiokuriA3.UseVisualStyleBackColor = False
        '
        'lblMiokuriA3_1
        '
        Me.lblMiokuriA3_1.AutoSize = True
        Me.lblMiokuriA3_1.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriA3_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriA3_1.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriA3_1.Location = New System.Drawing.Point(91, 74)
        Me.lblMiokuriA3_1.Name = "lblMiokuriA3_1"
        Me.lblMiokuriA3_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMiokuriA3_1.Size = New System.Drawing.Size(37, 12)
        Me.lblMiokuriA3_1.TabIndex = 0
        Me.lblMiokuriA3_1.Text = "３連単"
        '
        'chkMiokuriA2
        '
        Me.chkMiokuriA2.AutoSize = True
        Me.chkMiokuriA2.BackColor = System.Drawing.Color.Transparent
        Me.chkMiokuriA2.Checked = True
        Me.chkMiokuriA2.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chkMiokuriA2.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMiokuriA2.ForeColor = System.Drawing.Color.Black
        Me.chkMiokuriA2.Location = New System.Drawing.Point(12, 46)
        Me.chkMiokuriA2.Name = "chkMiokuriA2"
        Me.chkMiokuriA2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMiokuriA2.Size = New System.Drawing.Size(71, 16)
        Me.chkMiokuriA2.TabIndex = 0
        Me.chkMiokuriA2.Text = "条件Ａ２："
        Me.chkMiokuriA2.UseVisualStyleBackColor = False
        '
        'cboMiokuriA1_Jyoken
        '
        Me.cboMiokuriA1_Jyoken.BackColor = System.Drawing.Color.White
        Me.cboMiokuriA1_Jyoken.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboMiokuriA1_Jyoken.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMiokuriA1_Jyoken.Enabled = False
        Me.cboMiokuriA1_Jyoken.ForeColor = System.Drawing.Color.Black
        Me.cboMiokuriA1_Jyoken.Location = New System.Drawing.Point(344, 19)
        Me.cboMiokuriA1_Jyoken.Name = "cboMiokuriA1_Jyoken"
        Me.cboMiokuriA1_Jyoken.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboMiokuriA1_Jyoken.Size = New System.Drawing.Size(54, 20)
        Me.cboMiokuriA1_Jyoken.TabIndex = 0
        '
        'cboMiokuriA4_Jyoken
        '
        Me.cboMiokuriA4_Jyoken.BackColor = System.Drawing.Color.White
        Me.cboMiokuriA4_Jyoken.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboMiokuriA4_Jyoken.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMiokuriA4_Jyoken.Enabled = False
        Me.cboMiokuriA4_Jyoken.ForeColor = System.Drawing.Color.Black
        Me.cboMiokuriA4_Jyoken.Location = New System.Drawing.Point(344, 96)
        Me.cboMiokuriA4_Jyoken.Name = "cboMiokuriA4_Jyoken"
        Me.cboMiokuriA4_Jyoken.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboMiokuriA4_Jyoken.Size = New System.Drawing.Size(54, 20)
        Me.cboMiokuriA4_Jyoken.TabIndex = 0
        '
        'chkMiokuriA4
        '
        Me.chkMiokuriA4.AutoSize = True
        Me.chkMiokuriA4.BackColor = System.Drawing.Color.Transparent
        Me.chkMiokuriA4.Checked = True
        Me.chkMiokuriA4.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chkMiokuriA4.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMiokuriA4.ForeColor = System.Drawing.Color.Black
        Me.chkMiokuriA4.Location = New System.Drawing.Point(12, 98)
        Me.chkMiokuriA4.Name = "chkMiokuriA4"
        Me.chkMiokuriA4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMiokuriA4.Size = New System.Drawing.Size(71, 16)
        Me.chkMiokuriA4.TabIndex = 0
        Me.chkMiokuriA4.Text = "条件Ａ４："
        Me.chkMiokuriA4.UseVisualStyleBackColor = False
        '
        'cboMiokuriA3_Ninki
        '
        Me.cboMiokuriA3_Ninki.BackColor = System.Drawing.Color.White
        Me.cboMiokuriA3_Ninki.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboMiokuriA3_Ninki.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMiokuriA3_Ninki.Enabled = False
        Me.cboMiokuriA3_Ninki.ForeColor = System.Drawing.Color.Black
        Me.cboMiokuriA3_Ninki.Location = New System.Drawing.Point(136, 70)
        Me.cboMiokuriA3_Ninki.Name = "cboMiokuriA3_Ninki"
        Me.cboMiokuriA3_Ninki.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboMiokuriA3_Ninki.Size = New System.Drawing.Size(45, 20)
        Me.cboMiokuriA3_Ninki.TabIndex = 0
        '
        'lblMiokuriA1_3
        '
        Me.lblMiokuriA1_3.AutoSize = True
        Me.lblMiokuriA1_3.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriA1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriA1_3.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriA1_3.Location = New System.Drawing.Point(319, 23)
        Me.lblMiokuriA1_3.Name = "lblMiokuriA1_3"
        Me.lblMiokuriA1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMiokuriA1_3.Size = New System.Drawing.Size(17, 12)
        Me.lblMiokuriA1_3.TabIndex = 0
        Me.lblMiokuriA1_3.Text = "倍"
        '
        'cboMiokuriA2_Ninki
        '
        Me.cboMiokuriA2_Ninki.BackColor = System.Drawing.Color.White
        Me.cboMiokuriA2_Ninki.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboMiokuriA2_Ninki.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMiokuriA2_Ninki.Enabled = False
        Me.cboMiokuriA2_Ninki.ForeColor = System.Drawing.Color.Black
        Me.cboMiokuriA2_Ninki.Location = New System.Drawing.Point(136, 44)
        Me.cboMiokuriA2_Ninki.Name = "cboMiokuriA2_Ninki"
        Me.cboMiokuriA2_Ninki.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboMiokuriA2_Ninki.Size = New System.Drawing.Size(45, 20)
        Me.cboMiokuriA2_Ninki.TabIndex = 0
        '
        'lblMiokuriA4_2
        '
        Me.lblMiokuriA4_2.AutoSize = True
        Me.lblMiokuriA4_2.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriA4_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriA4_2.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriA4_2.Location = New System.Drawing.Point(189, 100)
        Me.lblMiokuriA4_2.Name = "lblMiokuriA4_2"
        Me.lblMiokuriA4_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMiokuriA4_2.Size = New System.Drawing.Size(80, 12)
        Me.lblMiokuriA4_2.TabIndex = 0
        Me.lblMiokuriA4_2.Text = "番人気オッズﾞが"
        '
        'txtMiokuriA1_Odds
        '
        Me.txtMiokuriA1_Odds.AcceptsReturn = True
        Me.txtMiokuriA1_Odds.BackColor = System.Drawing.SystemColors.Window
        Me.txtMiokuriA1_Odds.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMiokuriA1_Odds.Enabled = False
        Me.txtMiokuriA1_Odds.ForeColor = System.Drawing.Color.Black
        Me.txtMiokuriA1_Odds.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtMiokuriA1_Odds.Location = New System.Drawing.Point(277, 20)
        Me.txtMiokuriA1_Odds.MaxLength = 5
        Me.txtMiokuriA1_Odds.Name = "txtMiokuriA1_Odds"
        Me.txtMiokuriA1_Odds.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMiokuriA1_Odds.Size = New System.Drawing.Size(34, 19)
        Me.txtMiokuriA1_Odds.TabIndex = 0
        Me.txtMiokuriA1_Odds.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblMiokuriA4_1
        '
        Me.lblMiokuriA4_1.AutoSize = True
        Me.lblMiokuriA4_1.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriA4_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriA4_1.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriA4_1.Location = New System.Drawing.Point(91, 100)
        Me.lblMiokuriA4_1.Name = "lblMiokuriA4_1"
        Me.lblMiokuriA4_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMiokuriA4_1.Size = New System.Drawing.Size(37, 12)
        Me.lblMiokuriA4_1.TabIndex = 0
        Me.lblMiokuriA4_1.Text = "３連単"
        '
        'txtMiokuriA4_Odds
        '
        Me.txtMiokuriA4_Odds.AcceptsReturn = True
        Me.txtMiokuriA4_Odds.BackColor = System.Drawing.SystemColors.Window
        Me.txtMiokuriA4_Odds.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMiokuriA4_Odds.Enabled = False
        Me.txtMiokuriA4_Odds.ForeColor = System.Drawing.Color.Black
        Me.txtMiokuriA4_Odds.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtMiokuriA4_Odds.Location = New System.Drawing.Point(277, 97)
        Me.txtMiokuriA4_Odds.MaxLength = 5
        Me.txtMiokuriA4_Odds.Name = "txtMiokuriA4_Odds"
        Me.txtMiokuriA4_Odds.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMiokuriA4_Odds.Size = New System.Drawing.Size(34, 19)
        Me.txtMiokuriA4_Odds.TabIndex = 0
        Me.txtMiokuriA4_Odds.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMiokuriA2_Odds
        '
        Me.txtMiokuriA2_Odds.AcceptsReturn = True
        Me.txtMiokuriA2_Odds.BackColor = System.Drawing.SystemColors.Window
        Me.txtMiokuriA2_Odds.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMiokuriA2_Odds.Enabled = False
        Me.txtMiokuriA2_Odds.ForeColor = System.Drawing.Color.Black
        Me.txtMiokuriA2_Odds.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtMiokuriA2_Odds.Location = New System.Drawing.Point(277, 45)
        Me.txtMiokuriA2_Odds.MaxLength = 5
        Me.txtMiokuriA2_Odds.Name = "txtMiokuriA2_Odds"
        Me.txtMiokuriA2_Odds.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMiokuriA2_Odds.Size = New System.Drawing.Size(34, 19)
        Me.txtMiokuriA2_Odds.TabIndex = 0
        Me.txtMiokuriA2_Odds.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblMiokuriA4_3
        '
        Me.lblMiokuriA4_3.AutoSize = True
        Me.lblMiokuriA4_3.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriA4_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriA4_3.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriA4_3.Location = New System.Drawing.Point(319, 100)
        Me.lblMiokuriA4_3.Name = "lblMiokuriA4_3"
        Me.lblMiokuriA4_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMiokuriA4_3.Size = New System.Drawing.Size(17, 12)
        Me.lblMiokuriA4_3.TabIndex = 0
        Me.lblMiokuriA4_3.Text = "倍"
        '
        'lblMiokuriA2_1
        '
        Me.lblMiokuriA2_1.AutoSize = True
        Me.lblMiokuriA2_1.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriA2_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriA2_1.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriA2_1.Location = New System.Drawing.Point(91, 48)
        Me.lblMiokuriA2_1.Name = "lblMiokuriA2_1"
        Me.lblMiokuriA2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMiokuriA2_1.Size = New System.Drawing.Size(37, 12)
        Me.lblMiokuriA2_1.TabIndex = 0
        Me.lblMiokuriA2_1.Text = "２連単"
        '
        'lblMiokuriA1_2
        '
        Me.lblMiokuriA1_2.AutoSize = True
        Me.lblMiokuriA1_2.BackColor = System.Drawing.Color.Transparent
        Me.lblMiokuriA1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMiokuriA1_2.ForeColor = System.Drawing.Color.Black
        Me.lblMiokuriA1_2.Location = New System.Drawing.Point(189, 23)
        Me.lblMiokuriA1_2.Name = "lblMiokuriA1_2"
        Me.lblMiokuriA1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMiokuriA1_2.Size = New System.Drawing.Size(80, 12)
        Me.lblMiokuriA1_2.TabIndex = 0
        Me.lblMiokuriA1_2.Text = "番人気オッズﾞが"
        '
        'cboMiokuriA4_Ninki
        '
        Me.cboMiokuriA4_Ninki.BackColor = System.Drawing.Color.White
        Me.cboMiokuriA4_Ninki.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboMiokuriA4_Ninki.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMiokuriA4_Ninki.Enabled = False
        Me.cboMiokuriA4_Ninki.ForeColor = System.Drawing.Color.Black
        Me.cboMiokuriA4_Ninki.Location = New System.Drawing.Point(136, 96)
        Me.cboMiokuriA4_Ninki.Name = "cboMiokuriA4_Ninki"
        Me.cboMiokuriA4_Ninki.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboMiokuriA4_Ninki.Size = New System.Drawing.Size(45, 20)
        Me.cboMiokuriA4_Ninki.TabIndex = 0
        '
        'txtMiokuriA3_Odds
        '
        Me.txtMiokuriA3_Odds.AcceptsReturn = True
        Me.txtMiokuriA3_Odds.BackColor = System.Drawing.SystemColors.Window
        Me.txtMiokuriA3_Odds.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMiokuriA3_Odds.Enabled = False
        Me.txtMiokuriA3_Odds.ForeColor = System.Drawing.Color.Black
        Me.txtMiokuriA3_Odds.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtMiokuriA3_Odds.Location = New System.Drawing.Point(277, 71)
        Me.txtMiokuriA3_Odds.MaxLength = 5
        Me.txtMiokuriA3_Odds.Name = "txtMiokuriA3_Odds"
        Me.txtMiokuriA3_Odds.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMiokuriA3_Odds.Size = New System.Drawing.Size(34, 19)
        Me.txtMiokuriA3_Odds.TabIndex = 0
        Me.txtMiokuriA3_Odds.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cboMiokuriA2_Jyoken
        '
        Me.cboMiokuriA2_Jyoken.BackColor = System.Drawing.Color.White
        Me.cboMiokuriA2_Jyoken.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboMiokuriA2_Jyoken.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMiokuriA2_Jyoken.Enabled = False
        Me.cboMiokuriA2_Jyoken.ForeColor = System.Drawing.Color.Black
        Me.cboMiokuriA2_Jyoken.Location = New System.Drawing.Point(344, 44)
        Me.cboMiokuriA2_Jyoken.Name = "cboMiokuriA2_Jyoken"
        Me.cboMiokuriA2_Jyoken.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboMiokuriA2_Jyoken.Size = New System.Drawing.Size(54, 20)
        Me.cboMiokuriA2_Jyoken.TabIndex = 0
        '
        'tabP3
        '
        Me.tabP3.BackColor = System.Drawing.SystemColors.Control
        Me.tabP3.Controls.Add(Me.GroupBox7)
        Me.tabP3.Location = New System.Drawing.Point(4, 34)
        Me.tabP3.Name = "tabP3"
        Me.tabP3.Padding = New System.Windows.Forms.Padding(3)
        Me.tabP3.Size = New System.Drawing.Size(977, 584)
        Me.tabP3.TabIndex = 15
        Me.tabP3.Text = "３"
        '
        'GroupBox7
        '
        Me.GroupBox7.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox7.Controls.Add(Me.lblUchidomeCom2_1_1)
        Me.GroupBox7.Controls.Add(Me.lblUchidomeCom1_1_1)
        Me.GroupBox7.Controls.Add(Me.lblUchidomeCom2_3_1)
        Me.GroupBox7.Controls.Add(Me.lblUchidomeCom2_2_1)
        Me.GroupBox7.Controls.Add(Me.lblUchidomeCom1_3_1)
        Me.GroupBox7.Controls.Add(Me.lblUchidomeCom1_2_1)
        Me.GroupBox7.Controls.Add(Me.lblUchidome2_1_1)
        Me.GroupBox7.Controls.Add(Me.lblUchidome1_1_1)
        Me.GroupBox7.Controls.Add(Me.lblUchidome2_3_1)
        Me.GroupBox7.Controls.Add(Me.lblUchidome2_2_1)
        Me.GroupBox7.Controls.Add(Me.lblUchidome1_3_1)
        Me.GroupBox7.Controls.Add(Me.lblUchidome1_2_1)
        Me.GroupBox7.Controls.Add(Me.cboUchidomeCom2_Kaisu)
        Me.GroupBox7.Controls.Add(Me.cboUchidome2_RenzokuKaisu)
        Me.GroupBox7.Controls.Add(Me.chkUchidomeCom2_3)
        Me.GroupBox7.Controls.Add(Me.cboUchidomeCom1_RenzokuKaisu)
        Me.GroupBox7.Controls.Add(Me.chkUchidomeCom2_2)
        Me.GroupBox7.Controls.Add(Me.txtUchidome2_Kingaku)
        Me.GroupBox7.Controls.Add(Me.chkUchidomeCom2_1)
        Me.GroupBox7.Controls.Add(Me.txtUchidomeCom2_Kingaku)
        Me.GroupBox7.Controls.Add(Me.chkUchidome1_2)
        Me.GroupBox7.Controls.Add(Me.cboUchidomeCom2_RenzokuKaisu)
        Me.GroupBox7.Controls.Add(Me.chkUchidome2_1)
        Me.GroupBox7.Controls.Add(Me.lblUchidomeCom2_3_2)
        Me.GroupBox7.Controls.Add(Me.chkUchidomeCom1_3)
        Me.GroupBox7.Controls.Add(Me.lblUchidomeCom2_2_2)
        Me.GroupBox7.Controls.Add(Me.chkUchidome2_2)
        Me.GroupBox7.Controls.Add(Me.lblUchidomeCom2_1_2)
        Me.GroupBox7.Controls.Add(Me.chkUchidome2_3)
        Me.GroupBox7.Controls.Add(Me.cboUchidomeCom1_Kaisu)
        Me.GroupBox7.Controls.Add(Me.cboUchidome2_Kaisu)
        Me.GroupBox7.Controls.Add(Me.chkUchidome1_1)
        Me.GroupBox7.Controls.Add(Me.lblUchidome2_1_2)
        Me.GroupBox7.Controls.Add(Me.lblUchidome2_2_2)
        Me.GroupBox7.Controls.Add(Me.txtUchidomeCom1_Kingaku)
        Me.GroupBox7.Controls.Add(Me.lblUchidome2_3_2)
        Me.GroupBox7.Controls.Add(Me.chkUchidomeCom1_1)
        Me.GroupBox7.Controls.Add(Me.chkUchidomeCom1_2)
        Me.GroupBox7.Controls.Add(Me.txtUchidome1_Kingaku)
        Me.GroupBox7.Controls.Add(Me.lblUchidomeCom1_3_2)
        Me.GroupBox7.Controls.Add(Me.cboUchidome1_Kaisu)
        Me.GroupBox7.Controls.Add(Me.lblUchidomeCom1_1_2)
        Me.GroupBox7.Controls.Add(Me.lblUchidomeCom1_2_2)
        Me.GroupBox7.Controls.Add(Me.chkUchidome1_3)
        Me.GroupBox7.Controls.Add(Me.lblUchidome1_1_2)
        Me.GroupBox7.Controls.Add(Me.cboUchidome1_RenzokuKaisu)
        Me.GroupBox7.Controls.Add(Me.lblUchidome1_3_2)
        Me.GroupBox7.Controls.Add(Me.lblUchidome1_2_2)
        Me.GroupBox7.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(530, 361)
        Me.GroupBox7.TabIndex = 32
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "処理停止条件設定"
        '
        'lblUchidomeCom2_1_1
        '
        Me.lblUchidomeCom2_1_1.AutoSize = True
        Me.lblUchidomeCom2_1_1.BackColor = System.Drawing.Color.Transparent
        Me.lblUchidomeCom2_1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUchidomeCom2_1_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUchidomeCom2_1_1.ForeColor = System.Drawing.Color.Black
        Me.lblUchidomeCom2_1_1.Location = New System.Drawing.Point(88, 313)
        Me.lblUchidomeCom2_1_1.Name = "lblUchidomeCom2_1_1"
        Me.lblUchidomeCom2_1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUchidomeCom2_1_1.Size = New System.Drawing.Size(81, 12)
        Me.lblUchidomeCom2_1_1.TabIndex = 43
        Me.lblUchidomeCom2_1_1.Text = "全体で、損失が"
        '
        'lblUchidomeCom1_1_1
        '
        Me.lblUchidomeCom1_1_1.AutoSize = True
        Me.lblUchidomeCom1_1_1.BackColor = System.Drawing.Color.Transparent
        Me.lblUchidomeCom1_1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUchidomeCom1_1_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUchidomeCom1_1_1.ForeColor = System.Drawing.Color.Black
        Me.lblUchidomeCom1_1_1.Location = New System.Drawing.Point(88, 288)
        Me.lblUchidomeCom1_1_1.Name = "lblUchidomeCom1_1_1"
        Me.lblUchidomeCom1_1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUchidomeCom1_1_1.Size = New System.Drawing.Size(81, 12)
        Me.lblUchidomeCom1_1_1.TabIndex = 42
        Me.lblUchidomeCom1_1_1.Text = "全体で、利益が"
        '
        'lblUchidomeCom2_3_1
        '
        Me.lblUchidomeCom2_3_1.AutoSize = True
        Me.lblUchidomeCom2_3_1.BackColor = System.Drawing.Color.Transparent
        Me.lblUchidomeCom2_3_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUchidomeCom2_3_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUchidomeCom2_3_1.ForeColor = System.Drawing.Color.Black
        Me.lblUchidomeCom2_3_1.Location = New System.Drawing.Point(88, 263)
        Me.lblUchidomeCom2_3_1.Name = "lblUchidomeCom2_3_1"
        Me.lblUchidomeCom2_3_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUchidomeCom2_3_1.Size = New System.Drawing.Size(93, 12)
        Me.lblUchidomeCom2_3_1.TabIndex = 41
        Me.lblUchidomeCom2_3_1.Text = "全体で、不的中が"
        '
        'lblUchidomeCom2_2_1
        '
        Me.lblUchidomeCom2_2_1.AutoSize = True
        Me.lblUchidomeCom2_2_1.BackColor = System.Drawing.Color.Transparent
        Me.lblUchidomeCom2_2_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUchidomeCom2_2_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUchidomeCom2_2_1.ForeColor = System.Drawing.Color.Black
        Me.lblUchidomeCom2_2_1.Location = New System.Drawing.Point(88, 237)
        Me.lblUchidomeCom2_2_1.Name = "lblUchidomeCom2_2_1"
        Me.lblUchidomeCom2_2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUchidomeCom2_2_1.Size = New System.Drawing.Size(93, 12)
        Me.lblUchidomeCom2_2_1.TabIndex = 40
        Me.lblUchidomeCom2_2_1.Text = "全体で、不的中が"
        '
        'lblUchidomeCom1_3_1
        '
        Me.lblUchidomeCom1_3_1.AutoSize = True
        Me.lblUchidomeCom1_3_1.BackColor = System.Drawing.Color.Transparent
        Me.lblUchidomeCom1_3_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUchidomeCom1_3_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUchidomeCom1_3_1.ForeColor = System.Drawing.Color.Black
        Me.lblUchidomeCom1_3_1.Location = New System.Drawing.Point(88, 212)
        Me.lblUchidomeCom1_3_1.Name = "lblUchidomeCom1_3_1"
        Me.lblUchidomeCom1_3_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUchidomeCom1_3_1.Size = New System.Drawing.Size(81, 12)
        Me.lblUchidomeCom1_3_1.TabIndex = 39
        Me.lblUchidomeCom1_3_1.Text = "全体で、的中が"
        '
        'lblUchidomeCom1_2_1
        '
        Me.lblUchidomeCom1_2_1.AutoSize = True
        Me.lblUchidomeCom1_2_1.BackColor = System.Drawing.Color.Transparent
        Me.lblUchidomeCom1_2_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUchidomeCom1_2_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUchidomeCom1_2_1.ForeColor = System.Drawing.Color.Black
        Me.lblUchidomeCom1_2_1.Location = New System.Drawing.Point(88, 185)
        Me.lblUchidomeCom1_2_1.Name = "lblUchidomeCom1_2_1"
        Me.lblUchidomeCom1_2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUchidomeCom1_2_1.Size = New System.Drawing.Size(81, 12)
        Me.lblUchidomeCom1_2_1.TabIndex = 38
        Me.lblUchidomeCom1_2_1.Text = "全体で、的中が"
        '
        'lblUchidome2_1_1
        '
        Me.lblUchidome2_1_1.AutoSize = True
        Me.lblUchidome2_1_1.BackColor = System.Drawing.Color.Transparent
        Me.lblUchidome2_1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUchidome2_1_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUchidome2_1_1.ForeColor = System.Drawing.Color.Black
        Me.lblUchidome2_1_1.Location = New System.Drawing.Point(88, 159)
        Me.lblUchidome2_1_1.Name = "lblUchidome2_1_1"
        Me.lblUchidome2_1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUchidome2_1_1.Size = New System.Drawing.Size(117, 12)
        Me.lblUchidome2_1_1.TabIndex = 37
        Me.lblUchidome2_1_1.Text = "追上経路毎で、損失が"
        '
        'lblUchidome1_1_1
        '
        Me.lblUchidome1_1_1.AutoSize = True
        Me.lblUchidome1_1_1.BackColor = System.Drawing.Color.Transparent
        Me.lblUchidome1_1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUchidome1_1_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUchidome1_1_1.ForeColor = System.Drawing.Color.Black
        Me.lblUchidome1_1_1.Location = New System.Drawing.Point(88, 134)
        Me.lblUchidome1_1_1.Name = "lblUchidome1_1_1"
        Me.lblUchidome1_1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUchidome1_1_1.Size = New System.Drawing.Size(117, 12)
        Me.lblUchidome1_1_1.TabIndex = 36
        Me.lblUchidome1_1_1.Text = "追上経路毎で、利益が"
        '
        'lblUchidome2_3_1
        '
        Me.lblUchidome2_3_1.AutoSize = True
        Me.lblUchidome2_3_1.BackColor = System.Drawing.Color.Transparent
        Me.lblUchidome2_3_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUchidome2_3_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUchidome2_3_1.ForeColor = System.Drawing.Color.Black
        Me.lblUchidome2_3_1.Location = New System.Drawing.Point(88, 109)
        Me.lblUchidome2_3_1.Name = "lblUchidome2_3_1"
        Me.lblUchidome2_3_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUchidome2_3_1.Size = New System.Drawing.Size(129, 12)
        Me.lblUchidome2_3_1.TabIndex = 35
        Me.lblUchidome2_3_1.Text = "追上経路毎で、不的中が"
        '
        'lblUchidome2_2_1
        '
        Me.lblUchidome2_2_1.AutoSize = True
        Me.lblUchidome2_2_1.BackColor = System.Drawing.Color.Transparent
        Me.lblUchidome2_2_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUchidome2_2_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUchidome2_2_1.ForeColor = System.Drawing.Color.Black
        Me.lblUchidome2_2_1.Location = New System.Drawing.Point(88, 83)
        Me.lblUchidome2_2_1.Name = "lblUchidome2_2_1"
        Me.lblUchidome2_2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUchidome2_2_1.Size = New System.Drawing.Size(129, 12)
        Me.lblUchidome2_2_1.TabIndex = 34
        Me.lblUchidome2_2_1.Text = "追上経路毎で、不的中が"
        '
        'lblUchidome1_3_1
        '
        Me.lblUchidome1_3_1.AutoSize = True
        Me.lblUchidome1_3_1.BackColor = System.Drawing.Color.Transparent
        Me.lblUchidome1_3_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUchidome1_3_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUchidome1_3_1.ForeColor = System.Drawing.Color.Black
        Me.lblUchidome1_3_1.Location = New System.Drawing.Point(87, 57)
        Me.lblUchidome1_3_1.Name = "lblUchidome1_3_1"
        Me.lblUchidome1_3_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUchidome1_3_1.Size = New System.Drawing.Size(117, 12)
        Me.lblUchidome1_3_1.TabIndex = 33
        Me.lblUchidome1_3_1.Text = "追上経路毎で、的中が"
        '
        'lblUchidome1_2_1
        '
        Me.lblUchidome1_2_1.AutoSize = True
        Me.lblUchidome1_2_1.BackColor = System.Drawing.Color.Transparent
        Me.lblUchidome1_2_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUchidome1_2_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUchidome1_2_1.ForeColor = System.Drawing.Color.Black
        Me.lblUchidome1_2_1.Location = New System.Drawing.Point(86, 31)
        Me.lblUchidome1_2_1.Name = "lblUchidome1_2_1"
        Me.lblUchidome1_2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUchidome1_2_1.Size = New System.Drawing.Size(117, 12)
        Me.lblUchidome1_2_1.TabIndex = 32
        Me.lblUchidome1_2_1.Text = "追上経路毎で、的中が"
        '
        'cboUchidomeCom2_Kaisu
        '
        Me.cboUchidomeCom2_Kaisu.BackColor = System.Drawing.SystemColors.Window
        Me.cboUchidomeCom2_Kaisu.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboUchidomeCom2_Kaisu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUchidomeCom2_Kaisu.Enabled = False
        Me.cboUchidomeCom2_Kaisu.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboUchidomeCom2_Kaisu.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboUchidomeCom2_Kaisu.Location = New System.Drawing.Point(187, 233)
        Me.cboUchidomeCom2_Kaisu.Name = "cboUchidomeCom2_Kaisu"
        Me.cboUchidomeCom2_Kaisu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboUchidomeCom2_Kaisu.Size = New System.Drawing.Size(40, 20)
        Me.cboUchidomeCom2_Kaisu.TabIndex = 14
        '
        'cboUchidome2_RenzokuKaisu
        '
        Me.cboUchidome2_RenzokuKaisu.BackColor = System.Drawing.SystemColors.Window
        Me.cboUchidome2_RenzokuKaisu.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboUchidome2_RenzokuKaisu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUchidome2_RenzokuKaisu.Enabled = False
        Me.cboUchidome2_RenzokuKaisu.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboUchidome2_RenzokuKaisu.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboUchidome2_RenzokuKaisu.Location = New System.Drawing.Point(223, 105)
        Me.cboUchidome2_RenzokuKaisu.Name = "cboUchidome2_RenzokuKaisu"
        Me.cboUchidome2_RenzokuKaisu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboUchidome2_RenzokuKaisu.Size = New System.Drawing.Size(40, 20)
        Me.cboUchidome2_RenzokuKaisu.TabIndex = 8
        '
        'chkUchidomeCom2_3
        '
        Me.chkUchidomeCom2_3.AutoSize = True
        Me.chkUchidomeCom2_3.BackColor = System.Drawing.Color.Transparent
        Me.chkUchidomeCom2_3.Checked = True
        Me.chkUchidomeCom2_3.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chkUchidomeCom2_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkUchidomeCom2_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkUchidomeCom2_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkUchidomeCom2_3.Location = New System.Drawing.Point(16, 261)
        Me.chkUchidomeCom2_3.Name = "chkUchidomeCom2_3"
        Me.chkUchidomeCom2_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkUchidomeCom2_3.Size = New System.Drawing.Size(66, 16)
        Me.chkUchidomeCom2_3.TabIndex = 15
        Me.chkUchidomeCom2_3.Text = "条件10："
        Me.chkUchidomeCom2_3.UseVisualStyleBackColor = False
        '
        'cboUchidomeCom1_RenzokuKaisu
        '
        Me.cboUchidomeCom1_RenzokuKaisu.BackColor = System.Drawing.SystemColors.Window
        Me.cboUchidomeCom1_RenzokuKaisu.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboUchidomeCom1_RenzokuKaisu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUchidomeCom1_RenzokuKaisu.Enabled = False
        Me.cboUchidomeCom1_RenzokuKaisu.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboUchidomeCom1_RenzokuKaisu.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboUchidomeCom1_RenzokuKaisu.Location = New System.Drawing.Point(175, 207)
        Me.cboUchidomeCom1_RenzokuKaisu.Name = "cboUchidomeCom1_RenzokuKaisu"
        Me.cboUchidomeCom1_RenzokuKaisu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboUchidomeCom1_RenzokuKaisu.Size = New System.Drawing.Size(40, 20)
        Me.cboUchidomeCom1_RenzokuKaisu.TabIndex = 12
        '
        'chkUchidomeCom2_2
        '
        Me.chkUchidomeCom2_2.AutoSize = True
        Me.chkUchidomeCom2_2.BackColor = System.Drawing.Color.Transparent
        Me.chkUchidomeCom2_2.Checked = True
        Me.chkUchidomeCom2_2.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chkUchidomeCom2_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkUchidomeCom2_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkUchidomeCom2_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkUchidomeCom2_2.Location = New System.Drawing.Point(16, 235)
        Me.chkUchidomeCom2_2.Name = "chkUchidomeCom2_2"
        Me.chkUchidomeCom2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkUchidomeCom2_2.Size = New System.Drawing.Size(62, 16)
        Me.chkUchidomeCom2_2.TabIndex = 13
        Me.chkUchidomeCom2_2.Text = "条件９："
        Me.chkUchidomeCom2_2.UseVisualStyleBackColor = False
        '
        'txtUchidome2_Kingaku
        '
        Me.txtUchidome2_Kingaku.AcceptsReturn = True
        Me.txtUchidome2_Kingaku.BackColor = System.Drawing.SystemColors.Window
        Me.txtUchidome2_Kingaku.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUchidome2_Kingaku.Enabled = False
        Me.txtUchidome2_Kingaku.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtUchidome2_Kingaku.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUchidome2_Kingaku.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtUchidome2_Kingaku.Location = New System.Drawing.Point(211, 156)
        Me.txtUchidome2_Kingaku.MaxLength = 7
        Me.txtUchidome2_Kingaku.Name = "txtUchidome2_Kingaku"
        Me.txtUchidome2_Kingaku.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUchidome2_Kingaku.Size = New System.Drawing.Size(55, 19)
        Me.txtUchidome2_Kingaku.TabIndex = 20
        Me.txtUchidome2_Kingaku.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkUchidomeCom2_1
        '
        Me.chkUchidomeCom2_1.AutoSize = True
        Me.chkUchidomeCom2_1.BackColor = System.Drawing.Color.Transparent
        Me.chkUchidomeCom2_1.Checked = True
        Me.chkUchidomeCom2_1.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chkUchidomeCom2_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkUchidomeCom2_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkUchidomeCom2_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkUchidomeCom2_1.Location = New System.Drawing.Point(16, 311)
    End Sub
End Class
