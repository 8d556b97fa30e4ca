<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DataImportForm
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
        Me.CommonDialog1Save = New System.Windows.Forms.SaveFileDialog()
        Me.lblCnt = New System.Windows.Forms.Label()
        Me.cmdAllCheckOFF = New System.Windows.Forms.Button()
        Me.cmdAllCheckON = New System.Windows.Forms.Button()
        Me.chkLstYYYYMM = New System.Windows.Forms.CheckedListBox()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.cmdImport = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.SuspendLayout()
        '
        'lblCnt
        '
        Me.lblCnt.BackColor = System.Drawing.Color.Transparent
        Me.lblCnt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCnt.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCnt.ForeColor = System.Drawing.Color.Black
        Me.lblCnt.Location = New System.Drawing.Point(12, 407)
        Me.lblCnt.Name = "lblCnt"
        Me.lblCnt.Size = New System.Drawing.Size(90, 73)
        Me.lblCnt.TabIndex = 19
        Me.lblCnt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdAllCheckOFF
        '
        Me.cmdAllCheckOFF.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAllCheckOFF.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdAllCheckOFF.Location = New System.Drawing.Point(76, 12)
        Me.cmdAllCheckOFF.Name = "cmdAllCheckOFF"
        Me.cmdAllCheckOFF.Size = New System.Drawing.Size(60, 25)
        Me.cmdAllCheckOFF.TabIndex = 18
        Me.cmdAllCheckOFF.Text = "全OFF"
        Me.cmdAllCheckOFF.UseVisualStyleBackColor = False
        '
        'cmdAllCheckON
        '
        Me.cmdAllCheckON.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAllCheckON.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdAllCheckON.Location = New System.Drawing.Point(12, 12)
        Me.cmdAllCheckON.Name = "cmdAllCheckON"
        Me.cmdAllCheckON.Size = New System.Drawing.Size(60, 25)
        Me.cmdAllCheckON.TabIndex = 17
        Me.cmdAllCheckON.Text = "全ON"
        Me.cmdAllCheckON.UseVisualStyleBackColor = False
        '
        'chkLstYYYYMM
        '
        Me.chkLstYYYYMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkLstYYYYMM.FormattingEnabled = True
        Me.chkLstYYYYMM.Location = New System.Drawing.Point(12, 43)
        Me.chkLstYYYYMM.MultiColumn = True
        Me.chkLstYYYYMM.Name = "chkLstYYYYMM"
        Me.chkLstYYYYMM.Size = New System.Drawing.Size(770, 361)
        Me.chkLstYYYYMM.TabIndex = 16
        '
        'cmdClose
        '
        Me.cmdClose.ForeColor = System.Drawing.Color.Black
        Me.cmdClose.Location = New System.Drawing.Point(702, 530)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(80, 30)
        Me.cmdClose.TabIndex = 14
        Me.cmdClose.Text = "閉じる"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'lblMsg
        '
        Me.lblMsg.BackColor = System.Drawing.Color.Transparent
        Me.lblMsg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMsg.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMsg.ForeColor = System.Drawing.Color.Black
        Me.lblMsg.Location = New System.Drawing.Point(108, 407)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(674, 73)
        Me.lblMsg.TabIndex = 13
        '
        'cmdImport
        '
        Me.cmdImport.ForeColor = System.Drawing.Color.Black
        Me.cmdImport.Location = New System.Drawing.Point(616, 530)
        Me.cmdImport.Name = "cmdImport"
        Me.cmdImport.Size = New System.Drawing.Size(80, 30)
        Me.cmdImport.TabIndex = 11
        Me.cmdImport.Text = "開始"
        Me.cmdImport.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 483)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(770, 27)
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.ProgressBar1.TabIndex = 21
        Me.ProgressBar1.Visible = False
        '
        'frmDataImport
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(794, 572)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.lblCnt)
        Me.Controls.Add(Me.cmdAllCheckOFF)
        Me.Controls.Add(Me.cmdAllCheckON)
        Me.Controls.Add(Me.chkLstYYYYMM)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.cmdImport)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmDataImport"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "データ取込"
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents CommonDialog1Save As System.Windows.Forms.SaveFileDialog
    Friend WithEvents lblCnt As System.Windows.Forms.Label
    Friend WithEvents cmdAllCheckOFF As System.Windows.Forms.Button
    Friend WithEvents cmdAllCheckON As System.Windows.Forms.Button
    Friend WithEvents chkLstYYYYMM As System.Windows.Forms.CheckedListBox
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents cmdImport As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
End Class
