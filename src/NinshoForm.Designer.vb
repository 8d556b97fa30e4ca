<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NinshoForm
#Region "Windows フォーム デザイナーで生成されたコード "

	Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub
	'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Windows フォーム デザイナーで必要です。
	Private components As System.ComponentModel.IContainer
	'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
	'Windows フォーム デザイナーを使用して変更できます。
	'コード エディタを使って変更しないでください。
	Friend WithEvents cmdNinsho As System.Windows.Forms.Button
	Friend WithEvents cmdEnd As System.Windows.Forms.Button
	Friend WithEvents lblWk As System.Windows.Forms.Label
	Friend WithEvents txtUserID As System.Windows.Forms.TextBox
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.cmdNinsho = New System.Windows.Forms.Button
		Me.cmdEnd = New System.Windows.Forms.Button
		Me.lblWk = New System.Windows.Forms.Label
		Me.txtUserID = New System.Windows.Forms.TextBox
		Me.txtSerialNo1 = New System.Windows.Forms.TextBox
		Me.txtSerialNo2 = New System.Windows.Forms.TextBox
		Me.txtSerialNo3 = New System.Windows.Forms.TextBox
		Me.txtSerialNo4 = New System.Windows.Forms.TextBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.txtUserName = New System.Windows.Forms.TextBox
		Me.txtMailAddress = New System.Windows.Forms.TextBox
		Me.pctLogo = New System.Windows.Forms.PictureBox
		CType(Me.pctLogo, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'cmdNinsho
		'
		Me.cmdNinsho.BackColor = System.Drawing.SystemColors.Control
		Me.cmdNinsho.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdNinsho.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.cmdNinsho.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdNinsho.Location = New System.Drawing.Point(341, 230)
		Me.cmdNinsho.Name = "cmdNinsho"
		Me.cmdNinsho.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdNinsho.Size = New System.Drawing.Size(117, 30)
		Me.cmdNinsho.TabIndex = 14
		Me.cmdNinsho.Text = "認証処理開始"
		Me.cmdNinsho.UseVisualStyleBackColor = True
		'
		'cmdEnd
		'
		Me.cmdEnd.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnd.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnd.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.cmdEnd.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEnd.Location = New System.Drawing.Point(702, 230)
		Me.cmdEnd.Name = "cmdEnd"
		Me.cmdEnd.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnd.Size = New System.Drawing.Size(80, 30)
		Me.cmdEnd.TabIndex = 15
		Me.cmdEnd.Text = "終了"
		Me.cmdEnd.UseVisualStyleBackColor = True
		'
		'lblWk
		'
		Me.lblWk.BackColor = System.Drawing.Color.Transparent
		Me.lblWk.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblWk.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblWk.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblWk.Location = New System.Drawing.Point(148, 12)
		Me.lblWk.Name = "lblWk"
		Me.lblWk.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblWk.Size = New System.Drawing.Size(120, 23)
		Me.lblWk.TabIndex = 0
		Me.lblWk.Text = "ユーザID"
		Me.lblWk.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'txtUserID
		'
		Me.txtUserID.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.txtUserID.Location = New System.Drawing.Point(274, 8)
		Me.txtUserID.MaxLength = 5
		Me.txtUserID.Name = "txtUserID"
		Me.txtUserID.Size = New System.Drawing.Size(71, 30)
		Me.txtUserID.TabIndex = 1
		'
		'txtSerialNo1
		'
		Me.txtSerialNo1.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.txtSerialNo1.Location = New System.Drawing.Point(274, 44)
		Me.txtSerialNo1.MaxLength = 4
		Me.txtSerialNo1.Name = "txtSerialNo1"
		Me.txtSerialNo1.Size = New System.Drawing.Size(50, 30)
		Me.txtSerialNo1.TabIndex = 3
		'
		'txtSerialNo2
		'
		Me.txtSerialNo2.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.txtSerialNo2.Location = New System.Drawing.Point(341, 44)
		Me.txtSerialNo2.MaxLength = 4
		Me.txtSerialNo2.Name = "txtSerialNo2"
		Me.txtSerialNo2.Size = New System.Drawing.Size(50, 30)
		Me.txtSerialNo2.TabIndex = 5
		'
		'txtSerialNo3
		'
		Me.txtSerialNo3.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.txtSerialNo3.Location = New System.Drawing.Point(408, 44)
		Me.txtSerialNo3.MaxLength = 4
		Me.txtSerialNo3.Name = "txtSerialNo3"
		Me.txtSerialNo3.Size = New System.Drawing.Size(50, 30)
		Me.txtSerialNo3.TabIndex = 7
		'
		'txtSerialNo4
		'
		Me.txtSerialNo4.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.txtSerialNo4.Location = New System.Drawing.Point(475, 44)
		Me.txtSerialNo4.MaxLength = 4
		Me.txtSerialNo4.Name = "txtSerialNo4"
		Me.txtSerialNo4.Size = New System.Drawing.Size(50, 30)
		Me.txtSerialNo4.TabIndex = 9
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(148, 48)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(120, 23)
		Me.Label1.TabIndex = 2
		Me.Label1.Text = "シリアル番号"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label2.Location = New System.Drawing.Point(324, 48)
		Me.Label2.Margin = New System.Windows.Forms.Padding(0)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(17, 23)
		Me.Label2.TabIndex = 4
		Me.Label2.Text = "-"
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.BackColor = System.Drawing.Color.Transparent
		Me.Label3.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label3.Location = New System.Drawing.Point(391, 48)
		Me.Label3.Margin = New System.Windows.Forms.Padding(0)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(17, 23)
		Me.Label3.TabIndex = 6
		Me.Label3.Text = "-"
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.BackColor = System.Drawing.Color.Transparent
		Me.Label4.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label4.Location = New System.Drawing.Point(458, 48)
		Me.Label4.Margin = New System.Windows.Forms.Padding(0)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(17, 23)
		Me.Label4.TabIndex = 8
		Me.Label4.Text = "-"
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.Color.Transparent
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(148, 103)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(120, 23)
		Me.Label5.TabIndex = 10
		Me.Label5.Text = "ユーザ名"
		Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label6
		'
		Me.Label6.BackColor = System.Drawing.Color.Transparent
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(148, 139)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(120, 23)
		Me.Label6.TabIndex = 12
		Me.Label6.Text = "メールアドレス"
		Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'txtUserName
		'
		Me.txtUserName.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.txtUserName.Location = New System.Drawing.Point(274, 99)
		Me.txtUserName.MaxLength = 10
		Me.txtUserName.Name = "txtUserName"
		Me.txtUserName.Size = New System.Drawing.Size(248, 30)
		Me.txtUserName.TabIndex = 11
		'
		'txtMailAddress
		'
		Me.txtMailAddress.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.txtMailAddress.Location = New System.Drawing.Point(274, 135)
		Me.txtMailAddress.MaxLength = 50
		Me.txtMailAddress.Name = "txtMailAddress"
		Me.txtMailAddress.Size = New System.Drawing.Size(507, 30)
		Me.txtMailAddress.TabIndex = 13
		'
		'pctLogo
		'
		Me.pctLogo.BackColor = System.Drawing.Color.Transparent
		Me.pctLogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
		Me.pctLogo.Location = New System.Drawing.Point(12, 12)
		Me.pctLogo.Name = "pctLogo"
		Me.pctLogo.Size = New System.Drawing.Size(130, 130)
		Me.pctLogo.TabIndex = 139
		Me.pctLogo.TabStop = False
		'
		'frmNinsho
		'
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(794, 272)
		Me.Controls.Add(Me.pctLogo)
		Me.Controls.Add(Me.txtMailAddress)
		Me.Controls.Add(Me.txtUserName)
		Me.Controls.Add(Me.Label6)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.txtSerialNo4)
		Me.Controls.Add(Me.txtSerialNo3)
		Me.Controls.Add(Me.txtSerialNo2)
		Me.Controls.Add(Me.txtSerialNo1)
		Me.Controls.Add(Me.txtUserID)
		Me.Controls.Add(Me.cmdNinsho)
		Me.Controls.Add(Me.cmdEnd)
		Me.Controls.Add(Me.lblWk)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Location = New System.Drawing.Point(3, 29)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmNinsho"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "認証処理"
		Me.TopMost = True
		CType(Me.pctLogo, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region
	Friend WithEvents txtSerialNo1 As System.Windows.Forms.TextBox
	Friend WithEvents txtSerialNo2 As System.Windows.Forms.TextBox
	Friend WithEvents txtSerialNo3 As System.Windows.Forms.TextBox
	Friend WithEvents txtSerialNo4 As System.Windows.Forms.TextBox
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents txtUserName As System.Windows.Forms.TextBox
	Friend WithEvents txtMailAddress As System.Windows.Forms.TextBox
	Friend WithEvents pctLogo As System.Windows.Forms.PictureBox
End Class
