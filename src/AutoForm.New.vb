Imports InetAccess
Imports BoatRaceCom

Partial Friend Class AutoForm
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

    ''' <summary>
    ''' pKaisaibiF and pKaisaibiT are the first and last race day as yyyyMMdd strings. Everything is
    ''' read inside one Try, so the first value that fails to convert stops the rest of the load and
    ''' closes the form.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New(ByVal pKaisaibiF As String, ByVal pKaisaibiT As String)
        ' MyBase.New builds the Form base before InitializeComponent creates the designer
        ' controls, and Timer1, which is switched on or off further down, must exist by then. The
        ' DebuggerNonUserCode attribute on this constructor makes a debugger running with Just My
        ' Code step over its body. To step into the registry loading, turn that option off.
        MyBase.New()

        InitializeComponent()
        ' Registry reads, conversions, the mode switch and the date loop all share this one
        ' handler. If a read fails partway through, _AutoSet is only partly assigned: fields read
        ' before the failing value hold loaded data, and later ones are never set by this
        ' constructor.
        Try
            ' Both range strings are kept exactly as passed and nothing checks their format here.
            ' Bad text only shows up when the date loop at the end runs Mid and CDate on it, and
            ' CDate then throws into the Catch.
            Me._KaisaibiF = pKaisaibiF
            Me._KaisaibiT = pKaisaibiT

            'ﾀﾞﾌﾞﾙﾊﾞｯﾌｧ設定
            Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
            ' AllPaintingInWmPaint only takes effect when UserPaint, set next, is also on. The
            ' three styles together give double-buffered painting.
            Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
            Me.SetStyle(ControlStyles.UserPaint, True)

            '画面レイアウト
            Call SetGamen_layout()
            '画面レイアウトバック
            Call SetGamen_layout_back()

            ' My.Resources.SoftIcon is the typed property for the project's icon resource.
            ' Assigning it sets the form's caption icon before the form is ever shown.
            Me.Icon = My.Resources.SoftIcon

            ' Both flags are the text "0", not Boolean values.
            Me._AutoEndFlg = "0"
            Me._GoUnloadFlg = "0"

            '自動設定プラン
            If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_COM_SUBKEY, "AutoSetPlan", "0") = "0" Then
                'カスタムプラン
                Me._AutoSetSubKey = AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY
            Else
                'お薦めプラン
                Me._AutoSetSubKey = AppProgramAdmin.REG_AUTOSET_OSUSUME_SUBKEY
            End If
            '自動設定値
            With Me._AutoSet
                ' AutoMode is read from the common subkey, not from _AutoSetSubKey. Switching
                ' between custom and recommended plans does not change the mode.
                .autoMode = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_COM_SUBKEY, "AutoMode", Auto.REG_INI_AUTOMODE)
                ' The registry holds a list index, not the value itself. The value is the index
                ' plus the matching START constant, e.g. index 2 with a START of 5 gives 7, and
                ' the default is the default index as text. CInt throws on non-numeric text, which
                ' goes to the Catch below and closes the form.
                .autoOddsTime = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "AutoOddsTime", Auto.REG_INI_AUTO_ODDS_TIME_INDEX.ToString)) + Auto.REG_INI_AUTO_ODDS_TIME_START
                ' This uses the same index-plus-START form as AutoOddsTime. Each setting has its
                ' own START and default index, so the same stored index gives different values for
                ' different settings. A stored 0 here gives exactly REG_INI_AUTO_TOHYO_TIME_START.
                .autoTohyoTime = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "AutoTohyoTime", Auto.REG_INI_AUTO_TOHYO_TIME_INDEX.ToString)) + Auto.REG_INI_AUTO_TOHYO_TIME_START
                ' AutoKekkaTime follows the same rule. Only text that CInt can parse lets the load
                ' carry on past this line.
                .autoKekkaTime = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "AutoKekkaTime", Auto.REG_INI_AUTO_KEKKA_TIME_INDEX.ToString)) + Auto.REG_INI_AUTO_KEKKA_TIME_START
                ' The adjustment value is also index plus START. With a START of 80, a stored 5
                ' would give 85.
                .autoChoseiPer = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "AutoChoseiPer", Auto.REG_INI_AUTO_CHOSEI_PER_INDEX.ToString)) + Auto.REG_INI_AUTO_CHOSEI_PER_START
                ' Keiro, MarkLogic and AutoShikinHaibun are taken as the registry returns them,
                ' with no index offset and no IsNumeric guard.
                .keiro = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "Keiro", Auto.REG_INI_KEIRO)
                .marklogic = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "MarkLogic", Auto.REG_INI_MARKLOGIC)
                .autoShikinHaibun = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "AutoShikinHaibun", Auto.REG_INI_AUTO_SHIKIN_HAIBUN)
                ' Stake averages are stored as an index, and the amount is (index + START) * 100.
                ' For example, index 3 with a START of 2 gives 500. CLng makes the multiply run in
                ' Long arithmetic.
                .autoAveKin = (CLng(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "AutoAveKin", Auto.REG_INI_AVEKIN_INDEX.ToString)) + Auto.REG_INI_AVEKIN_START) * 100
                ' The average factor has its own START, separate from BairitsuFact further down.
                ' The two can hold the same stored index and still end with different values.
                .bairitsuFactAve = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "BairitsuFactAve", Auto.REG_INI_BAIRITSU_FACT_AVE_INDEX.ToString)) + Auto.REG_INI_BAIRITSU_FACT_AVE_START
                ' Amounts are checked with IsNumeric first, so empty or non-numeric text becomes 0
                ' instead of throwing.
                If IsNumeric(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "AutoRieki", Auto.REG_INI_AUTO_RIEKI)) = True Then
                    ' The same value name and default are read a second time for the assignment,
                    ' so IsNumeric and the field see the same text unless the stored value changes
                    ' between the two reads. Text such as "12a" fails IsNumeric and leaves
                    ' autoRieki at 0.
                    .autoRieki = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "AutoRieki", Auto.REG_INI_AUTO_RIEKI)
                Else
                    ' Zero stands both for a real stored 0 and for nothing usable being stored.
                    ' Later code that reads autoRieki cannot tell these apart.
                    .autoRieki = 0
                End If
                ' SonkiFact has no IsNumeric guard. Unlike AutoRieki just above, a non-numeric
                ' stored index ends the whole load here.
                .sonkiFact = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "SonkiFact", Auto.REG_INI_SONKIN_FACT_INDEX.ToString)) + Auto.REG_INI_SONKIN_FACT_START
                If IsNumeric(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "ShokaiSogaku", Auto.REG_INI_SHOKAI_SOGAKU)) = True Then
                    ' This follows the same two-read pattern as AutoRieki. An empty stored string
                    ' fails IsNumeric and gives 0.
                    .shokaiSogaku = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "ShokaiSogaku", Auto.REG_INI_SHOKAI_SOGAKU)
                Else
                    .shokaiSogaku = 0
                End If
                ' BairitsuFact is index plus its own START. For example, with a START of 1, a
                ' stored 2 gives 3.
                .bairitsuFact = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "BairitsuFact", Auto.REG_INI_BAIRITSU_FACT_INDEX.ToString)) + Auto.REG_INI_BAIRITSU_FACT_START
                ' All 25 slots share REG_INI_AVEKIN_START and differ only in their default index.
                .autoAveKin1 = (CLng(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "AutoAveKin1", Auto.REG_INI_AVEKIN1_INDEX.ToString)) + Auto.REG_INI_AVEKIN_START) * 100
                ' Every slot repeats the AutoAveKin arithmetic. A stored index of 4 with a START
                ' of 1 gives (4 + 1) * 100 = 500, and a stored 0 gives START * 100.
                .autoAveKin2 = (CLng(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "AutoAveKin2", Auto.REG_INI_AVEKIN2_INDEX.ToString)) + Auto.REG_INI_AVEKIN_START) * 100
                .autoAveKin3 = (CLng(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "AutoAveKin3", Auto.REG_INI_AVEKIN3_INDEX.ToString)) + Auto.REG_INI_AVEKIN_START) * 100
                .autoAveKin4 = (CLng(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "AutoAveKin4", Auto.REG_INI_AVEKIN4_INDEX.ToString)) + Auto.REG_INI_AVEKIN_START) * 100
                .autoAveKin5 = (CLng(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "AutoAveKin5", Auto.REG_INI_AVEKIN5_INDEX.ToString)) + Auto.REG_INI_AVEKIN_START) * 100
                .autoAveKin6 = (CLng(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "AutoAveKin6", Auto.REG_INI_AVEKIN6_INDEX.ToString)) + Auto.REG_INI_AVEKIN_START) * 100
                .autoAveKin7 = (CLng(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "AutoAveKin7", Auto.REG_INI_AVEKIN7_INDEX.ToString)) + Auto.REG_INI_AVEKIN_START) * 100
                .autoAveKin8 = (CLng(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "AutoAveKin8", Auto.REG_INI_AVEKIN8_INDEX.ToString)) + Auto.REG_INI_AVEKIN_START) * 100
                .autoAveKin9 = (CLng(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "AutoAveKin9", Auto.REG_INI_AVEKIN9_INDEX.ToString)) + Auto.REG_INI_AVEKIN_START) * 100
                .autoAveKin10 = (CLng(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "AutoAveKin10", Auto.REG_INI_AVEKIN10_INDEX.ToString)) + Auto.REG_INI_AVEKIN_START) * 100
                .autoAveKin11 = (CLng(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "AutoAveKin11", Auto.REG_INI_AVEKIN11_INDEX.ToString)) + Auto.REG_INI_AVEKIN_START) * 100
                .autoAveKin12 = (CLng(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "AutoAveKin12", Auto.REG_INI_AVEKIN12_INDEX.ToString)) + Auto.REG_INI_AVEKIN_START) * 100
                ' Each slot reads its own value name and default index. Changing one slot's stored
                ' index affects only that slot, even though all slots share one START.
                .autoAveKin13 = (CLng(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "AutoAveKin13", Auto.REG_INI_AVEKIN13_INDEX.ToString)) + Auto.REG_INI_AVEKIN_START) * 100
                .autoAveKin14 = (CLng(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "AutoAveKin14", Auto.REG_INI_AVEKIN14_INDEX.ToString)) + Auto.REG_INI_AVEKIN_START) * 100
                .autoAveKin15 = (CLng(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "AutoAveKin15", Auto.REG_INI_AVEKIN15_INDEX.ToString)) + Auto.REG_INI_AVEKIN_START) * 100
                .autoAveKin16 = (CLng(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "AutoAveKin16", Auto.REG_INI_AVEKIN16_INDEX.ToString)) + Auto.REG_INI_AVEKIN_START) * 100
                .autoAveKin17 = (CLng(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "AutoAveKin17", Auto.REG_INI_AVEKIN17_INDEX.ToString)) + Auto.REG_INI_AVEKIN_START) * 100
                .autoAveKin18 = (CLng(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "AutoAveKin18", Auto.REG_INI_AVEKIN18_INDEX.ToString)) + Auto.REG_INI_AVEKIN_START) * 100
                .autoAveKin19 = (CLng(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "AutoAveKin19", Auto.REG_INI_AVEKIN19_INDEX.ToString)) + Auto.REG_INI_AVEKIN_START) * 100
                .autoAveKin20 = (CLng(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "AutoAveKin20", Auto.REG_INI_AVEKIN20_INDEX.ToString)) + Auto.REG_INI_AVEKIN_START) * 100
                .autoAveKin21 = (CLng(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "AutoAveKin21", Auto.REG_INI_AVEKIN21_INDEX.ToString)) + Auto.REG_INI_AVEKIN_START) * 100
                .autoAveKin22 = (CLng(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "AutoAveKin22", Auto.REG_INI_AVEKIN22_INDEX.ToString)) + Auto.REG_INI_AVEKIN_START) * 100
                .autoAveKin23 = (CLng(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "AutoAveKin23", Auto.REG_INI_AVEKIN23_INDEX.ToString)) + Auto.REG_INI_AVEKIN_START) * 100
                .autoAveKin24 = (CLng(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "AutoAveKin24", Auto.REG_INI_AVEKIN24_INDEX.ToString)) + Auto.REG_INI_AVEKIN_START) * 100
                ' This is the last slot. The value names run from AutoAveKin1 to AutoAveKin25 with
                ' no gap, and all of them sit under the selected plan's subkey.
                .autoAveKin25 = (CLng(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "AutoAveKin25", Auto.REG_INI_AVEKIN25_INDEX.ToString)) + Auto.REG_INI_AVEKIN_START) * 100
                ' AutoSonkinRegion is taken as stored, with no offset, between the stake slots and
                ' the stop groups.
                .autoSonkinRegion = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "AutoSonkinRegion", Auto.REG_INI_AUTO_SONKIN_REGION)
                ' Four stop groups follow: Uchidome1, Uchidome2, UchidomeCom1 and UchidomeCom2.
                ' Each is read as the same six values in the same order: flag _1, the amount, flag
                ' _2, the count, flag _3 and the consecutive count.
                .uchidome1_1 = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "Uchidome1_1", Auto.REG_INI_LINE_UCHIDOME1_1)
                ' Same fallback to 0 as AutoRieki. The paired _Kaisu and _RenzokuKaisu values use
                ' the index-plus-START form with no such check.
                If IsNumeric(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "Uchidome1_Kingaku", Auto.REG_INI_LINE_UCHIDOME1_KINGAKU)) = True Then
                    ' This is two reads of the same name, as with AutoRieki. The amount stays 0
                    ' whenever the stored text is not numeric.
                    .uchidome1_Kingaku = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "Uchidome1_Kingaku", Auto.REG_INI_LINE_UCHIDOME1_KINGAKU)
                Else
                    .uchidome1_Kingaku = 0
                End If
                ' The _2 and _3 flags are taken as stored. They do not decide whether the count
                ' fields that follow them are read, so those counts are always loaded.
                .uchidome1_2 = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "Uchidome1_2", Auto.REG_INI_LINE_UCHIDOME1_2)
                ' The count is index plus its own START, e.g. a stored 1 with a START of 1 gives
                ' 2. A non-numeric stored index throws into the Catch.
                .uchidome1_Kaisu = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "Uchidome1_Kaisu", Auto.REG_INI_LINE_UCHIDOME1_KAISU_INDEX.ToString)) + Auto.REG_INI_LINE_UCHIDOME1_KAISU_START
                .uchidome1_3 = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "Uchidome1_3", Auto.REG_INI_LINE_UCHIDOME1_3)
                ' The consecutive count uses the same arithmetic with its own INDEX and START
                ' constants.
                .uchidome1_RenzokuKaisu = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "Uchidome1_RenzokuKaisu", Auto.REG_INI_LINE_UCHIDOME1_RENZOKUKAISU_INDEX.ToString)) + Auto.REG_INI_LINE_UCHIDOME1_RENZOKUKAISU_START
                ' The second line group has the same shape as the first, with its own defaults and
                ' START values.
                .uchidome2_1 = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "Uchidome2_1", Auto.REG_INI_LINE_UCHIDOME2_1)
                If IsNumeric(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "Uchidome2_Kingaku", Auto.REG_INI_LINE_UCHIDOME2_KINGAKU)) = True Then
                    .uchidome2_Kingaku = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "Uchidome2_Kingaku", Auto.REG_INI_LINE_UCHIDOME2_KINGAKU)
                Else
                    .uchidome2_Kingaku = 0
                End If
                .uchidome2_2 = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "Uchidome2_2", Auto.REG_INI_LINE_UCHIDOME2_2)
                .uchidome2_Kaisu = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "Uchidome2_Kaisu", Auto.REG_INI_LINE_UCHIDOME2_KAISU_INDEX.ToString)) + Auto.REG_INI_LINE_UCHIDOME2_KAISU_START
                .uchidome2_3 = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "Uchidome2_3", Auto.REG_INI_LINE_UCHIDOME2_3)
                .uchidome2_RenzokuKaisu = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "Uchidome2_RenzokuKaisu", Auto.REG_INI_LINE_UCHIDOME2_RENZOKUKAISU_INDEX.ToString)) + Auto.REG_INI_LINE_UCHIDOME2_RENZOKUKAISU_START
                ' Despite Com in their names, these two groups are read from _AutoSetSubKey. They
                ' change with the selected plan, unlike AutoMode and the mail values.
                .uchidomeCom1_1 = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "UchidomeCom1_1", Auto.REG_INI_COMMON_UCHIDOME1_1)
                If IsNumeric(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "UchidomeCom1_Kingaku", Auto.REG_INI_COMMON_UCHIDOME1_KINGAKU)) = True Then
                    .uchidomeCom1_Kingaku = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "UchidomeCom1_Kingaku", Auto.REG_INI_COMMON_UCHIDOME1_KINGAKU)
                Else
                    .uchidomeCom1_Kingaku = 0
                End If
                .uchidomeCom1_2 = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "UchidomeCom1_2", Auto.REG_INI_COMMON_UCHIDOME1_2)
                ' The count here also uses index plus START, with the COMMON constants in place of
                ' the LINE ones.
                .uchidomeCom1_Kaisu = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "UchidomeCom1_Kaisu", Auto.REG_INI_COMMON_UCHIDOME1_KAISU_INDEX.ToString)) + Auto.REG_INI_COMMON_UCHIDOME1_KAISU_START
                .uchidomeCom1_3 = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "UchidomeCom1_3", Auto.REG_INI_COMMON_UCHIDOME1_3)
                .uchidomeCom1_RenzokuKaisu = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "UchidomeCom1_RenzokuKaisu", Auto.REG_INI_COMMON_UCHIDOME1_RENZOKUKAISU_INDEX.ToString)) + Auto.REG_INI_COMMON_UCHIDOME1_RENZOKUKAISU_START
                .uchidomeCom2_1 = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "UchidomeCom2_1", Auto.REG_INI_COMMON_UCHIDOME2_1)
                If IsNumeric(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "UchidomeCom2_Kingaku", Auto.REG_INI_COMMON_UCHIDOME2_KINGAKU)) = True Then
                    .uchidomeCom2_Kingaku = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "UchidomeCom2_Kingaku", Auto.REG_INI_COMMON_UCHIDOME2_KINGAKU)
                Else
                    .uchidomeCom2_Kingaku = 0
                End If
                .uchidomeCom2_2 = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "UchidomeCom2_2", Auto.REG_INI_COMMON_UCHIDOME2_2)
                ' The second common group repeats the first one's arithmetic with its own
                ' constants.
                .uchidomeCom2_Kaisu = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "UchidomeCom2_Kaisu", Auto.REG_INI_COMMON_UCHIDOME2_KAISU_INDEX.ToString)) + Auto.REG_INI_COMMON_UCHIDOME2_KAISU_START
                .uchidomeCom2_3 = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "UchidomeCom2_3", Auto.REG_INI_COMMON_UCHIDOME2_3)
                .uchidomeCom2_RenzokuKaisu = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "UchidomeCom2_RenzokuKaisu", Auto.REG_INI_COMMON_UCHIDOME2_RENZOKUKAISU_INDEX.ToString)) + Auto.REG_INI_COMMON_UCHIDOME2_RENZOKUKAISU_START
                ' kirisute1 must be assigned before the If below. The test reads this field, not
                ' the registry again.
                .kirisute1 = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "Kirisute1", Auto.REG_INI_KIRISUTE1)
                ' The odds cut-off is read only when Kirisute1 equals 1. Otherwise it is set to 0
                ' whatever is stored.
                If .kirisute1 = 1 Then
                    ' When the rule is on, the odds cut-off is taken as stored, with no offset and
                    ' no IsNumeric guard.
                    .oddsKirisute1 = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "OddsKirisute1", Auto.REG_INI_KIRISUTE1_ODDS)
                Else
                    ' A cut-off saved while the rule was on is ignored here once the rule is off.
                    ' Nothing in this constructor changes the stored value.
                    .oddsKirisute1 = 0
                End If
                ' The second cut-off follows the same flag-then-value pattern as the first.
                .kirisute2 = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "Kirisute2", Auto.REG_INI_KIRISUTE2)
                If .kirisute2 = 1 Then
                    .oddsKirisute2 = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "OddsKirisute2", Auto.REG_INI_KIRISUTE2_ODDS)
                Else
                    .oddsKirisute2 = 0
                End If
                ' The third rule holds a range of two values instead of one.
                .kirisute3 = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "Kirisute3", Auto.REG_INI_KIRISUTE3)
                ' Both bounds of the third cut-off, _F and _T, are read together and zeroed
                ' together.
                If .kirisute3 = 1 Then
                    .oddsKirisute3_F = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "OddsKirisute3_F", Auto.REG_INI_KIRISUTE3_ODDS_F)
                    .oddsKirisute3_T = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "OddsKirisute3_T", Auto.REG_INI_KIRISUTE3_ODDS_T)
                Else
                    .oddsKirisute3_F = 0
                    .oddsKirisute3_T = 0
                End If
                ' kirisute4 is read here, but nothing later in this constructor tests it.
                .kirisute4 = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "Kirisute4", Auto.REG_INI_KIRISUTE4)
                ' Unlike rules 1 to 3, the fourth rule's count and order are loaded whether or not
                ' kirisute4 is on.
                .kirisute4Tensu = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "Kirisute4Tensu", Auto.REG_INI_KIRISUTE4_TENSU_INDEX.ToString)) + Auto.REG_INI_KIRISUTE4_TENSU_START
                ' The order is kept as the raw stored index with no START added. Its registry name
                ' is Kirisute4Jyun, not Kirisute4Jyunban.
                .kirisute4Jyunban = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "Kirisute4Jyun", Auto.REG_INI_KIRISUTE4_JYUN_INDEX.ToString)
                '追加 半切れ 20170717
                .kirisute5 = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "Kirisute5", Auto.REG_INI_KIRISUTE5)
                ' Registry value names are not case-sensitive, so "Kirisute5Kaishuritsu" matches
                ' however the value was written.
                .kirisute5KaishuRitsu = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "Kirisute5Kaishuritsu", Auto.REG_INI_KIRISUTE5_KAISHURITSU_INDEX.ToString)) + Auto.REG_INI_KIRISUTE5_KAISHURITSU_START
                ' Kept as the raw stored index, the same as kirisute4Jyunban.
                .kirisute5Jyunban = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "Kirisute5Jyun", Auto.REG_INI_KIRISUTE5_JYUN_INDEX.ToString)

                ' Each A rule is on only when its stored flag is the text "1". Then its rank, odds
                ' and condition are read; otherwise all four fields are 0.
                If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "MiokuriA1", Auto.REG_INI_MIOKURI_A1_CHK) = "1" Then
                    ' The flag is set to the number 1 instead of copying the stored text, so a
                    ' checked A rule always holds exactly 1.
                    .miokuriA1 = 1
                    ' Each A rule adds its own NINKI_START, while the B rules below share one. For
                    ' example, a stored 2 with a START of 1 gives a rank of 3.
                    .miokuriA1_ninki = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "MiokuriA1_Ninki", Auto.REG_INI_MIOKURI_A1_NINKI_INDEX)) + Auto.REG_INI_MIOKURI_A1_NINKI_START
                    ' The odds and the condition are taken as stored, with no offset.
                    .miokuriA1_odds = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "MiokuriA1_Odds", Auto.REG_INI_MIOKURI_A1_ODDS)
                    .miokuriA1_jyoken = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "MiokuriA1_Jyoken", Auto.REG_INI_MIOKURI_A1_KAKESHIKI_JYOKEN)
                Else
                    ' All four fields are cleared together, so a rule that is off carries no
                    ' leftover rank, odds or condition.
                    .miokuriA1 = 0
                    .miokuriA1_ninki = 0
                    .miokuriA1_odds = 0
                    .miokuriA1_jyoken = 0
                End If
                ' A2 to A4 repeat the shape of A1, each with its own value names, defaults and
                ' START.
                If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "MiokuriA2", Auto.REG_INI_MIOKURI_A2_CHK) = "1" Then
                    .miokuriA2 = 1
                    .miokuriA2_ninki = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "MiokuriA2_Ninki", Auto.REG_INI_MIOKURI_A2_NINKI_INDEX)) + Auto.REG_INI_MIOKURI_A2_NINKI_START
                    .miokuriA2_odds = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "MiokuriA2_Odds", Auto.REG_INI_MIOKURI_A2_ODDS)
                    .miokuriA2_jyoken = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "MiokuriA2_Jyoken", Auto.REG_INI_MIOKURI_A2_KAKESHIKI_JYOKEN)
                Else
                    .miokuriA2 = 0
                    .miokuriA2_ninki = 0
                    .miokuriA2_odds = 0
                    .miokuriA2_jyoken = 0
                End If
                If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "MiokuriA3", Auto.REG_INI_MIOKURI_A3_CHK) = "1" Then
                    .miokuriA3 = 1
                    .miokuriA3_ninki = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "MiokuriA3_Ninki", Auto.REG_INI_MIOKURI_A3_NINKI_INDEX)) + Auto.REG_INI_MIOKURI_A3_NINKI_START
                    .miokuriA3_odds = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "MiokuriA3_Odds", Auto.REG_INI_MIOKURI_A3_ODDS)
                    .miokuriA3_jyoken = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "MiokuriA3_Jyoken", Auto.REG_INI_MIOKURI_A3_KAKESHIKI_JYOKEN)
                Else
                    .miokuriA3 = 0
                    .miokuriA3_ninki = 0
                    .miokuriA3_odds = 0
                    .miokuriA3_jyoken = 0
                End If
                If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "MiokuriA4", Auto.REG_INI_MIOKURI_A4_CHK) = "1" Then
                    .miokuriA4 = 1
                    .miokuriA4_ninki = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "MiokuriA4_Ninki", Auto.REG_INI_MIOKURI_A4_NINKI_INDEX)) + Auto.REG_INI_MIOKURI_A4_NINKI_START
                    .miokuriA4_odds = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "MiokuriA4_Odds", Auto.REG_INI_MIOKURI_A4_ODDS)
                    .miokuriA4_jyoken = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "MiokuriA4_Jyoken", Auto.REG_INI_MIOKURI_A4_KAKESHIKI_JYOKEN)
                Else
                    .miokuriA4 = 0
                    .miokuriA4_ninki = 0
                    .miokuriA4_odds = 0
                    .miokuriA4_jyoken = 0
                End If
                ' Any stored flag text other than "1", including "0" or empty text, turns the B
                ' rule off.
                If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "MiokuriB1", Auto.REG_INI_MIOKURI_B1_CHK) = "1" Then
                    .miokuriB1 = 1
                    ' The B rules share REG_INI_MIOKURI_B_NINKI_START and carry only a rank.
                    .miokuriB1_ninki = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "MiokuriB1_Ninki", Auto.REG_INI_MIOKURI_B1_NINKI_INDEX.ToString)) + Auto.REG_INI_MIOKURI_B_NINKI_START
                Else
                    ' A B rule that is off holds 0 in both its flag and its rank.
                    .miokuriB1 = 0
                    .miokuriB1_ninki = 0
                End If
                If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "MiokuriB2", Auto.REG_INI_MIOKURI_B2_CHK) = "1" Then
                    .miokuriB2 = 1
                    .miokuriB2_ninki = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "MiokuriB2_Ninki", Auto.REG_INI_MIOKURI_B2_NINKI_INDEX.ToString)) + Auto.REG_INI_MIOKURI_B_NINKI_START
                Else
                    .miokuriB2 = 0
                    .miokuriB2_ninki = 0
                End If
                If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "MiokuriB3", Auto.REG_INI_MIOKURI_B3_CHK) = "1" Then
                    .miokuriB3 = 1
                    .miokuriB3_ninki = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "MiokuriB3_Ninki", Auto.REG_INI_MIOKURI_B3_NINKI_INDEX.ToString)) + Auto.REG_INI_MIOKURI_B_NINKI_START
                Else
                    .miokuriB3 = 0
                    .miokuriB3_ninki = 0
                End If
                If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "MiokuriB4", Auto.REG_INI_MIOKURI_B4_CHK) = "1" Then
                    .miokuriB4 = 1
                    .miokuriB4_ninki = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "MiokuriB4_Ninki", Auto.REG_INI_MIOKURI_B4_NINKI_INDEX.ToString)) + Auto.REG_INI_MIOKURI_B_NINKI_START
                Else
                    .miokuriB4 = 0
                    .miokuriB4_ninki = 0
                End If
                If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "MiokuriB5", Auto.REG_INI_MIOKURI_B5_CHK) = "1" Then
                    .miokuriB5 = 1
                    .miokuriB5_ninki = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "MiokuriB5_Ninki", Auto.REG_INI_MIOKURI_B5_NINKI_INDEX.ToString)) + Auto.REG_INI_MIOKURI_B_NINKI_START
                Else
                    .miokuriB5 = 0
                    .miokuriB5_ninki = 0
                End If
                If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "MiokuriB6", Auto.REG_INI_MIOKURI_B6_CHK) = "1" Then
                    .miokuriB6 = 1
                    .miokuriB6_ninki = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "MiokuriB6_Ninki", Auto.REG_INI_MIOKURI_B6_NINKI_INDEX.ToString)) + Auto.REG_INI_MIOKURI_B_NINKI_START
                Else
                    .miokuriB6 = 0
                    .miokuriB6_ninki = 0
                End If
                ' The C flags work like the A and B flags: only "1" turns a rule on, and the field
                ' then becomes the number 1.
                If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "MiokuriC1", Auto.REG_INI_MIOKURI_C1_CHK) = "1" Then
                    .miokuriC1 = 1
                    ' The C rules, and the D rules below, carry a course computed as index plus
                    ' their group's shared START. An unchecked rule leaves both fields at 0.
                    .miokuriC1_course = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "MiokuriC1_Course", Auto.REG_INI_MIOKURI_C1_COURSE_INDEX.ToString)) + Auto.REG_INI_MIOKURI_C_COURSE_START
                Else
                    ' A C rule that is off holds 0 in both fields, so a course of 0 marks it as
                    ' off.
                    .miokuriC1 = 0
                    .miokuriC1_course = 0
                End If
                If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "MiokuriC2", Auto.REG_INI_MIOKURI_C2_CHK) = "1" Then
                    .miokuriC2 = 1
                    .miokuriC2_course = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "MiokuriC2_Course", Auto.REG_INI_MIOKURI_C2_COURSE_INDEX.ToString)) + Auto.REG_INI_MIOKURI_C_COURSE_START
                Else
                    .miokuriC2 = 0
                    .miokuriC2_course = 0
                End If
                If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "MiokuriC3", Auto.REG_INI_MIOKURI_C3_CHK) = "1" Then
                    .miokuriC3 = 1
                    .miokuriC3_course = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "MiokuriC3_Course", Auto.REG_INI_MIOKURI_C3_COURSE_INDEX.ToString)) + Auto.REG_INI_MIOKURI_C_COURSE_START
                Else
                    .miokuriC3 = 0
                    .miokuriC3_course = 0
                End If
                If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "MiokuriC4", Auto.REG_INI_MIOKURI_C4_CHK) = "1" Then
                    .miokuriC4 = 1
                    .miokuriC4_course = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "MiokuriC4_Course", Auto.REG_INI_MIOKURI_C4_COURSE_INDEX.ToString)) + Auto.REG_INI_MIOKURI_C_COURSE_START
                Else
                    .miokuriC4 = 0
                    .miokuriC4_course = 0
                End If
                If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "MiokuriC5", Auto.REG_INI_MIOKURI_C5_CHK) = "1" Then
                    .miokuriC5 = 1
                    .miokuriC5_course = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "MiokuriC5_Course", Auto.REG_INI_MIOKURI_C5_COURSE_INDEX.ToString)) + Auto.REG_INI_MIOKURI_C_COURSE_START
                Else
                    .miokuriC5 = 0
                    .miokuriC5_course = 0
                End If
                If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "MiokuriC6", Auto.REG_INI_MIOKURI_C6_CHK) = "1" Then
                    .miokuriC6 = 1
                    .miokuriC6_course = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "MiokuriC6_Course", Auto.REG_INI_MIOKURI_C6_COURSE_INDEX.ToString)) + Auto.REG_INI_MIOKURI_C_COURSE_START
                Else
                    .miokuriC6 = 0
                    .miokuriC6_course = 0
                End If
                ' The D rules use REG_INI_MIOKURI_D_COURSE_START, separate from the C group's
                ' START. The same stored index can give one course in C and a different one in D.
                If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "MiokuriD1", Auto.REG_INI_MIOKURI_D1_CHK) = "1" Then
                    .miokuriD1 = 1
                    .miokuriD1_course = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "MiokuriD1_Course", Auto.REG_INI_MIOKURI_D1_COURSE_INDEX.ToString)) + Auto.REG_INI_MIOKURI_D_COURSE_START
                Else
                    .miokuriD1 = 0
                    .miokuriD1_course = 0
                End If
                If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "MiokuriD2", Auto.REG_INI_MIOKURI_D2_CHK) = "1" Then
                    .miokuriD2 = 1
                    .miokuriD2_course = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "MiokuriD2_Course", Auto.REG_INI_MIOKURI_D2_COURSE_INDEX.ToString)) + Auto.REG_INI_MIOKURI_D_COURSE_START
                Else
                    .miokuriD2 = 0
                    .miokuriD2_course = 0
                End If
                If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "MiokuriD3", Auto.REG_INI_MIOKURI_D3_CHK) = "1" Then
                    .miokuriD3 = 1
                    .miokuriD3_course = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "MiokuriD3_Course", Auto.REG_INI_MIOKURI_D3_COURSE_INDEX.ToString)) + Auto.REG_INI_MIOKURI_D_COURSE_START
                Else
                    .miokuriD3 = 0
                    .miokuriD3_course = 0
                End If
                If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "MiokuriD4", Auto.REG_INI_MIOKURI_D4_CHK) = "1" Then
                    .miokuriD4 = 1
                    .miokuriD4_course = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "MiokuriD4_Course", Auto.REG_INI_MIOKURI_D4_COURSE_INDEX.ToString)) + Auto.REG_INI_MIOKURI_D_COURSE_START
                Else
                    .miokuriD4 = 0
                    .miokuriD4_course = 0
                End If
                If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "MiokuriD5", Auto.REG_INI_MIOKURI_D5_CHK) = "1" Then
                    .miokuriD5 = 1
                    .miokuriD5_course = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "MiokuriD5_Course", Auto.REG_INI_MIOKURI_D5_COURSE_INDEX.ToString)) + Auto.REG_INI_MIOKURI_D_COURSE_START
                Else
                    .miokuriD5 = 0
                    .miokuriD5_course = 0
                End If
                If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "MiokuriD6", Auto.REG_INI_MIOKURI_D6_CHK) = "1" Then
                    .miokuriD6 = 1
                    .miokuriD6_course = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "MiokuriD6_Course", Auto.REG_INI_MIOKURI_D6_COURSE_INDEX.ToString)) + Auto.REG_INI_MIOKURI_D_COURSE_START
                Else
                    .miokuriD6 = 0
                    .miokuriD6_course = 0
                End If
                ' The E and F rules are read without a check, so their companion values are loaded
                ' even when the rule is off.
                .miokuriE1 = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "MiokuriE1", Auto.REG_INI_MIOKURI_E1_CHK)
                ' This value is read whether or not MiokuriE1 is on. A non-numeric stored index
                ' throws here even when the rule is off.
                .kirisuteAtoTensu = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "KirisuteAtoTensu", Auto.REG_INI_MIOKURI_E1_KIRISUTE_ATO_TENSU_INDEX.ToString)) + Auto.REG_INI_MIOKURI_E1_KIRISUTE_ATO_TENSU_START
                ' MiokuriE2 is taken as stored. The A to D flags are instead compared with "1" and
                ' set to 1 or 0.
                .miokuriE2 = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "MiokuriE2", Auto.REG_INI_MIOKURI_E2_CHK)
                ' The value is index plus START, loaded whatever MiokuriE2 holds.
                .kirisuteAtoKaishuritsu = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "KirisuteAtoKaishuritsu", Auto.REG_INI_MIOKURI_E2_KIRISUTE_ATO_KAISHRITSU_INDEX.ToString)) + Auto.REG_INI_MIOKURI_E2_KIRISUTE_ATO_KAISHRITSU_START
                .miokuriF1 = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "MiokuriF1", Auto.REG_INI_MIOKURI_F1_CHK)
                ' The F amounts are taken as stored, without the IsNumeric fallback that the
                ' stop-group amounts use.
                .skipF1_Kingaku = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "SkipF1_Kingaku", Auto.REG_INI_MIOKURI_F1_KINGAKU)
                .miokuriF2 = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "MiokuriF2", Auto.REG_INI_MIOKURI_F2_CHK)
                .skipF2_Kingaku = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(Me._AutoSetSubKey, "SkipF2_Kingaku", Auto.REG_INI_MIOKURI_F2_KINGAKU)
                ' Mail settings come from REG_MAIL_SUBKEY, so both plans share them.
                .mail = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_MAIL_SUBKEY, "SmtpMail", Auto.REG_INI_SMTP_MAIL)
                ' Mail fields are read only when SmtpMail equals 1. Otherwise each is set to 0 or
                ' empty text, and the stored addresses, server, account and password are not read.
                If .mail = 1 Then
                    ' The timing values come from the mail subkey and are taken as stored.
                    .mailTiming1_1 = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_MAIL_SUBKEY, "MailTiming1_1", Auto.REG_INI_SMTP_MAIL_TIMING1_1)
                    .mailTiming1_2 = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_MAIL_SUBKEY, "MailTiming1_2", Auto.REG_INI_SMTP_MAIL_TIMING1_2)
                    .mailTiming1_3 = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_MAIL_SUBKEY, "MailTiming1_3", Auto.REG_INI_SMTP_MAIL_TIMING1_3)
                    .mailTiming3_1 = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_MAIL_SUBKEY, "MailTiming3_1", Auto.REG_INI_SMTP_MAIL_TIMING3_1)
                    .mailTiming3_2 = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_MAIL_SUBKEY, "MailTiming3_2", Auto.REG_INI_SMTP_MAIL_TIMING3_2)
                    .mailTiming3_3 = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_MAIL_SUBKEY, "MailTiming3_3", Auto.REG_INI_SMTP_MAIL_TIMING3_3)
                    ' The addresses, server and account are read as text, each with its own
                    ' REG_INI default.
                    .mailAddressTo = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_MAIL_SUBKEY, "MailAddressTo", Auto.REG_INI_SMTP_MAIL_ADDRESS_TO)
                    .mailAddressFrom = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_MAIL_SUBKEY, "MailAddressFrom", Auto.REG_INI_SMTP_MAIL_ADDRESS_FROM)
                    .smtpServer = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_MAIL_SUBKEY, "SmtpServer", Auto.REG_INI_SMTP_MAIL_SERVER)
                    .smtpServerAccount = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_MAIL_SUBKEY, "SmtpServerAccount", Auto.REG_INI_SMTP_MAIL_SERVER_ACCOUNT)
                    .smtpServerPassword = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_MAIL_SUBKEY, "SmtpServerPassword", Auto.REG_INI_SMTP_MAIL_SERVER_PASSWORD)
                    ' The port default is turned into text with ToString before it is passed, the
                    ' same way the index defaults are.
                    .smtpPortNo = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_MAIL_SUBKEY, "SmtpPortNo", Auto.REG_INI_SMTP_MAIL_PORT_NO.ToString)
                Else
                    ' Any stored value other than 1 ends up as 0.
                    .mail = 0
                    ' Every timing becomes 0 here, so a timing is set from the registry only when
                    ' .mail is 1.
                    .mailTiming1_1 = 0
                    .mailTiming1_2 = 0
                    .mailTiming1_3 = 0
                    .mailTiming3_1 = 0
                    .mailTiming3_2 = 0
                    .mailTiming3_3 = 0
                    ' The text fields are cleared to empty strings instead of being left
                    ' unassigned.
                    .mailAddressTo = ""
                    .mailAddressFrom = ""
                    .smtpServer = ""
                    .smtpServerAccount = ""
                    .smtpServerPassword = ""
                    ' The port becomes 0, like the timings.
                    .smtpPortNo = 0
                End If
            End With
            '自動モード
            Select Case Me._AutoSet.autoMode
                ' Both test modes disable Timer1; only live mode (3) enables it.
                Case 1 'テストモード（単日）
                    ' Each mode writes its own start line to the log before the mode labels are
                    ' set.
                    Call AppProgramAdmin.LogCom.LogFileWrite("テストモード（単日）－開始")
                    'ラベル：自動モード
                    Me._AutoModeJp = "テストモード（単日）"
                    ' Both test modes set the same _AutoModeEg text. Only _AutoModeJp tells
                    ' single-day test mode from range test mode.
                    Me._AutoModeEg = "TEST"
                    'タイマー無効化
                    Me.Timer1.Enabled = False
                ' Range test mode takes the same steps as single-day mode and differs only in the
                ' log text and _AutoModeJp.
                Case 2 'テストモード（期間）
                    Call AppProgramAdmin.LogCom.LogFileWrite("テストモード（期間）－開始")
                    'ラベル：自動モード
                    Me._AutoModeJp = "テストモード（期間）"
                    Me._AutoModeEg = "TEST"
                    'タイマー無効化
                    Me.Timer1.Enabled = False
                ' Live mode takes the same steps as the test modes, except that it enables Timer1.
                Case 3 'リアルモード（自動実行）
                    Call AppProgramAdmin.LogCom.LogFileWrite("実践モード－開始")
                    'ラベル：自動モード
                    Me._AutoModeJp = "実践モード"
                    ' On every path that goes on past this Select, _AutoModeEg holds one of just
                    ' two texts, TEST or LIVE.
                    Me._AutoModeEg = "LIVE"
                    'タイマー有効化
                    Me.Timer1.Enabled = True
                Case Else
                    ' For any autoMode other than 1, 2 or 3 the constructor returns here. Login
                    ' info, _DateList, _Kaisaibi and _DateMoji are then never set, and Timer1
                    ' keeps its designer state.
                    Exit Sub
            End Select
            'ログイン情報
            With Me._LoginInfo
                ' Each login value is empty text when nothing is stored.
                .kn = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_LOGIN_SUBKEY, "KanyushaNo", "")
                ' KanyushaNo above is kept as stored, while each of the three values from here on
                ' passes through DecryptLoginInfo. A value that is absent reaches DecryptLoginInfo
                ' as empty text.
                .an = AppProgramAdmin.DecryptLoginInfo(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_LOGIN_SUBKEY, "AnshoNo", ""))
                .np = AppProgramAdmin.DecryptLoginInfo(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_LOGIN_SUBKEY, "NinsyoPassword", ""))
                .tp = AppProgramAdmin.DecryptLoginInfo(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_LOGIN_SUBKEY, "TohyoPassword", ""))
            End With
            '開催日付範囲の日付を配列に格納する。
            Dim i As Integer
            ' i counts the entries added so far and ends as the index of the last date in the
            ' range.
            i = 0
            ' The loop ends only when an entry equals _KaisaibiT exactly. So pKaisaibiT must be
            ' the same yyyyMMdd text as pKaisaibiF, or a later day written the same way. When both
            ' are equal the list holds a single entry.
            Do
                ' i is raised before the If, so the first pass works on index 1.
                i = i + 1
                ' Builds _DateList from index 1; index 0 is never filled. Each new entry is the
                ' previous one plus one day. It is parsed from yyyyMMdd with Mid and written back
                ' with Format "yyyyMMdd", so a span of three days gives entries 1 to 3.
                If i = 1 Then ReDim Me._DateList(1) : Me._DateList(1) = Me._KaisaibiF Else ReDim Preserve Me._DateList(i) : Me._DateList(i) = Format(DateAdd(DateInterval.Day, 1, CDate(Mid(Me._DateList(i - 1), 1, 4) & "/" & Mid(Me._DateList(i - 1), 5, 2) & "/" & Mid(Me._DateList(i - 1), 7, 2))), "yyyyMMdd")
                ' For a span that crosses a month or year end, DateAdd rolls the month and year
                ' over. The last day of a month is followed by day 01 of the next, and the
                ' comparison still reaches _KaisaibiT.
                If Me._DateList(i) = Me._KaisaibiT Then
                    Exit Do
                End If
            Loop
            ' Starts at 1 because entry 0 of _DateList is never filled.
            Me._DateListIndex = 1
            ' _DateListIndex is set first, so _Kaisaibi starts as the first day of the range and
            ' the two agree.
            Me._Kaisaibi = Me._DateList(Me._DateListIndex)
            ' Turns yyyyMMdd into yyyy/MM/dd for display.
            Me._DateMoji = Mid(Me._Kaisaibi, 1, 4) & "/" & Mid(Me._Kaisaibi, 5, 2) & "/" & Mid(Me._Kaisaibi, 7, 2)
        Catch ex As Exception
            ' The exception goes to Exception_Shori, and the form is closed instead of being
            ' shown.
            Call AppProgramAdmin.Exception_Shori(ex)
            ' The Catch logs through Exception_Shori, closes the form and does not rethrow. The
            ' caller still receives the form object from New.
            Me.Close()
        End Try
    End Sub

#End Region
    ''' <summary>
    ''' A fixed 1010 by 710 pixel bitmap, created together with the form.
    ''' </summary>
    Private _bmp As New System.Drawing.Bitmap(1010, 710)
    ''' <summary>
    ''' The colors come in FR_ and BG_ pairs, one pair per state: restart, stop, and the two StopFlg
    ''' values.
    ''' </summary>
    Private FR_COLOR_AUTO_RESTART As Color = Color.Red
    Private BG_COLOR_AUTO_RESTART As Color = Color.Pink
    Private FR_COLOR_AUTO_STOP As Color = Color.White
    Private BG_COLOR_AUTO_STOP As Color = Color.Green
    Private FR_COLOR_STOPFLG_0 As Color = Color.Black
    ''' <summary>
    ''' STOPFLG_0, DEACTIVE and RACE_TITLE all use SystemColors.Control as background, so these
    ''' follow the Windows color scheme, not a fixed color.
    ''' </summary>
    Private BG_COLOR_STOPFLG_0 As Color = System.Drawing.SystemColors.Control
    Private FR_COLOR_STOPFLG_1 As Color = Color.White
    Private BG_COLOR_STOPFLG_1 As Color = Color.Purple
    Private FRCOLOR_DEACTIVE As Color = Color.Gray
    Private BGCOLOR_DEACTIVE As Color = System.Drawing.SystemColors.Control
    Private FRCOLOR_ACTIVE_UNCHECK As Color = Color.Gray
    Private BGCOLOR_ACTIVE_UNCHECK As Color = Color.LemonChiffon
    ''' <summary>
    ''' ACTIVE1_CHECK and ACTIVE2_CHECK hold the same white-on-green pair, which is also the
    ''' AUTO_STOP pair.
    ''' </summary>
    Private FRCOLOR_ACTIVE1_CHECK As Color = Color.White
    Private BGCOLOR_ACTIVE1_CHECK As Color = Color.Green
    Private FRCOLOR_ACTIVE2_CHECK As Color = Color.White
    Private BGCOLOR_ACTIVE2_CHECK As Color = Color.Green
    Private FRCOLOR_ACTIVE3_CHECK As Color = Color.SteelBlue
    Private BGCOLOR_ACTIVE3_CHECK As Color = Color.Gold
    ''' <summary>
    ''' ACTIVE4_CHECK repeats the gray on lemon chiffon of ACTIVE_UNCHECK.
    ''' </summary>
    Private FRCOLOR_ACTIVE4_CHECK As Color = Color.Gray
    Private BGCOLOR_ACTIVE4_CHECK As Color = Color.LemonChiffon
    Private FONT_FAMILY_TOP_TITLE As String = "ＭＳ ゴシック"
    ''' <summary>
    ''' The size is a Single because the Font constructors take the size as Single.
    ''' </summary>
    Private FONT_SIZE_TOP_TITLE As Single = 9
    Private FONT_STYLE_TOP_TITLE As FontStyle = FontStyle.Regular
    Private FRCOLOR_RACE_TITLE As Color = Color.Black
    Private BGCOLOR_RACE_TITLE As Color = System.Drawing.SystemColors.Control
    Private MAX_DATETIME As String = "999912310000"
    ''' <summary>
    ''' HEIGHT_CELL plus HEIGHT_INTERVAL is 17 + 1 = 18, and WIDTH_RACE_NAIYO plus WIDTH_INTERVAL is
    ''' 54 + 1 = 55. Each interval is its own field, so gaps and cell sizes can be changed apart.
    ''' </summary>
    Private OFFSET_TOP As Integer = 65
    Private OFFSET_LEFT As Integer = 5
    Private HEIGHT_CELL As Integer = 17
    Private HEIGHT_TITLE_CELL As Integer = 17
    Private HEIGHT_INTERVAL As Integer = 1
    Private HEIGHT_GROUP_INTERVAL As Integer = 1
    Private WIDTH_RACE_TITLE As Integer = 25
    Private WIDTH_RACE_NAIYO As Integer = 54
    Private WIDTH_INTERVAL As Integer = 1
    Private WIDTH_GROUP_INTERVAL As Integer = 1
    ''' <summary>
    ''' The _TOTAL values add up to 650 + 100 + 1 + 150 = 901 across and 590 + 30 = 620 down, which
    ''' is below the 1010 by 710 of _bmp.
    ''' </summary>
    Private OFFSET_TOP_TOTAL As Integer = 590
    Private OFFSET_LEFT_TOTAL As Integer = 650
    Private HEIGHT_CELL_TOTAL As Integer = 30
    Private HEIGHT_INTERVAL_TOTAL As Integer = 1
    Private WIDTH_TITLE_TOTAL As Integer = 100
    Private WIDTH_RACE_NAIYO_GOKEI_TOTAL As Integer = 150
    Private WIDTH_INTERVAL_TOTAL As Integer = 1
    ''' <summary>
    ''' AUTO_STOP_MOJI and AUTO_RESTART_MOJI match the AUTO_STOP and AUTO_RESTART color pairs above
    ''' by name.
    ''' </summary>
    Private AUTO_STOP_MOJI As String = "一時停止"
    Private AUTO_RESTART_MOJI As String = "運転再開"
    Private NO_CHALLENGE_MOJI As String = "［休戦］"
    ''' <summary>
    ''' This starts as the text "0", the same text-flag form the constructor uses for _AutoEndFlg
    ''' and _GoUnloadFlg.
    ''' </summary>
    Private _StatusShoriAriFlg As String = "0"
    ''' <summary>
    ''' Both mail counters start at 0 for each new form instance.
    ''' </summary>
    Private _MailSendErrCnt As Integer = 0
    Private _MailSendOkCnt As Integer = 0
    ''' <summary>
    ''' VB array bounds are inclusive, so this holds GetMaxKaijyoSu + 1 entries, index 0 through
    ''' GetMaxKaijyoSu.
    ''' </summary>
    Private ShoriKaijyoInfo(AppProgramAdmin.BoatRaceInfo.GetMaxKaijyoSu) As KaijyoInfoStruct
    ''' <summary>
    ''' The four dialog flags start as empty text, not "0". A test for "0" does not match their
    ''' starting state.
    ''' </summary>
    Private _ShowFrmWebLoginModalDialogFlg As String = ""
    Private _ShowFrmNyuShukkinZandakaModalDialogFlg As String = ""
    Private _ShowFrmAutoNyukinModalDialogFlg As String = ""
    Private _ShowFrmShushiModalDialogFlg As String = ""
    ''' <summary>
    ''' -1 matches no grid row or column.
    ''' </summary>
    Private _GridTipRow As Integer = -1
    Private _GridTipCol As Integer = -1
    ''' <summary>
    ''' Both brushes are created with the form and kept for as long as it lives. Silver and White
    ''' are opaque named colors.
    ''' </summary>
    Private _BrushWaku As New System.Drawing.SolidBrush(Color.Silver)
    Private _BrushHaikei As New System.Drawing.SolidBrush(Color.White)
    ''' <summary>
    ''' The components are 0, 0 and 255. FromArgb with three arguments sets alpha to 255, so the
    ''' color is opaque.
    ''' </summary>
    Private LINK_COLOR As Color = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
End Class
