Partial Class MainForm
    Inherits System.Windows.Forms.Form

#Region "コンポーネント デザイナーで生成されたコード"
    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.cmdAllCheckON = New System.Windows.Forms.Button()
        Me.cmdAllCheckOFF = New System.Windows.Forms.Button()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButtonLoginSet = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator101 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonDataBaseMaintenance = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator102 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonOfficialHp = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator103 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonMessage = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonTokusenMessage1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonTokusenMessage2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator104 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonDataExport = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator105 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonDataImport = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButtonCheck = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator106 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonAutoStart = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonDate = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripComboBoxAutoMode = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripButtonNyuShukkinZandaka = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator107 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonNyukinYoyaku = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator108 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonShushi = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator109 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdOsusumeCheckON = New System.Windows.Forms.Button()
        Me.cmdAutoSet = New System.Windows.Forms.Button()
        Me.cmdMailSet = New System.Windows.Forms.Button()
        Me.lblAutoSetMsg = New System.Windows.Forms.Label()
        Me.ToolStrip1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdAllCheckON
        '
        Me.cmdAllCheckON.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAllCheckON.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdAllCheckON.Location = New System.Drawing.Point(14, 75)
        Me.cmdAllCheckON.Name = "cmdAllCheckON"
        Me.cmdAllCheckON.Size = New System.Drawing.Size(60, 25)
        Me.cmdAllCheckON.TabIndex = 0
        Me.cmdAllCheckON.Text = "全ON"
        Me.cmdAllCheckON.UseVisualStyleBackColor = False
        '
        'cmdAllCheckOFF
        '
        Me.cmdAllCheckOFF.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAllCheckOFF.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdAllCheckOFF.Location = New System.Drawing.Point(78, 75)
        Me.cmdAllCheckOFF.Name = "cmdAllCheckOFF"
        Me.cmdAllCheckOFF.Size = New System.Drawing.Size(60, 25)
        Me.cmdAllCheckOFF.TabIndex = 1
        Me.cmdAllCheckOFF.Text = "全OFF"
        Me.cmdAllCheckOFF.UseVisualStyleBackColor = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ToolStrip1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonLoginSet, Me.ToolStripSeparator101, Me.ToolStripButtonClose, Me.ToolStripButtonDataBaseMaintenance, Me.ToolStripSeparator102, Me.ToolStripButtonOfficialHp, Me.ToolStripSeparator103, Me.ToolStripButtonMessage, Me.ToolStripButtonTokusenMessage1, Me.ToolStripButtonTokusenMessage2, Me.ToolStripSeparator104, Me.ToolStripButtonDataExport, Me.ToolStripSeparator105, Me.ToolStripButtonDataImport})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip1.Size = New System.Drawing.Size(1004, 33)
        Me.ToolStrip1.TabIndex = 1285
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(93, 26)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(92, 22)
        Me.ToolStripMenuItem1.Text = "ログ"
        '
        'ToolStripButtonLoginSet
        '
        Me.ToolStripButtonLoginSet.Image = CType(resources.GetObject("ToolStripButtonLoginSet.Image"), System.Drawing.Image)
        Me.ToolStripButtonLoginSet.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonLoginSet.Name = "ToolStripButtonLoginSet"
        Me.ToolStripButtonLoginSet.Padding = New System.Windows.Forms.Padding(5)
        Me.ToolStripButtonLoginSet.Size = New System.Drawing.Size(121, 30)
        Me.ToolStripButtonLoginSet.Text = "ログイン情報"
        '
        'ToolStripSeparator101
        '
        Me.ToolStripSeparator101.Name = "ToolStripSeparator101"
        Me.ToolStripSeparator101.Size = New System.Drawing.Size(6, 33)
        '
        'ToolStripButtonClose
        '
        Me.ToolStripButtonClose.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButtonClose.Image = CType(resources.GetObject("ToolStripButtonClose.Image"), System.Drawing.Image)
        Me.ToolStripButtonClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonClose.Name = "ToolStripButtonClose"
        Me.ToolStripButtonClose.Padding = New System.Windows.Forms.Padding(5)
        Me.ToolStripButtonClose.Size = New System.Drawing.Size(65, 30)
        Me.ToolStripButtonClose.Text = "終了"
        '
        'ToolStripButtonDataBaseMaintenance
        '
        Me.ToolStripButtonDataBaseMaintenance.Image = CType(resources.GetObject("ToolStripButtonDataBaseMaintenance.Image"), System.Drawing.Image)
        Me.ToolStripButtonDataBaseMaintenance.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonDataBaseMaintenance.Name = "ToolStripButtonDataBaseMaintenance"
        Me.ToolStripButtonDataBaseMaintenance.Padding = New System.Windows.Forms.Padding(5)
        Me.ToolStripButtonDataBaseMaintenance.Size = New System.Drawing.Size(121, 30)
        Me.ToolStripButtonDataBaseMaintenance.Text = "データベース"
        '
        'ToolStripSeparator102
        '
        Me.ToolStripSeparator102.Name = "ToolStripSeparator102"
        Me.ToolStripSeparator102.Size = New System.Drawing.Size(6, 33)
        '
        'ToolStripButtonOfficialHp
        '
        Me.ToolStripButtonOfficialHp.Image = CType(resources.GetObject("ToolStripButtonOfficialHp.Image"), System.Drawing.Image)
        Me.ToolStripButtonOfficialHp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonOfficialHp.Name = "ToolStripButtonOfficialHp"
        Me.ToolStripButtonOfficialHp.Padding = New System.Windows.Forms.Padding(5)
        Me.ToolStripButtonOfficialHp.Size = New System.Drawing.Size(163, 30)
        Me.ToolStripButtonOfficialHp.Text = "オフィシャルサイト"
        '
        'ToolStripSeparator103
        '
        Me.ToolStripSeparator103.Name = "ToolStripSeparator103"
        Me.ToolStripSeparator103.Size = New System.Drawing.Size(6, 33)
        '
        'ToolStripButtonMessage
        '
        Me.ToolStripButtonMessage.Image = CType(resources.GetObject("ToolStripButtonMessage.Image"), System.Drawing.Image)
        Me.ToolStripButtonMessage.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonMessage.Name = "ToolStripButtonMessage"
        Me.ToolStripButtonMessage.Padding = New System.Windows.Forms.Padding(5)
        Me.ToolStripButtonMessage.Size = New System.Drawing.Size(93, 30)
        Me.ToolStripButtonMessage.Text = "お知らせ"
        '
        'ToolStripButtonTokusenMessage1
        '
        Me.ToolStripButtonTokusenMessage1.Image = CType(resources.GetObject("ToolStripButtonTokusenMessage1.Image"), System.Drawing.Image)
        Me.ToolStripButtonTokusenMessage1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonTokusenMessage1.Name = "ToolStripButtonTokusenMessage1"
        Me.ToolStripButtonTokusenMessage1.Padding = New System.Windows.Forms.Padding(5)
        Me.ToolStripButtonTokusenMessage1.Size = New System.Drawing.Size(79, 30)
        Me.ToolStripButtonTokusenMessage1.Text = "情報１"
        '
        'ToolStripButtonTokusenMessage2
        '
        Me.ToolStripButtonTokusenMessage2.Image = CType(resources.GetObject("ToolStripButtonTokusenMessage2.Image"), System.Drawing.Image)
        Me.ToolStripButtonTokusenMessage2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonTokusenMessage2.Name = "ToolStripButtonTokusenMessage2"
        Me.ToolStripButtonTokusenMessage2.Padding = New System.Windows.Forms.Padding(5)
        Me.ToolStripButtonTokusenMessage2.Size = New System.Drawing.Size(79, 30)
        Me.ToolStripButtonTokusenMessage2.Text = "情報２"
        '
        'ToolStripSeparator104
        '
        Me.ToolStripSeparator104.Name = "ToolStripSeparator104"
        Me.ToolStripSeparator104.Size = New System.Drawing.Size(6, 33)
        '
        'ToolStripButtonDataExport
        '
        Me.ToolStripButtonDataExport.Image = CType(resources.GetObject("ToolStripButtonDataExport.Image"), System.Drawing.Image)
        Me.ToolStripButtonDataExport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonDataExport.Name = "ToolStripButtonDataExport"
        Me.ToolStripButtonDataExport.Padding = New System.Windows.Forms.Padding(5)
        Me.ToolStripButtonDataExport.Size = New System.Drawing.Size(107, 30)
        Me.ToolStripButtonDataExport.Text = "データ出力"
        '
        'ToolStripSeparator105
        '
        Me.ToolStripSeparator105.Name = "ToolStripSeparator105"
        Me.ToolStripSeparator105.Size = New System.Drawing.Size(6, 33)
        '
        'ToolStripButtonDataImport
        '
        Me.ToolStripButtonDataImport.Image = CType(resources.GetObject("ToolStripButtonDataImport.Image"), System.Drawing.Image)
        Me.ToolStripButtonDataImport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonDataImport.Name = "ToolStripButtonDataImport"
        Me.ToolStripButtonDataImport.Padding = New System.Windows.Forms.Padding(5)
        Me.ToolStripButtonDataImport.Size = New System.Drawing.Size(107, 30)
        Me.ToolStripButtonDataImport.Text = "データ取込"
        '
        'ToolStrip2
        '
        Me.ToolStrip2.AutoSize = False
        Me.ToolStrip2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonCheck, Me.ToolStripSeparator106, Me.ToolStripButtonAutoStart, Me.ToolStripButtonDate, Me.ToolStripComboBoxAutoMode, Me.ToolStripButtonNyuShukkinZandaka, Me.ToolStripSeparator107, Me.ToolStripButtonNyukinYoyaku, Me.ToolStripSeparator108, Me.ToolStripButtonShushi, Me.ToolStripSeparator109})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 33)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStrip2.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip2.Size = New System.Drawing.Size(1004, 33)
        Me.ToolStrip2.TabIndex = 1286
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ToolStripButtonCheck
        '
        Me.ToolStripButtonCheck.Image = CType(resources.GetObject("ToolStripButtonCheck.Image"), System.Drawing.Image)
        Me.ToolStripButtonCheck.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonCheck.Name = "ToolStripButtonCheck"
        Me.ToolStripButtonCheck.Padding = New System.Windows.Forms.Padding(5)
        Me.ToolStripButtonCheck.Size = New System.Drawing.Size(135, 30)
        Me.ToolStripButtonCheck.Text = "番組表の再取得"
        '
        'ToolStripSeparator106
        '
        Me.ToolStripSeparator106.Name = "ToolStripSeparator106"
        Me.ToolStripSeparator106.Size = New System.Drawing.Size(6, 33)
        '
        'ToolStripButtonAutoStart
        '
        Me.ToolStripButtonAutoStart.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButtonAutoStart.Image = CType(resources.GetObject("ToolStripButtonAutoStart.Image"), System.Drawing.Image)
        Me.ToolStripButtonAutoStart.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonAutoStart.Name = "ToolStripButtonAutoStart"
        Me.ToolStripButtonAutoStart.Padding = New System.Windows.Forms.Padding(5)
        Me.ToolStripButtonAutoStart.Size = New System.Drawing.Size(93, 30)
        Me.ToolStripButtonAutoStart.Text = "運転開始"
        '
        'ToolStripButtonDate
        '
        Me.ToolStripButtonDate.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButtonDate.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripButtonDate.Image = CType(resources.GetObject("ToolStripButtonDate.Image"), System.Drawing.Image)
        Me.ToolStripButtonDate.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonDate.Name = "ToolStripButtonDate"
        Me.ToolStripButtonDate.Padding = New System.Windows.Forms.Padding(5)
        Me.ToolStripButtonDate.Size = New System.Drawing.Size(135, 30)
        Me.ToolStripButtonDate.Text = "9999年99月99日"
        '
        'ToolStripComboBoxAutoMode
        '
        Me.ToolStripComboBoxAutoMode.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripComboBoxAutoMode.AutoSize = False
        Me.ToolStripComboBoxAutoMode.BackColor = System.Drawing.Color.White
        Me.ToolStripComboBoxAutoMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ToolStripComboBoxAutoMode.DropDownWidth = 150
        Me.ToolStripComboBoxAutoMode.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ToolStripComboBoxAutoMode.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripComboBoxAutoMode.Items.AddRange(New Object() {"●●●●●●●●●●●●"})
        Me.ToolStripComboBoxAutoMode.Margin = New System.Windows.Forms.Padding(0)
        Me.ToolStripComboBoxAutoMode.Name = "ToolStripComboBoxAutoMode"
        Me.ToolStripComboBoxAutoMode.Size = New System.Drawing.Size(150, 20)
        '
        'ToolStripButtonNyuShukkinZandaka
        '
        Me.ToolStripButtonNyuShukkinZandaka.Image = CType(resources.GetObject("ToolStripButtonNyuShukkinZandaka.Image"), System.Drawing.Image)
        Me.ToolStripButtonNyuShukkinZandaka.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonNyuShukkinZandaka.Name = "ToolStripButtonNyuShukkinZandaka"
        Me.ToolStripButtonNyuShukkinZandaka.Padding = New System.Windows.Forms.Padding(5)
        Me.ToolStripButtonNyuShukkinZandaka.Size = New System.Drawing.Size(135, 30)
        Me.ToolStripButtonNyuShukkinZandaka.Text = "入出金残高照会"
        '
        'ToolStripSeparator107
        '
        Me.ToolStripSeparator107.Name = "ToolStripSeparator107"
        Me.ToolStripSeparator107.Size = New System.Drawing.Size(6, 33)
        '
        'ToolStripButtonNyukinYoyaku
        '
        Me.ToolStripButtonNyukinYoyaku.Image = CType(resources.GetObject("ToolStripButtonNyukinYoyaku.Image"), System.Drawing.Image)
        Me.ToolStripButtonNyukinYoyaku.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonNyukinYoyaku.Name = "ToolStripButtonNyukinYoyaku"
        Me.ToolStripButtonNyukinYoyaku.Padding = New System.Windows.Forms.Padding(5)
        Me.ToolStripButtonNyukinYoyaku.Size = New System.Drawing.Size(121, 30)
        Me.ToolStripButtonNyukinYoyaku.Text = "自動入金予約"
        '
        'ToolStripSeparator108
        '
        Me.ToolStripSeparator108.Name = "ToolStripSeparator108"
        Me.ToolStripSeparator108.Size = New System.Drawing.Size(6, 33)
        '
        'ToolStripButtonShushi
        '
        Me.ToolStripButtonShushi.Image = CType(resources.GetObject("ToolStripButtonShushi.Image"), System.Drawing.Image)
        Me.ToolStripButtonShushi.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonShushi.Name = "ToolStripButtonShushi"
        Me.ToolStripButtonShushi.Padding = New System.Windows.Forms.Padding(5)
        Me.ToolStripButtonShushi.Size = New System.Drawing.Size(79, 30)
        Me.ToolStripButtonShushi.Text = "収支表"
        '
        'ToolStripSeparator109
        '
        Me.ToolStripSeparator109.Name = "ToolStripSeparator109"
        Me.ToolStripSeparator109.Size = New System.Drawing.Size(6, 33)
        '
        'cmdOsusumeCheckON
        '
        Me.cmdOsusumeCheckON.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOsusumeCheckON.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdOsusumeCheckON.Location = New System.Drawing.Point(144, 75)
        Me.cmdOsusumeCheckON.Name = "cmdOsusumeCheckON"
        Me.cmdOsusumeCheckON.Size = New System.Drawing.Size(187, 25)
        Me.cmdOsusumeCheckON.TabIndex = 1383
        Me.cmdOsusumeCheckON.Text = "お勧めコース取り"
        Me.cmdOsusumeCheckON.UseVisualStyleBackColor = False
        '
        'cmdAutoSet
        '
        Me.cmdAutoSet.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAutoSet.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdAutoSet.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.cmdAutoSet.Location = New System.Drawing.Point(751, 75)
        Me.cmdAutoSet.Name = "cmdAutoSet"
        Me.cmdAutoSet.Size = New System.Drawing.Size(50, 25)
        Me.cmdAutoSet.TabIndex = 1384
        Me.cmdAutoSet.Text = "変更"
        Me.cmdAutoSet.UseVisualStyleBackColor = False
        '
        'cmdMailSet
        '
        Me.cmdMailSet.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMailSet.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdMailSet.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.cmdMailSet.Location = New System.Drawing.Point(807, 75)
        Me.cmdMailSet.Name = "cmdMailSet"
        Me.cmdMailSet.Size = New System.Drawing.Size(185, 25)
        Me.cmdMailSet.TabIndex = 1385
        Me.cmdMailSet.Text = "お知らせメール機能設定"
        Me.cmdMailSet.UseVisualStyleBackColor = False
        '
        'lblAutoSetMsg
        '
        Me.lblAutoSetMsg.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAutoSetMsg.BackColor = System.Drawing.Color.Transparent
        Me.lblAutoSetMsg.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAutoSetMsg.ForeColor = System.Drawing.Color.Purple
        Me.lblAutoSetMsg.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAutoSetMsg.Location = New System.Drawing.Point(443, 75)
        Me.lblAutoSetMsg.Name = "lblAutoSetMsg"
        Me.lblAutoSetMsg.Size = New System.Drawing.Size(308, 25)
        Me.lblAutoSetMsg.TabIndex = 1386
        Me.lblAutoSetMsg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MainForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1004, 682)
        Me.Controls.Add(Me.lblAutoSetMsg)
        Me.Controls.Add(Me.cmdMailSet)
        Me.Controls.Add(Me.cmdAutoSet)
        Me.Controls.Add(Me.cmdOsusumeCheckON)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.cmdAllCheckOFF)
        Me.Controls.Add(Me.cmdAllCheckON)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "MainForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "メイン画面"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region

    Friend WithEvents cmdAllCheckON As System.Windows.Forms.Button
    Friend WithEvents cmdAllCheckOFF As System.Windows.Forms.Button
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButtonLoginSet As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator103 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator102 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator101 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonDataBaseMaintenance As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip2 As ToolStrip
    Friend WithEvents ToolStripButtonDate As ToolStripButton
    Friend WithEvents ToolStripComboBoxAutoMode As ToolStripComboBox
End Class
