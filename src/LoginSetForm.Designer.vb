<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LoginSetForm
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()
        pctLogo.BackgroundImage = My.Resources.SoftLogo

    End Sub
    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer
    Friend WithEvents txtNinsyoPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtTohyoPassword As System.Windows.Forms.TextBox
    Friend WithEvents cmdSetei As System.Windows.Forms.Button
    Friend WithEvents lblTohyoPassword As System.Windows.Forms.Label
    Friend WithEvents lblNinsyoPassword As System.Windows.Forms.Label
    Friend WithEvents pctLogo As System.Windows.Forms.PictureBox
    Friend WithEvents txtAnshoNo As System.Windows.Forms.TextBox
    Friend WithEvents lblAnshoNo As System.Windows.Forms.Label
    Friend WithEvents txtKanyushaNo As System.Windows.Forms.TextBox
    Friend WithEvents lblKanyushaNo As System.Windows.Forms.Label
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtNinsyoPassword = New System.Windows.Forms.TextBox()
        Me.txtTohyoPassword = New System.Windows.Forms.TextBox()
        Me.cmdSetei = New System.Windows.Forms.Button()
        Me.lblTohyoPassword = New System.Windows.Forms.Label()
        Me.lblNinsyoPassword = New System.Windows.Forms.Label()
        Me.pctLogo = New System.Windows.Forms.PictureBox()
        Me.txtAnshoNo = New System.Windows.Forms.TextBox()
        Me.lblAnshoNo = New System.Windows.Forms.Label()
        Me.txtKanyushaNo = New System.Windows.Forms.TextBox()
        Me.lblKanyushaNo = New System.Windows.Forms.Label()
        CType(Me.pctLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtNinsyoPassword
        '
        Me.txtNinsyoPassword.AcceptsReturn = True
        Me.txtNinsyoPassword.BackColor = System.Drawing.SystemColors.Window
        Me.txtNinsyoPassword.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNinsyoPassword.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNinsyoPassword.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNinsyoPassword.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtNinsyoPassword.Location = New System.Drawing.Point(298, 74)
        Me.txtNinsyoPassword.MaxLength = 0
        Me.txtNinsyoPassword.Name = "txtNinsyoPassword"
        Me.txtNinsyoPassword.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNinsyoPassword.Size = New System.Drawing.Size(134, 19)
        Me.txtNinsyoPassword.TabIndex = 2
        '
        'txtTohyoPassword
        '
        Me.txtTohyoPassword.AcceptsReturn = True
        Me.txtTohyoPassword.BackColor = System.Drawing.SystemColors.Window
        Me.txtTohyoPassword.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTohyoPassword.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTohyoPassword.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTohyoPassword.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTohyoPassword.Location = New System.Drawing.Point(298, 98)
        Me.txtTohyoPassword.MaxLength = 0
        Me.txtTohyoPassword.Name = "txtTohyoPassword"
        Me.txtTohyoPassword.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTohyoPassword.Size = New System.Drawing.Size(134, 19)
        Me.txtTohyoPassword.TabIndex = 3
        '
        'cmdSetei
        '
        Me.cmdSetei.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSetei.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSetei.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdSetei.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSetei.Location = New System.Drawing.Point(352, 180)
        Me.cmdSetei.Name = "cmdSetei"
        Me.cmdSetei.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSetei.Size = New System.Drawing.Size(80, 30)
        Me.cmdSetei.TabIndex = 0
        Me.cmdSetei.Text = "設定"
        Me.cmdSetei.UseVisualStyleBackColor = True
        '
        'lblTohyoPassword
        '
        Me.lblTohyoPassword.AutoSize = True
        Me.lblTohyoPassword.BackColor = System.Drawing.Color.Transparent
        Me.lblTohyoPassword.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTohyoPassword.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTohyoPassword.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTohyoPassword.Location = New System.Drawing.Point(198, 101)
        Me.lblTohyoPassword.Name = "lblTohyoPassword"
        Me.lblTohyoPassword.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTohyoPassword.Size = New System.Drawing.Size(88, 12)
        Me.lblTohyoPassword.TabIndex = 9
        Me.lblTohyoPassword.Text = "投票用パスワード"
        Me.lblTohyoPassword.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNinsyoPassword
        '
        Me.lblNinsyoPassword.AutoSize = True
        Me.lblNinsyoPassword.BackColor = System.Drawing.Color.Transparent
        Me.lblNinsyoPassword.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNinsyoPassword.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNinsyoPassword.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblNinsyoPassword.Location = New System.Drawing.Point(198, 75)
        Me.lblNinsyoPassword.Name = "lblNinsyoPassword"
        Me.lblNinsyoPassword.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNinsyoPassword.Size = New System.Drawing.Size(88, 12)
        Me.lblNinsyoPassword.TabIndex = 8
        Me.lblNinsyoPassword.Text = "認証用パスワード"
        Me.lblNinsyoPassword.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pctLogo
        '
        Me.pctLogo.BackColor = System.Drawing.Color.Transparent
        Me.pctLogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pctLogo.Location = New System.Drawing.Point(12, 12)
        Me.pctLogo.Name = "pctLogo"
        Me.pctLogo.Size = New System.Drawing.Size(180, 194)
        Me.pctLogo.TabIndex = 136
        Me.pctLogo.TabStop = False
        '
        'txtAnshoNo
        '
        Me.txtAnshoNo.AcceptsReturn = True
        Me.txtAnshoNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtAnshoNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAnshoNo.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtAnshoNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAnshoNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtAnshoNo.Location = New System.Drawing.Point(298, 49)
        Me.txtAnshoNo.MaxLength = 0
        Me.txtAnshoNo.Name = "txtAnshoNo"
        Me.txtAnshoNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAnshoNo.Size = New System.Drawing.Size(134, 19)
        Me.txtAnshoNo.TabIndex = 140
        '
        'lblAnshoNo
        '
        Me.lblAnshoNo.AutoSize = True
        Me.lblAnshoNo.BackColor = System.Drawing.Color.Transparent
        Me.lblAnshoNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAnshoNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAnshoNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblAnshoNo.Location = New System.Drawing.Point(198, 51)
        Me.lblAnshoNo.Name = "lblAnshoNo"
        Me.lblAnshoNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAnshoNo.Size = New System.Drawing.Size(63, 13)
        Me.lblAnshoNo.TabIndex = 139
        Me.lblAnshoNo.Text = "暗証番号"
        Me.lblAnshoNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtKanyushaNo
        '
        Me.txtKanyushaNo.AcceptsReturn = True
        Me.txtKanyushaNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtKanyushaNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtKanyushaNo.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKanyushaNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtKanyushaNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKanyushaNo.Location = New System.Drawing.Point(298, 24)
        Me.txtKanyushaNo.MaxLength = 0
        Me.txtKanyushaNo.Name = "txtKanyushaNo"
        Me.txtKanyushaNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtKanyushaNo.Size = New System.Drawing.Size(134, 19)
        Me.txtKanyushaNo.TabIndex = 137
        '
        'lblKanyushaNo
        '
        Me.lblKanyushaNo.AutoSize = True
        Me.lblKanyushaNo.BackColor = System.Drawing.Color.Transparent
        Me.lblKanyushaNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKanyushaNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKanyushaNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblKanyushaNo.Location = New System.Drawing.Point(198, 26)
        Me.lblKanyushaNo.Name = "lblKanyushaNo"
        Me.lblKanyushaNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKanyushaNo.Size = New System.Drawing.Size(77, 13)
        Me.lblKanyushaNo.TabIndex = 138
        Me.lblKanyushaNo.Text = "加入者番号"
        Me.lblKanyushaNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmLoginSet
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(444, 222)
        Me.Controls.Add(Me.txtAnshoNo)
        Me.Controls.Add(Me.lblAnshoNo)
        Me.Controls.Add(Me.txtKanyushaNo)
        Me.Controls.Add(Me.lblKanyushaNo)
        Me.Controls.Add(Me.pctLogo)
        Me.Controls.Add(Me.txtNinsyoPassword)
        Me.Controls.Add(Me.txtTohyoPassword)
        Me.Controls.Add(Me.cmdSetei)
        Me.Controls.Add(Me.lblTohyoPassword)
        Me.Controls.Add(Me.lblNinsyoPassword)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLoginSet"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ログイン情報"
        CType(Me.pctLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
