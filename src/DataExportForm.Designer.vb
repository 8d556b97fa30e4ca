<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class DataExportForm
  Inherits System.Windows.Forms.Form

  'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
  <System.Diagnostics.DebuggerNonUserCode()>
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
  <System.Diagnostics.DebuggerStepThrough()>
  Private Sub InitializeComponent()
    Me.cmdSTART = New System.Windows.Forms.Button()
    Me.cmdClose = New System.Windows.Forms.Button()
    Me.CommonDialog1Save = New System.Windows.Forms.SaveFileDialog()
    Me.cmdDir = New System.Windows.Forms.Button()
    Me.oDateFrom = New System.Windows.Forms.DateTimePicker()
    Me.oDateTo = New System.Windows.Forms.DateTimePicker()
    Me.lblWk = New System.Windows.Forms.Label()
    Me.SuspendLayout()
    '
    'cmdSTART
    '
    Me.cmdSTART.ForeColor = System.Drawing.Color.Black
    Me.cmdSTART.Location = New System.Drawing.Point(216, 130)
    Me.cmdSTART.Name = "cmdSTART"
    Me.cmdSTART.Size = New System.Drawing.Size(80, 30)
    Me.cmdSTART.TabIndex = 1
    Me.cmdSTART.Text = "開始"
    Me.cmdSTART.UseVisualStyleBackColor = True
    '
    'cmdClose
    '
    Me.cmdClose.ForeColor = System.Drawing.Color.Black
    Me.cmdClose.Location = New System.Drawing.Point(302, 130)
    Me.cmdClose.Name = "cmdClose"
    Me.cmdClose.Size = New System.Drawing.Size(80, 30)
    Me.cmdClose.TabIndex = 4
    Me.cmdClose.Text = "閉じる"
    Me.cmdClose.UseVisualStyleBackColor = True
    '
    'cmdDir
    '
    Me.cmdDir.ForeColor = System.Drawing.Color.Black
    Me.cmdDir.Location = New System.Drawing.Point(12, 130)
    Me.cmdDir.Name = "cmdDir"
    Me.cmdDir.Size = New System.Drawing.Size(80, 30)
    Me.cmdDir.TabIndex = 212
    Me.cmdDir.Text = "データフォルダ"
    Me.cmdDir.UseVisualStyleBackColor = True
    '
    'oDateFrom
    '
    Me.oDateFrom.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.oDateFrom.Location = New System.Drawing.Point(12, 12)
    Me.oDateFrom.MinDate = New Date(2001, 1, 1, 0, 0, 0, 0)
    Me.oDateFrom.Name = "oDateFrom"
    Me.oDateFrom.Size = New System.Drawing.Size(153, 22)
    Me.oDateFrom.TabIndex = 213
    '
    'oDateTo
    '
    Me.oDateTo.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.oDateTo.Location = New System.Drawing.Point(213, 12)
    Me.oDateTo.MinDate = New Date(2001, 1, 1, 0, 0, 0, 0)
    Me.oDateTo.Name = "oDateTo"
    Me.oDateTo.Size = New System.Drawing.Size(153, 22)
    Me.oDateTo.TabIndex = 214
    '
    'lblWk
    '
    Me.lblWk.BackColor = System.Drawing.Color.Transparent
    Me.lblWk.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.lblWk.ForeColor = System.Drawing.Color.Black
    Me.lblWk.Location = New System.Drawing.Point(173, 11)
    Me.lblWk.Name = "lblWk"
    Me.lblWk.Size = New System.Drawing.Size(32, 25)
    Me.lblWk.TabIndex = 215
    Me.lblWk.Text = "～"
    Me.lblWk.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'frmDataExport
    '
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
    Me.ClientSize = New System.Drawing.Size(394, 172)
    Me.Controls.Add(Me.lblWk)
    Me.Controls.Add(Me.oDateTo)
    Me.Controls.Add(Me.oDateFrom)
    Me.Controls.Add(Me.cmdDir)
    Me.Controls.Add(Me.cmdClose)
    Me.Controls.Add(Me.cmdSTART)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmDataExport"
    Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "データ出力"
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents cmdSTART As System.Windows.Forms.Button
  Friend WithEvents cmdClose As System.Windows.Forms.Button
  Public WithEvents CommonDialog1Save As System.Windows.Forms.SaveFileDialog
  Friend WithEvents cmdDir As System.Windows.Forms.Button
  Friend WithEvents oDateFrom As System.Windows.Forms.DateTimePicker
  Friend WithEvents oDateTo As System.Windows.Forms.DateTimePicker
  Friend WithEvents lblWk As System.Windows.Forms.Label
End Class
