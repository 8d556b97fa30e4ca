<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class RaceBunsekiForm
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RaceBunsekiForm))
        Me.VScrollKaime = New System.Windows.Forms.VScrollBar()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButtonClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStriplblTensu = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel6 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStriplblKaishuRitsu = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStriplblTotalToshiKin = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStriplblTotalHaraimodoshi = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStriplblTotalShushi = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLblMsg1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLblMsg2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLblMsg3 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLblMsg4 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonShussoHyo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonOddsHyo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonKekkaHyo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonLive = New System.Windows.Forms.ToolStripButton()
        Me.TabKaime = New System.Windows.Forms.TabControl()
        Me.TabPageKaime = New System.Windows.Forms.TabPage()
        Me.TabPageKekka = New System.Windows.Forms.TabPage()
        Me.lstvwKekka = New System.Windows.Forms.ListView()
        Me.TabPageOdds = New System.Windows.Forms.TabPage()
        Me.VScrollOdds = New System.Windows.Forms.VScrollBar()
        Me.optOdds1 = New System.Windows.Forms.RadioButton()
        Me.optOdds2 = New System.Windows.Forms.RadioButton()
        Me.optOdds3 = New System.Windows.Forms.RadioButton()
        Me.optOdds4 = New System.Windows.Forms.RadioButton()
        Me.optOdds5 = New System.Windows.Forms.RadioButton()
        Me.optOdds6 = New System.Windows.Forms.RadioButton()
        Me.optOdds7 = New System.Windows.Forms.RadioButton()
        Me.TabOdds = New System.Windows.Forms.TabControl()
        Me.ToolStrip1.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.TabKaime.SuspendLayout()
        Me.TabPageKaime.SuspendLayout()
        Me.TabPageKekka.SuspendLayout()
        Me.TabPageOdds.SuspendLayout()
        Me.TabOdds.SuspendLayout()
        Me.SuspendLayout()
        '
        'VScrollKaime
        '
        Me.VScrollKaime.Cursor = System.Windows.Forms.Cursors.Default
        Me.VScrollKaime.LargeChange = 1
        Me.VScrollKaime.Location = New System.Drawing.Point(523, 6)
        Me.VScrollKaime.Maximum = 2
        Me.VScrollKaime.Name = "VScrollKaime"
        Me.VScrollKaime.Size = New System.Drawing.Size(20, 554)
        Me.VScrollKaime.TabIndex = 1
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStrip1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonClose, Me.ToolStripLabel4, Me.ToolStriplblTensu, Me.ToolStripSeparator2, Me.ToolStripLabel6, Me.ToolStriplblKaishuRitsu, Me.ToolStripSeparator5, Me.ToolStripLabel1, Me.ToolStriplblTotalToshiKin, Me.ToolStripSeparator4, Me.ToolStripLabel2, Me.ToolStriplblTotalHaraimodoshi, Me.ToolStripSeparator3, Me.ToolStripLabel3, Me.ToolStriplblTotalShushi, Me.ToolStripSeparator1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(1018, 33)
        Me.ToolStrip1.TabIndex = 2416
        '
        'ToolStripButtonClose
        '
        Me.ToolStripButtonClose.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButtonClose.Image = CType(resources.GetObject("ToolStripButtonClose.Image"), System.Drawing.Image)
        Me.ToolStripButtonClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonClose.Name = "ToolStripButtonClose"
        Me.ToolStripButtonClose.Padding = New System.Windows.Forms.Padding(5)
        Me.ToolStripButtonClose.Size = New System.Drawing.Size(79, 30)
        Me.ToolStripButtonClose.Text = "閉じる"
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.Margin = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Size = New System.Drawing.Size(63, 33)
        Me.ToolStripLabel4.Text = "買目点数"
        '
        'ToolStriplblTensu
        '
        Me.ToolStriplblTensu.AutoSize = False
        Me.ToolStriplblTensu.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStriplblTensu.Margin = New System.Windows.Forms.Padding(0)
        Me.ToolStriplblTensu.Name = "ToolStriplblTensu"
        Me.ToolStriplblTensu.Size = New System.Drawing.Size(80, 30)
        Me.ToolStriplblTensu.Text = "999 点"
        Me.ToolStriplblTensu.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 33)
        '
        'ToolStripLabel6
        '
        Me.ToolStripLabel6.Margin = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.ToolStripLabel6.Name = "ToolStripLabel6"
        Me.ToolStripLabel6.Size = New System.Drawing.Size(49, 33)
        Me.ToolStripLabel6.Text = "回収率"
        '
        'ToolStriplblKaishuRitsu
        '
        Me.ToolStriplblKaishuRitsu.AutoSize = False
        Me.ToolStriplblKaishuRitsu.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStriplblKaishuRitsu.Margin = New System.Windows.Forms.Padding(0)
        Me.ToolStriplblKaishuRitsu.Name = "ToolStriplblKaishuRitsu"
        Me.ToolStriplblKaishuRitsu.Size = New System.Drawing.Size(80, 30)
        Me.ToolStriplblKaishuRitsu.Text = "9999 %"
        Me.ToolStriplblKaishuRitsu.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 33)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.AutoSize = False
        Me.ToolStripLabel1.Margin = New System.Windows.Forms.Padding(2, 1, 0, 0)
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(63, 30)
        Me.ToolStripLabel1.Text = "投資合計"
        '
        'ToolStriplblTotalToshiKin
        '
        Me.ToolStriplblTotalToshiKin.AutoSize = False
        Me.ToolStriplblTotalToshiKin.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStriplblTotalToshiKin.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStriplblTotalToshiKin.Margin = New System.Windows.Forms.Padding(0)
        Me.ToolStriplblTotalToshiKin.Name = "ToolStriplblTotalToshiKin"
        Me.ToolStriplblTotalToshiKin.Padding = New System.Windows.Forms.Padding(20, 0, 0, 0)
        Me.ToolStriplblTotalToshiKin.Size = New System.Drawing.Size(120, 30)
        Me.ToolStriplblTotalToshiKin.Text = "9,999,999 円"
        Me.ToolStriplblTotalToshiKin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 33)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.AutoSize = False
        Me.ToolStripLabel2.Margin = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(63, 30)
        Me.ToolStripLabel2.Text = "払戻合計"
        '
        'ToolStriplblTotalHaraimodoshi
        '
        Me.ToolStriplblTotalHaraimodoshi.AutoSize = False
        Me.ToolStriplblTotalHaraimodoshi.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStriplblTotalHaraimodoshi.Margin = New System.Windows.Forms.Padding(0)
        Me.ToolStriplblTotalHaraimodoshi.Name = "ToolStriplblTotalHaraimodoshi"
        Me.ToolStriplblTotalHaraimodoshi.Padding = New System.Windows.Forms.Padding(20, 0, 0, 0)
        Me.ToolStriplblTotalHaraimodoshi.Size = New System.Drawing.Size(120, 30)
        Me.ToolStriplblTotalHaraimodoshi.Text = "9,999,999 円"
        Me.ToolStriplblTotalHaraimodoshi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 33)
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.AutoSize = False
        Me.ToolStripLabel3.Margin = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(63, 30)
        Me.ToolStripLabel3.Text = "収支合計"
        '
        'ToolStriplblTotalShushi
        '
        Me.ToolStriplblTotalShushi.AutoSize = False
        Me.ToolStriplblTotalShushi.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStriplblTotalShushi.Margin = New System.Windows.Forms.Padding(0)
        Me.ToolStriplblTotalShushi.Name = "ToolStriplblTotalShushi"
        Me.ToolStriplblTotalShushi.Padding = New System.Windows.Forms.Padding(20, 0, 0, 0)
        Me.ToolStriplblTotalShushi.Size = New System.Drawing.Size(120, 30)
        Me.ToolStriplblTotalShushi.Text = "9,999,999 円"
        Me.ToolStriplblTotalShushi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 33)
        '
        'ToolStrip2
        '
        Me.ToolStrip2.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStrip2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLblMsg1, Me.ToolStripSeparator8, Me.ToolStripLblMsg2, Me.ToolStripSeparator11, Me.ToolStripLblMsg3, Me.ToolStripSeparator12, Me.ToolStripLblMsg4, Me.ToolStripSeparator10, Me.ToolStripButtonShussoHyo, Me.ToolStripSeparator7, Me.ToolStripButtonOddsHyo, Me.ToolStripSeparator9, Me.ToolStripButtonKekkaHyo, Me.ToolStripSeparator6, Me.ToolStripButtonLive})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 33)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Padding = New System.Windows.Forms.Padding(3)
        Me.ToolStrip2.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip2.Size = New System.Drawing.Size(1018, 29)
        Me.ToolStrip2.TabIndex = 2417
        '
        'ToolStripLblMsg1
        '
        Me.ToolStripLblMsg1.AutoSize = False
        Me.ToolStripLblMsg1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripLblMsg1.Name = "ToolStripLblMsg1"
        Me.ToolStripLblMsg1.Size = New System.Drawing.Size(120, 20)
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 23)
        '
        'ToolStripLblMsg2
        '
        Me.ToolStripLblMsg2.AutoSize = False
        Me.ToolStripLblMsg2.Name = "ToolStripLblMsg2"
        Me.ToolStripLblMsg2.Size = New System.Drawing.Size(140, 20)
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 23)
        '
        'ToolStripLblMsg3
        '
        Me.ToolStripLblMsg3.AutoSize = False
        Me.ToolStripLblMsg3.Name = "ToolStripLblMsg3"
        Me.ToolStripLblMsg3.Size = New System.Drawing.Size(150, 20)
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 23)
        '
        'ToolStripLblMsg4
        '
        Me.ToolStripLblMsg4.AutoSize = False
        Me.ToolStripLblMsg4.Name = "ToolStripLblMsg4"
        Me.ToolStripLblMsg4.Size = New System.Drawing.Size(150, 20)
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 23)
        '
        'ToolStripButtonShussoHyo
        '
        Me.ToolStripButtonShussoHyo.Image = CType(resources.GetObject("ToolStripButtonShussoHyo.Image"), System.Drawing.Image)
        Me.ToolStripButtonShussoHyo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonShussoHyo.Margin = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.ToolStripButtonShussoHyo.Name = "ToolStripButtonShussoHyo"
        Me.ToolStripButtonShussoHyo.Size = New System.Drawing.Size(69, 23)
        Me.ToolStripButtonShussoHyo.Text = "出走表"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 23)
        '
        'ToolStripButtonOddsHyo
        '
        Me.ToolStripButtonOddsHyo.Image = CType(resources.GetObject("ToolStripButtonOddsHyo.Image"), System.Drawing.Image)
        Me.ToolStripButtonOddsHyo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonOddsHyo.Margin = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.ToolStripButtonOddsHyo.Name = "ToolStripButtonOddsHyo"
        Me.ToolStripButtonOddsHyo.Size = New System.Drawing.Size(83, 23)
        Me.ToolStripButtonOddsHyo.Text = "オッズ表"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 23)
        '
        'ToolStripButtonKekkaHyo
        '
        Me.ToolStripButtonKekkaHyo.Image = CType(resources.GetObject("ToolStripButtonKekkaHyo.Image"), System.Drawing.Image)
        Me.ToolStripButtonKekkaHyo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonKekkaHyo.Margin = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.ToolStripButtonKekkaHyo.Name = "ToolStripButtonKekkaHyo"
        Me.ToolStripButtonKekkaHyo.Size = New System.Drawing.Size(97, 23)
        Me.ToolStripButtonKekkaHyo.Text = "レース結果"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 23)
        '
        'ToolStripButtonLive
        '
        Me.ToolStripButtonLive.Image = CType(resources.GetObject("ToolStripButtonLive.Image"), System.Drawing.Image)
        Me.ToolStripButtonLive.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonLive.Name = "ToolStripButtonLive"
        Me.ToolStripButtonLive.Size = New System.Drawing.Size(83, 20)
        Me.ToolStripButtonLive.Text = "実況放送"
        '
        'TabKaime
        '
        Me.TabKaime.Controls.Add(Me.TabPageKaime)
        Me.TabKaime.Location = New System.Drawing.Point(9, 70)
        Me.TabKaime.Name = "TabKaime"
        Me.TabKaime.Padding = New System.Drawing.Point(15, 5)
        Me.TabKaime.SelectedIndex = 0
        Me.TabKaime.Size = New System.Drawing.Size(565, 603)
        Me.TabKaime.TabIndex = 2419
        '
        'TabPageKaime
        '
        Me.TabPageKaime.BackColor = System.Drawing.Color.Transparent
        Me.TabPageKaime.Controls.Add(Me.VScrollKaime)
        Me.TabPageKaime.Location = New System.Drawing.Point(4, 26)
        Me.TabPageKaime.Name = "TabPageKaime"
        Me.TabPageKaime.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageKaime.Size = New System.Drawing.Size(557, 573)
        Me.TabPageKaime.TabIndex = 0
        Me.TabPageKaime.Text = "資金配分表"
        '
        'TabPageKekka
        '
        Me.TabPageKekka.Controls.Add(Me.lstvwKekka)
        Me.TabPageKekka.Location = New System.Drawing.Point(4, 26)
        Me.TabPageKekka.Name = "TabPageKekka"
        Me.TabPageKekka.Size = New System.Drawing.Size(422, 573)
        Me.TabPageKekka.TabIndex = 2
        Me.TabPageKekka.Text = "結果"
        Me.TabPageKekka.UseVisualStyleBackColor = True
        '
        'lstvwKekka
        '
        Me.lstvwKekka.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.lstvwKekka.Alignment = System.Windows.Forms.ListViewAlignment.[Default]
        Me.lstvwKekka.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstvwKekka.BackColor = System.Drawing.Color.LemonChiffon
        Me.lstvwKekka.BackgroundImageTiled = True
        Me.lstvwKekka.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lstvwKekka.ForeColor = System.Drawing.Color.Black
        Me.lstvwKekka.FullRowSelect = True
        Me.lstvwKekka.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lstvwKekka.Location = New System.Drawing.Point(1, 5)
        Me.lstvwKekka.MultiSelect = False
        Me.lstvwKekka.Name = "lstvwKekka"
        Me.lstvwKekka.Size = New System.Drawing.Size(418, 589)
        Me.lstvwKekka.TabIndex = 1882
        Me.lstvwKekka.UseCompatibleStateImageBehavior = False
        Me.lstvwKekka.View = System.Windows.Forms.View.Details
        '
        'TabPageOdds
        '
        Me.TabPageOdds.BackColor = System.Drawing.Color.Transparent
        Me.TabPageOdds.Controls.Add(Me.VScrollOdds)
        Me.TabPageOdds.Controls.Add(Me.optOdds1)
        Me.TabPageOdds.Controls.Add(Me.optOdds2)
        Me.TabPageOdds.Controls.Add(Me.optOdds3)
        Me.TabPageOdds.Controls.Add(Me.optOdds4)
        Me.TabPageOdds.Controls.Add(Me.optOdds5)
        Me.TabPageOdds.Controls.Add(Me.optOdds6)
        Me.TabPageOdds.Controls.Add(Me.optOdds7)
        Me.TabPageOdds.Location = New System.Drawing.Point(4, 26)
        Me.TabPageOdds.Name = "TabPageOdds"
        Me.TabPageOdds.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageOdds.Size = New System.Drawing.Size(422, 573)
        Me.TabPageOdds.TabIndex = 0
        Me.TabPageOdds.Text = "オッズ表"
        '
        'VScrollOdds
        '
        Me.VScrollOdds.Cursor = System.Windows.Forms.Cursors.Default
        Me.VScrollOdds.LargeChange = 1
        Me.VScrollOdds.Location = New System.Drawing.Point(388, 6)
        Me.VScrollOdds.Maximum = 2
        Me.VScrollOdds.Name = "VScrollOdds"
        Me.VScrollOdds.Size = New System.Drawing.Size(20, 554)
        Me.VScrollOdds.TabIndex = 1808
        '
        'optOdds1
        '
        Me.optOdds1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.optOdds1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.optOdds1.ForeColor = System.Drawing.Color.Black
        Me.optOdds1.Location = New System.Drawing.Point(13, 42)
        Me.optOdds1.Margin = New System.Windows.Forms.Padding(0)
        Me.optOdds1.Name = "optOdds1"
        Me.optOdds1.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.optOdds1.Size = New System.Drawing.Size(72, 22)
        Me.optOdds1.TabIndex = 1706
        Me.optOdds1.UseVisualStyleBackColor = False
        '
        'optOdds2
        '
        Me.optOdds2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.optOdds2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.optOdds2.ForeColor = System.Drawing.Color.Black
        Me.optOdds2.Location = New System.Drawing.Point(13, 64)
        Me.optOdds2.Margin = New System.Windows.Forms.Padding(0)
        Me.optOdds2.Name = "optOdds2"
        Me.optOdds2.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.optOdds2.Size = New System.Drawing.Size(72, 22)
        Me.optOdds2.TabIndex = 1707
        Me.optOdds2.UseVisualStyleBackColor = False
        '
        'optOdds3
        '
        Me.optOdds3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.optOdds3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.optOdds3.ForeColor = System.Drawing.Color.Black
        Me.optOdds3.Location = New System.Drawing.Point(13, 86)
        Me.optOdds3.Margin = New System.Windows.Forms.Padding(0)
        Me.optOdds3.Name = "optOdds3"
        Me.optOdds3.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.optOdds3.Size = New System.Drawing.Size(72, 22)
        Me.optOdds3.TabIndex = 1708
        Me.optOdds3.UseVisualStyleBackColor = False
        '
        'optOdds4
        '
        Me.optOdds4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.optOdds4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.optOdds4.ForeColor = System.Drawing.Color.Black
        Me.optOdds4.Location = New System.Drawing.Point(13, 108)
        Me.optOdds4.Margin = New System.Windows.Forms.Padding(0)
        Me.optOdds4.Name = "optOdds4"
        Me.optOdds4.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.optOdds4.Size = New System.Drawing.Size(72, 22)
        Me.optOdds4.TabIndex = 1709
        Me.optOdds4.UseVisualStyleBackColor = False
        '
        'optOdds5
        '
        Me.optOdds5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.optOdds5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.optOdds5.ForeColor = System.Drawing.Color.Black
        Me.optOdds5.Location = New System.Drawing.Point(13, 130)
        Me.optOdds5.Margin = New System.Windows.Forms.Padding(0)
        Me.optOdds5.Name = "optOdds5"
        Me.optOdds5.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.optOdds5.Size = New System.Drawing.Size(72, 22)
        Me.optOdds5.TabIndex = 1710
        Me.optOdds5.UseVisualStyleBackColor = False
        '
        'optOdds6
        '
        Me.optOdds6.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.optOdds6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.optOdds6.ForeColor = System.Drawing.Color.Black
        Me.optOdds6.Location = New System.Drawing.Point(13, 152)
        Me.optOdds6.Margin = New System.Windows.Forms.Padding(0)
        Me.optOdds6.Name = "optOdds6"
        Me.optOdds6.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.optOdds6.Size = New System.Drawing.Size(72, 22)
        Me.optOdds6.TabIndex = 1711
        Me.optOdds6.UseVisualStyleBackColor = False
        '
        'optOdds7
        '
        Me.optOdds7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.optOdds7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.optOdds7.ForeColor = System.Drawing.Color.Black
        Me.optOdds7.Location = New System.Drawing.Point(13, 174)
        Me.optOdds7.Margin = New System.Windows.Forms.Padding(0)
        Me.optOdds7.Name = "optOdds7"
        Me.optOdds7.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.optOdds7.Size = New System.Drawing.Size(72, 22)
        Me.optOdds7.TabIndex = 1712
        Me.optOdds7.UseVisualStyleBackColor = False
        '
        'TabOdds
        '
        Me.TabOdds.Controls.Add(Me.TabPageOdds)
        Me.TabOdds.Controls.Add(Me.TabPageKekka)
        Me.TabOdds.Location = New System.Drawing.Point(580, 70)
        Me.TabOdds.Margin = New System.Windows.Forms.Padding(0)
        Me.TabOdds.Name = "TabOdds"
        Me.TabOdds.Padding = New System.Drawing.Point(15, 5)
        Me.TabOdds.SelectedIndex = 0
        Me.TabOdds.Size = New System.Drawing.Size(430, 603)
        Me.TabOdds.TabIndex = 2418
        '
        'frmRaceBunseki
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1018, 682)
        Me.Controls.Add(Me.TabOdds)
        Me.Controls.Add(Me.TabKaime)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.Name = "frmRaceBunseki"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "購入舟券"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.TabKaime.ResumeLayout(False)
        Me.TabPageKaime.ResumeLayout(False)
        Me.TabPageKekka.ResumeLayout(False)
        Me.TabPageOdds.ResumeLayout(False)
        Me.TabOdds.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents VScrollKaime As VScrollBar
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents ToolStripButtonClose As ToolStripButton
    Friend WithEvents ToolStripLabel1 As ToolStripLabel
    Friend WithEvents ToolStriplblTotalToshiKin As ToolStripLabel
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents ToolStripLabel2 As ToolStripLabel
    Friend WithEvents ToolStriplblTotalHaraimodoshi As ToolStripLabel
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents ToolStripLabel3 As ToolStripLabel
    Friend WithEvents ToolStriplblTotalShushi As ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ToolStripLabel4 As ToolStripLabel
    Friend WithEvents ToolStriplblTensu As ToolStripLabel
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents ToolStripLabel6 As ToolStripLabel
    Friend WithEvents ToolStriplblKaishuRitsu As ToolStripLabel
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents ToolStrip2 As ToolStrip
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator9 As ToolStripSeparator
    Friend WithEvents ToolStripButtonShussoHyo As ToolStripButton
    Friend WithEvents ToolStripButtonOddsHyo As ToolStripButton
    Friend WithEvents ToolStripButtonKekkaHyo As ToolStripButton
    Friend WithEvents TabKaime As TabControl
    Friend WithEvents TabPageKaime As TabPage
    Friend WithEvents ToolStripLblMsg1 As ToolStripLabel
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
    Friend WithEvents ToolStripLblMsg2 As ToolStripLabel
    Friend WithEvents ToolStripSeparator11 As ToolStripSeparator
    Friend WithEvents ToolStripLblMsg3 As ToolStripLabel
    Friend WithEvents ToolStripSeparator12 As ToolStripSeparator
    Friend WithEvents ToolStripLblMsg4 As ToolStripLabel
    Friend WithEvents ToolStripSeparator10 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents ToolStripButtonLive As ToolStripButton
    Friend WithEvents TabPageKekka As TabPage
    Friend WithEvents lstvwKekka As ListView
    Friend WithEvents TabPageOdds As TabPage
    Friend WithEvents VScrollOdds As VScrollBar
    Friend WithEvents optOdds1 As RadioButton
    Friend WithEvents optOdds2 As RadioButton
    Friend WithEvents optOdds3 As RadioButton
    Friend WithEvents optOdds4 As RadioButton
    Friend WithEvents optOdds5 As RadioButton
    Friend WithEvents optOdds6 As RadioButton
    Friend WithEvents optOdds7 As RadioButton
    Friend WithEvents TabOdds As TabControl
End Class
