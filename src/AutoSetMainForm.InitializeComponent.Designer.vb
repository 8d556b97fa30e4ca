Partial Class AutoSetMainForm
	Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナーで生成されたコード "
	
	'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です
	'Windows フォーム デザイナーを使用して変更できます。  
	'コード エディターを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponent()
		Me.cmdClose = New System.Windows.Forms.Button
		Me.cmdSet = New System.Windows.Forms.Button
		Me.TabControl1 = New System.Windows.Forms.TabControl
		Me.tabP1 = New System.Windows.Forms.TabPage
		Me.GroupBox12 = New System.Windows.Forms.GroupBox
		Me.optMarkLogic1 = New System.Windows.Forms.RadioButton
		Me.optMarkLogic2 = New System.Windows.Forms.RadioButton
		Me.GroupBox11 = New System.Windows.Forms.GroupBox
		Me.optKeiro0 = New System.Windows.Forms.RadioButton
		Me.optKeiro1 = New System.Windows.Forms.RadioButton
		Me.GroupBoxSonkinRegion = New System.Windows.Forms.GroupBox
		Me.optAutoSonkinRegion1 = New System.Windows.Forms.RadioButton
		Me.optAutoSonkinRegion2 = New System.Windows.Forms.RadioButton
		Me.GroupBox8 = New System.Windows.Forms.GroupBox
		Me.lblChange2TTo3T = New System.Windows.Forms.Label
		Me.lblChange3FTo3T = New System.Windows.Forms.Label
		Me.lblChange2FTo2T = New System.Windows.Forms.Label
		Me.chkChange2TTo3T = New System.Windows.Forms.CheckBox
		Me.chkChange2FTo2T = New System.Windows.Forms.CheckBox
		Me.chkChange3FTo3T = New System.Windows.Forms.CheckBox
		Me.GroupBox5 = New System.Windows.Forms.GroupBox
		Me.cmdSetShikinHaibun3 = New System.Windows.Forms.Button
		Me.optAutoShikinHaibun3 = New System.Windows.Forms.RadioButton
		Me.Label4 = New System.Windows.Forms.Label
		Me.lblShikinHaibun0_2 = New System.Windows.Forms.Label
		Me.cboAutoAveKin = New System.Windows.Forms.ComboBox
		Me.cboBairitsuFactAve = New System.Windows.Forms.ComboBox
		Me.optAutoShikinHaibun0 = New System.Windows.Forms.RadioButton
		Me.txtAutoRieki = New System.Windows.Forms.TextBox
		Me.lblShikinHaibun2_3 = New System.Windows.Forms.Label
		Me.lblShikinHaibun0_1 = New System.Windows.Forms.Label
		Me.cboSonkiFact = New System.Windows.Forms.ComboBox
		Me.lblShikinHaibun2_1 = New System.Windows.Forms.Label
		Me.lblShikinHaibun1_3 = New System.Windows.Forms.Label
		Me.optAutoShikinHaibun2 = New System.Windows.Forms.RadioButton
		Me.lblShikinHaibun1_1 = New System.Windows.Forms.Label
		Me.cboBairitsuFact = New System.Windows.Forms.ComboBox
		Me.lblShikinHaibun1_2 = New System.Windows.Forms.Label
		Me.lblShikinHaibun2_2 = New System.Windows.Forms.Label
		Me.txtShokaiSogaku = New System.Windows.Forms.TextBox
		Me.optAutoShikinHaibun1 = New System.Windows.Forms.RadioButton
		Me.GroupBox4 = New System.Windows.Forms.GroupBox
		Me.lblKirisute4_3 = New System.Windows.Forms.Label
		Me.cboKirisute4Jyun = New System.Windows.Forms.ComboBox
		Me.lblKirisute4_2 = New System.Windows.Forms.Label
		Me.cboKirisute4Tensu = New System.Windows.Forms.ComboBox
		Me.lblKirisute4_1 = New System.Windows.Forms.Label
		Me.chkKirisute4 = New System.Windows.Forms.CheckBox
		Me.txtOddsKirisute2 = New System.Windows.Forms.TextBox
		Me.lblKirisute3_2 = New System.Windows.Forms.Label
		Me.lblKirisute2_2 = New System.Windows.Forms.Label
		Me.txtOddsKirisute3_T = New System.Windows.Forms.TextBox
		Me.lblKirisute5_3 = New System.Windows.Forms.Label
		Me.chkKirisute3 = New System.Windows.Forms.CheckBox
		Me.lblKirisute1_1 = New System.Windows.Forms.Label
		Me.cboKirisute5Jyun = New System.Windows.Forms.ComboBox
		Me.txtOddsKirisute1 = New System.Windows.Forms.TextBox
		Me.txtOddsKirisute3_F = New System.Windows.Forms.TextBox
		Me.lblKirisute5_2 = New System.Windows.Forms.Label
		Me.lblKirisute3_1 = New System.Windows.Forms.Label
		Me.chkKirisute2 = New System.Windows.Forms.CheckBox
		Me.lblKirisute3_3 = New System.Windows.Forms.Label
		Me.lblKirisute2_1 = New System.Windows.Forms.Label
		Me.cboKirisute5Kaishuritsu = New System.Windows.Forms.ComboBox
		Me.lblKirisute5_1 = New System.Windows.Forms.Label
		Me.lblKirisute1_2 = New System.Windows.Forms.Label
		Me.chkKirisute1 = New System.Windows.Forms.CheckBox
		Me.chkKirisute5 = New System.Windows.Forms.CheckBox
		Me.GroupBox2 = New System.Windows.Forms.GroupBox
		Me.chkTeibanKotei3TKaime1Teiban6 = New System.Windows.Forms.CheckBox
		Me.chkTeibanKotei3TKaime1Teiban5 = New System.Windows.Forms.CheckBox
		Me.chkTeibanKotei3TKaime1Teiban4 = New System.Windows.Forms.CheckBox
		Me.chkTeibanKotei3TKaime1Teiban3 = New System.Windows.Forms.CheckBox
		Me.chkTeibanKotei3TKaime1Teiban2 = New System.Windows.Forms.CheckBox
		Me.chkTeibanKotei3TKaime1Teiban1 = New System.Windows.Forms.CheckBox
		Me.chkTeibanKotei3TKaime1 = New System.Windows.Forms.CheckBox
		Me.lblNagashi3TKaime3 = New System.Windows.Forms.Label
		Me.cboNagashi3TTeiban3 = New System.Windows.Forms.ComboBox
		Me.chkNagashi3TKaime3 = New System.Windows.Forms.CheckBox
		Me.lblNagashi2TKaime2 = New System.Windows.Forms.Label
		Me.cboNagashi2TTeiban2 = New System.Windows.Forms.ComboBox
		Me.chkNagashi2TKaime2 = New System.Windows.Forms.CheckBox
		Me.lblNagashi2TKaime1 = New System.Windows.Forms.Label
		Me.cboNagashi2TTeiban1 = New System.Windows.Forms.ComboBox
		Me.chkNagashi2TKaime1 = New System.Windows.Forms.CheckBox
		Me.lblNagashi3TKaime2 = New System.Windows.Forms.Label
		Me.cboNagashi3TTeiban2 = New System.Windows.Forms.ComboBox
		Me.chkNagashi3TKaime2 = New System.Windows.Forms.CheckBox
		Me.lblNagashi3TKaime1 = New System.Windows.Forms.Label
		Me.cboNagashi3TTeiban1 = New System.Windows.Forms.ComboBox
		Me.chkNagashi3TKaime1 = New System.Windows.Forms.CheckBox
		Me.chkOddsBorderKaime4 = New System.Windows.Forms.CheckBox
		Me.chkOddsBorderKaime3 = New System.Windows.Forms.CheckBox
		Me.chkOddsBorderKaime2 = New System.Windows.Forms.CheckBox
		Me.chkOddsBorderKaime1 = New System.Windows.Forms.CheckBox
		Me.cboOddsBorderFunaken4 = New System.Windows.Forms.ComboBox
		Me.txtTensu4 = New System.Windows.Forms.TextBox
		Me.txtOdds4 = New System.Windows.Forms.TextBox
		Me.lblOddsBorderKaime4_3 = New System.Windows.Forms.Label
		Me.lblOddsBorderKaime4_2 = New System.Windows.Forms.Label
		Me.lblOddsBorderKaime4_1 = New System.Windows.Forms.Label
		Me.cboOddsBorderFunaken3 = New System.Windows.Forms.ComboBox
		Me.txtTensu3 = New System.Windows.Forms.TextBox
		Me.txtOdds3 = New System.Windows.Forms.TextBox
		Me.lblOddsBorderKaime3_3 = New System.Windows.Forms.Label
		Me.lblOddsBorderKaime3_2 = New System.Windows.Forms.Label
		Me.lblOddsBorderKaime3_1 = New System.Windows.Forms.Label
		Me.cboOddsBorderFunaken2 = New System.Windows.Forms.ComboBox
		Me.txtTensu2 = New System.Windows.Forms.TextBox
		Me.txtOdds2 = New System.Windows.Forms.TextBox
		Me.lblOddsBorderKaime2_3 = New System.Windows.Forms.Label
		Me.lblOddsBorderKaime2_2 = New System.Windows.Forms.Label
		Me.lblOddsBorderKaime2_1 = New System.Windows.Forms.Label
		Me.cboOddsBorderFunaken1 = New System.Windows.Forms.ComboBox
		Me.txtTensu1 = New System.Windows.Forms.TextBox
		Me.txtOdds1 = New System.Windows.Forms.TextBox
		Me.lblOddsBorderKaime1_3 = New System.Windows.Forms.Label
		Me.lblOddsBorderKaime1_2 = New System.Windows.Forms.Label
		Me.lblOddsBorderKaime1_1 = New System.Windows.Forms.Label
		Me.chkNinkiKaime4 = New System.Windows.Forms.CheckBox
		Me.chkNinkiKaime3 = New System.Windows.Forms.CheckBox
		Me.chkNinkiKaime2 = New System.Windows.Forms.CheckBox
		Me.chkNinkiKaime1 = New System.Windows.Forms.CheckBox
		Me.cboFunaken4 = New System.Windows.Forms.ComboBox
		Me.txtOddsT4 = New System.Windows.Forms.TextBox
		Me.txtOddsF4 = New System.Windows.Forms.TextBox
		Me.txtNinkiT4 = New System.Windows.Forms.TextBox
		Me.txtNinkiF4 = New System.Windows.Forms.TextBox
		Me.lblNinkiKaime4_3 = New System.Windows.Forms.Label
		Me.lblNinkiKaime4_5 = New System.Windows.Forms.Label
		Me.lblNinkiKaime4_4 = New System.Windows.Forms.Label
		Me.lblNinkiKaime4_1 = New System.Windows.Forms.Label
		Me.lblNinkiKaime4_2 = New System.Windows.Forms.Label
		Me.cboFunaken3 = New System.Windows.Forms.ComboBox
		Me.txtOddsT3 = New System.Windows.Forms.TextBox
		Me.txtOddsF3 = New System.Windows.Forms.TextBox
		Me.txtNinkiT3 = New System.Windows.Forms.TextBox
		Me.txtNinkiF3 = New System.Windows.Forms.TextBox
		Me.lblNinkiKaime3_3 = New System.Windows.Forms.Label
		Me.lblNinkiKaime3_5 = New System.Windows.Forms.Label
		Me.lblNinkiKaime3_4 = New System.Windows.Forms.Label
		Me.lblNinkiKaime3_1 = New System.Windows.Forms.Label
		Me.lblNinkiKaime3_2 = New System.Windows.Forms.Label
		Me.cboFunaken2 = New System.Windows.Forms.ComboBox
		Me.txtOddsT2 = New System.Windows.Forms.TextBox
		Me.txtOddsF2 = New System.Windows.Forms.TextBox
		Me.txtNinkiT2 = New System.Windows.Forms.TextBox
		Me.txtNinkiF2 = New System.Windows.Forms.TextBox
		Me.lblNinkiKaime2_3 = New System.Windows.Forms.Label
		Me.lblNinkiKaime2_5 = New System.Windows.Forms.Label
		Me.lblNinkiKaime2_4 = New System.Windows.Forms.Label
		Me.lblNinkiKaime2_1 = New System.Windows.Forms.Label
		Me.lblNinkiKaime2_2 = New System.Windows.Forms.Label
		Me.cboFunaken1 = New System.Windows.Forms.ComboBox
		Me.txtOddsT1 = New System.Windows.Forms.TextBox
		Me.txtOddsF1 = New System.Windows.Forms.TextBox
		Me.txtNinkiT1 = New System.Windows.Forms.TextBox
		Me.txtNinkiF1 = New System.Windows.Forms.TextBox
		Me.lblNinkiKaime1_3 = New System.Windows.Forms.Label
		Me.lblNinkiKaime1_5 = New System.Windows.Forms.Label
		Me.lblNinkiKaime1_4 = New System.Windows.Forms.Label
		Me.lblNinkiKaime1_1 = New System.Windows.Forms.Label
		Me.lblNinkiKaime1_2 = New System.Windows.Forms.Label
		Me.GroupBox1 = New System.Windows.Forms.GroupBox
		Me.lblAutoChoseiPerWk1 = New System.Windows.Forms.Label
		Me.lblAutoKekkaTimeWk2 = New System.Windows.Forms.Label
		Me.lblAutoTohyoTimeWk2 = New System.Windows.Forms.Label
		Me.cboAutoKekkaTime = New System.Windows.Forms.ComboBox
		Me.cboAutoOddsTime = New System.Windows.Forms.ComboBox
		Me.lblAutoOddsTimeWk2 = New System.Windows.Forms.Label
		Me.cboAutoChoseiPer = New System.Windows.Forms.ComboBox
		Me.cboAutoTohyoTime = New System.Windows.Forms.ComboBox
		Me.lblAutoTohyoTimeWk1 = New System.Windows.Forms.Label
		Me.lblAutoOddsTimeWk1 = New System.Windows.Forms.Label
		Me.lblAutoChoseiPerWk2 = New System.Windows.Forms.Label
		Me.lblAutoKekkaTimeWk1 = New System.Windows.Forms.Label
		Me.tabP2 = New System.Windows.Forms.TabPage
		Me.grpMiokuriF = New System.Windows.Forms.GroupBox
		Me.txtSkipF2_Kingaku = New System.Windows.Forms.TextBox
		Me.lblMiokuriF2_2 = New System.Windows.Forms.Label
		Me.lblMiokuriF2_1 = New System.Windows.Forms.Label
		Me.chkMiokuriF2 = New System.Windows.Forms.CheckBox
		Me.txtSkipF1_Kingaku = New System.Windows.Forms.TextBox
		Me.lblMiokuriF1_2 = New System.Windows.Forms.Label
		Me.lblMiokuriF1_1 = New System.Windows.Forms.Label
		Me.chkMiokuriF1 = New System.Windows.Forms.CheckBox
		Me.grpMiokuriD = New System.Windows.Forms.GroupBox
		Me.cboMiokuriD3_Course = New System.Windows.Forms.ComboBox
		Me.lblMiokuriD3_1 = New System.Windows.Forms.Label
		Me.cboMiokuriD6_Course = New System.Windows.Forms.ComboBox
		Me.lblMiokuriD3_2 = New System.Windows.Forms.Label
		Me.lblMiokuriD6_1 = New System.Windows.Forms.Label
		Me.lblMiokuriD4_2 = New System.Windows.Forms.Label
		Me.lblMiokuriD6_2 = New System.Windows.Forms.Label
		Me.lblMiokuriD4_1 = New System.Windows.Forms.Label
		Me.cboMiokuriD2_Course = New System.Windows.Forms.ComboBox
		Me.cboMiokuriD4_Course = New System.Windows.Forms.ComboBox
		Me.lblMiokuriD1_2 = New System.Windows.Forms.Label
		Me.lblMiokuriD2_1 = New System.Windows.Forms.Label
		Me.cboMiokuriD5_Course = New System.Windows.Forms.ComboBox
		Me.lblMiokuriD1_1 = New System.Windows.Forms.Label
		Me.lblMiokuriD2_2 = New System.Windows.Forms.Label
		Me.lblMiokuriD5_1 = New System.Windows.Forms.Label
		Me.lblMiokuriD5_2 = New System.Windows.Forms.Label
		Me.cboMiokuriD1_Course = New System.Windows.Forms.ComboBox
		Me.chkMiokuriD1 = New System.Windows.Forms.CheckBox
		Me.chkMiokuriD6 = New System.Windows.Forms.CheckBox
		Me.chkMiokuriD3 = New System.Windows.Forms.CheckBox
		Me.chkMiokuriD2 = New System.Windows.Forms.CheckBox
		Me.chkMiokuriD5 = New System.Windows.Forms.CheckBox
		Me.chkMiokuriD4 = New System.Windows.Forms.CheckBox
		Me.grpMiokuriE = New System.Windows.Forms.GroupBox
		Me.lblMiokuriE2_1 = New System.Windows.Forms.Label
		Me.cboKirisuteAtoKaishuritsu = New System.Windows.Forms.ComboBox
		Me.chkMiokuriE2 = New System.Windows.Forms.CheckBox
		Me.lblMiokuriE1_2 = New System.Windows.Forms.Label
		Me.lblMiokuriE1_1 = New System.Windows.Forms.Label
		Me.chkMiokuriE1 = New System.Windows.Forms.CheckBox
		Me.lblMiokuriE2_2 = New System.Windows.Forms.Label
		Me.cboKirisuteAtoTensu = New System.Windows.Forms.ComboBox
		Me.grpMiokuriB = New System.Windows.Forms.GroupBox
		Me.lblMiokuriB6_2 = New System.Windows.Forms.Label
		Me.lblMiokuriB6_1 = New System.Windows.Forms.Label
		Me.cboMiokuriB1_Ninki = New System.Windows.Forms.ComboBox
		Me.cboMiokuriB6_Ninki = New System.Windows.Forms.ComboBox
		Me.lblMiokuriB1_1 = New System.Windows.Forms.Label
		Me.lblMiokuriB1_2 = New System.Windows.Forms.Label
		Me.lblMiokuriB5_2 = New System.Windows.Forms.Label
		Me.lblMiokuriB5_1 = New System.Windows.Forms.Label
		Me.cboMiokuriB2_Ninki = New System.Windows.Forms.ComboBox
		Me.cboMiokuriB5_Ninki = New System.Windows.Forms.ComboBox
		Me.lblMiokuriB2_1 = New System.Windows.Forms.Label
		Me.lblMiokuriB2_2 = New System.Windows.Forms.Label
		Me.lblMiokuriB4_2 = New System.Windows.Forms.Label
		Me.lblMiokuriB4_1 = New System.Windows.Forms.Label
		Me.cboMiokuriB3_Ninki = New System.Windows.Forms.ComboBox
		Me.cboMiokuriB4_Ninki = New System.Windows.Forms.ComboBox
		Me.lblMiokuriB3_1 = New System.Windows.Forms.Label
		Me.lblMiokuriB3_2 = New System.Windows.Forms.Label
		Me.chkMiokuriB1 = New System.Windows.Forms.CheckBox
		Me.chkMiokuriB6 = New System.Windows.Forms.CheckBox
		Me.chkMiokuriB2 = New System.Windows.Forms.CheckBox
		Me.chkMiokuriB5 = New System.Windows.Forms.CheckBox
		Me.chkMiokuriB3 = New System.Windows.Forms.CheckBox
		Me.chkMiokuriB4 = New System.Windows.Forms.CheckBox
		Me.grpMiokuriC = New System.Windows.Forms.GroupBox
		Me.lblMiokuriC6_2 = New System.Windows.Forms.Label
		Me.lblMiokuriC6_1 = New System.Windows.Forms.Label
		Me.cboMiokuriC1_Course = New System.Windows.Forms.ComboBox
		Me.cboMiokuriC6_Course = New System.Windows.Forms.ComboBox
		Me.lblMiokuriC1_1 = New System.Windows.Forms.Label
		Me.lblMiokuriC1_2 = New System.Windows.Forms.Label
		Me.lblMiokuriC5_2 = New System.Windows.Forms.Label
		Me.lblMiokuriC5_1 = New System.Windows.Forms.Label
		Me.cboMiokuriC2_Course = New System.Windows.Forms.ComboBox
		Me.cboMiokuriC5_Course = New System.Windows.Forms.ComboBox
		Me.lblMiokuriC2_1 = New System.Windows.Forms.Label
		Me.lblMiokuriC2_2 = New System.Windows.Forms.Label
		Me.lblMiokuriC4_2 = New System.Windows.Forms.Label
		Me.lblMiokuriC4_1 = New System.Windows.Forms.Label
		Me.cboMiokuriC3_Course = New System.Windows.Forms.ComboBox
		Me.cboMiokuriC4_Course = New System.Windows.Forms.ComboBox
		Me.lblMiokuriC3_1 = New System.Windows.Forms.Label
		Me.lblMiokuriC3_2 = New System.Windows.Forms.Label
		Me.chkMiokuriC1 = New System.Windows.Forms.CheckBox
		Me.chkMiokuriC6 = New System.Windows.Forms.CheckBox
		Me.chkMiokuriC2 = New System.Windows.Forms.CheckBox
		Me.chkMiokuriC5 = New System.Windows.Forms.CheckBox
		Me.chkMiokuriC3 = New System.Windows.Forms.CheckBox
		Me.chkMiokuriC4 = New System.Windows.Forms.CheckBox
		Me.grpMiokuriA = New System.Windows.Forms.GroupBox
		Me.chkMiokuriA1 = New System.Windows.Forms.CheckBox
		Me.cboMiokuriA1_Ninki = New System.Windows.Forms.ComboBox
		Me.lblMiokuriA3_2 = New System.Windows.Forms.Label
		Me.cboMiokuriA3_Jyoken = New System.Windows.Forms.ComboBox
		Me.lblMiokuriA2_2 = New System.Windows.Forms.Label
		Me.lblMiokuriA1_1 = New System.Windows.Forms.Label
		Me.lblMiokuriA2_4 = New System.Windows.Forms.Label
		Me.lblMiokuriA3_3 = New System.Windows.Forms.Label
		Me.lblMiokuriA4_4 = New System.Windows.Forms.Label
		Me.lblMiokuriA2_3 = New System.Windows.Forms.Label
		Me.lblMiokuriA1_4 = New System.Windows.Forms.Label
		Me.lblMiokuriA3_4 = New System.Windows.Forms.Label
		Me.chkMiokuriA3 = New System.Windows.Forms.CheckBox
		Me.lblMiokuriA3_1 = New System.Windows.Forms.Label
		Me.chkMiokuriA2 = New System.Windows.Forms.CheckBox
		Me.cboMiokuriA1_Jyoken = New System.Windows.Forms.ComboBox
		Me.cboMiokuriA4_Jyoken = New System.Windows.Forms.ComboBox
		Me.chkMiokuriA4 = New System.Windows.Forms.CheckBox
		Me.cboMiokuriA3_Ninki = New System.Windows.Forms.ComboBox
		Me.lblMiokuriA1_3 = New System.Windows.Forms.Label
		Me.cboMiokuriA2_Ninki = New System.Windows.Forms.ComboBox
		Me.lblMiokuriA4_2 = New System.Windows.Forms.Label
		Me.txtMiokuriA1_Odds = New System.Windows.Forms.TextBox
		Me.lblMiokuriA4_1 = New System.Windows.Forms.Label
		Me.txtMiokuriA4_Odds = New System.Windows.Forms.TextBox
		Me.txtMiokuriA2_Odds = New System.Windows.Forms.TextBox
		Me.lblMiokuriA4_3 = New System.Windows.Forms.Label
		Me.lblMiokuriA2_1 = New System.Windows.Forms.Label
		Me.lblMiokuriA1_2 = New System.Windows.Forms.Label
		Me.cboMiokuriA4_Ninki = New System.Windows.Forms.ComboBox
		Me.txtMiokuriA3_Odds = New System.Windows.Forms.TextBox
		Me.cboMiokuriA2_Jyoken = New System.Windows.Forms.ComboBox
		Me.tabP3 = New System.Windows.Forms.TabPage
		Me.GroupBox7 = New System.Windows.Forms.GroupBox
		Me.lblUchidomeCom2_1_1 = New System.Windows.Forms.Label
		Me.lblUchidomeCom1_1_1 = New System.Windows.Forms.Label
		Me.lblUchidomeCom2_3_1 = New System.Windows.Forms.Label
		Me.lblUchidomeCom2_2_1 = New System.Windows.Forms.Label
		Me.lblUchidomeCom1_3_1 = New System.Windows.Forms.Label
		Me.lblUchidomeCom1_2_1 = New System.Windows.Forms.Label
		Me.lblUchidome2_1_1 = New System.Windows.Forms.Label
		Me.lblUchidome1_1_1 = New System.Windows.Forms.Label
		Me.lblUchidome2_3_1 = New System.Windows.Forms.Label
		Me.lblUchidome2_2_1 = New System.Windows.Forms.Label
		Me.lblUchidome1_3_1 = New System.Windows.Forms.Label
		Me.lblUchidome1_2_1 = New System.Windows.Forms.Label
		Me.cboUchidomeCom2_Kaisu = New System.Windows.Forms.ComboBox
		Me.cboUchidome2_RenzokuKaisu = New System.Windows.Forms.ComboBox
		Me.chkUchidomeCom2_3 = New System.Windows.Forms.CheckBox
		Me.cboUchidomeCom1_RenzokuKaisu = New System.Windows.Forms.ComboBox
		Me.chkUchidomeCom2_2 = New System.Windows.Forms.CheckBox
		Me.txtUchidome2_Kingaku = New System.Windows.Forms.TextBox
		Me.chkUchidomeCom2_1 = New System.Windows.Forms.CheckBox
		Me.txtUchidomeCom2_Kingaku = New System.Windows.Forms.TextBox
		Me.chkUchidome1_2 = New System.Windows.Forms.CheckBox
		Me.cboUchidomeCom2_RenzokuKaisu = New System.Windows.Forms.ComboBox
		Me.chkUchidome2_1 = New System.Windows.Forms.CheckBox
		Me.lblUchidomeCom2_3_2 = New System.Windows.Forms.Label
		Me.chkUchidomeCom1_3 = New System.Windows.Forms.CheckBox
		Me.lblUchidomeCom2_2_2 = New System.Windows.Forms.Label
		Me.chkUchidome2_2 = New System.Windows.Forms.CheckBox
		Me.lblUchidomeCom2_1_2 = New System.Windows.Forms.Label
		Me.chkUchidome2_3 = New System.Windows.Forms.CheckBox
		Me.cboUchidomeCom1_Kaisu = New System.Windows.Forms.ComboBox
		Me.cboUchidome2_Kaisu = New System.Windows.Forms.ComboBox
		Me.chkUchidome1_1 = New System.Windows.Forms.CheckBox
		Me.lblUchidome2_1_2 = New System.Windows.Forms.Label
		Me.lblUchidome2_2_2 = New System.Windows.Forms.Label
		Me.txtUchidomeCom1_Kingaku = New System.Windows.Forms.TextBox
		Me.lblUchidome2_3_2 = New System.Windows.Forms.Label
		Me.chkUchidomeCom1_1 = New System.Windows.Forms.CheckBox
		Me.chkUchidomeCom1_2 = New System.Windows.Forms.CheckBox
		Me.txtUchidome1_Kingaku = New System.Windows.Forms.TextBox
		Me.lblUchidomeCom1_3_2 = New System.Windows.Forms.Label
		Me.cboUchidome1_Kaisu = New System.Windows.Forms.ComboBox
		Me.lblUchidomeCom1_1_2 = New System.Windows.Forms.Label
		Me.lblUchidomeCom1_2_2 = New System.Windows.Forms.Label
		Me.chkUchidome1_3 = New System.Windows.Forms.CheckBox
		Me.lblUchidome1_1_2 = New System.Windows.Forms.Label
		Me.cboUchidome1_RenzokuKaisu = New System.Windows.Forms.ComboBox
		Me.lblUchidome1_3_2 = New System.Windows.Forms.Label
		Me.lblUchidome1_2_2 = New System.Windows.Forms.Label
		Me.TabControl1.SuspendLayout()
		Me.tabP1.SuspendLayout()
		Me.GroupBox12.SuspendLayout()
		Me.GroupBox11.SuspendLayout()
		Me.GroupBoxSonkinRegion.SuspendLayout()
		Me.GroupBox8.SuspendLayout()
		Me.GroupBox5.SuspendLayout()
		Me.GroupBox4.SuspendLayout()
		Me.GroupBox2.SuspendLayout()
		Me.GroupBox1.SuspendLayout()
		Me.tabP2.SuspendLayout()
		Me.grpMiokuriF.SuspendLayout()
		Me.grpMiokuriD.SuspendLayout()
		Me.grpMiokuriE.SuspendLayout()
		Me.grpMiokuriB.SuspendLayout()
		Me.grpMiokuriC.SuspendLayout()
		Me.grpMiokuriA.SuspendLayout()
		Me.tabP3.SuspendLayout()
		Me.GroupBox7.SuspendLayout()
		Me.SuspendLayout()
		'
		'cmdClose
		'
		Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
		Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdClose.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdClose.Location = New System.Drawing.Point(912, 640)
		Me.cmdClose.Name = "cmdClose"
		Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdClose.Size = New System.Drawing.Size(80, 30)
		Me.cmdClose.TabIndex = 15
		Me.cmdClose.Text = "閉じる"
		Me.cmdClose.UseVisualStyleBackColor = True
		'
		'cmdSet
		'
		Me.cmdSet.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSet.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSet.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.cmdSet.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSet.Location = New System.Drawing.Point(826, 640)
		Me.cmdSet.Name = "cmdSet"
		Me.cmdSet.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSet.Size = New System.Drawing.Size(80, 30)
		Me.cmdSet.TabIndex = 14
		Me.cmdSet.Text = "設定"
		Me.cmdSet.UseVisualStyleBackColor = True
		'
		'TabControl1
		'
		Me.TabControl1.Controls.Add(Me.tabP1)
		Me.TabControl1.Controls.Add(Me.tabP2)
		Me.TabControl1.Controls.Add(Me.tabP3)
		Me.TabControl1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.TabControl1.ItemSize = New System.Drawing.Size(60, 30)
		Me.TabControl1.Location = New System.Drawing.Point(10, 12)
		Me.TabControl1.Name = "TabControl1"
		Me.TabControl1.Padding = New System.Drawing.Point(10, 3)
		Me.TabControl1.SelectedIndex = 0
		Me.TabControl1.Size = New System.Drawing.Size(985, 622)
		Me.TabControl1.TabIndex = 16
		'
		'tabP1
		'
		Me.tabP1.BackColor = System.Drawing.SystemColors.Control
		Me.tabP1.Controls.Add(Me.GroupBox12)
		Me.tabP1.Controls.Add(Me.GroupBox11)
		Me.tabP1.Controls.Add(Me.GroupBoxSonkinRegion)
		Me.tabP1.Controls.Add(Me.GroupBox8)
		Me.tabP1.Controls.Add(Me.GroupBox5)
		Me.tabP1.Controls.Add(Me.GroupBox4)
		Me.tabP1.Controls.Add(Me.GroupBox2)
		Me.tabP1.Controls.Add(Me.GroupBox1)
		Me.tabP1.Location = New System.Drawing.Point(4, 34)
		Me.tabP1.Name = "tabP1"
		Me.tabP1.Size = New System.Drawing.Size(977, 584)
		Me.tabP1.TabIndex = 14
		Me.tabP1.Text = "１"
		'
		'GroupBox12
		'
		Me.GroupBox12.Controls.Add(Me.optMarkLogic1)
		Me.GroupBox12.Controls.Add(Me.optMarkLogic2)
		Me.GroupBox12.Location = New System.Drawing.Point(518, 6)
		Me.GroupBox12.Name = "GroupBox12"
		Me.GroupBox12.Size = New System.Drawing.Size(148, 101)
		Me.GroupBox12.TabIndex = 0
		Me.GroupBox12.TabStop = False
		Me.GroupBox12.Text = "単独人気算出方法"
		'
		'optMarkLogic1
		'
		Me.optMarkLogic1.AutoSize = True
		Me.optMarkLogic1.BackColor = System.Drawing.Color.Transparent
		Me.optMarkLogic1.Cursor = System.Windows.Forms.Cursors.Default
		Me.optMarkLogic1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.optMarkLogic1.ForeColor = System.Drawing.Color.Black
		Me.optMarkLogic1.Location = New System.Drawing.Point(13, 24)
		Me.optMarkLogic1.Name = "optMarkLogic1"
		Me.optMarkLogic1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optMarkLogic1.Size = New System.Drawing.Size(103, 16)
		Me.optMarkLogic1.TabIndex = 5
		Me.optMarkLogic1.Text = "２連単人気方式"
		Me.optMarkLogic1.UseVisualStyleBackColor = False
		'
		'optMarkLogic2
		'
		Me.optMarkLogic2.AutoSize = True
		Me.optMarkLogic2.BackColor = System.Drawing.Color.Transparent
		Me.optMarkLogic2.Cursor = System.Windows.Forms.Cursors.Default
		Me.optMarkLogic2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.optMarkLogic2.ForeColor = System.Drawing.Color.Black
		Me.optMarkLogic2.Location = New System.Drawing.Point(13, 49)
		Me.optMarkLogic2.Name = "optMarkLogic2"
		Me.optMarkLogic2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optMarkLogic2.Size = New System.Drawing.Size(103, 16)
		Me.optMarkLogic2.TabIndex = 4
		Me.optMarkLogic2.Text = "３連単人気方式"
		Me.optMarkLogic2.UseVisualStyleBackColor = False
		'
		'GroupBox11
		'
		Me.GroupBox11.Controls.Add(Me.optKeiro0)
		Me.GroupBox11.Controls.Add(Me.optKeiro1)
		Me.GroupBox11.Location = New System.Drawing.Point(415, 6)
		Me.GroupBox11.Name = "GroupBox11"
		Me.GroupBox11.Size = New System.Drawing.Size(81, 101)
		Me.GroupBox11.TabIndex = 0
		Me.GroupBox11.TabStop = False
		Me.GroupBox11.Text = "追上経路"
		'
		'optKeiro0
		'
		Me.optKeiro0.AutoSize = True
		Me.optKeiro0.BackColor = System.Drawing.Color.Transparent
		Me.optKeiro0.Cursor = System.Windows.Forms.Cursors.Default
		Me.optKeiro0.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.optKeiro0.ForeColor = System.Drawing.Color.Black
		Me.optKeiro0.Location = New System.Drawing.Point(13, 24)
		Me.optKeiro0.Name = "optKeiro0"
		Me.optKeiro0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optKeiro0.Size = New System.Drawing.Size(47, 16)
		Me.optKeiro0.TabIndex = 5
		Me.optKeiro0.Text = "並列"
		Me.optKeiro0.UseVisualStyleBackColor = False
		'
		'optKeiro1
		'
		Me.optKeiro1.AutoSize = True
		Me.optKeiro1.BackColor = System.Drawing.Color.Transparent
		Me.optKeiro1.Cursor = System.Windows.Forms.Cursors.Default
		Me.optKeiro1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.optKeiro1.ForeColor = System.Drawing.Color.Black
		Me.optKeiro1.Location = New System.Drawing.Point(13, 49)
		Me.optKeiro1.Name = "optKeiro1"
		Me.optKeiro1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optKeiro1.Size = New System.Drawing.Size(47, 16)
		Me.optKeiro1.TabIndex = 4
		Me.optKeiro1.Text = "直列"
		Me.optKeiro1.UseVisualStyleBackColor = False
		'
		'GroupBoxSonkinRegion
		'
		Me.GroupBoxSonkinRegion.Controls.Add(Me.optAutoSonkinRegion1)
		Me.GroupBoxSonkinRegion.Controls.Add(Me.optAutoSonkinRegion2)
		Me.GroupBoxSonkinRegion.Location = New System.Drawing.Point(517, 502)
		Me.GroupBoxSonkinRegion.Name = "GroupBoxSonkinRegion"
		Me.GroupBoxSonkinRegion.Size = New System.Drawing.Size(447, 75)
		Me.GroupBoxSonkinRegion.TabIndex = 0
		Me.GroupBoxSonkinRegion.TabStop = False
		Me.GroupBoxSonkinRegion.Text = "追上経路毎の損金の見積範囲"
		Me.GroupBoxSonkinRegion.Visible = False
		'
		'optAutoSonkinRegion1
		'
		Me.optAutoSonkinRegion1.AutoSize = True
		Me.optAutoSonkinRegion1.BackColor = System.Drawing.Color.Transparent
		Me.optAutoSonkinRegion1.Cursor = System.Windows.Forms.Cursors.Default
		Me.optAutoSonkinRegion1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.optAutoSonkinRegion1.ForeColor = System.Drawing.Color.Black
		Me.optAutoSonkinRegion1.Location = New System.Drawing.Point(12, 24)
		Me.optAutoSonkinRegion1.Name = "optAutoSonkinRegion1"
		Me.optAutoSonkinRegion1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optAutoSonkinRegion1.Size = New System.Drawing.Size(123, 16)
		Me.optAutoSonkinRegion1.TabIndex = 3
		Me.optAutoSonkinRegion1.Text = "最初からの損金合計"
		Me.optAutoSonkinRegion1.UseVisualStyleBackColor = False
		'
		'optAutoSonkinRegion2
		'
		Me.optAutoSonkinRegion2.AutoSize = True
		Me.optAutoSonkinRegion2.BackColor = System.Drawing.Color.Transparent
		Me.optAutoSonkinRegion2.Cursor = System.Windows.Forms.Cursors.Default
		Me.optAutoSonkinRegion2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.optAutoSonkinRegion2.ForeColor = System.Drawing.Color.Black
		Me.optAutoSonkinRegion2.Location = New System.Drawing.Point(12, 50)
		Me.optAutoSonkinRegion2.Name = "optAutoSonkinRegion2"
		Me.optAutoSonkinRegion2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optAutoSonkinRegion2.Size = New System.Drawing.Size(395, 16)
		Me.optAutoSonkinRegion2.TabIndex = 6
		Me.optAutoSonkinRegion2.Text = "最初からの損金合計か、的中時点（リセット）からの損金合計で大きい方を採用"
		Me.optAutoSonkinRegion2.UseVisualStyleBackColor = False
		'
		'GroupBox8
		'
		Me.GroupBox8.Controls.Add(Me.lblChange2TTo3T)
		Me.GroupBox8.Controls.Add(Me.lblChange3FTo3T)
		Me.GroupBox8.Controls.Add(Me.lblChange2FTo2T)
		Me.GroupBox8.Controls.Add(Me.chkChange2TTo3T)
		Me.GroupBox8.Controls.Add(Me.chkChange2FTo2T)
		Me.GroupBox8.Controls.Add(Me.chkChange3FTo3T)
		Me.GroupBox8.Location = New System.Drawing.Point(672, 6)
		Me.GroupBox8.Name = "GroupBox8"
		Me.GroupBox8.Size = New System.Drawing.Size(292, 101)
		Me.GroupBox8.TabIndex = 0
		Me.GroupBox8.TabStop = False
		Me.GroupBox8.Text = "買目変換設定"
		'
		'lblChange2TTo3T
		'
		Me.lblChange2TTo3T.AutoSize = True
		Me.lblChange2TTo3T.BackColor = System.Drawing.Color.Transparent
		Me.lblChange2TTo3T.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblChange2TTo3T.ForeColor = System.Drawing.Color.Black
		Me.lblChange2TTo3T.Location = New System.Drawing.Point(104, 75)
		Me.lblChange2TTo3T.Name = "lblChange2TTo3T"
		Me.lblChange2TTo3T.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblChange2TTo3T.Size = New System.Drawing.Size(133, 12)
		Me.lblChange2TTo3T.TabIndex = 154
		Me.lblChange2TTo3T.Text = "２連単→３連単に変換する"
		Me.lblChange2TTo3T.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lblChange3FTo3T
		'
		Me.lblChange3FTo3T.AutoSize = True
		Me.lblChange3FTo3T.BackColor = System.Drawing.Color.Transparent
		Me.lblChange3FTo3T.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblChange3FTo3T.ForeColor = System.Drawing.Color.Black
		Me.lblChange3FTo3T.Location = New System.Drawing.Point(104, 49)
		Me.lblChange3FTo3T.Name = "lblChange3FTo3T"
		Me.lblChange3FTo3T.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblChange3FTo3T.Size = New System.Drawing.Size(133, 12)
		Me.lblChange3FTo3T.TabIndex = 153
		Me.lblChange3FTo3T.Text = "３連複→３連単に変換する"
		Me.lblChange3FTo3T.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lblChange2FTo2T
		'
		Me.lblChange2FTo2T.AutoSize = True
		Me.lblChange2FTo2T.BackColor = System.Drawing.Color.Transparent
		Me.lblChange2FTo2T.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblChange2FTo2T.ForeColor = System.Drawing.Color.Black
		Me.lblChange2FTo2T.Location = New System.Drawing.Point(104, 24)
		Me.lblChange2FTo2T.Name = "lblChange2FTo2T"
		Me.lblChange2FTo2T.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblChange2FTo2T.Size = New System.Drawing.Size(133, 12)
		Me.lblChange2FTo2T.TabIndex = 152
		Me.lblChange2FTo2T.Text = "２連複→２連単に変換する"
		Me.lblChange2FTo2T.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'chkChange2TTo3T
		'
		Me.chkChange2TTo3T.AutoSize = True
		Me.chkChange2TTo3T.BackColor = System.Drawing.Color.Transparent
		Me.chkChange2TTo3T.Checked = True
		Me.chkChange2TTo3T.CheckState = System.Windows.Forms.CheckState.Indeterminate
		Me.chkChange2TTo3T.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.chkChange2TTo3T.Location = New System.Drawing.Point(12, 73)
		Me.chkChange2TTo3T.Name = "chkChange2TTo3T"
		Me.chkChange2TTo3T.Size = New System.Drawing.Size(86, 16)
		Me.chkChange2TTo3T.TabIndex = 151
		Me.chkChange2TTo3T.Text = "買目変換３："
		Me.chkChange2TTo3T.UseVisualStyleBackColor = False
		'
		'chkChange2FTo2T
		'
		Me.chkChange2FTo2T.AutoSize = True
		Me.chkChange2FTo2T.BackColor = System.Drawing.Color.Transparent
		Me.chkChange2FTo2T.Checked = True
		Me.chkChange2FTo2T.CheckState = System.Windows.Forms.CheckState.Indeterminate
		Me.chkChange2FTo2T.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.chkChange2FTo2T.Location = New System.Drawing.Point(12, 22)
		Me.chkChange2FTo2T.Name = "chkChange2FTo2T"
		Me.chkChange2FTo2T.Size = New System.Drawing.Size(86, 16)
		Me.chkChange2FTo2T.TabIndex = 149
		Me.chkChange2FTo2T.Text = "買目変換１："
		Me.chkChange2FTo2T.UseVisualStyleBackColor = False
		'
		'chkChange3FTo3T
		'
		Me.chkChange3FTo3T.AutoSize = True
		Me.chkChange3FTo3T.BackColor = System.Drawing.Color.Transparent
		Me.chkChange3FTo3T.Checked = True
		Me.chkChange3FTo3T.CheckState = System.Windows.Forms.CheckState.Indeterminate
		Me.chkChange3FTo3T.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.chkChange3FTo3T.Location = New System.Drawing.Point(12, 47)
		Me.chkChange3FTo3T.Name = "chkChange3FTo3T"
		Me.chkChange3FTo3T.Size = New System.Drawing.Size(86, 16)
		Me.chkChange3FTo3T.TabIndex = 150
		Me.chkChange3FTo3T.Text = "買目変換２："
		Me.chkChange3FTo3T.UseVisualStyleBackColor = False
		'
		'GroupBox5
		'
		Me.GroupBox5.Controls.Add(Me.cmdSetShikinHaibun3)
		Me.GroupBox5.Controls.Add(Me.optAutoShikinHaibun3)
		Me.GroupBox5.Controls.Add(Me.Label4)
		Me.GroupBox5.Controls.Add(Me.lblShikinHaibun0_2)
		Me.GroupBox5.Controls.Add(Me.cboAutoAveKin)
		Me.GroupBox5.Controls.Add(Me.cboBairitsuFactAve)
		Me.GroupBox5.Controls.Add(Me.optAutoShikinHaibun0)
		Me.GroupBox5.Controls.Add(Me.txtAutoRieki)
		Me.GroupBox5.Controls.Add(Me.lblShikinHaibun2_3)
		Me.GroupBox5.Controls.Add(Me.lblShikinHaibun0_1)
		Me.GroupBox5.Controls.Add(Me.cboSonkiFact)
		Me.GroupBox5.Controls.Add(Me.lblShikinHaibun2_1)
		Me.GroupBox5.Controls.Add(Me.lblShikinHaibun1_3)
		Me.GroupBox5.Controls.Add(Me.optAutoShikinHaibun2)
		Me.GroupBox5.Controls.Add(Me.lblShikinHaibun1_1)
		Me.GroupBox5.Controls.Add(Me.cboBairitsuFact)
		Me.GroupBox5.Controls.Add(Me.lblShikinHaibun1_2)
		Me.GroupBox5.Controls.Add(Me.lblShikinHaibun2_2)
		Me.GroupBox5.Controls.Add(Me.txtShokaiSogaku)
		Me.GroupBox5.Controls.Add(Me.optAutoShikinHaibun1)
		Me.GroupBox5.Location = New System.Drawing.Point(517, 350)
		Me.GroupBox5.Name = "GroupBox5"
		Me.GroupBox5.Size = New System.Drawing.Size(447, 146)
		Me.GroupBox5.TabIndex = 0
		Me.GroupBox5.TabStop = False
		Me.GroupBox5.Text = "資金配分設定"
		'
		'cmdSetShikinHaibun3
		'
		Me.cmdSetShikinHaibun3.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSetShikinHaibun3.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSetShikinHaibun3.Enabled = False
		Me.cmdSetShikinHaibun3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.cmdSetShikinHaibun3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSetShikinHaibun3.Location = New System.Drawing.Point(149, 113)
		Me.cmdSetShikinHaibun3.Name = "cmdSetShikinHaibun3"
		Me.cmdSetShikinHaibun3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSetShikinHaibun3.Size = New System.Drawing.Size(63, 23)
		Me.cmdSetShikinHaibun3.TabIndex = 17
		Me.cmdSetShikinHaibun3.Text = "金額設定"
		Me.cmdSetShikinHaibun3.UseVisualStyleBackColor = True
		'
		'optAutoShikinHaibun3
		'
		Me.optAutoShikinHaibun3.AutoSize = True
		Me.optAutoShikinHaibun3.BackColor = System.Drawing.Color.Transparent
		Me.optAutoShikinHaibun3.Cursor = System.Windows.Forms.Cursors.Default
		Me.optAutoShikinHaibun3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.optAutoShikinHaibun3.ForeColor = System.Drawing.Color.Black
		Me.optAutoShikinHaibun3.Location = New System.Drawing.Point(12, 116)
		Me.optAutoShikinHaibun3.Name = "optAutoShikinHaibun3"
		Me.optAutoShikinHaibun3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optAutoShikinHaibun3.Size = New System.Drawing.Size(133, 16)
		Me.optAutoShikinHaibun3.TabIndex = 144
		Me.optAutoShikinHaibun3.Text = "均等買指定遷移プラン"
		Me.optAutoShikinHaibun3.UseVisualStyleBackColor = False
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.BackColor = System.Drawing.Color.Transparent
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label4.ForeColor = System.Drawing.Color.RoyalBlue
		Me.Label4.Location = New System.Drawing.Point(306, 15)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(99, 12)
		Me.Label4.TabIndex = 143
		Me.Label4.Text = "連敗時の掛金倍率"
		'
		'lblShikinHaibun0_2
		'
		Me.lblShikinHaibun0_2.AutoSize = True
		Me.lblShikinHaibun0_2.BackColor = System.Drawing.Color.Transparent
		Me.lblShikinHaibun0_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblShikinHaibun0_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblShikinHaibun0_2.ForeColor = System.Drawing.Color.Gray
		Me.lblShikinHaibun0_2.Location = New System.Drawing.Point(394, 41)
		Me.lblShikinHaibun0_2.Name = "lblShikinHaibun0_2"
		Me.lblShikinHaibun0_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblShikinHaibun0_2.Size = New System.Drawing.Size(17, 12)
		Me.lblShikinHaibun0_2.TabIndex = 75
		Me.lblShikinHaibun0_2.Text = "％"
		'
		'cboAutoAveKin
		'
		Me.cboAutoAveKin.BackColor = System.Drawing.SystemColors.Window
		Me.cboAutoAveKin.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboAutoAveKin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboAutoAveKin.Enabled = False
		Me.cboAutoAveKin.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.cboAutoAveKin.ForeColor = System.Drawing.Color.Black
		Me.cboAutoAveKin.Location = New System.Drawing.Point(118, 37)
		Me.cboAutoAveKin.Name = "cboAutoAveKin"
		Me.cboAutoAveKin.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboAutoAveKin.Size = New System.Drawing.Size(71, 20)
		Me.cboAutoAveKin.TabIndex = 4
		'
		'cboBairitsuFactAve
		'
		Me.cboBairitsuFactAve.BackColor = System.Drawing.SystemColors.Window
		Me.cboBairitsuFactAve.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboBairitsuFactAve.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboBairitsuFactAve.Enabled = False
		Me.cboBairitsuFactAve.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.cboBairitsuFactAve.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboBairitsuFactAve.Location = New System.Drawing.Point(341, 37)
		Me.cboBairitsuFactAve.Name = "cboBairitsuFactAve"
		Me.cboBairitsuFactAve.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboBairitsuFactAve.Size = New System.Drawing.Size(47, 20)
		Me.cboBairitsuFactAve.TabIndex = 5
		'
		'optAutoShikinHaibun0
		'
		Me.optAutoShikinHaibun0.AutoSize = True
		Me.optAutoShikinHaibun0.BackColor = System.Drawing.Color.Transparent
		Me.optAutoShikinHaibun0.Cursor = System.Windows.Forms.Cursors.Default
		Me.optAutoShikinHaibun0.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.optAutoShikinHaibun0.ForeColor = System.Drawing.Color.Black
		Me.optAutoShikinHaibun0.Location = New System.Drawing.Point(12, 39)
		Me.optAutoShikinHaibun0.Name = "optAutoShikinHaibun0"
		Me.optAutoShikinHaibun0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optAutoShikinHaibun0.Size = New System.Drawing.Size(85, 16)
		Me.optAutoShikinHaibun0.TabIndex = 3
		Me.optAutoShikinHaibun0.Text = "均等買プラン"
		Me.optAutoShikinHaibun0.UseVisualStyleBackColor = False
		'
		'txtAutoRieki
		'
		Me.txtAutoRieki.AcceptsReturn = True
		Me.txtAutoRieki.BackColor = System.Drawing.SystemColors.Window
		Me.txtAutoRieki.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtAutoRieki.Enabled = False
		Me.txtAutoRieki.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.txtAutoRieki.ForeColor = System.Drawing.Color.Black
		Me.txtAutoRieki.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtAutoRieki.Location = New System.Drawing.Point(235, 64)
		Me.txtAutoRieki.MaxLength = 5
		Me.txtAutoRieki.Name = "txtAutoRieki"
		Me.txtAutoRieki.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtAutoRieki.Size = New System.Drawing.Size(55, 19)
		Me.txtAutoRieki.TabIndex = 7
		Me.txtAutoRieki.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'lblShikinHaibun2_3
		'
		Me.lblShikinHaibun2_3.AutoSize = True
		Me.lblShikinHaibun2_3.BackColor = System.Drawing.Color.Transparent
		Me.lblShikinHaibun2_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblShikinHaibun2_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblShikinHaibun2_3.ForeColor = System.Drawing.Color.Gray
		Me.lblShikinHaibun2_3.Location = New System.Drawing.Point(394, 93)
		Me.lblShikinHaibun2_3.Name = "lblShikinHaibun2_3"
		Me.lblShikinHaibun2_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblShikinHaibun2_3.Size = New System.Drawing.Size(17, 12)
		Me.lblShikinHaibun2_3.TabIndex = 68
		Me.lblShikinHaibun2_3.Text = "％"
		'
		'lblShikinHaibun0_1
		'
		Me.lblShikinHaibun0_1.AutoSize = True
		Me.lblShikinHaibun0_1.BackColor = System.Drawing.Color.Transparent
		Me.lblShikinHaibun0_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblShikinHaibun0_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblShikinHaibun0_1.ForeColor = System.Drawing.Color.Gray
		Me.lblShikinHaibun0_1.Location = New System.Drawing.Point(195, 41)
		Me.lblShikinHaibun0_1.Name = "lblShikinHaibun0_1"
		Me.lblShikinHaibun0_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblShikinHaibun0_1.Size = New System.Drawing.Size(17, 12)
		Me.lblShikinHaibun0_1.TabIndex = 60
		Me.lblShikinHaibun0_1.Text = "円"
		Me.lblShikinHaibun0_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'cboSonkiFact
		'
		Me.cboSonkiFact.BackColor = System.Drawing.SystemColors.Window
		Me.cboSonkiFact.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboSonkiFact.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboSonkiFact.Enabled = False
		Me.cboSonkiFact.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.cboSonkiFact.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboSonkiFact.Location = New System.Drawing.Point(341, 63)
		Me.cboSonkiFact.Name = "cboSonkiFact"
		Me.cboSonkiFact.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboSonkiFact.Size = New System.Drawing.Size(47, 20)
		Me.cboSonkiFact.TabIndex = 8
		'
		'lblShikinHaibun2_1
		'
		Me.lblShikinHaibun2_1.AutoSize = True
		Me.lblShikinHaibun2_1.BackColor = System.Drawing.Color.Transparent
		Me.lblShikinHaibun2_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblShikinHaibun2_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblShikinHaibun2_1.ForeColor = System.Drawing.Color.Gray
		Me.lblShikinHaibun2_1.Location = New System.Drawing.Point(118, 93)
		Me.lblShikinHaibun2_1.Name = "lblShikinHaibun2_1"
		Me.lblShikinHaibun2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblShikinHaibun2_1.Size = New System.Drawing.Size(111, 12)
		Me.lblShikinHaibun2_1.TabIndex = 70
		Me.lblShikinHaibun2_1.Text = "追上経路の初回総額"
		'
		'lblShikinHaibun1_3
		'
		Me.lblShikinHaibun1_3.AutoSize = True
		Me.lblShikinHaibun1_3.BackColor = System.Drawing.Color.Transparent
		Me.lblShikinHaibun1_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblShikinHaibun1_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblShikinHaibun1_3.ForeColor = System.Drawing.Color.Gray
		Me.lblShikinHaibun1_3.Location = New System.Drawing.Point(394, 67)
		Me.lblShikinHaibun1_3.Name = "lblShikinHaibun1_3"
		Me.lblShikinHaibun1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblShikinHaibun1_3.Size = New System.Drawing.Size(17, 12)
		Me.lblShikinHaibun1_3.TabIndex = 65
		Me.lblShikinHaibun1_3.Text = "％"
		'
		'optAutoShikinHaibun2
		'
		Me.optAutoShikinHaibun2.AutoSize = True
		Me.optAutoShikinHaibun2.BackColor = System.Drawing.Color.Transparent
		Me.optAutoShikinHaibun2.Cursor = System.Windows.Forms.Cursors.Default
		Me.optAutoShikinHaibun2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.optAutoShikinHaibun2.ForeColor = System.Drawing.Color.Black
		Me.optAutoShikinHaibun2.Location = New System.Drawing.Point(12, 91)
		Me.optAutoShikinHaibun2.Name = "optAutoShikinHaibun2"
		Me.optAutoShikinHaibun2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optAutoShikinHaibun2.Size = New System.Drawing.Size(97, 16)
		Me.optAutoShikinHaibun2.TabIndex = 9
		Me.optAutoShikinHaibun2.Text = "総額指定プラン"
		Me.optAutoShikinHaibun2.UseVisualStyleBackColor = False
		'
		'lblShikinHaibun1_1
		'
		Me.lblShikinHaibun1_1.AutoSize = True
		Me.lblShikinHaibun1_1.BackColor = System.Drawing.Color.Transparent
		Me.lblShikinHaibun1_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblShikinHaibun1_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblShikinHaibun1_1.ForeColor = System.Drawing.Color.Gray
		Me.lblShikinHaibun1_1.Location = New System.Drawing.Point(118, 67)
		Me.lblShikinHaibun1_1.Name = "lblShikinHaibun1_1"
		Me.lblShikinHaibun1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblShikinHaibun1_1.Size = New System.Drawing.Size(111, 12)
		Me.lblShikinHaibun1_1.TabIndex = 63
		Me.lblShikinHaibun1_1.Text = "追上経路の利益目標"
		'
		'cboBairitsuFact
		'
		Me.cboBairitsuFact.BackColor = System.Drawing.SystemColors.Window
		Me.cboBairitsuFact.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboBairitsuFact.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboBairitsuFact.Enabled = False
		Me.cboBairitsuFact.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.cboBairitsuFact.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboBairitsuFact.Location = New System.Drawing.Point(341, 89)
		Me.cboBairitsuFact.Name = "cboBairitsuFact"
		Me.cboBairitsuFact.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboBairitsuFact.Size = New System.Drawing.Size(47, 20)
		Me.cboBairitsuFact.TabIndex = 11
		'
		'lblShikinHaibun1_2
		'
		Me.lblShikinHaibun1_2.AutoSize = True
		Me.lblShikinHaibun1_2.BackColor = System.Drawing.Color.Transparent
		Me.lblShikinHaibun1_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblShikinHaibun1_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblShikinHaibun1_2.ForeColor = System.Drawing.Color.Gray
		Me.lblShikinHaibun1_2.Location = New System.Drawing.Point(298, 67)
		Me.lblShikinHaibun1_2.Name = "lblShikinHaibun1_2"
		Me.lblShikinHaibun1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblShikinHaibun1_2.Size = New System.Drawing.Size(17, 12)
		Me.lblShikinHaibun1_2.TabIndex = 72
		Me.lblShikinHaibun1_2.Text = "円"
		Me.lblShikinHaibun1_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lblShikinHaibun2_2
		'
		Me.lblShikinHaibun2_2.AutoSize = True
		Me.lblShikinHaibun2_2.BackColor = System.Drawing.Color.Transparent
		Me.lblShikinHaibun2_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblShikinHaibun2_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblShikinHaibun2_2.ForeColor = System.Drawing.Color.Gray
		Me.lblShikinHaibun2_2.Location = New System.Drawing.Point(298, 93)
		Me.lblShikinHaibun2_2.Name = "lblShikinHaibun2_2"
		Me.lblShikinHaibun2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblShikinHaibun2_2.Size = New System.Drawing.Size(17, 12)
		Me.lblShikinHaibun2_2.TabIndex = 71
		Me.lblShikinHaibun2_2.Text = "円"
		Me.lblShikinHaibun2_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'txtShokaiSogaku
		'
		Me.txtShokaiSogaku.AcceptsReturn = True
		Me.txtShokaiSogaku.BackColor = System.Drawing.SystemColors.Window
		Me.txtShokaiSogaku.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtShokaiSogaku.Enabled = False
		Me.txtShokaiSogaku.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.txtShokaiSogaku.ForeColor = System.Drawing.Color.Black
		Me.txtShokaiSogaku.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtShokaiSogaku.Location = New System.Drawing.Point(235, 90)
		Me.txtShokaiSogaku.MaxLength = 5
		Me.InitializeComponentPart2()
		Me.InitializeComponentPart3()
		Me.InitializeComponentPart4()
		Me.InitializeComponentPart5()
		Me.InitializeComponentPart6()
	End Sub
#End Region
End Class
