<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class NyuShukkinZandakaForm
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
        Me.cmdNyukin = New System.Windows.Forms.Button
        Me.cboNmoney = New System.Windows.Forms.ComboBox
        Me.cmdClose = New System.Windows.Forms.Button
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmdClear = New System.Windows.Forms.Button
        Me.cmdZandaka = New System.Windows.Forms.Button
        Me.lblInfo6Value = New System.Windows.Forms.Label
        Me.lblInfo5Value = New System.Windows.Forms.Label
        Me.lblInfo4Value = New System.Windows.Forms.Label
        Me.lblInfo3Value = New System.Windows.Forms.Label
        Me.lblInfo2Value = New System.Windows.Forms.Label
        Me.lblInfo1Value = New System.Windows.Forms.Label
        Me.lblinfo6Title = New System.Windows.Forms.Label
        Me.lblinfo5Title = New System.Windows.Forms.Label
        Me.lblinfo4Title = New System.Windows.Forms.Label
        Me.lblinfo3Title = New System.Windows.Forms.Label
        Me.lblinfo2Title = New System.Windows.Forms.Label
        Me.lblinfo1Title = New System.Windows.Forms.Label
        Me.cmdSeisan = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdNyukin
        '
        Me.cmdNyukin.BackColor = System.Drawing.SystemColors.Control
        Me.cmdNyukin.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNyukin.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdNyukin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNyukin.Location = New System.Drawing.Point(20, 55)
        Me.cmdNyukin.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdNyukin.Name = "cmdNyukin"
        Me.cmdNyukin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdNyukin.Size = New System.Drawing.Size(100, 30)
        Me.cmdNyukin.TabIndex = 39
        Me.cmdNyukin.Text = "入金実行"
        Me.cmdNyukin.UseVisualStyleBackColor = True
        '
        'cboNmoney
        '
        Me.cboNmoney.BackColor = System.Drawing.Color.White
        Me.cboNmoney.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboNmoney.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNmoney.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboNmoney.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboNmoney.Location = New System.Drawing.Point(20, 20)
        Me.cboNmoney.Margin = New System.Windows.Forms.Padding(2)
        Me.cboNmoney.Name = "cboNmoney"
        Me.cboNmoney.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboNmoney.Size = New System.Drawing.Size(94, 20)
        Me.cboNmoney.TabIndex = 38
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClose.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClose.Location = New System.Drawing.Point(283, 307)
        Me.cmdClose.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClose.Size = New System.Drawing.Size(100, 30)
        Me.cmdClose.TabIndex = 45
        Me.cmdClose.TabStop = False
        Me.cmdClose.Text = "閉じる"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Enabled = False
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 310)
        Me.ProgressBar1.Margin = New System.Windows.Forms.Padding(2)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(188, 25)
        Me.ProgressBar1.TabIndex = 46
        Me.ProgressBar1.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(122, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(17, 12)
        Me.Label1.TabIndex = 47
        Me.Label1.Text = "円"
        '
        'cmdClear
        '
        Me.cmdClear.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClear.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClear.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdClear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClear.Location = New System.Drawing.Point(139, 206)
        Me.cmdClear.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClear.Size = New System.Drawing.Size(100, 30)
        Me.cmdClear.TabIndex = 51
        Me.cmdClear.Text = "内容クリア"
        Me.cmdClear.UseVisualStyleBackColor = True
        '
        'cmdZandaka
        '
        Me.cmdZandaka.BackColor = System.Drawing.SystemColors.Control
        Me.cmdZandaka.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdZandaka.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdZandaka.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdZandaka.Location = New System.Drawing.Point(243, 206)
        Me.cmdZandaka.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdZandaka.Name = "cmdZandaka"
        Me.cmdZandaka.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdZandaka.Size = New System.Drawing.Size(100, 30)
        Me.cmdZandaka.TabIndex = 50
        Me.cmdZandaka.Text = "最新情報"
        Me.cmdZandaka.UseVisualStyleBackColor = True
        '
        'lblInfo6Value
        '
        Me.lblInfo6Value.BackColor = System.Drawing.Color.White
        Me.lblInfo6Value.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblInfo6Value.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblInfo6Value.ForeColor = System.Drawing.Color.Black
        Me.lblInfo6Value.Location = New System.Drawing.Point(173, 143)
        Me.lblInfo6Value.Margin = New System.Windows.Forms.Padding(0)
        Me.lblInfo6Value.Name = "lblInfo6Value"
        Me.lblInfo6Value.Padding = New System.Windows.Forms.Padding(5)
        Me.lblInfo6Value.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblInfo6Value.Size = New System.Drawing.Size(170, 25)
        Me.lblInfo6Value.TabIndex = 63
        Me.lblInfo6Value.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblInfo5Value
        '
        Me.lblInfo5Value.BackColor = System.Drawing.Color.White
        Me.lblInfo5Value.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblInfo5Value.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblInfo5Value.ForeColor = System.Drawing.Color.Black
        Me.lblInfo5Value.Location = New System.Drawing.Point(173, 118)
        Me.lblInfo5Value.Margin = New System.Windows.Forms.Padding(0)
        Me.lblInfo5Value.Name = "lblInfo5Value"
        Me.lblInfo5Value.Padding = New System.Windows.Forms.Padding(5)
        Me.lblInfo5Value.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblInfo5Value.Size = New System.Drawing.Size(170, 25)
        Me.lblInfo5Value.TabIndex = 62
        Me.lblInfo5Value.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblInfo4Value
        '
        Me.lblInfo4Value.BackColor = System.Drawing.Color.White
        Me.lblInfo4Value.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblInfo4Value.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblInfo4Value.ForeColor = System.Drawing.Color.Black
        Me.lblInfo4Value.Location = New System.Drawing.Point(173, 93)
        Me.lblInfo4Value.Margin = New System.Windows.Forms.Padding(0)
        Me.lblInfo4Value.Name = "lblInfo4Value"
        Me.lblInfo4Value.Padding = New System.Windows.Forms.Padding(5)
        Me.lblInfo4Value.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblInfo4Value.Size = New System.Drawing.Size(170, 25)
        Me.lblInfo4Value.TabIndex = 61
        Me.lblInfo4Value.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblInfo3Value
        '
        Me.lblInfo3Value.BackColor = System.Drawing.Color.White
        Me.lblInfo3Value.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblInfo3Value.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblInfo3Value.ForeColor = System.Drawing.Color.Black
        Me.lblInfo3Value.Location = New System.Drawing.Point(173, 68)
        Me.lblInfo3Value.Margin = New System.Windows.Forms.Padding(0)
        Me.lblInfo3Value.Name = "lblInfo3Value"
        Me.lblInfo3Value.Padding = New System.Windows.Forms.Padding(5)
        Me.lblInfo3Value.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblInfo3Value.Size = New System.Drawing.Size(170, 25)
        Me.lblInfo3Value.TabIndex = 60
        Me.lblInfo3Value.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblInfo2Value
        '
        Me.lblInfo2Value.BackColor = System.Drawing.Color.White
        Me.lblInfo2Value.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblInfo2Value.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblInfo2Value.ForeColor = System.Drawing.Color.Black
        Me.lblInfo2Value.Location = New System.Drawing.Point(173, 43)
        Me.lblInfo2Value.Margin = New System.Windows.Forms.Padding(0)
        Me.lblInfo2Value.Name = "lblInfo2Value"
        Me.lblInfo2Value.Padding = New System.Windows.Forms.Padding(5)
        Me.lblInfo2Value.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblInfo2Value.Size = New System.Drawing.Size(170, 25)
        Me.lblInfo2Value.TabIndex = 59
        Me.lblInfo2Value.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblInfo1Value
        '
        Me.lblInfo1Value.BackColor = System.Drawing.Color.White
        Me.lblInfo1Value.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblInfo1Value.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblInfo1Value.ForeColor = System.Drawing.Color.Black
        Me.lblInfo1Value.Location = New System.Drawing.Point(173, 18)
        Me.lblInfo1Value.Margin = New System.Windows.Forms.Padding(0)
        Me.lblInfo1Value.Name = "lblInfo1Value"
        Me.lblInfo1Value.Padding = New System.Windows.Forms.Padding(5)
        Me.lblInfo1Value.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblInfo1Value.Size = New System.Drawing.Size(170, 25)
        Me.lblInfo1Value.TabIndex = 58
        Me.lblInfo1Value.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblinfo6Title
        '
        Me.lblinfo6Title.BackColor = System.Drawing.Color.RoyalBlue
        Me.lblinfo6Title.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblinfo6Title.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblinfo6Title.ForeColor = System.Drawing.Color.White
        Me.lblinfo6Title.Location = New System.Drawing.Point(20, 143)
        Me.lblinfo6Title.Margin = New System.Windows.Forms.Padding(0)
        Me.lblinfo6Title.Name = "lblinfo6Title"
        Me.lblinfo6Title.Padding = New System.Windows.Forms.Padding(5)
        Me.lblinfo6Title.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblinfo6Title.Size = New System.Drawing.Size(150, 25)
        Me.lblinfo6Title.TabIndex = 57
        Me.lblinfo6Title.Text = "購入可能金額"
        Me.lblinfo6Title.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblinfo5Title
        '
        Me.lblinfo5Title.BackColor = System.Drawing.Color.RoyalBlue
        Me.lblinfo5Title.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblinfo5Title.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblinfo5Title.ForeColor = System.Drawing.Color.White
        Me.lblinfo5Title.Location = New System.Drawing.Point(20, 118)
        Me.lblinfo5Title.Margin = New System.Windows.Forms.Padding(0)
        Me.lblinfo5Title.Name = "lblinfo5Title"
        Me.lblinfo5Title.Padding = New System.Windows.Forms.Padding(5)
        Me.lblinfo5Title.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblinfo5Title.Size = New System.Drawing.Size(150, 25)
        Me.lblinfo5Title.TabIndex = 56
        Me.lblinfo5Title.Text = "購入可能ベット数"
        Me.lblinfo5Title.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblinfo4Title
        '
        Me.lblinfo4Title.BackColor = System.Drawing.Color.RoyalBlue
        Me.lblinfo4Title.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblinfo4Title.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblinfo4Title.ForeColor = System.Drawing.Color.White
        Me.lblinfo4Title.Location = New System.Drawing.Point(20, 93)
        Me.lblinfo4Title.Margin = New System.Windows.Forms.Padding(0)
        Me.lblinfo4Title.Name = "lblinfo4Title"
        Me.lblinfo4Title.Padding = New System.Windows.Forms.Padding(5)
        Me.lblinfo4Title.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblinfo4Title.Size = New System.Drawing.Size(150, 25)
        Me.lblinfo4Title.TabIndex = 55
        Me.lblinfo4Title.Text = "現在購入限度額"
        Me.lblinfo4Title.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblinfo3Title
        '
        Me.lblinfo3Title.BackColor = System.Drawing.Color.RoyalBlue
        Me.lblinfo3Title.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblinfo3Title.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblinfo3Title.ForeColor = System.Drawing.Color.White
        Me.lblinfo3Title.Location = New System.Drawing.Point(20, 68)
        Me.lblinfo3Title.Margin = New System.Windows.Forms.Padding(0)
        Me.lblinfo3Title.Name = "lblinfo3Title"
        Me.lblinfo3Title.Padding = New System.Windows.Forms.Padding(5)
        Me.lblinfo3Title.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblinfo3Title.Size = New System.Drawing.Size(150, 25)
        Me.lblinfo3Title.TabIndex = 54
        Me.lblinfo3Title.Text = "本日払戻金額"
        Me.lblinfo3Title.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblinfo2Title
        '
        Me.lblinfo2Title.BackColor = System.Drawing.Color.RoyalBlue
        Me.lblinfo2Title.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblinfo2Title.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblinfo2Title.ForeColor = System.Drawing.Color.White
        Me.lblinfo2Title.Location = New System.Drawing.Point(20, 43)
        Me.lblinfo2Title.Margin = New System.Windows.Forms.Padding(0)
        Me.lblinfo2Title.Name = "lblinfo2Title"
        Me.lblinfo2Title.Padding = New System.Windows.Forms.Padding(5)
        Me.lblinfo2Title.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblinfo2Title.Size = New System.Drawing.Size(150, 25)
        Me.lblinfo2Title.TabIndex = 53
        Me.lblinfo2Title.Text = "本日購入金額"
        Me.lblinfo2Title.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblinfo1Title
        '
        Me.lblinfo1Title.BackColor = System.Drawing.Color.RoyalBlue
        Me.lblinfo1Title.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblinfo1Title.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblinfo1Title.ForeColor = System.Drawing.Color.White
        Me.lblinfo1Title.Location = New System.Drawing.Point(20, 18)
        Me.lblinfo1Title.Margin = New System.Windows.Forms.Padding(0)
        Me.lblinfo1Title.Name = "lblinfo1Title"
        Me.lblinfo1Title.Padding = New System.Windows.Forms.Padding(5)
        Me.lblinfo1Title.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblinfo1Title.Size = New System.Drawing.Size(150, 25)
        Me.lblinfo1Title.TabIndex = 52
        Me.lblinfo1Title.Text = "初期購入限度金額"
        Me.lblinfo1Title.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdSeisan
        '
        Me.cmdSeisan.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSeisan.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSeisan.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdSeisan.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSeisan.Location = New System.Drawing.Point(20, 20)
        Me.cmdSeisan.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdSeisan.Name = "cmdSeisan"
        Me.cmdSeisan.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSeisan.Size = New System.Drawing.Size(100, 30)
        Me.cmdSeisan.TabIndex = 66
        Me.cmdSeisan.Text = "精算実行"
        Me.cmdSeisan.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(10, 10)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Padding = New System.Drawing.Point(15, 10)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(371, 288)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.lblinfo1Title)
        Me.TabPage1.Controls.Add(Me.lblinfo2Title)
        Me.TabPage1.Controls.Add(Me.cmdZandaka)
        Me.TabPage1.Controls.Add(Me.cmdClear)
        Me.TabPage1.Controls.Add(Me.lblinfo3Title)
        Me.TabPage1.Controls.Add(Me.lblinfo4Title)
        Me.TabPage1.Controls.Add(Me.lblInfo6Value)
        Me.TabPage1.Controls.Add(Me.lblinfo5Title)
        Me.TabPage1.Controls.Add(Me.lblInfo5Value)
        Me.TabPage1.Controls.Add(Me.lblinfo6Title)
        Me.TabPage1.Controls.Add(Me.lblInfo4Value)
        Me.TabPage1.Controls.Add(Me.lblInfo1Value)
        Me.TabPage1.Controls.Add(Me.lblInfo3Value)
        Me.TabPage1.Controls.Add(Me.lblInfo2Value)
        Me.TabPage1.Location = New System.Drawing.Point(4, 37)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(363, 247)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "残高照会"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.cmdNyukin)
        Me.TabPage2.Controls.Add(Me.cboNmoney)
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 37)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(363, 247)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "入金指示"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me.cmdSeisan)
        Me.TabPage3.Location = New System.Drawing.Point(4, 37)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(363, 247)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "精算指示"
        '
        'NyuShukkinZandakaForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(394, 348)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.ProgressBar1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "NyuShukkinZandakaForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "入出金残高照会"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdNyukin As System.Windows.Forms.Button
    Friend WithEvents cboNmoney As System.Windows.Forms.ComboBox
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdClear As System.Windows.Forms.Button
    Friend WithEvents cmdZandaka As System.Windows.Forms.Button
    Friend WithEvents lblInfo6Value As System.Windows.Forms.Label
    Friend WithEvents lblInfo5Value As System.Windows.Forms.Label
    Friend WithEvents lblInfo4Value As System.Windows.Forms.Label
    Friend WithEvents lblInfo3Value As System.Windows.Forms.Label
    Friend WithEvents lblInfo2Value As System.Windows.Forms.Label
    Friend WithEvents lblInfo1Value As System.Windows.Forms.Label
    Friend WithEvents lblinfo6Title As System.Windows.Forms.Label
    Friend WithEvents lblinfo5Title As System.Windows.Forms.Label
    Friend WithEvents lblinfo4Title As System.Windows.Forms.Label
    Friend WithEvents lblinfo3Title As System.Windows.Forms.Label
    Friend WithEvents lblinfo2Title As System.Windows.Forms.Label
    Friend WithEvents lblinfo1Title As System.Windows.Forms.Label
    Friend WithEvents cmdSeisan As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
End Class
