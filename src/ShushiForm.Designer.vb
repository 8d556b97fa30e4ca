<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ShushiForm
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Public CommonDialog1Save As System.Windows.Forms.SaveFileDialog
    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CommonDialog1Save = New System.Windows.Forms.SaveFileDialog()
        Me.cmdClear = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.lblTotalToshikinTitle = New System.Windows.Forms.Label()
        Me.lblTotalToshikin = New System.Windows.Forms.Label()
        Me.lblTotalHaraimodoshi = New System.Windows.Forms.Label()
        Me.lblTotalHaraimodoshiTitle = New System.Windows.Forms.Label()
        Me.lblShushiTitle = New System.Windows.Forms.Label()
        Me.lblShushi = New System.Windows.Forms.Label()
        Me.VScrollShushi = New System.Windows.Forms.VScrollBar()
        Me.SuspendLayout()
        '
        'cmdClear
        '
        Me.cmdClear.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClear.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClear.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdClear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClear.Location = New System.Drawing.Point(416, 530)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClear.Size = New System.Drawing.Size(80, 30)
        Me.cmdClear.TabIndex = 1
        Me.cmdClear.Text = "クリア"
        Me.cmdClear.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClose.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClose.Location = New System.Drawing.Point(502, 530)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClose.Size = New System.Drawing.Size(80, 30)
        Me.cmdClose.TabIndex = 0
        Me.cmdClose.Text = "閉じる"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'lblTotalToshikinTitle
        '
        Me.lblTotalToshikinTitle.BackColor = System.Drawing.Color.RoyalBlue
        Me.lblTotalToshikinTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTotalToshikinTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalToshikinTitle.ForeColor = System.Drawing.Color.White
        Me.lblTotalToshikinTitle.Location = New System.Drawing.Point(339, 437)
        Me.lblTotalToshikinTitle.Margin = New System.Windows.Forms.Padding(1)
        Me.lblTotalToshikinTitle.Name = "lblTotalToshikinTitle"
        Me.lblTotalToshikinTitle.Padding = New System.Windows.Forms.Padding(1)
        Me.lblTotalToshikinTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTotalToshikinTitle.Size = New System.Drawing.Size(91, 25)
        Me.lblTotalToshikinTitle.TabIndex = 6
        Me.lblTotalToshikinTitle.Text = "投資金額合計"
        Me.lblTotalToshikinTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTotalToshikin
        '
        Me.lblTotalToshikin.BackColor = System.Drawing.Color.White
        Me.lblTotalToshikin.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTotalToshikin.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalToshikin.ForeColor = System.Drawing.Color.Black
        Me.lblTotalToshikin.Location = New System.Drawing.Point(432, 437)
        Me.lblTotalToshikin.Margin = New System.Windows.Forms.Padding(1)
        Me.lblTotalToshikin.Name = "lblTotalToshikin"
        Me.lblTotalToshikin.Padding = New System.Windows.Forms.Padding(1)
        Me.lblTotalToshikin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTotalToshikin.Size = New System.Drawing.Size(150, 25)
        Me.lblTotalToshikin.TabIndex = 5
        Me.lblTotalToshikin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalHaraimodoshi
        '
        Me.lblTotalHaraimodoshi.BackColor = System.Drawing.Color.White
        Me.lblTotalHaraimodoshi.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTotalHaraimodoshi.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalHaraimodoshi.ForeColor = System.Drawing.Color.Black
        Me.lblTotalHaraimodoshi.Location = New System.Drawing.Point(432, 464)
        Me.lblTotalHaraimodoshi.Margin = New System.Windows.Forms.Padding(1)
        Me.lblTotalHaraimodoshi.Name = "lblTotalHaraimodoshi"
        Me.lblTotalHaraimodoshi.Padding = New System.Windows.Forms.Padding(1)
        Me.lblTotalHaraimodoshi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTotalHaraimodoshi.Size = New System.Drawing.Size(150, 25)
        Me.lblTotalHaraimodoshi.TabIndex = 4
        Me.lblTotalHaraimodoshi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalHaraimodoshiTitle
        '
        Me.lblTotalHaraimodoshiTitle.BackColor = System.Drawing.Color.RoyalBlue
        Me.lblTotalHaraimodoshiTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTotalHaraimodoshiTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalHaraimodoshiTitle.ForeColor = System.Drawing.Color.White
        Me.lblTotalHaraimodoshiTitle.Location = New System.Drawing.Point(339, 464)
        Me.lblTotalHaraimodoshiTitle.Margin = New System.Windows.Forms.Padding(1)
        Me.lblTotalHaraimodoshiTitle.Name = "lblTotalHaraimodoshiTitle"
        Me.lblTotalHaraimodoshiTitle.Padding = New System.Windows.Forms.Padding(1)
        Me.lblTotalHaraimodoshiTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTotalHaraimodoshiTitle.Size = New System.Drawing.Size(91, 25)
        Me.lblTotalHaraimodoshiTitle.TabIndex = 3
        Me.lblTotalHaraimodoshiTitle.Text = "払戻金額合計"
        Me.lblTotalHaraimodoshiTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblShushiTitle
        '
        Me.lblShushiTitle.BackColor = System.Drawing.Color.RoyalBlue
        Me.lblShushiTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShushiTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShushiTitle.ForeColor = System.Drawing.Color.White
        Me.lblShushiTitle.Location = New System.Drawing.Point(339, 491)
        Me.lblShushiTitle.Margin = New System.Windows.Forms.Padding(1)
        Me.lblShushiTitle.Name = "lblShushiTitle"
        Me.lblShushiTitle.Padding = New System.Windows.Forms.Padding(1)
        Me.lblShushiTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShushiTitle.Size = New System.Drawing.Size(91, 25)
        Me.lblShushiTitle.TabIndex = 2
        Me.lblShushiTitle.Text = "収支金額合計"
        Me.lblShushiTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblShushi
        '
        Me.lblShushi.BackColor = System.Drawing.Color.White
        Me.lblShushi.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShushi.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShushi.ForeColor = System.Drawing.Color.Black
        Me.lblShushi.Location = New System.Drawing.Point(432, 491)
        Me.lblShushi.Margin = New System.Windows.Forms.Padding(1)
        Me.lblShushi.Name = "lblShushi"
        Me.lblShushi.Padding = New System.Windows.Forms.Padding(1)
        Me.lblShushi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShushi.Size = New System.Drawing.Size(150, 25)
        Me.lblShushi.TabIndex = 1
        Me.lblShushi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'VScrollShushi
        '
        Me.VScrollShushi.Cursor = System.Windows.Forms.Cursors.Default
        Me.VScrollShushi.LargeChange = 1
        Me.VScrollShushi.Location = New System.Drawing.Point(522, 26)
        Me.VScrollShushi.Maximum = 0
        Me.VScrollShushi.Name = "VScrollShushi"
        Me.VScrollShushi.Size = New System.Drawing.Size(20, 166)
        Me.VScrollShushi.TabIndex = 23
        '
        'ShushiForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(594, 572)
        Me.Controls.Add(Me.VScrollShushi)
        Me.Controls.Add(Me.cmdClear)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.lblTotalToshikinTitle)
        Me.Controls.Add(Me.lblTotalToshikin)
        Me.Controls.Add(Me.lblTotalHaraimodoshi)
        Me.Controls.Add(Me.lblTotalHaraimodoshiTitle)
        Me.Controls.Add(Me.lblShushiTitle)
        Me.Controls.Add(Me.lblShushi)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmShushi"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "収支表"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdClear As Button
    Friend WithEvents cmdClose As Button
    Friend WithEvents lblTotalToshikinTitle As Label
    Friend WithEvents lblTotalToshikin As Label
    Friend WithEvents lblTotalHaraimodoshi As Label
    Friend WithEvents lblTotalHaraimodoshiTitle As Label
    Friend WithEvents lblShushiTitle As Label
    Friend WithEvents lblShushi As Label
    Friend WithEvents VScrollShushi As VScrollBar
End Class
