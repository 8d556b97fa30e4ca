<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NyukinAutoSetForm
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cboNmoney = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.NumericUpDownHH = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownMM = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.oDate = New System.Windows.Forms.DateTimePicker()
        Me.lblTime = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.pctLogo = New System.Windows.Forms.PictureBox()
        CType(Me.NumericUpDownHH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownMM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Text = "入金予約"
        Me.NotifyIcon1.Visible = True
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(317, 180)
        Me.cmdOK.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(80, 30)
        Me.cmdOK.TabIndex = 1
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'cboNmoney
        '
        Me.cboNmoney.BackColor = System.Drawing.Color.White
        Me.cboNmoney.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboNmoney.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNmoney.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboNmoney.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboNmoney.Location = New System.Drawing.Point(171, 87)
        Me.cboNmoney.Margin = New System.Windows.Forms.Padding(2)
        Me.cboNmoney.Name = "cboNmoney"
        Me.cboNmoney.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboNmoney.Size = New System.Drawing.Size(96, 23)
        Me.cboNmoney.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(272, 90)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(183, 15)
        Me.Label1.TabIndex = 50
        Me.Label1.Text = "円の入金指示を実行する"
        '
        'NumericUpDownHH
        '
        Me.NumericUpDownHH.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDownHH.Location = New System.Drawing.Point(171, 52)
        Me.NumericUpDownHH.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.NumericUpDownHH.Name = "NumericUpDownHH"
        Me.NumericUpDownHH.Size = New System.Drawing.Size(45, 22)
        Me.NumericUpDownHH.TabIndex = 4
        Me.NumericUpDownHH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NumericUpDownMM
        '
        Me.NumericUpDownMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDownMM.Location = New System.Drawing.Point(251, 52)
        Me.NumericUpDownMM.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.NumericUpDownMM.Name = "NumericUpDownMM"
        Me.NumericUpDownMM.Size = New System.Drawing.Size(45, 22)
        Me.NumericUpDownMM.TabIndex = 5
        Me.NumericUpDownMM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownMM.Value = New Decimal(New Integer() {59, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(222, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(23, 15)
        Me.Label2.TabIndex = 53
        Me.Label2.Text = "時"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(302, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 15)
        Me.Label3.TabIndex = 54
        Me.Label3.Text = "分に"
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(402, 180)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(80, 30)
        Me.cmdCancel.TabIndex = 2
        Me.cmdCancel.Text = "ｷｬﾝｾﾙ"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'oDate
        '
        Me.oDate.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.oDate.Location = New System.Drawing.Point(171, 24)
        Me.oDate.MinDate = New Date(2001, 1, 1, 0, 0, 0, 0)
        Me.oDate.Name = "oDate"
        Me.oDate.Size = New System.Drawing.Size(146, 22)
        Me.oDate.TabIndex = 3
        '
        'lblTime
        '
        Me.lblTime.AutoSize = True
        Me.lblTime.BackColor = System.Drawing.Color.Transparent
        Me.lblTime.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTime.Location = New System.Drawing.Point(168, 144)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(71, 15)
        Me.lblTime.TabIndex = 57
        Me.lblTime.Text = "99999999"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'pctLogo
        '
        Me.pctLogo.BackColor = System.Drawing.Color.Transparent
        Me.pctLogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pctLogo.Location = New System.Drawing.Point(15, 12)
        Me.pctLogo.Name = "pctLogo"
        Me.pctLogo.Size = New System.Drawing.Size(130, 130)
        Me.pctLogo.TabIndex = 137
        Me.pctLogo.TabStop = False
        '
        'frmNyukinAutoSet
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(494, 222)
        Me.Controls.Add(Me.pctLogo)
        Me.Controls.Add(Me.lblTime)
        Me.Controls.Add(Me.oDate)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.NumericUpDownMM)
        Me.Controls.Add(Me.NumericUpDownHH)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cboNmoney)
        Me.Controls.Add(Me.Label1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNyukinAutoSet"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "自動入金予約"
        CType(Me.NumericUpDownHH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownMM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cboNmoney As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownHH As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownMM As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents cmdCancel As Button
    Friend WithEvents oDate As DateTimePicker
    Friend WithEvents lblTime As Label
    Friend WithEvents Timer1 As Timer
    Friend WithEvents pctLogo As System.Windows.Forms.PictureBox
End Class
