<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OsusumeRaceForm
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
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.optOsusumeRace1 = New System.Windows.Forms.RadioButton()
        Me.optOsusumeRace2 = New System.Windows.Forms.RadioButton()
        Me.optOsusumeRace3 = New System.Windows.Forms.RadioButton()
        Me.optOsusumeRace4 = New System.Windows.Forms.RadioButton()
        Me.optOsusumeRace5 = New System.Windows.Forms.RadioButton()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.Color.Black
        Me.cmdCancel.Location = New System.Drawing.Point(302, 180)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(80, 30)
        Me.cmdCancel.TabIndex = 9
        Me.cmdCancel.Text = "キャンセル"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdOK.ForeColor = System.Drawing.Color.Black
        Me.cmdOK.Location = New System.Drawing.Point(216, 180)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(80, 30)
        Me.cmdOK.TabIndex = 8
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'optOsusumeRace1
        '
        Me.optOsusumeRace1.AutoSize = True
        Me.optOsusumeRace1.BackColor = System.Drawing.Color.Transparent
        Me.optOsusumeRace1.Cursor = System.Windows.Forms.Cursors.Default
        Me.optOsusumeRace1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.optOsusumeRace1.ForeColor = System.Drawing.Color.Black
        Me.optOsusumeRace1.Location = New System.Drawing.Point(12, 12)
        Me.optOsusumeRace1.Name = "optOsusumeRace1"
        Me.optOsusumeRace1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optOsusumeRace1.Size = New System.Drawing.Size(179, 16)
        Me.optOsusumeRace1.TabIndex = 10
        Me.optOsusumeRace1.Text = "お勧めコース１「進入固定」"
        Me.optOsusumeRace1.UseVisualStyleBackColor = False
        '
        'optOsusumeRace2
        '
        Me.optOsusumeRace2.AutoSize = True
        Me.optOsusumeRace2.BackColor = System.Drawing.Color.Transparent
        Me.optOsusumeRace2.Cursor = System.Windows.Forms.Cursors.Default
        Me.optOsusumeRace2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.optOsusumeRace2.ForeColor = System.Drawing.Color.Black
        Me.optOsusumeRace2.Location = New System.Drawing.Point(12, 44)
        Me.optOsusumeRace2.Name = "optOsusumeRace2"
        Me.optOsusumeRace2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optOsusumeRace2.Size = New System.Drawing.Size(347, 16)
        Me.optOsusumeRace2.TabIndex = 11
        Me.optOsusumeRace2.Text = "お勧めコース２「ＳＧ,Ｇ１,Ｇ２Ｇ３」（初日 or 最終日）"
        Me.optOsusumeRace2.UseVisualStyleBackColor = False
        '
        'optOsusumeRace3
        '
        Me.optOsusumeRace3.AutoSize = True
        Me.optOsusumeRace3.BackColor = System.Drawing.Color.Transparent
        Me.optOsusumeRace3.Cursor = System.Windows.Forms.Cursors.Default
        Me.optOsusumeRace3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.optOsusumeRace3.ForeColor = System.Drawing.Color.Black
        Me.optOsusumeRace3.Location = New System.Drawing.Point(12, 76)
        Me.optOsusumeRace3.Name = "optOsusumeRace3"
        Me.optOsusumeRace3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optOsusumeRace3.Size = New System.Drawing.Size(263, 16)
        Me.optOsusumeRace3.TabIndex = 12
        Me.optOsusumeRace3.Text = "お勧めコース３「Ａ１,エンジン４０%以上」"
        Me.optOsusumeRace3.UseVisualStyleBackColor = False
        '
        'optOsusumeRace4
        '
        Me.optOsusumeRace4.AutoSize = True
        Me.optOsusumeRace4.BackColor = System.Drawing.Color.Transparent
        Me.optOsusumeRace4.Cursor = System.Windows.Forms.Cursors.Default
        Me.optOsusumeRace4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.optOsusumeRace4.ForeColor = System.Drawing.Color.Black
        Me.optOsusumeRace4.Location = New System.Drawing.Point(12, 108)
        Me.optOsusumeRace4.Name = "optOsusumeRace4"
        Me.optOsusumeRace4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optOsusumeRace4.Size = New System.Drawing.Size(203, 16)
        Me.optOsusumeRace4.TabIndex = 13
        Me.optOsusumeRace4.Text = "お勧めコース４「アビリティ６」"
        Me.optOsusumeRace4.UseVisualStyleBackColor = False
        '
        'optOsusumeRace5
        '
        Me.optOsusumeRace5.AutoSize = True
        Me.optOsusumeRace5.BackColor = System.Drawing.Color.Transparent
        Me.optOsusumeRace5.Cursor = System.Windows.Forms.Cursors.Default
        Me.optOsusumeRace5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.optOsusumeRace5.ForeColor = System.Drawing.Color.Black
        Me.optOsusumeRace5.Location = New System.Drawing.Point(12, 140)
        Me.optOsusumeRace5.Name = "optOsusumeRace5"
        Me.optOsusumeRace5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optOsusumeRace5.Size = New System.Drawing.Size(203, 16)
        Me.optOsusumeRace5.TabIndex = 14
        Me.optOsusumeRace5.Text = "お勧めコース５「アビリティ７」"
        Me.optOsusumeRace5.UseVisualStyleBackColor = False
        '
        'frmOsusumeRace
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(394, 222)
        Me.Controls.Add(Me.optOsusumeRace5)
        Me.Controls.Add(Me.optOsusumeRace4)
        Me.Controls.Add(Me.optOsusumeRace3)
        Me.Controls.Add(Me.optOsusumeRace2)
        Me.Controls.Add(Me.optOsusumeRace1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOsusumeRace"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "お勧めコース取り"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents optOsusumeRace1 As System.Windows.Forms.RadioButton
    Friend WithEvents optOsusumeRace2 As System.Windows.Forms.RadioButton
    Friend WithEvents optOsusumeRace3 As System.Windows.Forms.RadioButton
    Friend WithEvents optOsusumeRace4 As System.Windows.Forms.RadioButton
    Friend WithEvents optOsusumeRace5 As System.Windows.Forms.RadioButton
End Class
