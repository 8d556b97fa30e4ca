<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class MailSetForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpSmtpServer = New System.Windows.Forms.GroupBox()
        Me.txtSmtpPortNo = New System.Windows.Forms.NumericUpDown()
        Me.lblSmtpServerSample = New System.Windows.Forms.Label()
        Me.lblSmtpPortNoSample = New System.Windows.Forms.Label()
        Me.grpSmtpServerAccount = New System.Windows.Forms.GroupBox()
        Me.lblSmtpServerPassword = New System.Windows.Forms.Label()
        Me.lblSmtpServerAccount = New System.Windows.Forms.Label()
        Me.txtSmtpServerPassword = New System.Windows.Forms.TextBox()
        Me.txtSmtpServerAccount = New System.Windows.Forms.TextBox()
        Me.lblSmtpPortNo = New System.Windows.Forms.Label()
        Me.lblSmtpServer = New System.Windows.Forms.Label()
        Me.txtSmtpServer = New System.Windows.Forms.TextBox()
        Me.chkMailTiming3_2 = New System.Windows.Forms.CheckBox()
        Me.chkMailTiming3_3 = New System.Windows.Forms.CheckBox()
        Me.chkMailTiming3_1 = New System.Windows.Forms.CheckBox()
        Me.lblMailTimingWk5 = New System.Windows.Forms.Label()
        Me.lblMailTimingWk4 = New System.Windows.Forms.Label()
        Me.lblMailTimingWk3 = New System.Windows.Forms.Label()
        Me.lblAddress = New System.Windows.Forms.Label()
        Me.lblMailTimingWk1 = New System.Windows.Forms.Label()
        Me.chkMailTiming1_2 = New System.Windows.Forms.CheckBox()
        Me.txtMailAddressTo = New System.Windows.Forms.TextBox()
        Me.txtMailAddressFrom = New System.Windows.Forms.TextBox()
        Me.cmdMailTest = New System.Windows.Forms.Button()
        Me.chkMailTiming1_3 = New System.Windows.Forms.CheckBox()
        Me.chkMailTiming1_1 = New System.Windows.Forms.CheckBox()
        Me.lblAddressTo = New System.Windows.Forms.Label()
        Me.lblAddressFrom = New System.Windows.Forms.Label()
        Me.lblMailTimingWk2 = New System.Windows.Forms.Label()
        Me.chkSmtpMail = New System.Windows.Forms.CheckBox()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdSet = New System.Windows.Forms.Button()
        Me.grpSmtpServer.SuspendLayout()
        CType(Me.txtSmtpPortNo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSmtpServerAccount.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpSmtpServer
        '
        Me.grpSmtpServer.Controls.Add(Me.txtSmtpPortNo)
        Me.grpSmtpServer.Controls.Add(Me.lblSmtpServerSample)
        Me.grpSmtpServer.Controls.Add(Me.lblSmtpPortNoSample)
        Me.grpSmtpServer.Controls.Add(Me.grpSmtpServerAccount)
        Me.grpSmtpServer.Controls.Add(Me.lblSmtpPortNo)
        Me.grpSmtpServer.Controls.Add(Me.lblSmtpServer)
        Me.grpSmtpServer.Controls.Add(Me.txtSmtpServer)
        Me.grpSmtpServer.Location = New System.Drawing.Point(301, 12)
        Me.grpSmtpServer.Name = "grpSmtpServer"
        Me.grpSmtpServer.Size = New System.Drawing.Size(331, 208)
        Me.grpSmtpServer.TabIndex = 19
        Me.grpSmtpServer.TabStop = False
        Me.grpSmtpServer.Text = "送信サーバー(SMTP)"
        '
        'txtSmtpPortNo
        '
        Me.txtSmtpPortNo.Location = New System.Drawing.Point(79, 177)
        Me.txtSmtpPortNo.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.txtSmtpPortNo.Name = "txtSmtpPortNo"
        Me.txtSmtpPortNo.Size = New System.Drawing.Size(50, 19)
        Me.txtSmtpPortNo.TabIndex = 29
        '
        'lblSmtpServerSample
        '
        Me.lblSmtpServerSample.AutoSize = True
        Me.lblSmtpServerSample.BackColor = System.Drawing.Color.Transparent
        Me.lblSmtpServerSample.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSmtpServerSample.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSmtpServerSample.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSmtpServerSample.Location = New System.Drawing.Point(91, 50)
        Me.lblSmtpServerSample.Name = "lblSmtpServerSample"
        Me.lblSmtpServerSample.Size = New System.Drawing.Size(126, 13)
        Me.lblSmtpServerSample.TabIndex = 22
        Me.lblSmtpServerSample.Text = "(例:smtp.xxxx.jp)"
        Me.lblSmtpServerSample.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSmtpPortNoSample
        '
        Me.lblSmtpPortNoSample.AutoSize = True
        Me.lblSmtpPortNoSample.BackColor = System.Drawing.Color.Transparent
        Me.lblSmtpPortNoSample.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSmtpPortNoSample.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSmtpPortNoSample.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSmtpPortNoSample.Location = New System.Drawing.Point(132, 179)
        Me.lblSmtpPortNoSample.Name = "lblSmtpPortNoSample"
        Me.lblSmtpPortNoSample.Size = New System.Drawing.Size(91, 13)
        Me.lblSmtpPortNoSample.TabIndex = 30
        Me.lblSmtpPortNoSample.Text = "(初期値：25)"
        Me.lblSmtpPortNoSample.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpSmtpServerAccount
        '
        Me.grpSmtpServerAccount.Controls.Add(Me.lblSmtpServerPassword)
        Me.grpSmtpServerAccount.Controls.Add(Me.lblSmtpServerAccount)
        Me.grpSmtpServerAccount.Controls.Add(Me.txtSmtpServerPassword)
        Me.grpSmtpServerAccount.Controls.Add(Me.txtSmtpServerAccount)
        Me.grpSmtpServerAccount.Location = New System.Drawing.Point(18, 82)
        Me.grpSmtpServerAccount.Name = "grpSmtpServerAccount"
        Me.grpSmtpServerAccount.Size = New System.Drawing.Size(283, 87)
        Me.grpSmtpServerAccount.TabIndex = 23
        Me.grpSmtpServerAccount.TabStop = False
        Me.grpSmtpServerAccount.Text = "送信サーバーへのログイン情報"
        '
        'lblSmtpServerPassword
        '
        Me.lblSmtpServerPassword.AutoSize = True
        Me.lblSmtpServerPassword.BackColor = System.Drawing.Color.Transparent
        Me.lblSmtpServerPassword.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSmtpServerPassword.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSmtpServerPassword.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSmtpServerPassword.Location = New System.Drawing.Point(16, 57)
        Me.lblSmtpServerPassword.Name = "lblSmtpServerPassword"
        Me.lblSmtpServerPassword.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSmtpServerPassword.Size = New System.Drawing.Size(52, 12)
        Me.lblSmtpServerPassword.TabIndex = 26
        Me.lblSmtpServerPassword.Text = "パスワード"
        Me.lblSmtpServerPassword.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSmtpServerAccount
        '
        Me.lblSmtpServerAccount.AutoSize = True
        Me.lblSmtpServerAccount.BackColor = System.Drawing.Color.Transparent
        Me.lblSmtpServerAccount.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSmtpServerAccount.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSmtpServerAccount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSmtpServerAccount.Location = New System.Drawing.Point(16, 32)
        Me.lblSmtpServerAccount.Name = "lblSmtpServerAccount"
        Me.lblSmtpServerAccount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSmtpServerAccount.Size = New System.Drawing.Size(61, 12)
        Me.lblSmtpServerAccount.TabIndex = 24
        Me.lblSmtpServerAccount.Text = "アカウント名"
        Me.lblSmtpServerAccount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSmtpServerPassword
        '
        Me.txtSmtpServerPassword.AcceptsReturn = True
        Me.txtSmtpServerPassword.BackColor = System.Drawing.SystemColors.Window
        Me.txtSmtpServerPassword.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSmtpServerPassword.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSmtpServerPassword.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSmtpServerPassword.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSmtpServerPassword.Location = New System.Drawing.Point(85, 54)
        Me.txtSmtpServerPassword.MaxLength = 0
        Me.txtSmtpServerPassword.Name = "txtSmtpServerPassword"
        Me.txtSmtpServerPassword.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSmtpServerPassword.Size = New System.Drawing.Size(173, 19)
        Me.txtSmtpServerPassword.TabIndex = 27
        '
        'txtSmtpServerAccount
        '
        Me.txtSmtpServerAccount.AcceptsReturn = True
        Me.txtSmtpServerAccount.BackColor = System.Drawing.SystemColors.Window
        Me.txtSmtpServerAccount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSmtpServerAccount.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSmtpServerAccount.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSmtpServerAccount.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSmtpServerAccount.Location = New System.Drawing.Point(85, 29)
        Me.txtSmtpServerAccount.MaxLength = 0
        Me.txtSmtpServerAccount.Name = "txtSmtpServerAccount"
        Me.txtSmtpServerAccount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSmtpServerAccount.Size = New System.Drawing.Size(173, 19)
        Me.txtSmtpServerAccount.TabIndex = 25
        '
        'lblSmtpPortNo
        '
        Me.lblSmtpPortNo.AutoSize = True
        Me.lblSmtpPortNo.BackColor = System.Drawing.Color.Transparent
        Me.lblSmtpPortNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSmtpPortNo.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSmtpPortNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSmtpPortNo.Location = New System.Drawing.Point(16, 179)
        Me.lblSmtpPortNo.Name = "lblSmtpPortNo"
        Me.lblSmtpPortNo.Size = New System.Drawing.Size(57, 12)
        Me.lblSmtpPortNo.TabIndex = 28
        Me.lblSmtpPortNo.Text = "ポート番号"
        Me.lblSmtpPortNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSmtpServer
        '
        Me.lblSmtpServer.AutoSize = True
        Me.lblSmtpServer.BackColor = System.Drawing.Color.Transparent
        Me.lblSmtpServer.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSmtpServer.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSmtpServer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSmtpServer.Location = New System.Drawing.Point(16, 31)
        Me.lblSmtpServer.Name = "lblSmtpServer"
        Me.lblSmtpServer.Size = New System.Drawing.Size(69, 12)
        Me.lblSmtpServer.TabIndex = 20
        Me.lblSmtpServer.Text = "送信サーバー"
        Me.lblSmtpServer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSmtpServer
        '
        Me.txtSmtpServer.AcceptsReturn = True
        Me.txtSmtpServer.BackColor = System.Drawing.SystemColors.Window
        Me.txtSmtpServer.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSmtpServer.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSmtpServer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSmtpServer.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSmtpServer.Location = New System.Drawing.Point(93, 28)
        Me.txtSmtpServer.MaxLength = 0
        Me.txtSmtpServer.Name = "txtSmtpServer"
        Me.txtSmtpServer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSmtpServer.Size = New System.Drawing.Size(210, 19)
        Me.txtSmtpServer.TabIndex = 21
        '
        'chkMailTiming3_2
        '
        Me.chkMailTiming3_2.BackColor = System.Drawing.Color.Transparent
        Me.chkMailTiming3_2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.chkMailTiming3_2.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkMailTiming3_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMailTiming3_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkMailTiming3_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMailTiming3_2.Location = New System.Drawing.Point(214, 97)
        Me.chkMailTiming3_2.Margin = New System.Windows.Forms.Padding(0)
        Me.chkMailTiming3_2.Name = "chkMailTiming3_2"
        Me.chkMailTiming3_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMailTiming3_2.Size = New System.Drawing.Size(55, 20)
        Me.chkMailTiming3_2.TabIndex = 10
        Me.chkMailTiming3_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkMailTiming3_2.UseVisualStyleBackColor = False
        '
        'chkMailTiming3_3
        '
        Me.chkMailTiming3_3.BackColor = System.Drawing.Color.Transparent
        Me.chkMailTiming3_3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.chkMailTiming3_3.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkMailTiming3_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMailTiming3_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkMailTiming3_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMailTiming3_3.Location = New System.Drawing.Point(214, 125)
        Me.chkMailTiming3_3.Margin = New System.Windows.Forms.Padding(0)
        Me.chkMailTiming3_3.Name = "chkMailTiming3_3"
        Me.chkMailTiming3_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMailTiming3_3.Size = New System.Drawing.Size(55, 20)
        Me.chkMailTiming3_3.TabIndex = 13
        Me.chkMailTiming3_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkMailTiming3_3.UseVisualStyleBackColor = False
        '
        'chkMailTiming3_1
        '
        Me.chkMailTiming3_1.BackColor = System.Drawing.Color.Transparent
        Me.chkMailTiming3_1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.chkMailTiming3_1.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkMailTiming3_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMailTiming3_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkMailTiming3_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMailTiming3_1.Location = New System.Drawing.Point(214, 69)
        Me.chkMailTiming3_1.Margin = New System.Windows.Forms.Padding(0)
        Me.chkMailTiming3_1.Name = "chkMailTiming3_1"
        Me.chkMailTiming3_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMailTiming3_1.Size = New System.Drawing.Size(55, 20)
        Me.chkMailTiming3_1.TabIndex = 7
        Me.chkMailTiming3_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkMailTiming3_1.UseVisualStyleBackColor = False
        '
        'lblMailTimingWk5
        '
        Me.lblMailTimingWk5.BackColor = System.Drawing.Color.Transparent
        Me.lblMailTimingWk5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMailTimingWk5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMailTimingWk5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMailTimingWk5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMailTimingWk5.Location = New System.Drawing.Point(30, 125)
        Me.lblMailTimingWk5.Margin = New System.Windows.Forms.Padding(0)
        Me.lblMailTimingWk5.Name = "lblMailTimingWk5"
        Me.lblMailTimingWk5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMailTimingWk5.Size = New System.Drawing.Size(111, 20)
        Me.lblMailTimingWk5.TabIndex = 11
        Me.lblMailTimingWk5.Text = "運転終了時"
        Me.lblMailTimingWk5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMailTimingWk4
        '
        Me.lblMailTimingWk4.BackColor = System.Drawing.Color.Transparent
        Me.lblMailTimingWk4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMailTimingWk4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMailTimingWk4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMailTimingWk4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMailTimingWk4.Location = New System.Drawing.Point(30, 97)
        Me.lblMailTimingWk4.Margin = New System.Windows.Forms.Padding(0)
        Me.lblMailTimingWk4.Name = "lblMailTimingWk4"
        Me.lblMailTimingWk4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMailTimingWk4.Size = New System.Drawing.Size(111, 20)
        Me.lblMailTimingWk4.TabIndex = 8
        Me.lblMailTimingWk4.Text = "結果確定時"
        Me.lblMailTimingWk4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMailTimingWk3
        '
        Me.lblMailTimingWk3.BackColor = System.Drawing.Color.Transparent
        Me.lblMailTimingWk3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMailTimingWk3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMailTimingWk3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMailTimingWk3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMailTimingWk3.Location = New System.Drawing.Point(30, 69)
        Me.lblMailTimingWk3.Margin = New System.Windows.Forms.Padding(0)
        Me.lblMailTimingWk3.Name = "lblMailTimingWk3"
        Me.lblMailTimingWk3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMailTimingWk3.Size = New System.Drawing.Size(111, 20)
        Me.lblMailTimingWk3.TabIndex = 5
        Me.lblMailTimingWk3.Text = "舟券購入時"
        Me.lblMailTimingWk3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAddress
        '
        Me.lblAddress.AutoSize = True
        Me.lblAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblAddress.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAddress.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAddress.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAddress.Location = New System.Drawing.Point(29, 190)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAddress.Size = New System.Drawing.Size(69, 12)
        Me.lblAddress.TabIndex = 14
        Me.lblAddress.Text = "メールアドレス"
        Me.lblAddress.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMailTimingWk1
        '
        Me.lblMailTimingWk1.BackColor = System.Drawing.Color.Transparent
        Me.lblMailTimingWk1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMailTimingWk1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMailTimingWk1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMailTimingWk1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMailTimingWk1.Location = New System.Drawing.Point(150, 42)
        Me.lblMailTimingWk1.Margin = New System.Windows.Forms.Padding(0)
        Me.lblMailTimingWk1.Name = "lblMailTimingWk1"
        Me.lblMailTimingWk1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMailTimingWk1.Size = New System.Drawing.Size(55, 20)
        Me.lblMailTimingWk1.TabIndex = 3
        Me.lblMailTimingWk1.Text = "テスト時"
        Me.lblMailTimingWk1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkMailTiming1_2
        '
        Me.chkMailTiming1_2.BackColor = System.Drawing.Color.Transparent
        Me.chkMailTiming1_2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.chkMailTiming1_2.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkMailTiming1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMailTiming1_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkMailTiming1_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMailTiming1_2.Location = New System.Drawing.Point(150, 97)
        Me.chkMailTiming1_2.Margin = New System.Windows.Forms.Padding(0)
        Me.chkMailTiming1_2.Name = "chkMailTiming1_2"
        Me.chkMailTiming1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMailTiming1_2.Size = New System.Drawing.Size(55, 20)
        Me.chkMailTiming1_2.TabIndex = 9
        Me.chkMailTiming1_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkMailTiming1_2.UseVisualStyleBackColor = False
        '
        'txtMailAddressTo
        '
        Me.txtMailAddressTo.AcceptsReturn = True
        Me.txtMailAddressTo.BackColor = System.Drawing.SystemColors.Window
        Me.txtMailAddressTo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMailAddressTo.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMailAddressTo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMailAddressTo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtMailAddressTo.Location = New System.Drawing.Point(85, 213)
        Me.txtMailAddressTo.MaxLength = 0
        Me.txtMailAddressTo.Name = "txtMailAddressTo"
        Me.txtMailAddressTo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMailAddressTo.Size = New System.Drawing.Size(210, 19)
        Me.txtMailAddressTo.TabIndex = 16
        '
        'txtMailAddressFrom
        '
        Me.txtMailAddressFrom.AcceptsReturn = True
        Me.txtMailAddressFrom.BackColor = System.Drawing.SystemColors.Window
        Me.txtMailAddressFrom.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMailAddressFrom.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMailAddressFrom.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMailAddressFrom.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtMailAddressFrom.Location = New System.Drawing.Point(85, 240)
        Me.txtMailAddressFrom.MaxLength = 0
        Me.txtMailAddressFrom.Name = "txtMailAddressFrom"
        Me.txtMailAddressFrom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMailAddressFrom.Size = New System.Drawing.Size(210, 19)
        Me.txtMailAddressFrom.TabIndex = 18
        '
        'cmdMailTest
        '
        Me.cmdMailTest.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMailTest.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMailTest.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdMailTest.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMailTest.Location = New System.Drawing.Point(301, 229)
        Me.cmdMailTest.Name = "cmdMailTest"
        Me.cmdMailTest.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMailTest.Size = New System.Drawing.Size(331, 30)
        Me.cmdMailTest.TabIndex = 31
        Me.cmdMailTest.Text = "メールアドレス設定のテスト"
        Me.cmdMailTest.UseVisualStyleBackColor = True
        '
        'chkMailTiming1_3
        '
        Me.chkMailTiming1_3.BackColor = System.Drawing.Color.Transparent
        Me.chkMailTiming1_3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.chkMailTiming1_3.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkMailTiming1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMailTiming1_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkMailTiming1_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMailTiming1_3.Location = New System.Drawing.Point(150, 125)
        Me.chkMailTiming1_3.Margin = New System.Windows.Forms.Padding(0)
        Me.chkMailTiming1_3.Name = "chkMailTiming1_3"
        Me.chkMailTiming1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMailTiming1_3.Size = New System.Drawing.Size(55, 20)
        Me.chkMailTiming1_3.TabIndex = 12
        Me.chkMailTiming1_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkMailTiming1_3.UseVisualStyleBackColor = False
        '
        'chkMailTiming1_1
        '
        Me.chkMailTiming1_1.BackColor = System.Drawing.Color.Transparent
        Me.chkMailTiming1_1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.chkMailTiming1_1.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkMailTiming1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMailTiming1_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkMailTiming1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMailTiming1_1.Location = New System.Drawing.Point(150, 69)
        Me.chkMailTiming1_1.Margin = New System.Windows.Forms.Padding(0)
        Me.chkMailTiming1_1.Name = "chkMailTiming1_1"
        Me.chkMailTiming1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMailTiming1_1.Size = New System.Drawing.Size(55, 20)
        Me.chkMailTiming1_1.TabIndex = 6
        Me.chkMailTiming1_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkMailTiming1_1.UseVisualStyleBackColor = False
        '
        'lblAddressTo
        '
        Me.lblAddressTo.BackColor = System.Drawing.Color.Transparent
        Me.lblAddressTo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAddressTo.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAddressTo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAddressTo.Location = New System.Drawing.Point(29, 216)
        Me.lblAddressTo.Name = "lblAddressTo"
        Me.lblAddressTo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAddressTo.Size = New System.Drawing.Size(50, 13)
        Me.lblAddressTo.TabIndex = 15
        Me.lblAddressTo.Text = "To"
        Me.lblAddressTo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAddressFrom
        '
        Me.lblAddressFrom.BackColor = System.Drawing.Color.Transparent
        Me.lblAddressFrom.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAddressFrom.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAddressFrom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAddressFrom.Location = New System.Drawing.Point(29, 244)
        Me.lblAddressFrom.Name = "lblAddressFrom"
        Me.lblAddressFrom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAddressFrom.Size = New System.Drawing.Size(50, 13)
        Me.lblAddressFrom.TabIndex = 17
        Me.lblAddressFrom.Text = "From"
        Me.lblAddressFrom.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMailTimingWk2
        '
        Me.lblMailTimingWk2.BackColor = System.Drawing.Color.Transparent
        Me.lblMailTimingWk2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMailTimingWk2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMailTimingWk2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMailTimingWk2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMailTimingWk2.Location = New System.Drawing.Point(214, 42)
        Me.lblMailTimingWk2.Margin = New System.Windows.Forms.Padding(0)
        Me.lblMailTimingWk2.Name = "lblMailTimingWk2"
        Me.lblMailTimingWk2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMailTimingWk2.Size = New System.Drawing.Size(55, 20)
        Me.lblMailTimingWk2.TabIndex = 4
        Me.lblMailTimingWk2.Text = "実践時"
        Me.lblMailTimingWk2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkSmtpMail
        '
        Me.chkSmtpMail.AutoSize = True
        Me.chkSmtpMail.BackColor = System.Drawing.Color.Transparent
        Me.chkSmtpMail.Checked = True
        Me.chkSmtpMail.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chkSmtpMail.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSmtpMail.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkSmtpMail.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSmtpMail.Location = New System.Drawing.Point(12, 12)
        Me.chkSmtpMail.Name = "chkSmtpMail"
        Me.chkSmtpMail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkSmtpMail.Size = New System.Drawing.Size(168, 16)
        Me.chkSmtpMail.TabIndex = 2
        Me.chkSmtpMail.Text = "お知らせメール機能を利用する"
        Me.chkSmtpMail.UseVisualStyleBackColor = False
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClose.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClose.Location = New System.Drawing.Point(552, 280)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClose.Size = New System.Drawing.Size(80, 30)
        Me.cmdClose.TabIndex = 0
        Me.cmdClose.Text = "閉じる"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'cmdSet
        '
        Me.cmdSet.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSet.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSet.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdSet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSet.Location = New System.Drawing.Point(466, 280)
        Me.cmdSet.Name = "cmdSet"
        Me.cmdSet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSet.Size = New System.Drawing.Size(80, 30)
        Me.cmdSet.TabIndex = 1
        Me.cmdSet.Text = "設定"
        Me.cmdSet.UseVisualStyleBackColor = True
        '
        'frmMailSet
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(644, 322)
        Me.Controls.Add(Me.grpSmtpServer)
        Me.Controls.Add(Me.chkMailTiming3_2)
        Me.Controls.Add(Me.chkMailTiming3_3)
        Me.Controls.Add(Me.chkMailTiming3_1)
        Me.Controls.Add(Me.lblMailTimingWk5)
        Me.Controls.Add(Me.lblMailTimingWk4)
        Me.Controls.Add(Me.lblMailTimingWk3)
        Me.Controls.Add(Me.lblAddress)
        Me.Controls.Add(Me.lblMailTimingWk1)
        Me.Controls.Add(Me.chkMailTiming1_2)
        Me.Controls.Add(Me.txtMailAddressTo)
        Me.Controls.Add(Me.txtMailAddressFrom)
        Me.Controls.Add(Me.cmdMailTest)
        Me.Controls.Add(Me.chkMailTiming1_3)
        Me.Controls.Add(Me.chkMailTiming1_1)
        Me.Controls.Add(Me.lblAddressTo)
        Me.Controls.Add(Me.lblAddressFrom)
        Me.Controls.Add(Me.lblMailTimingWk2)
        Me.Controls.Add(Me.chkSmtpMail)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdSet)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMailSet"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "メール設定"
        Me.grpSmtpServer.ResumeLayout(False)
        Me.grpSmtpServer.PerformLayout()
        CType(Me.txtSmtpPortNo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSmtpServerAccount.ResumeLayout(False)
        Me.grpSmtpServerAccount.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grpSmtpServer As GroupBox
    Friend WithEvents txtSmtpPortNo As NumericUpDown
    Friend WithEvents lblSmtpServerSample As Label
    Friend WithEvents lblSmtpPortNoSample As Label
    Friend WithEvents grpSmtpServerAccount As GroupBox
    Friend WithEvents lblSmtpServerPassword As Label
    Friend WithEvents lblSmtpServerAccount As Label
    Friend WithEvents txtSmtpServerPassword As TextBox
    Friend WithEvents txtSmtpServerAccount As TextBox
    Friend WithEvents lblSmtpPortNo As Label
    Friend WithEvents lblSmtpServer As Label
    Friend WithEvents txtSmtpServer As TextBox
    Friend WithEvents chkMailTiming3_2 As CheckBox
    Friend WithEvents chkMailTiming3_3 As CheckBox
    Friend WithEvents chkMailTiming3_1 As CheckBox
    Friend WithEvents lblMailTimingWk5 As Label
    Friend WithEvents lblMailTimingWk4 As Label
    Friend WithEvents lblMailTimingWk3 As Label
    Friend WithEvents lblAddress As Label
    Friend WithEvents lblMailTimingWk1 As Label
    Friend WithEvents chkMailTiming1_2 As CheckBox
    Friend WithEvents txtMailAddressTo As TextBox
    Friend WithEvents txtMailAddressFrom As TextBox
    Friend WithEvents cmdMailTest As Button
    Friend WithEvents chkMailTiming1_3 As CheckBox
    Friend WithEvents chkMailTiming1_1 As CheckBox
    Friend WithEvents lblAddressTo As Label
    Friend WithEvents lblAddressFrom As Label
    Friend WithEvents lblMailTimingWk2 As Label
    Friend WithEvents chkSmtpMail As CheckBox
    Friend WithEvents cmdClose As Button
    Friend WithEvents cmdSet As Button
End Class
