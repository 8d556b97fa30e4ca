<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Shikinhaibun3KingakuSetForm
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdSet = New System.Windows.Forms.Button()
        Me.lblShikinHaibun3_1_1 = New System.Windows.Forms.Label()
        Me.lblShikinHaibun3_1_2 = New System.Windows.Forms.Label()
        Me.cboAutoAveKin1 = New System.Windows.Forms.ComboBox()
        Me.cboAutoAveKin2 = New System.Windows.Forms.ComboBox()
        Me.lblShikinHaibun3_2_1 = New System.Windows.Forms.Label()
        Me.lblShikinHaibun3_2_2 = New System.Windows.Forms.Label()
        Me.cboAutoAveKin4 = New System.Windows.Forms.ComboBox()
        Me.lblShikinHaibun3_4_1 = New System.Windows.Forms.Label()
        Me.lblShikinHaibun3_4_2 = New System.Windows.Forms.Label()
        Me.cboAutoAveKin3 = New System.Windows.Forms.ComboBox()
        Me.lblShikinHaibun3_3_1 = New System.Windows.Forms.Label()
        Me.lblShikinHaibun3_3_2 = New System.Windows.Forms.Label()
        Me.cboAutoAveKin8 = New System.Windows.Forms.ComboBox()
        Me.lblShikinHaibun3_8_1 = New System.Windows.Forms.Label()
        Me.lblShikinHaibun3_8_2 = New System.Windows.Forms.Label()
        Me.cboAutoAveKin7 = New System.Windows.Forms.ComboBox()
        Me.lblShikinHaibun3_7_1 = New System.Windows.Forms.Label()
        Me.lblShikinHaibun3_7_2 = New System.Windows.Forms.Label()
        Me.cboAutoAveKin6 = New System.Windows.Forms.ComboBox()
        Me.lblShikinHaibun3_6_1 = New System.Windows.Forms.Label()
        Me.lblShikinHaibun3_6_2 = New System.Windows.Forms.Label()
        Me.cboAutoAveKin5 = New System.Windows.Forms.ComboBox()
        Me.lblShikinHaibun3_5_1 = New System.Windows.Forms.Label()
        Me.lblShikinHaibun3_5_2 = New System.Windows.Forms.Label()
        Me.cboAutoAveKin12 = New System.Windows.Forms.ComboBox()
        Me.lblShikinHaibun3_12_1 = New System.Windows.Forms.Label()
        Me.lblShikinHaibun3_12_2 = New System.Windows.Forms.Label()
        Me.cboAutoAveKin11 = New System.Windows.Forms.ComboBox()
        Me.lblShikinHaibun3_11_1 = New System.Windows.Forms.Label()
        Me.lblShikinHaibun3_11_2 = New System.Windows.Forms.Label()
        Me.cboAutoAveKin10 = New System.Windows.Forms.ComboBox()
        Me.lblShikinHaibun3_10_1 = New System.Windows.Forms.Label()
        Me.lblShikinHaibun3_10_2 = New System.Windows.Forms.Label()
        Me.cboAutoAveKin9 = New System.Windows.Forms.ComboBox()
        Me.lblShikinHaibun3_9_1 = New System.Windows.Forms.Label()
        Me.lblShikinHaibun3_9_2 = New System.Windows.Forms.Label()
        Me.cboAutoAveKin13 = New System.Windows.Forms.ComboBox()
        Me.lblShikinHaibun3_13_1 = New System.Windows.Forms.Label()
        Me.lblShikinHaibun3_13_2 = New System.Windows.Forms.Label()
        Me.cboAutoAveKin25 = New System.Windows.Forms.ComboBox()
        Me.lblShikinHaibun3_25_1 = New System.Windows.Forms.Label()
        Me.lblShikinHaibun3_25_2 = New System.Windows.Forms.Label()
        Me.cboAutoAveKin24 = New System.Windows.Forms.ComboBox()
        Me.lblShikinHaibun3_24_1 = New System.Windows.Forms.Label()
        Me.lblShikinHaibun3_24_2 = New System.Windows.Forms.Label()
        Me.cboAutoAveKin23 = New System.Windows.Forms.ComboBox()
        Me.lblShikinHaibun3_23_1 = New System.Windows.Forms.Label()
        Me.lblShikinHaibun3_23_2 = New System.Windows.Forms.Label()
        Me.cboAutoAveKin22 = New System.Windows.Forms.ComboBox()
        Me.lblShikinHaibun3_22_1 = New System.Windows.Forms.Label()
        Me.lblShikinHaibun3_22_2 = New System.Windows.Forms.Label()
        Me.cboAutoAveKin21 = New System.Windows.Forms.ComboBox()
        Me.lblShikinHaibun3_21_1 = New System.Windows.Forms.Label()
        Me.lblShikinHaibun3_21_2 = New System.Windows.Forms.Label()
        Me.cboAutoAveKin20 = New System.Windows.Forms.ComboBox()
        Me.lblShikinHaibun3_20_1 = New System.Windows.Forms.Label()
        Me.lblShikinHaibun3_20_2 = New System.Windows.Forms.Label()
        Me.cboAutoAveKin19 = New System.Windows.Forms.ComboBox()
        Me.lblShikinHaibun3_19_1 = New System.Windows.Forms.Label()
        Me.lblShikinHaibun3_19_2 = New System.Windows.Forms.Label()
        Me.cboAutoAveKin18 = New System.Windows.Forms.ComboBox()
        Me.lblShikinHaibun3_18_1 = New System.Windows.Forms.Label()
        Me.lblShikinHaibun3_18_2 = New System.Windows.Forms.Label()
        Me.cboAutoAveKin17 = New System.Windows.Forms.ComboBox()
        Me.lblShikinHaibun3_17_1 = New System.Windows.Forms.Label()
        Me.lblShikinHaibun3_17_2 = New System.Windows.Forms.Label()
        Me.cboAutoAveKin16 = New System.Windows.Forms.ComboBox()
        Me.lblShikinHaibun3_16_1 = New System.Windows.Forms.Label()
        Me.lblShikinHaibun3_16_2 = New System.Windows.Forms.Label()
        Me.cboAutoAveKin15 = New System.Windows.Forms.ComboBox()
        Me.lblShikinHaibun3_15_1 = New System.Windows.Forms.Label()
        Me.lblShikinHaibun3_15_2 = New System.Windows.Forms.Label()
        Me.cboAutoAveKin14 = New System.Windows.Forms.ComboBox()
        Me.lblShikinHaibun3_14_1 = New System.Windows.Forms.Label()
        Me.lblShikinHaibun3_14_2 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClose.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClose.Location = New System.Drawing.Point(302, 380)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClose.Size = New System.Drawing.Size(80, 30)
        Me.cmdClose.TabIndex = 17
        Me.cmdClose.Text = "閉じる"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'cmdSet
        '
        Me.cmdSet.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSet.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSet.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdSet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSet.Location = New System.Drawing.Point(216, 380)
        Me.cmdSet.Name = "cmdSet"
        Me.cmdSet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSet.Size = New System.Drawing.Size(80, 30)
        Me.cmdSet.TabIndex = 16
        Me.cmdSet.Text = "設定"
        Me.cmdSet.UseVisualStyleBackColor = True
        '
        'lblShikinHaibun3_1_1
        '
        Me.lblShikinHaibun3_1_1.AutoSize = True
        Me.lblShikinHaibun3_1_1.BackColor = System.Drawing.Color.Transparent
        Me.lblShikinHaibun3_1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShikinHaibun3_1_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShikinHaibun3_1_1.ForeColor = System.Drawing.Color.Black
        Me.lblShikinHaibun3_1_1.Location = New System.Drawing.Point(33, 25)
        Me.lblShikinHaibun3_1_1.Name = "lblShikinHaibun3_1_1"
        Me.lblShikinHaibun3_1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShikinHaibun3_1_1.Size = New System.Drawing.Size(37, 12)
        Me.lblShikinHaibun3_1_1.TabIndex = 74
        Me.lblShikinHaibun3_1_1.Text = "１回目"
        '
        'lblShikinHaibun3_1_2
        '
        Me.lblShikinHaibun3_1_2.AutoSize = True
        Me.lblShikinHaibun3_1_2.BackColor = System.Drawing.Color.Transparent
        Me.lblShikinHaibun3_1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShikinHaibun3_1_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShikinHaibun3_1_2.ForeColor = System.Drawing.Color.Black
        Me.lblShikinHaibun3_1_2.Location = New System.Drawing.Point(155, 26)
        Me.lblShikinHaibun3_1_2.Name = "lblShikinHaibun3_1_2"
        Me.lblShikinHaibun3_1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShikinHaibun3_1_2.Size = New System.Drawing.Size(17, 12)
        Me.lblShikinHaibun3_1_2.TabIndex = 75
        Me.lblShikinHaibun3_1_2.Text = "円"
        Me.lblShikinHaibun3_1_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboAutoAveKin1
        '
        Me.cboAutoAveKin1.BackColor = System.Drawing.SystemColors.Window
        Me.cboAutoAveKin1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboAutoAveKin1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAutoAveKin1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboAutoAveKin1.ForeColor = System.Drawing.Color.Black
        Me.cboAutoAveKin1.Location = New System.Drawing.Point(76, 22)
        Me.cboAutoAveKin1.Name = "cboAutoAveKin1"
        Me.cboAutoAveKin1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboAutoAveKin1.Size = New System.Drawing.Size(71, 20)
        Me.cboAutoAveKin1.TabIndex = 76
        '
        'cboAutoAveKin2
        '
        Me.cboAutoAveKin2.BackColor = System.Drawing.SystemColors.Window
        Me.cboAutoAveKin2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboAutoAveKin2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAutoAveKin2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboAutoAveKin2.ForeColor = System.Drawing.Color.Black
        Me.cboAutoAveKin2.Location = New System.Drawing.Point(76, 48)
        Me.cboAutoAveKin2.Name = "cboAutoAveKin2"
        Me.cboAutoAveKin2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboAutoAveKin2.Size = New System.Drawing.Size(71, 20)
        Me.cboAutoAveKin2.TabIndex = 79
        '
        'lblShikinHaibun3_2_1
        '
        Me.lblShikinHaibun3_2_1.AutoSize = True
        Me.lblShikinHaibun3_2_1.BackColor = System.Drawing.Color.Transparent
        Me.lblShikinHaibun3_2_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShikinHaibun3_2_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShikinHaibun3_2_1.ForeColor = System.Drawing.Color.Black
        Me.lblShikinHaibun3_2_1.Location = New System.Drawing.Point(33, 51)
        Me.lblShikinHaibun3_2_1.Name = "lblShikinHaibun3_2_1"
        Me.lblShikinHaibun3_2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShikinHaibun3_2_1.Size = New System.Drawing.Size(37, 12)
        Me.lblShikinHaibun3_2_1.TabIndex = 77
        Me.lblShikinHaibun3_2_1.Text = "２回目"
        '
        'lblShikinHaibun3_2_2
        '
        Me.lblShikinHaibun3_2_2.AutoSize = True
        Me.lblShikinHaibun3_2_2.BackColor = System.Drawing.Color.Transparent
        Me.lblShikinHaibun3_2_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShikinHaibun3_2_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShikinHaibun3_2_2.ForeColor = System.Drawing.Color.Black
        Me.lblShikinHaibun3_2_2.Location = New System.Drawing.Point(155, 52)
        Me.lblShikinHaibun3_2_2.Name = "lblShikinHaibun3_2_2"
        Me.lblShikinHaibun3_2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShikinHaibun3_2_2.Size = New System.Drawing.Size(17, 12)
        Me.lblShikinHaibun3_2_2.TabIndex = 78
        Me.lblShikinHaibun3_2_2.Text = "円"
        Me.lblShikinHaibun3_2_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboAutoAveKin4
        '
        Me.cboAutoAveKin4.BackColor = System.Drawing.SystemColors.Window
        Me.cboAutoAveKin4.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboAutoAveKin4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAutoAveKin4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboAutoAveKin4.ForeColor = System.Drawing.Color.Black
        Me.cboAutoAveKin4.Location = New System.Drawing.Point(76, 100)
        Me.cboAutoAveKin4.Name = "cboAutoAveKin4"
        Me.cboAutoAveKin4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboAutoAveKin4.Size = New System.Drawing.Size(71, 20)
        Me.cboAutoAveKin4.TabIndex = 85
        '
        'lblShikinHaibun3_4_1
        '
        Me.lblShikinHaibun3_4_1.AutoSize = True
        Me.lblShikinHaibun3_4_1.BackColor = System.Drawing.Color.Transparent
        Me.lblShikinHaibun3_4_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShikinHaibun3_4_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShikinHaibun3_4_1.ForeColor = System.Drawing.Color.Black
        Me.lblShikinHaibun3_4_1.Location = New System.Drawing.Point(33, 103)
        Me.lblShikinHaibun3_4_1.Name = "lblShikinHaibun3_4_1"
        Me.lblShikinHaibun3_4_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShikinHaibun3_4_1.Size = New System.Drawing.Size(37, 12)
        Me.lblShikinHaibun3_4_1.TabIndex = 83
        Me.lblShikinHaibun3_4_1.Text = "４回目"
        '
        'lblShikinHaibun3_4_2
        '
        Me.lblShikinHaibun3_4_2.AutoSize = True
        Me.lblShikinHaibun3_4_2.BackColor = System.Drawing.Color.Transparent
        Me.lblShikinHaibun3_4_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShikinHaibun3_4_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShikinHaibun3_4_2.ForeColor = System.Drawing.Color.Black
        Me.lblShikinHaibun3_4_2.Location = New System.Drawing.Point(155, 104)
        Me.lblShikinHaibun3_4_2.Name = "lblShikinHaibun3_4_2"
        Me.lblShikinHaibun3_4_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShikinHaibun3_4_2.Size = New System.Drawing.Size(17, 12)
        Me.lblShikinHaibun3_4_2.TabIndex = 84
        Me.lblShikinHaibun3_4_2.Text = "円"
        Me.lblShikinHaibun3_4_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboAutoAveKin3
        '
        Me.cboAutoAveKin3.BackColor = System.Drawing.SystemColors.Window
        Me.cboAutoAveKin3.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboAutoAveKin3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAutoAveKin3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboAutoAveKin3.ForeColor = System.Drawing.Color.Black
        Me.cboAutoAveKin3.Location = New System.Drawing.Point(76, 74)
        Me.cboAutoAveKin3.Name = "cboAutoAveKin3"
        Me.cboAutoAveKin3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboAutoAveKin3.Size = New System.Drawing.Size(71, 20)
        Me.cboAutoAveKin3.TabIndex = 82
        '
        'lblShikinHaibun3_3_1
        '
        Me.lblShikinHaibun3_3_1.AutoSize = True
        Me.lblShikinHaibun3_3_1.BackColor = System.Drawing.Color.Transparent
        Me.lblShikinHaibun3_3_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShikinHaibun3_3_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShikinHaibun3_3_1.ForeColor = System.Drawing.Color.Black
        Me.lblShikinHaibun3_3_1.Location = New System.Drawing.Point(33, 77)
        Me.lblShikinHaibun3_3_1.Name = "lblShikinHaibun3_3_1"
        Me.lblShikinHaibun3_3_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShikinHaibun3_3_1.Size = New System.Drawing.Size(37, 12)
        Me.lblShikinHaibun3_3_1.TabIndex = 80
        Me.lblShikinHaibun3_3_1.Text = "３回目"
        '
        'lblShikinHaibun3_3_2
        '
        Me.lblShikinHaibun3_3_2.AutoSize = True
        Me.lblShikinHaibun3_3_2.BackColor = System.Drawing.Color.Transparent
        Me.lblShikinHaibun3_3_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShikinHaibun3_3_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShikinHaibun3_3_2.ForeColor = System.Drawing.Color.Black
        Me.lblShikinHaibun3_3_2.Location = New System.Drawing.Point(155, 78)
        Me.lblShikinHaibun3_3_2.Name = "lblShikinHaibun3_3_2"
        Me.lblShikinHaibun3_3_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShikinHaibun3_3_2.Size = New System.Drawing.Size(17, 12)
        Me.lblShikinHaibun3_3_2.TabIndex = 81
        Me.lblShikinHaibun3_3_2.Text = "円"
        Me.lblShikinHaibun3_3_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboAutoAveKin8
        '
        Me.cboAutoAveKin8.BackColor = System.Drawing.SystemColors.Window
        Me.cboAutoAveKin8.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboAutoAveKin8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAutoAveKin8.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboAutoAveKin8.ForeColor = System.Drawing.Color.Black
        Me.cboAutoAveKin8.Location = New System.Drawing.Point(76, 204)
        Me.cboAutoAveKin8.Name = "cboAutoAveKin8"
        Me.cboAutoAveKin8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboAutoAveKin8.Size = New System.Drawing.Size(71, 20)
        Me.cboAutoAveKin8.TabIndex = 97
        '
        'lblShikinHaibun3_8_1
        '
        Me.lblShikinHaibun3_8_1.AutoSize = True
        Me.lblShikinHaibun3_8_1.BackColor = System.Drawing.Color.Transparent
        Me.lblShikinHaibun3_8_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShikinHaibun3_8_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShikinHaibun3_8_1.ForeColor = System.Drawing.Color.Black
        Me.lblShikinHaibun3_8_1.Location = New System.Drawing.Point(33, 207)
        Me.lblShikinHaibun3_8_1.Name = "lblShikinHaibun3_8_1"
        Me.lblShikinHaibun3_8_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShikinHaibun3_8_1.Size = New System.Drawing.Size(37, 12)
        Me.lblShikinHaibun3_8_1.TabIndex = 95
        Me.lblShikinHaibun3_8_1.Text = "８回目"
        '
        'lblShikinHaibun3_8_2
        '
        Me.lblShikinHaibun3_8_2.AutoSize = True
        Me.lblShikinHaibun3_8_2.BackColor = System.Drawing.Color.Transparent
        Me.lblShikinHaibun3_8_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShikinHaibun3_8_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShikinHaibun3_8_2.ForeColor = System.Drawing.Color.Black
        Me.lblShikinHaibun3_8_2.Location = New System.Drawing.Point(155, 208)
        Me.lblShikinHaibun3_8_2.Name = "lblShikinHaibun3_8_2"
        Me.lblShikinHaibun3_8_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShikinHaibun3_8_2.Size = New System.Drawing.Size(17, 12)
        Me.lblShikinHaibun3_8_2.TabIndex = 96
        Me.lblShikinHaibun3_8_2.Text = "円"
        Me.lblShikinHaibun3_8_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboAutoAveKin7
        '
        Me.cboAutoAveKin7.BackColor = System.Drawing.SystemColors.Window
        Me.cboAutoAveKin7.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboAutoAveKin7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAutoAveKin7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboAutoAveKin7.ForeColor = System.Drawing.Color.Black
        Me.cboAutoAveKin7.Location = New System.Drawing.Point(76, 178)
        Me.cboAutoAveKin7.Name = "cboAutoAveKin7"
        Me.cboAutoAveKin7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboAutoAveKin7.Size = New System.Drawing.Size(71, 20)
        Me.cboAutoAveKin7.TabIndex = 94
        '
        'lblShikinHaibun3_7_1
        '
        Me.lblShikinHaibun3_7_1.AutoSize = True
        Me.lblShikinHaibun3_7_1.BackColor = System.Drawing.Color.Transparent
        Me.lblShikinHaibun3_7_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShikinHaibun3_7_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShikinHaibun3_7_1.ForeColor = System.Drawing.Color.Black
        Me.lblShikinHaibun3_7_1.Location = New System.Drawing.Point(33, 181)
        Me.lblShikinHaibun3_7_1.Name = "lblShikinHaibun3_7_1"
        Me.lblShikinHaibun3_7_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShikinHaibun3_7_1.Size = New System.Drawing.Size(37, 12)
        Me.lblShikinHaibun3_7_1.TabIndex = 92
        Me.lblShikinHaibun3_7_1.Text = "７回目"
        '
        'lblShikinHaibun3_7_2
        '
        Me.lblShikinHaibun3_7_2.AutoSize = True
        Me.lblShikinHaibun3_7_2.BackColor = System.Drawing.Color.Transparent
        Me.lblShikinHaibun3_7_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShikinHaibun3_7_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShikinHaibun3_7_2.ForeColor = System.Drawing.Color.Black
        Me.lblShikinHaibun3_7_2.Location = New System.Drawing.Point(155, 182)
        Me.lblShikinHaibun3_7_2.Name = "lblShikinHaibun3_7_2"
        Me.lblShikinHaibun3_7_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShikinHaibun3_7_2.Size = New System.Drawing.Size(17, 12)
        Me.lblShikinHaibun3_7_2.TabIndex = 93
        Me.lblShikinHaibun3_7_2.Text = "円"
        Me.lblShikinHaibun3_7_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboAutoAveKin6
        '
        Me.cboAutoAveKin6.BackColor = System.Drawing.SystemColors.Window
        Me.cboAutoAveKin6.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboAutoAveKin6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAutoAveKin6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboAutoAveKin6.ForeColor = System.Drawing.Color.Black
        Me.cboAutoAveKin6.Location = New System.Drawing.Point(76, 152)
        Me.cboAutoAveKin6.Name = "cboAutoAveKin6"
        Me.cboAutoAveKin6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboAutoAveKin6.Size = New System.Drawing.Size(71, 20)
        Me.cboAutoAveKin6.TabIndex = 91
        '
        'lblShikinHaibun3_6_1
        '
        Me.lblShikinHaibun3_6_1.AutoSize = True
        Me.lblShikinHaibun3_6_1.BackColor = System.Drawing.Color.Transparent
        Me.lblShikinHaibun3_6_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShikinHaibun3_6_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShikinHaibun3_6_1.ForeColor = System.Drawing.Color.Black
        Me.lblShikinHaibun3_6_1.Location = New System.Drawing.Point(33, 155)
        Me.lblShikinHaibun3_6_1.Name = "lblShikinHaibun3_6_1"
        Me.lblShikinHaibun3_6_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShikinHaibun3_6_1.Size = New System.Drawing.Size(37, 12)
        Me.lblShikinHaibun3_6_1.TabIndex = 89
        Me.lblShikinHaibun3_6_1.Text = "６回目"
        '
        'lblShikinHaibun3_6_2
        '
        Me.lblShikinHaibun3_6_2.AutoSize = True
        Me.lblShikinHaibun3_6_2.BackColor = System.Drawing.Color.Transparent
        Me.lblShikinHaibun3_6_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShikinHaibun3_6_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShikinHaibun3_6_2.ForeColor = System.Drawing.Color.Black
        Me.lblShikinHaibun3_6_2.Location = New System.Drawing.Point(155, 156)
        Me.lblShikinHaibun3_6_2.Name = "lblShikinHaibun3_6_2"
        Me.lblShikinHaibun3_6_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShikinHaibun3_6_2.Size = New System.Drawing.Size(17, 12)
        Me.lblShikinHaibun3_6_2.TabIndex = 90
        Me.lblShikinHaibun3_6_2.Text = "円"
        Me.lblShikinHaibun3_6_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboAutoAveKin5
        '
        Me.cboAutoAveKin5.BackColor = System.Drawing.SystemColors.Window
        Me.cboAutoAveKin5.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboAutoAveKin5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAutoAveKin5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboAutoAveKin5.ForeColor = System.Drawing.Color.Black
        Me.cboAutoAveKin5.Location = New System.Drawing.Point(76, 126)
        Me.cboAutoAveKin5.Name = "cboAutoAveKin5"
        Me.cboAutoAveKin5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboAutoAveKin5.Size = New System.Drawing.Size(71, 20)
        Me.cboAutoAveKin5.TabIndex = 88
        '
        'lblShikinHaibun3_5_1
        '
        Me.lblShikinHaibun3_5_1.AutoSize = True
        Me.lblShikinHaibun3_5_1.BackColor = System.Drawing.Color.Transparent
        Me.lblShikinHaibun3_5_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShikinHaibun3_5_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShikinHaibun3_5_1.ForeColor = System.Drawing.Color.Black
        Me.lblShikinHaibun3_5_1.Location = New System.Drawing.Point(33, 129)
        Me.lblShikinHaibun3_5_1.Name = "lblShikinHaibun3_5_1"
        Me.lblShikinHaibun3_5_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShikinHaibun3_5_1.Size = New System.Drawing.Size(37, 12)
        Me.lblShikinHaibun3_5_1.TabIndex = 86
        Me.lblShikinHaibun3_5_1.Text = "５回目"
        '
        'lblShikinHaibun3_5_2
        '
        Me.lblShikinHaibun3_5_2.AutoSize = True
        Me.lblShikinHaibun3_5_2.BackColor = System.Drawing.Color.Transparent
        Me.lblShikinHaibun3_5_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShikinHaibun3_5_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShikinHaibun3_5_2.ForeColor = System.Drawing.Color.Black
        Me.lblShikinHaibun3_5_2.Location = New System.Drawing.Point(155, 130)
        Me.lblShikinHaibun3_5_2.Name = "lblShikinHaibun3_5_2"
        Me.lblShikinHaibun3_5_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShikinHaibun3_5_2.Size = New System.Drawing.Size(17, 12)
        Me.lblShikinHaibun3_5_2.TabIndex = 87
        Me.lblShikinHaibun3_5_2.Text = "円"
        Me.lblShikinHaibun3_5_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboAutoAveKin12
        '
        Me.cboAutoAveKin12.BackColor = System.Drawing.SystemColors.Window
        Me.cboAutoAveKin12.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboAutoAveKin12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAutoAveKin12.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboAutoAveKin12.ForeColor = System.Drawing.Color.Black
        Me.cboAutoAveKin12.Location = New System.Drawing.Point(76, 308)
        Me.cboAutoAveKin12.Name = "cboAutoAveKin12"
        Me.cboAutoAveKin12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboAutoAveKin12.Size = New System.Drawing.Size(71, 20)
        Me.cboAutoAveKin12.TabIndex = 109
        '
        'lblShikinHaibun3_12_1
        '
        Me.lblShikinHaibun3_12_1.AutoSize = True
        Me.lblShikinHaibun3_12_1.BackColor = System.Drawing.Color.Transparent
        Me.lblShikinHaibun3_12_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShikinHaibun3_12_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShikinHaibun3_12_1.ForeColor = System.Drawing.Color.Black
        Me.lblShikinHaibun3_12_1.Location = New System.Drawing.Point(25, 311)
        Me.lblShikinHaibun3_12_1.Name = "lblShikinHaibun3_12_1"
        Me.lblShikinHaibun3_12_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShikinHaibun3_12_1.Size = New System.Drawing.Size(45, 12)
        Me.lblShikinHaibun3_12_1.TabIndex = 107
        Me.lblShikinHaibun3_12_1.Text = "１２回目"
        '
        'lblShikinHaibun3_12_2
        '
        Me.lblShikinHaibun3_12_2.AutoSize = True
        Me.lblShikinHaibun3_12_2.BackColor = System.Drawing.Color.Transparent
        Me.lblShikinHaibun3_12_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShikinHaibun3_12_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShikinHaibun3_12_2.ForeColor = System.Drawing.Color.Black
        Me.lblShikinHaibun3_12_2.Location = New System.Drawing.Point(155, 312)
        Me.lblShikinHaibun3_12_2.Name = "lblShikinHaibun3_12_2"
        Me.lblShikinHaibun3_12_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShikinHaibun3_12_2.Size = New System.Drawing.Size(17, 12)
        Me.lblShikinHaibun3_12_2.TabIndex = 108
        Me.lblShikinHaibun3_12_2.Text = "円"
        Me.lblShikinHaibun3_12_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboAutoAveKin11
        '
        Me.cboAutoAveKin11.BackColor = System.Drawing.SystemColors.Window
        Me.cboAutoAveKin11.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboAutoAveKin11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAutoAveKin11.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboAutoAveKin11.ForeColor = System.Drawing.Color.Black
        Me.cboAutoAveKin11.Location = New System.Drawing.Point(76, 282)
        Me.cboAutoAveKin11.Name = "cboAutoAveKin11"
        Me.cboAutoAveKin11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboAutoAveKin11.Size = New System.Drawing.Size(71, 20)
        Me.cboAutoAveKin11.TabIndex = 106
        '
        'lblShikinHaibun3_11_1
        '
        Me.lblShikinHaibun3_11_1.AutoSize = True
        Me.lblShikinHaibun3_11_1.BackColor = System.Drawing.Color.Transparent
        Me.lblShikinHaibun3_11_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShikinHaibun3_11_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShikinHaibun3_11_1.ForeColor = System.Drawing.Color.Black
        Me.lblShikinHaibun3_11_1.Location = New System.Drawing.Point(25, 285)
        Me.lblShikinHaibun3_11_1.Name = "lblShikinHaibun3_11_1"
        Me.lblShikinHaibun3_11_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShikinHaibun3_11_1.Size = New System.Drawing.Size(45, 12)
        Me.lblShikinHaibun3_11_1.TabIndex = 104
        Me.lblShikinHaibun3_11_1.Text = "１１回目"
        '
        'lblShikinHaibun3_11_2
        '
        Me.lblShikinHaibun3_11_2.AutoSize = True
        Me.lblShikinHaibun3_11_2.BackColor = System.Drawing.Color.Transparent
        Me.lblShikinHaibun3_11_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShikinHaibun3_11_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShikinHaibun3_11_2.ForeColor = System.Drawing.Color.Black
        Me.lblShikinHaibun3_11_2.Location = New System.Drawing.Point(155, 286)
        Me.lblShikinHaibun3_11_2.Name = "lblShikinHaibun3_11_2"
        Me.lblShikinHaibun3_11_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShikinHaibun3_11_2.Size = New System.Drawing.Size(17, 12)
        Me.lblShikinHaibun3_11_2.TabIndex = 105
        Me.lblShikinHaibun3_11_2.Text = "円"
        Me.lblShikinHaibun3_11_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboAutoAveKin10
        '
        Me.cboAutoAveKin10.BackColor = System.Drawing.SystemColors.Window
        Me.cboAutoAveKin10.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboAutoAveKin10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAutoAveKin10.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboAutoAveKin10.ForeColor = System.Drawing.Color.Black
        Me.cboAutoAveKin10.Location = New System.Drawing.Point(76, 256)
        Me.cboAutoAveKin10.Name = "cboAutoAveKin10"
        Me.cboAutoAveKin10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboAutoAveKin10.Size = New System.Drawing.Size(71, 20)
        Me.cboAutoAveKin10.TabIndex = 103
        '
        'lblShikinHaibun3_10_1
        '
        Me.lblShikinHaibun3_10_1.AutoSize = True
        Me.lblShikinHaibun3_10_1.BackColor = System.Drawing.Color.Transparent
        Me.lblShikinHaibun3_10_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShikinHaibun3_10_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShikinHaibun3_10_1.ForeColor = System.Drawing.Color.Black
        Me.lblShikinHaibun3_10_1.Location = New System.Drawing.Point(25, 259)
        Me.lblShikinHaibun3_10_1.Name = "lblShikinHaibun3_10_1"
        Me.lblShikinHaibun3_10_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShikinHaibun3_10_1.Size = New System.Drawing.Size(45, 12)
        Me.lblShikinHaibun3_10_1.TabIndex = 101
        Me.lblShikinHaibun3_10_1.Text = "１０回目"
        '
        'lblShikinHaibun3_10_2
        '
        Me.lblShikinHaibun3_10_2.AutoSize = True
        Me.lblShikinHaibun3_10_2.BackColor = System.Drawing.Color.Transparent
        Me.lblShikinHaibun3_10_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShikinHaibun3_10_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShikinHaibun3_10_2.ForeColor = System.Drawing.Color.Black
        Me.lblShikinHaibun3_10_2.Location = New System.Drawing.Point(155, 260)
        Me.lblShikinHaibun3_10_2.Name = "lblShikinHaibun3_10_2"
        Me.lblShikinHaibun3_10_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShikinHaibun3_10_2.Size = New System.Drawing.Size(17, 12)
        Me.lblShikinHaibun3_10_2.TabIndex = 102
        Me.lblShikinHaibun3_10_2.Text = "円"
        Me.lblShikinHaibun3_10_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboAutoAveKin9
        '
        Me.cboAutoAveKin9.BackColor = System.Drawing.SystemColors.Window
        Me.cboAutoAveKin9.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboAutoAveKin9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAutoAveKin9.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboAutoAveKin9.ForeColor = System.Drawing.Color.Black
        Me.cboAutoAveKin9.Location = New System.Drawing.Point(76, 230)
        Me.cboAutoAveKin9.Name = "cboAutoAveKin9"
        Me.cboAutoAveKin9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboAutoAveKin9.Size = New System.Drawing.Size(71, 20)
        Me.cboAutoAveKin9.TabIndex = 100
        '
        'lblShikinHaibun3_9_1
        '
        Me.lblShikinHaibun3_9_1.AutoSize = True
        Me.lblShikinHaibun3_9_1.BackColor = System.Drawing.Color.Transparent
        Me.lblShikinHaibun3_9_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShikinHaibun3_9_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShikinHaibun3_9_1.ForeColor = System.Drawing.Color.Black
        Me.lblShikinHaibun3_9_1.Location = New System.Drawing.Point(33, 233)
        Me.lblShikinHaibun3_9_1.Name = "lblShikinHaibun3_9_1"
        Me.lblShikinHaibun3_9_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShikinHaibun3_9_1.Size = New System.Drawing.Size(37, 12)
        Me.lblShikinHaibun3_9_1.TabIndex = 98
        Me.lblShikinHaibun3_9_1.Text = "９回目"
        '
        'lblShikinHaibun3_9_2
        '
        Me.lblShikinHaibun3_9_2.AutoSize = True
        Me.lblShikinHaibun3_9_2.BackColor = System.Drawing.Color.Transparent
        Me.lblShikinHaibun3_9_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShikinHaibun3_9_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShikinHaibun3_9_2.ForeColor = System.Drawing.Color.Black
        Me.lblShikinHaibun3_9_2.Location = New System.Drawing.Point(155, 234)
        Me.lblShikinHaibun3_9_2.Name = "lblShikinHaibun3_9_2"
        Me.lblShikinHaibun3_9_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShikinHaibun3_9_2.Size = New System.Drawing.Size(17, 12)
        Me.lblShikinHaibun3_9_2.TabIndex = 99
        Me.lblShikinHaibun3_9_2.Text = "円"
        Me.lblShikinHaibun3_9_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboAutoAveKin13
        '
        Me.cboAutoAveKin13.BackColor = System.Drawing.SystemColors.Window
        Me.cboAutoAveKin13.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboAutoAveKin13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAutoAveKin13.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboAutoAveKin13.ForeColor = System.Drawing.Color.Black
        Me.cboAutoAveKin13.Location = New System.Drawing.Point(260, 22)
        Me.cboAutoAveKin13.Name = "cboAutoAveKin13"
        Me.cboAutoAveKin13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboAutoAveKin13.Size = New System.Drawing.Size(71, 20)
        Me.cboAutoAveKin13.TabIndex = 112
        '
        'lblShikinHaibun3_13_1
        '
        Me.lblShikinHaibun3_13_1.AutoSize = True
        Me.lblShikinHaibun3_13_1.BackColor = System.Drawing.Color.Transparent
        Me.lblShikinHaibun3_13_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShikinHaibun3_13_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShikinHaibun3_13_1.ForeColor = System.Drawing.Color.Black
        Me.lblShikinHaibun3_13_1.Location = New System.Drawing.Point(209, 26)
        Me.lblShikinHaibun3_13_1.Name = "lblShikinHaibun3_13_1"
        Me.lblShikinHaibun3_13_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShikinHaibun3_13_1.Size = New System.Drawing.Size(45, 12)
        Me.lblShikinHaibun3_13_1.TabIndex = 110
        Me.lblShikinHaibun3_13_1.Text = "１３回目"
        '
        'lblShikinHaibun3_13_2
        '
        Me.lblShikinHaibun3_13_2.AutoSize = True
        Me.lblShikinHaibun3_13_2.BackColor = System.Drawing.Color.Transparent
        Me.lblShikinHaibun3_13_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShikinHaibun3_13_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShikinHaibun3_13_2.ForeColor = System.Drawing.Color.Black
        Me.lblShikinHaibun3_13_2.Location = New System.Drawing.Point(339, 26)
        Me.lblShikinHaibun3_13_2.Name = "lblShikinHaibun3_13_2"
        Me.lblShikinHaibun3_13_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShikinHaibun3_13_2.Size = New System.Drawing.Size(17, 12)
        Me.lblShikinHaibun3_13_2.TabIndex = 111
        Me.lblShikinHaibun3_13_2.Text = "円"
        Me.lblShikinHaibun3_13_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboAutoAveKin25
        '
        Me.cboAutoAveKin25.BackColor = System.Drawing.SystemColors.Window
        Me.cboAutoAveKin25.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboAutoAveKin25.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAutoAveKin25.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboAutoAveKin25.ForeColor = System.Drawing.Color.Black
        Me.cboAutoAveKin25.Location = New System.Drawing.Point(260, 338)
        Me.cboAutoAveKin25.Name = "cboAutoAveKin25"
        Me.cboAutoAveKin25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboAutoAveKin25.Size = New System.Drawing.Size(71, 20)
        Me.cboAutoAveKin25.TabIndex = 148
        '
        'lblShikinHaibun3_25_1
        '
        Me.lblShikinHaibun3_25_1.AutoSize = True
        Me.lblShikinHaibun3_25_1.BackColor = System.Drawing.Color.Transparent
        Me.lblShikinHaibun3_25_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShikinHaibun3_25_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShikinHaibun3_25_1.ForeColor = System.Drawing.Color.Black
        Me.lblShikinHaibun3_25_1.Location = New System.Drawing.Point(225, 342)
        Me.lblShikinHaibun3_25_1.Name = "lblShikinHaibun3_25_1"
        Me.lblShikinHaibun3_25_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShikinHaibun3_25_1.Size = New System.Drawing.Size(29, 12)
        Me.lblShikinHaibun3_25_1.TabIndex = 146
        Me.lblShikinHaibun3_25_1.Text = "以降"
        '
        'lblShikinHaibun3_25_2
        '
        Me.lblShikinHaibun3_25_2.AutoSize = True
        Me.lblShikinHaibun3_25_2.BackColor = System.Drawing.Color.Transparent
        Me.lblShikinHaibun3_25_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShikinHaibun3_25_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShikinHaibun3_25_2.ForeColor = System.Drawing.Color.Black
        Me.lblShikinHaibun3_25_2.Location = New System.Drawing.Point(339, 342)
        Me.lblShikinHaibun3_25_2.Name = "lblShikinHaibun3_25_2"
        Me.lblShikinHaibun3_25_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShikinHaibun3_25_2.Size = New System.Drawing.Size(17, 12)
        Me.lblShikinHaibun3_25_2.TabIndex = 147
        Me.lblShikinHaibun3_25_2.Text = "円"
        Me.lblShikinHaibun3_25_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboAutoAveKin24
        '
        Me.cboAutoAveKin24.BackColor = System.Drawing.SystemColors.Window
        Me.cboAutoAveKin24.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboAutoAveKin24.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAutoAveKin24.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboAutoAveKin24.ForeColor = System.Drawing.Color.Black
        Me.cboAutoAveKin24.Location = New System.Drawing.Point(260, 312)
        Me.cboAutoAveKin24.Name = "cboAutoAveKin24"
        Me.cboAutoAveKin24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboAutoAveKin24.Size = New System.Drawing.Size(71, 20)
        Me.cboAutoAveKin24.TabIndex = 145
        '
        'lblShikinHaibun3_24_1
        '
        Me.lblShikinHaibun3_24_1.AutoSize = True
        Me.lblShikinHaibun3_24_1.BackColor = System.Drawing.Color.Transparent
        Me.lblShikinHaibun3_24_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShikinHaibun3_24_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShikinHaibun3_24_1.ForeColor = System.Drawing.Color.Black
        Me.lblShikinHaibun3_24_1.Location = New System.Drawing.Point(209, 316)
        Me.lblShikinHaibun3_24_1.Name = "lblShikinHaibun3_24_1"
        Me.lblShikinHaibun3_24_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShikinHaibun3_24_1.Size = New System.Drawing.Size(45, 12)
        Me.lblShikinHaibun3_24_1.TabIndex = 143
        Me.lblShikinHaibun3_24_1.Text = "２４回目"
        '
        'lblShikinHaibun3_24_2
        '
        Me.lblShikinHaibun3_24_2.AutoSize = True
        Me.lblShikinHaibun3_24_2.BackColor = System.Drawing.Color.Transparent
        Me.lblShikinHaibun3_24_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShikinHaibun3_24_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShikinHaibun3_24_2.ForeColor = System.Drawing.Color.Black
        Me.lblShikinHaibun3_24_2.Location = New System.Drawing.Point(339, 316)
        Me.lblShikinHaibun3_24_2.Name = "lblShikinHaibun3_24_2"
        Me.lblShikinHaibun3_24_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShikinHaibun3_24_2.Size = New System.Drawing.Size(17, 12)
        Me.lblShikinHaibun3_24_2.TabIndex = 144
        Me.lblShikinHaibun3_24_2.Text = "円"
        Me.lblShikinHaibun3_24_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboAutoAveKin23
        '
        Me.cboAutoAveKin23.BackColor = System.Drawing.SystemColors.Window
        Me.cboAutoAveKin23.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboAutoAveKin23.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAutoAveKin23.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboAutoAveKin23.ForeColor = System.Drawing.Color.Black
        Me.cboAutoAveKin23.Location = New System.Drawing.Point(260, 286)
        Me.cboAutoAveKin23.Name = "cboAutoAveKin23"
        Me.cboAutoAveKin23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboAutoAveKin23.Size = New System.Drawing.Size(71, 20)
        Me.cboAutoAveKin23.TabIndex = 142
        '
        'lblShikinHaibun3_23_1
        '
        Me.lblShikinHaibun3_23_1.AutoSize = True
        Me.lblShikinHaibun3_23_1.BackColor = System.Drawing.Color.Transparent
        Me.lblShikinHaibun3_23_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShikinHaibun3_23_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShikinHaibun3_23_1.ForeColor = System.Drawing.Color.Black
        Me.lblShikinHaibun3_23_1.Location = New System.Drawing.Point(209, 290)
        Me.lblShikinHaibun3_23_1.Name = "lblShikinHaibun3_23_1"
        Me.lblShikinHaibun3_23_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShikinHaibun3_23_1.Size = New System.Drawing.Size(45, 12)
        Me.lblShikinHaibun3_23_1.TabIndex = 140
        Me.lblShikinHaibun3_23_1.Text = "２３回目"
        '
        'lblShikinHaibun3_23_2
        '
        Me.lblShikinHaibun3_23_2.AutoSize = True
        Me.lblShikinHaibun3_23_2.BackColor = System.Drawing.Color.Transparent
        Me.lblShikinHaibun3_23_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShikinHaibun3_23_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShikinHaibun3_23_2.ForeColor = System.Drawing.Color.Black
        Me.lblShikinHaibun3_23_2.Location = New System.Drawing.Point(339, 290)
        Me.lblShikinHaibun3_23_2.Name = "lblShikinHaibun3_23_2"
        Me.lblShikinHaibun3_23_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShikinHaibun3_23_2.Size = New System.Drawing.Size(17, 12)
        Me.lblShikinHaibun3_23_2.TabIndex = 141
        Me.lblShikinHaibun3_23_2.Text = "円"
        Me.lblShikinHaibun3_23_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboAutoAveKin22
        '
        Me.cboAutoAveKin22.BackColor = System.Drawing.SystemColors.Window
        Me.cboAutoAveKin22.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboAutoAveKin22.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAutoAveKin22.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboAutoAveKin22.ForeColor = System.Drawing.Color.Black
        Me.cboAutoAveKin22.Location = New System.Drawing.Point(260, 260)
        Me.cboAutoAveKin22.Name = "cboAutoAveKin22"
        Me.cboAutoAveKin22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboAutoAveKin22.Size = New System.Drawing.Size(71, 20)
        Me.cboAutoAveKin22.TabIndex = 139
        '
        'lblShikinHaibun3_22_1
        '
        Me.lblShikinHaibun3_22_1.AutoSize = True
        Me.lblShikinHaibun3_22_1.BackColor = System.Drawing.Color.Transparent
        Me.lblShikinHaibun3_22_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShikinHaibun3_22_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShikinHaibun3_22_1.ForeColor = System.Drawing.Color.Black
        Me.lblShikinHaibun3_22_1.Location = New System.Drawing.Point(209, 264)
        Me.lblShikinHaibun3_22_1.Name = "lblShikinHaibun3_22_1"
        Me.lblShikinHaibun3_22_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShikinHaibun3_22_1.Size = New System.Drawing.Size(45, 12)
        Me.lblShikinHaibun3_22_1.TabIndex = 137
        Me.lblShikinHaibun3_22_1.Text = "２２回目"
        '
        'lblShikinHaibun3_22_2
        '
        Me.lblShikinHaibun3_22_2.AutoSize = True
        Me.lblShikinHaibun3_22_2.BackColor = System.Drawing.Color.Transparent
        Me.lblShikinHaibun3_22_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShikinHaibun3_22_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShikinHaibun3_22_2.ForeColor = System.Drawing.Color.Black
        Me.lblShikinHaibun3_22_2.Location = New System.Drawing.Point(339, 264)
        Me.lblShikinHaibun3_22_2.Name = "lblShikinHaibun3_22_2"
        Me.lblShikinHaibun3_22_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShikinHaibun3_22_2.Size = New System.Drawing.Size(17, 12)
        Me.lblShikinHaibun3_22_2.TabIndex = 138
        Me.lblShikinHaibun3_22_2.Text = "円"
        Me.lblShikinHaibun3_22_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboAutoAveKin21
        '
        Me.cboAutoAveKin21.BackColor = System.Drawing.SystemColors.Window
        Me.cboAutoAveKin21.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboAutoAveKin21.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAutoAveKin21.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboAutoAveKin21.ForeColor = System.Drawing.Color.Black
        Me.cboAutoAveKin21.Location = New System.Drawing.Point(260, 234)
        Me.cboAutoAveKin21.Name = "cboAutoAveKin21"
        Me.cboAutoAveKin21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboAutoAveKin21.Size = New System.Drawing.Size(71, 20)
        Me.cboAutoAveKin21.TabIndex = 136
        '
        'lblShikinHaibun3_21_1
        '
        Me.lblShikinHaibun3_21_1.AutoSize = True
        Me.lblShikinHaibun3_21_1.BackColor = System.Drawing.Color.Transparent
        Me.lblShikinHaibun3_21_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShikinHaibun3_21_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShikinHaibun3_21_1.ForeColor = System.Drawing.Color.Black
        Me.lblShikinHaibun3_21_1.Location = New System.Drawing.Point(209, 238)
        Me.lblShikinHaibun3_21_1.Name = "lblShikinHaibun3_21_1"
        Me.lblShikinHaibun3_21_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShikinHaibun3_21_1.Size = New System.Drawing.Size(45, 12)
        Me.lblShikinHaibun3_21_1.TabIndex = 134
        Me.lblShikinHaibun3_21_1.Text = "２１回目"
        '
        'lblShikinHaibun3_21_2
        '
        Me.lblShikinHaibun3_21_2.AutoSize = True
        Me.lblShikinHaibun3_21_2.BackColor = System.Drawing.Color.Transparent
        Me.lblShikinHaibun3_21_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShikinHaibun3_21_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShikinHaibun3_21_2.ForeColor = System.Drawing.Color.Black
        Me.lblShikinHaibun3_21_2.Location = New System.Drawing.Point(339, 238)
        Me.lblShikinHaibun3_21_2.Name = "lblShikinHaibun3_21_2"
        Me.lblShikinHaibun3_21_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShikinHaibun3_21_2.Size = New System.Drawing.Size(17, 12)
        Me.lblShikinHaibun3_21_2.TabIndex = 135
        Me.lblShikinHaibun3_21_2.Text = "円"
        Me.lblShikinHaibun3_21_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboAutoAveKin20
        '
        Me.cboAutoAveKin20.BackColor = System.Drawing.SystemColors.Window
        Me.cboAutoAveKin20.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboAutoAveKin20.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAutoAveKin20.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboAutoAveKin20.ForeColor = System.Drawing.Color.Black
        Me.cboAutoAveKin20.Location = New System.Drawing.Point(260, 208)
        Me.cboAutoAveKin20.Name = "cboAutoAveKin20"
        Me.cboAutoAveKin20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboAutoAveKin20.Size = New System.Drawing.Size(71, 20)
        Me.cboAutoAveKin20.TabIndex = 133
        '
        'lblShikinHaibun3_20_1
        '
        Me.lblShikinHaibun3_20_1.AutoSize = True
        Me.lblShikinHaibun3_20_1.BackColor = System.Drawing.Color.Transparent
        Me.lblShikinHaibun3_20_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShikinHaibun3_20_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShikinHaibun3_20_1.ForeColor = System.Drawing.Color.Black
        Me.lblShikinHaibun3_20_1.Location = New System.Drawing.Point(209, 212)
        Me.lblShikinHaibun3_20_1.Name = "lblShikinHaibun3_20_1"
        Me.lblShikinHaibun3_20_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShikinHaibun3_20_1.Size = New System.Drawing.Size(45, 12)
        Me.lblShikinHaibun3_20_1.TabIndex = 131
        Me.lblShikinHaibun3_20_1.Text = "２０回目"
        '
        'lblShikinHaibun3_20_2
        '
        Me.lblShikinHaibun3_20_2.AutoSize = True
        Me.lblShikinHaibun3_20_2.BackColor = System.Drawing.Color.Transparent
        Me.lblShikinHaibun3_20_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShikinHaibun3_20_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShikinHaibun3_20_2.ForeColor = System.Drawing.Color.Black
        Me.lblShikinHaibun3_20_2.Location = New System.Drawing.Point(339, 212)
        Me.lblShikinHaibun3_20_2.Name = "lblShikinHaibun3_20_2"
        Me.lblShikinHaibun3_20_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShikinHaibun3_20_2.Size = New System.Drawing.Size(17, 12)
        Me.lblShikinHaibun3_20_2.TabIndex = 132
        Me.lblShikinHaibun3_20_2.Text = "円"
        Me.lblShikinHaibun3_20_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboAutoAveKin19
        '
        Me.cboAutoAveKin19.BackColor = System.Drawing.SystemColors.Window
        Me.cboAutoAveKin19.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboAutoAveKin19.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAutoAveKin19.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboAutoAveKin19.ForeColor = System.Drawing.Color.Black
        Me.cboAutoAveKin19.Location = New System.Drawing.Point(260, 182)
        Me.cboAutoAveKin19.Name = "cboAutoAveKin19"
        Me.cboAutoAveKin19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboAutoAveKin19.Size = New System.Drawing.Size(71, 20)
        Me.cboAutoAveKin19.TabIndex = 130
        '
        'lblShikinHaibun3_19_1
        '
        Me.lblShikinHaibun3_19_1.AutoSize = True
        Me.lblShikinHaibun3_19_1.BackColor = System.Drawing.Color.Transparent
        Me.lblShikinHaibun3_19_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShikinHaibun3_19_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShikinHaibun3_19_1.ForeColor = System.Drawing.Color.Black
        Me.lblShikinHaibun3_19_1.Location = New System.Drawing.Point(209, 186)
        Me.lblShikinHaibun3_19_1.Name = "lblShikinHaibun3_19_1"
        Me.lblShikinHaibun3_19_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShikinHaibun3_19_1.Size = New System.Drawing.Size(45, 12)
        Me.lblShikinHaibun3_19_1.TabIndex = 128
        Me.lblShikinHaibun3_19_1.Text = "１９回目"
        '
        'lblShikinHaibun3_19_2
        '
        Me.lblShikinHaibun3_19_2.AutoSize = True
        Me.lblShikinHaibun3_19_2.BackColor = System.Drawing.Color.Transparent
        Me.lblShikinHaibun3_19_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShikinHaibun3_19_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShikinHaibun3_19_2.ForeColor = System.Drawing.Color.Black
        Me.lblShikinHaibun3_19_2.Location = New System.Drawing.Point(339, 186)
        Me.lblShikinHaibun3_19_2.Name = "lblShikinHaibun3_19_2"
        Me.lblShikinHaibun3_19_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShikinHaibun3_19_2.Size = New System.Drawing.Size(17, 12)
        Me.lblShikinHaibun3_19_2.TabIndex = 129
        Me.lblShikinHaibun3_19_2.Text = "円"
        Me.lblShikinHaibun3_19_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboAutoAveKin18
        '
        Me.cboAutoAveKin18.BackColor = System.Drawing.SystemColors.Window
        Me.cboAutoAveKin18.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboAutoAveKin18.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAutoAveKin18.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboAutoAveKin18.ForeColor = System.Drawing.Color.Black
        Me.cboAutoAveKin18.Location = New System.Drawing.Point(260, 156)
        Me.cboAutoAveKin18.Name = "cboAutoAveKin18"
        Me.cboAutoAveKin18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboAutoAveKin18.Size = New System.Drawing.Size(71, 20)
        Me.cboAutoAveKin18.TabIndex = 127
        '
        'lblShikinHaibun3_18_1
        '
        Me.lblShikinHaibun3_18_1.AutoSize = True
        Me.lblShikinHaibun3_18_1.BackColor = System.Drawing.Color.Transparent
        Me.lblShikinHaibun3_18_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShikinHaibun3_18_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShikinHaibun3_18_1.ForeColor = System.Drawing.Color.Black
        Me.lblShikinHaibun3_18_1.Location = New System.Drawing.Point(209, 160)
        Me.lblShikinHaibun3_18_1.Name = "lblShikinHaibun3_18_1"
        Me.lblShikinHaibun3_18_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShikinHaibun3_18_1.Size = New System.Drawing.Size(45, 12)
        Me.lblShikinHaibun3_18_1.TabIndex = 125
        Me.lblShikinHaibun3_18_1.Text = "１８回目"
        '
        'lblShikinHaibun3_18_2
        '
        Me.lblShikinHaibun3_18_2.AutoSize = True
        Me.lblShikinHaibun3_18_2.BackColor = System.Drawing.Color.Transparent
        Me.lblShikinHaibun3_18_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShikinHaibun3_18_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShikinHaibun3_18_2.ForeColor = System.Drawing.Color.Black
        Me.lblShikinHaibun3_18_2.Location = New System.Drawing.Point(339, 160)
        Me.lblShikinHaibun3_18_2.Name = "lblShikinHaibun3_18_2"
        Me.lblShikinHaibun3_18_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShikinHaibun3_18_2.Size = New System.Drawing.Size(17, 12)
        Me.lblShikinHaibun3_18_2.TabIndex = 126
        Me.lblShikinHaibun3_18_2.Text = "円"
        Me.lblShikinHaibun3_18_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboAutoAveKin17
        '
        Me.cboAutoAveKin17.BackColor = System.Drawing.SystemColors.Window
        Me.cboAutoAveKin17.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboAutoAveKin17.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAutoAveKin17.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboAutoAveKin17.ForeColor = System.Drawing.Color.Black
        Me.cboAutoAveKin17.Location = New System.Drawing.Point(260, 130)
        Me.cboAutoAveKin17.Name = "cboAutoAveKin17"
        Me.cboAutoAveKin17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboAutoAveKin17.Size = New System.Drawing.Size(71, 20)
        Me.cboAutoAveKin17.TabIndex = 124
        '
        'lblShikinHaibun3_17_1
        '
        Me.lblShikinHaibun3_17_1.AutoSize = True
        Me.lblShikinHaibun3_17_1.BackColor = System.Drawing.Color.Transparent
        Me.lblShikinHaibun3_17_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShikinHaibun3_17_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShikinHaibun3_17_1.ForeColor = System.Drawing.Color.Black
        Me.lblShikinHaibun3_17_1.Location = New System.Drawing.Point(209, 134)
        Me.lblShikinHaibun3_17_1.Name = "lblShikinHaibun3_17_1"
        Me.lblShikinHaibun3_17_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShikinHaibun3_17_1.Size = New System.Drawing.Size(45, 12)
        Me.lblShikinHaibun3_17_1.TabIndex = 122
        Me.lblShikinHaibun3_17_1.Text = "１７回目"
        '
        'lblShikinHaibun3_17_2
        '
        Me.lblShikinHaibun3_17_2.AutoSize = True
        Me.lblShikinHaibun3_17_2.BackColor = System.Drawing.Color.Transparent
        Me.lblShikinHaibun3_17_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShikinHaibun3_17_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShikinHaibun3_17_2.ForeColor = System.Drawing.Color.Black
        Me.lblShikinHaibun3_17_2.Location = New System.Drawing.Point(339, 134)
        Me.lblShikinHaibun3_17_2.Name = "lblShikinHaibun3_17_2"
        Me.lblShikinHaibun3_17_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShikinHaibun3_17_2.Size = New System.Drawing.Size(17, 12)
        Me.lblShikinHaibun3_17_2.TabIndex = 123
        Me.lblShikinHaibun3_17_2.Text = "円"
        Me.lblShikinHaibun3_17_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboAutoAveKin16
        '
        Me.cboAutoAveKin16.BackColor = System.Drawing.SystemColors.Window
        Me.cboAutoAveKin16.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboAutoAveKin16.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAutoAveKin16.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboAutoAveKin16.ForeColor = System.Drawing.Color.Black
        Me.cboAutoAveKin16.Location = New System.Drawing.Point(260, 104)
        Me.cboAutoAveKin16.Name = "cboAutoAveKin16"
        Me.cboAutoAveKin16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboAutoAveKin16.Size = New System.Drawing.Size(71, 20)
        Me.cboAutoAveKin16.TabIndex = 121
        '
        'lblShikinHaibun3_16_1
        '
        Me.lblShikinHaibun3_16_1.AutoSize = True
        Me.lblShikinHaibun3_16_1.BackColor = System.Drawing.Color.Transparent
        Me.lblShikinHaibun3_16_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShikinHaibun3_16_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShikinHaibun3_16_1.ForeColor = System.Drawing.Color.Black
        Me.lblShikinHaibun3_16_1.Location = New System.Drawing.Point(209, 108)
        Me.lblShikinHaibun3_16_1.Name = "lblShikinHaibun3_16_1"
        Me.lblShikinHaibun3_16_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShikinHaibun3_16_1.Size = New System.Drawing.Size(45, 12)
        Me.lblShikinHaibun3_16_1.TabIndex = 119
        Me.lblShikinHaibun3_16_1.Text = "１６回目"
        '
        'lblShikinHaibun3_16_2
        '
        Me.lblShikinHaibun3_16_2.AutoSize = True
        Me.lblShikinHaibun3_16_2.BackColor = System.Drawing.Color.Transparent
        Me.lblShikinHaibun3_16_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShikinHaibun3_16_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShikinHaibun3_16_2.ForeColor = System.Drawing.Color.Black
        Me.lblShikinHaibun3_16_2.Location = New System.Drawing.Point(339, 108)
        Me.lblShikinHaibun3_16_2.Name = "lblShikinHaibun3_16_2"
        Me.lblShikinHaibun3_16_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShikinHaibun3_16_2.Size = New System.Drawing.Size(17, 12)
        Me.lblShikinHaibun3_16_2.TabIndex = 120
        Me.lblShikinHaibun3_16_2.Text = "円"
        Me.lblShikinHaibun3_16_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboAutoAveKin15
        '
        Me.cboAutoAveKin15.BackColor = System.Drawing.SystemColors.Window
        Me.cboAutoAveKin15.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboAutoAveKin15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAutoAveKin15.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboAutoAveKin15.ForeColor = System.Drawing.Color.Black
        Me.cboAutoAveKin15.Location = New System.Drawing.Point(260, 78)
        Me.cboAutoAveKin15.Name = "cboAutoAveKin15"
        Me.cboAutoAveKin15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboAutoAveKin15.Size = New System.Drawing.Size(71, 20)
        Me.cboAutoAveKin15.TabIndex = 118
        '
        'lblShikinHaibun3_15_1
        '
        Me.lblShikinHaibun3_15_1.AutoSize = True
        Me.lblShikinHaibun3_15_1.BackColor = System.Drawing.Color.Transparent
        Me.lblShikinHaibun3_15_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShikinHaibun3_15_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShikinHaibun3_15_1.ForeColor = System.Drawing.Color.Black
        Me.lblShikinHaibun3_15_1.Location = New System.Drawing.Point(209, 82)
        Me.lblShikinHaibun3_15_1.Name = "lblShikinHaibun3_15_1"
        Me.lblShikinHaibun3_15_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShikinHaibun3_15_1.Size = New System.Drawing.Size(45, 12)
        Me.lblShikinHaibun3_15_1.TabIndex = 116
        Me.lblShikinHaibun3_15_1.Text = "１５回目"
        '
        'lblShikinHaibun3_15_2
        '
        Me.lblShikinHaibun3_15_2.AutoSize = True
        Me.lblShikinHaibun3_15_2.BackColor = System.Drawing.Color.Transparent
        Me.lblShikinHaibun3_15_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShikinHaibun3_15_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShikinHaibun3_15_2.ForeColor = System.Drawing.Color.Black
        Me.lblShikinHaibun3_15_2.Location = New System.Drawing.Point(339, 82)
        Me.lblShikinHaibun3_15_2.Name = "lblShikinHaibun3_15_2"
        Me.lblShikinHaibun3_15_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShikinHaibun3_15_2.Size = New System.Drawing.Size(17, 12)
        Me.lblShikinHaibun3_15_2.TabIndex = 117
        Me.lblShikinHaibun3_15_2.Text = "円"
        Me.lblShikinHaibun3_15_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboAutoAveKin14
        '
        Me.cboAutoAveKin14.BackColor = System.Drawing.SystemColors.Window
        Me.cboAutoAveKin14.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboAutoAveKin14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAutoAveKin14.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboAutoAveKin14.ForeColor = System.Drawing.Color.Black
        Me.cboAutoAveKin14.Location = New System.Drawing.Point(260, 52)
        Me.cboAutoAveKin14.Name = "cboAutoAveKin14"
        Me.cboAutoAveKin14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboAutoAveKin14.Size = New System.Drawing.Size(71, 20)
        Me.cboAutoAveKin14.TabIndex = 115
        '
        'lblShikinHaibun3_14_1
        '
        Me.lblShikinHaibun3_14_1.AutoSize = True
        Me.lblShikinHaibun3_14_1.BackColor = System.Drawing.Color.Transparent
        Me.lblShikinHaibun3_14_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShikinHaibun3_14_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShikinHaibun3_14_1.ForeColor = System.Drawing.Color.Black
        Me.lblShikinHaibun3_14_1.Location = New System.Drawing.Point(209, 56)
        Me.lblShikinHaibun3_14_1.Name = "lblShikinHaibun3_14_1"
        Me.lblShikinHaibun3_14_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShikinHaibun3_14_1.Size = New System.Drawing.Size(45, 12)
        Me.lblShikinHaibun3_14_1.TabIndex = 113
        Me.lblShikinHaibun3_14_1.Text = "１４回目"
        '
        'lblShikinHaibun3_14_2
        '
        Me.lblShikinHaibun3_14_2.AutoSize = True
        Me.lblShikinHaibun3_14_2.BackColor = System.Drawing.Color.Transparent
        Me.lblShikinHaibun3_14_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShikinHaibun3_14_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShikinHaibun3_14_2.ForeColor = System.Drawing.Color.Black
        Me.lblShikinHaibun3_14_2.Location = New System.Drawing.Point(339, 56)
        Me.lblShikinHaibun3_14_2.Name = "lblShikinHaibun3_14_2"
        Me.lblShikinHaibun3_14_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShikinHaibun3_14_2.Size = New System.Drawing.Size(17, 12)
        Me.lblShikinHaibun3_14_2.TabIndex = 114
        Me.lblShikinHaibun3_14_2.Text = "円"
        Me.lblShikinHaibun3_14_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Shikinhaibun3KingakuSetForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(394, 422)
        Me.Controls.Add(Me.cboAutoAveKin25)
        Me.Controls.Add(Me.lblShikinHaibun3_25_1)
        Me.Controls.Add(Me.lblShikinHaibun3_25_2)
        Me.Controls.Add(Me.cboAutoAveKin24)
        Me.Controls.Add(Me.lblShikinHaibun3_24_1)
        Me.Controls.Add(Me.lblShikinHaibun3_24_2)
        Me.Controls.Add(Me.cboAutoAveKin23)
        Me.Controls.Add(Me.lblShikinHaibun3_23_1)
        Me.Controls.Add(Me.lblShikinHaibun3_23_2)
        Me.Controls.Add(Me.cboAutoAveKin22)
        Me.Controls.Add(Me.lblShikinHaibun3_22_1)
        Me.Controls.Add(Me.lblShikinHaibun3_22_2)
        Me.Controls.Add(Me.cboAutoAveKin21)
        Me.Controls.Add(Me.lblShikinHaibun3_21_1)
        Me.Controls.Add(Me.lblShikinHaibun3_21_2)
        Me.Controls.Add(Me.cboAutoAveKin20)
        Me.Controls.Add(Me.lblShikinHaibun3_20_1)
        Me.Controls.Add(Me.lblShikinHaibun3_20_2)
        Me.Controls.Add(Me.cboAutoAveKin19)
        Me.Controls.Add(Me.lblShikinHaibun3_19_1)
        Me.Controls.Add(Me.lblShikinHaibun3_19_2)
        Me.Controls.Add(Me.cboAutoAveKin18)
        Me.Controls.Add(Me.lblShikinHaibun3_18_1)
        Me.Controls.Add(Me.lblShikinHaibun3_18_2)
        Me.Controls.Add(Me.cboAutoAveKin17)
        Me.Controls.Add(Me.lblShikinHaibun3_17_1)
        Me.Controls.Add(Me.lblShikinHaibun3_17_2)
        Me.Controls.Add(Me.cboAutoAveKin16)
        Me.Controls.Add(Me.lblShikinHaibun3_16_1)
        Me.Controls.Add(Me.lblShikinHaibun3_16_2)
        Me.Controls.Add(Me.cboAutoAveKin15)
        Me.Controls.Add(Me.lblShikinHaibun3_15_1)
        Me.Controls.Add(Me.lblShikinHaibun3_15_2)
        Me.Controls.Add(Me.cboAutoAveKin14)
        Me.Controls.Add(Me.lblShikinHaibun3_14_1)
        Me.Controls.Add(Me.lblShikinHaibun3_14_2)
        Me.Controls.Add(Me.cboAutoAveKin13)
        Me.Controls.Add(Me.lblShikinHaibun3_13_1)
        Me.Controls.Add(Me.lblShikinHaibun3_13_2)
        Me.Controls.Add(Me.cboAutoAveKin12)
        Me.Controls.Add(Me.lblShikinHaibun3_12_1)
        Me.Controls.Add(Me.lblShikinHaibun3_12_2)
        Me.Controls.Add(Me.cboAutoAveKin11)
        Me.Controls.Add(Me.lblShikinHaibun3_11_1)
        Me.Controls.Add(Me.lblShikinHaibun3_11_2)
        Me.Controls.Add(Me.cboAutoAveKin10)
        Me.Controls.Add(Me.lblShikinHaibun3_10_1)
        Me.Controls.Add(Me.lblShikinHaibun3_10_2)
        Me.Controls.Add(Me.cboAutoAveKin9)
        Me.Controls.Add(Me.lblShikinHaibun3_9_1)
        Me.Controls.Add(Me.lblShikinHaibun3_9_2)
        Me.Controls.Add(Me.cboAutoAveKin8)
        Me.Controls.Add(Me.lblShikinHaibun3_8_1)
        Me.Controls.Add(Me.lblShikinHaibun3_8_2)
        Me.Controls.Add(Me.cboAutoAveKin7)
        Me.Controls.Add(Me.lblShikinHaibun3_7_1)
        Me.Controls.Add(Me.lblShikinHaibun3_7_2)
        Me.Controls.Add(Me.cboAutoAveKin6)
        Me.Controls.Add(Me.lblShikinHaibun3_6_1)
        Me.Controls.Add(Me.lblShikinHaibun3_6_2)
        Me.Controls.Add(Me.cboAutoAveKin5)
        Me.Controls.Add(Me.lblShikinHaibun3_5_1)
        Me.Controls.Add(Me.lblShikinHaibun3_5_2)
        Me.Controls.Add(Me.cboAutoAveKin4)
        Me.Controls.Add(Me.lblShikinHaibun3_4_1)
        Me.Controls.Add(Me.lblShikinHaibun3_4_2)
        Me.Controls.Add(Me.cboAutoAveKin3)
        Me.Controls.Add(Me.lblShikinHaibun3_3_1)
        Me.Controls.Add(Me.lblShikinHaibun3_3_2)
        Me.Controls.Add(Me.cboAutoAveKin2)
        Me.Controls.Add(Me.lblShikinHaibun3_2_1)
        Me.Controls.Add(Me.lblShikinHaibun3_2_2)
        Me.Controls.Add(Me.cboAutoAveKin1)
        Me.Controls.Add(Me.lblShikinHaibun3_1_1)
        Me.Controls.Add(Me.lblShikinHaibun3_1_2)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdSet)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmShikinhaibun3KingakuSet"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "均等買指定遷移プラン"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdSet As System.Windows.Forms.Button
    Friend WithEvents lblShikinHaibun3_1_1 As System.Windows.Forms.Label
    Friend WithEvents lblShikinHaibun3_1_2 As System.Windows.Forms.Label
    Friend WithEvents cboAutoAveKin1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboAutoAveKin2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblShikinHaibun3_2_1 As System.Windows.Forms.Label
    Friend WithEvents lblShikinHaibun3_2_2 As System.Windows.Forms.Label
    Friend WithEvents cboAutoAveKin4 As System.Windows.Forms.ComboBox
    Friend WithEvents lblShikinHaibun3_4_1 As System.Windows.Forms.Label
    Friend WithEvents lblShikinHaibun3_4_2 As System.Windows.Forms.Label
    Friend WithEvents cboAutoAveKin3 As System.Windows.Forms.ComboBox
    Friend WithEvents lblShikinHaibun3_3_1 As System.Windows.Forms.Label
    Friend WithEvents lblShikinHaibun3_3_2 As System.Windows.Forms.Label
    Friend WithEvents cboAutoAveKin8 As System.Windows.Forms.ComboBox
    Friend WithEvents lblShikinHaibun3_8_1 As System.Windows.Forms.Label
    Friend WithEvents lblShikinHaibun3_8_2 As System.Windows.Forms.Label
    Friend WithEvents cboAutoAveKin7 As System.Windows.Forms.ComboBox
    Friend WithEvents lblShikinHaibun3_7_1 As System.Windows.Forms.Label
    Friend WithEvents lblShikinHaibun3_7_2 As System.Windows.Forms.Label
    Friend WithEvents cboAutoAveKin6 As System.Windows.Forms.ComboBox
    Friend WithEvents lblShikinHaibun3_6_1 As System.Windows.Forms.Label
    Friend WithEvents lblShikinHaibun3_6_2 As System.Windows.Forms.Label
    Friend WithEvents cboAutoAveKin5 As System.Windows.Forms.ComboBox
    Friend WithEvents lblShikinHaibun3_5_1 As System.Windows.Forms.Label
    Friend WithEvents lblShikinHaibun3_5_2 As System.Windows.Forms.Label
    Friend WithEvents cboAutoAveKin12 As System.Windows.Forms.ComboBox
    Friend WithEvents lblShikinHaibun3_12_1 As System.Windows.Forms.Label
    Friend WithEvents lblShikinHaibun3_12_2 As System.Windows.Forms.Label
    Friend WithEvents cboAutoAveKin11 As System.Windows.Forms.ComboBox
    Friend WithEvents lblShikinHaibun3_11_1 As System.Windows.Forms.Label
    Friend WithEvents lblShikinHaibun3_11_2 As System.Windows.Forms.Label
    Friend WithEvents cboAutoAveKin10 As System.Windows.Forms.ComboBox
    Friend WithEvents lblShikinHaibun3_10_1 As System.Windows.Forms.Label
    Friend WithEvents lblShikinHaibun3_10_2 As System.Windows.Forms.Label
    Friend WithEvents cboAutoAveKin9 As System.Windows.Forms.ComboBox
    Friend WithEvents lblShikinHaibun3_9_1 As System.Windows.Forms.Label
    Friend WithEvents lblShikinHaibun3_9_2 As System.Windows.Forms.Label
    Friend WithEvents cboAutoAveKin13 As System.Windows.Forms.ComboBox
    Friend WithEvents lblShikinHaibun3_13_1 As System.Windows.Forms.Label
    Friend WithEvents lblShikinHaibun3_13_2 As System.Windows.Forms.Label
    Friend WithEvents cboAutoAveKin25 As System.Windows.Forms.ComboBox
    Friend WithEvents lblShikinHaibun3_25_1 As System.Windows.Forms.Label
    Friend WithEvents lblShikinHaibun3_25_2 As System.Windows.Forms.Label
    Friend WithEvents cboAutoAveKin24 As System.Windows.Forms.ComboBox
    Friend WithEvents lblShikinHaibun3_24_1 As System.Windows.Forms.Label
    Friend WithEvents lblShikinHaibun3_24_2 As System.Windows.Forms.Label
    Friend WithEvents cboAutoAveKin23 As System.Windows.Forms.ComboBox
    Friend WithEvents lblShikinHaibun3_23_1 As System.Windows.Forms.Label
    Friend WithEvents lblShikinHaibun3_23_2 As System.Windows.Forms.Label
    Friend WithEvents cboAutoAveKin22 As System.Windows.Forms.ComboBox
    Friend WithEvents lblShikinHaibun3_22_1 As System.Windows.Forms.Label
    Friend WithEvents lblShikinHaibun3_22_2 As System.Windows.Forms.Label
    Friend WithEvents cboAutoAveKin21 As System.Windows.Forms.ComboBox
    Friend WithEvents lblShikinHaibun3_21_1 As System.Windows.Forms.Label
    Friend WithEvents lblShikinHaibun3_21_2 As System.Windows.Forms.Label
    Friend WithEvents cboAutoAveKin20 As System.Windows.Forms.ComboBox
    Friend WithEvents lblShikinHaibun3_20_1 As System.Windows.Forms.Label
    Friend WithEvents lblShikinHaibun3_20_2 As System.Windows.Forms.Label
    Friend WithEvents cboAutoAveKin19 As System.Windows.Forms.ComboBox
    Friend WithEvents lblShikinHaibun3_19_1 As System.Windows.Forms.Label
    Friend WithEvents lblShikinHaibun3_19_2 As System.Windows.Forms.Label
    Friend WithEvents cboAutoAveKin18 As System.Windows.Forms.ComboBox
    Friend WithEvents lblShikinHaibun3_18_1 As System.Windows.Forms.Label
    Friend WithEvents lblShikinHaibun3_18_2 As System.Windows.Forms.Label
    Friend WithEvents cboAutoAveKin17 As System.Windows.Forms.ComboBox
    Friend WithEvents lblShikinHaibun3_17_1 As System.Windows.Forms.Label
    Friend WithEvents lblShikinHaibun3_17_2 As System.Windows.Forms.Label
    Friend WithEvents cboAutoAveKin16 As System.Windows.Forms.ComboBox
    Friend WithEvents lblShikinHaibun3_16_1 As System.Windows.Forms.Label
    Friend WithEvents lblShikinHaibun3_16_2 As System.Windows.Forms.Label
    Friend WithEvents cboAutoAveKin15 As System.Windows.Forms.ComboBox
    Friend WithEvents lblShikinHaibun3_15_1 As System.Windows.Forms.Label
    Friend WithEvents lblShikinHaibun3_15_2 As System.Windows.Forms.Label
    Friend WithEvents cboAutoAveKin14 As System.Windows.Forms.ComboBox
    Friend WithEvents lblShikinHaibun3_14_1 As System.Windows.Forms.Label
    Friend WithEvents lblShikinHaibun3_14_2 As System.Windows.Forms.Label
End Class
