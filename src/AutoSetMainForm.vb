Partial Friend Class AutoSetMainForm
    Inherits Form

    '初期表示の設定
    Public Sub New()

        'コンポーネントの初期化をします。
        Me.InitializeComponent()

        ' Fills every control from the saved per-user settings. It runs after InitializeComponent
        ' because every control it touches is created there.
        Dim i As Integer

        'オートオッズ取得　確定間隔(分前)
        With cboAutoOddsTime
            ' Clearing first keeps the list at exactly END-START+1 entries, which the saved index
            ' depends on.
            .Items.Clear()
            ' Item n shows START+n, so a saved index of 0 selects START. Changing START or END
            ' shifts what every existing saved index selects.
            For i = Auto.REG_INI_AUTO_ODDS_TIME_START To Auto.REG_INI_AUTO_ODDS_TIME_END
                ' Each pass appends to the end, so the item for i lands at index i minus START.
                ' With START 1 and END 3 the list reads "1", "2", "3". The items are strings, so
                ' any code that compares SelectedItem with a number has to convert it first.
                .Items.Add(i.ToString)
            Next
            ' CInt throws on a stored string that is not numeric. SelectedIndex throws
            ' ArgumentOutOfRangeException for anything below -1 or at or past the item count. So
            ' the saved index must fit the list filled above.
            .SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoOddsTime", Auto.REG_INI_AUTO_ODDS_TIME_INDEX))
        End With

        'オート投票　確定間隔(分前)
        With cboAutoTohyoTime
            ' The vote-timing list follows the same fill-then-select pattern as the odds-timing
            ' list, but with its own TOHYO range and the key AutoTohyoTime. Changing one range
            ' leaves what the other list's saved index selects unchanged.
            .Items.Clear()
            ' If END is below START the loop body never runs and the list stays empty. Any saved
            ' index other than -1 would then make the selection below throw.
            For i = Auto.REG_INI_AUTO_TOHYO_TIME_START To Auto.REG_INI_AUTO_TOHYO_TIME_END
                .Items.Add(i.ToString)
            Next
            ' A stored "-1" is accepted and shows no selection. A stored "0" selects TOHYO START.
            ' CInt also accepts a decimal string and rounds it to even, so "2.5" becomes 2 instead
            ' of failing. An empty string does not convert and throws.
            .SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoTohyoTime", Auto.REG_INI_AUTO_TOHYO_TIME_INDEX))
        End With

        'オート結果確認　確定間隔(分後)
        With cboAutoKekkaTime
            ' The KEKKA list is the third timing list. Each timing list has its own range, so a
            ' saved index is only ever checked against its own list.
            .Items.Clear()
            For i = Auto.REG_INI_AUTO_KEKKA_TIME_START To Auto.REG_INI_AUTO_KEKKA_TIME_END
                ' Items are strings here too, matching the other two timing lists, so all three
                ' can be read the same way.
                .Items.Add(i.ToString)
            Next
            ' Setting SelectedIndex raises SelectedIndexChanged at once. A handler attached to any
            ' of these lists therefore runs while the controls further down are still unfilled,
            ' and must not assume they already hold saved values.
            .SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoKekkaTime", Auto.REG_INI_AUTO_KEKKA_TIME_INDEX))
        End With

        ' Keiro is kept as a string and compared as text. A stored "00" or " 0" matches neither
        ' case.
        Dim Keiro As String = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "Keiro", Auto.REG_INI_KEIRO)
        ' Only "0" and "1" select a route. Any other stored value leaves both radio buttons as
        ' InitializeComponent set them. Checking one radio button clears the others in the same
        ' container, so one assignment is enough.
        Select Case Keiro
            ' The cases are text, not numbers. A Keiro written elsewhere as a number has to be
            ' stored in exactly this form, "0" or "1", to be recognised.
            Case "0"
                optKeiro0.Checked = True
            Case "1"
                optKeiro1.Checked = True
        End Select

        'マークのロジックパターン
        Dim MarkLogic As String = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "MarkLogic", Auto.REG_INI_MARKLOGIC)
        ' Only "1" and "2" select a logic pattern. Other values leave both options untouched.
        Select Case MarkLogic
            ' MarkLogic counts from "1", while Keiro counts from "0". Copying one Select Case into
            ' the other would shift which button is checked.
            Case "1"
                optMarkLogic1.Checked = True
            Case "2"
                optMarkLogic2.Checked = True
        End Select

        '買い目１
        cboFunaken1.Items.Clear()
        ' Seven bet types. Item n shows GetKachishikiMoji(n+1), so a saved Funaken index of 0
        ' selects type 1 and 6 selects type 7.
        For i = 1 To 7
            ' Each of the eight bet-type lists, the four Funaken and the four OddsBorderFunaken,
            ' is filled by its own loop over 1 to 7 in the same order. The same saved index
            ' therefore means the same bet type in every slot.
            cboFunaken1.Items.Add(AppProgramAdmin.BoatRaceInfo.GetKachishikiMoji(i))
        Next
        ' Only the exact string "1" checks the box. Empty, "0" or any other value leaves it
        ' unchecked. Every checkbox below follows the same rule.
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "NinkiKaime1", Auto.REG_INI_KAIME_NINKI_KAIME) = "1" Then
            ' The Else branch always writes Unchecked, so whatever the designer gave the box is
            ' overwritten in both cases. Assigning CheckState raises CheckStateChanged whenever
            ' the state actually changes.
            chkNinkiKaime1.CheckState = CheckState.Checked
        Else
            chkNinkiKaime1.CheckState = CheckState.Unchecked
        End If
        ' The type is selected after the checkbox, so a slot's type shows even when the slot loads
        ' unchecked. Nothing here disables cboFunaken1 to follow chkNinkiKaime1. Valid saved
        ' values are -1 to 6, and a stored 7 equals the item count and throws.
        cboFunaken1.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "Funaken1", Auto.REG_INI_KAIME_NINKI_KAIME_FUNAKEN))
        ' The popularity and odds bounds go into the text boxes exactly as stored. Nothing here
        ' checks that they are numbers or that From is not above To.
        txtNinkiF1.Text = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "NinkiF1", Auto.REG_INI_KAIME_NINKI_KAIME_NINKI_FROM)
        ' For a value to come back here, it must be stored under exactly this key name, with the
        ' slot number as its last character.
        txtNinkiT1.Text = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "NinkiT1", Auto.REG_INI_KAIME_NINKI_KAIME_NINKI_TO)
        ' The odds bounds read their own Auto constants, separate from the popularity bounds, so
        ' each of the four text boxes in a slot can start with a different value.
        txtOddsF1.Text = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "OddsF1", Auto.REG_INI_KAIME_NINKI_KAIME_ODDS_FROM)
        txtOddsT1.Text = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "OddsT1", Auto.REG_INI_KAIME_NINKI_KAIME_ODDS_TO)

        '買い目２
        cboFunaken2.Items.Clear()
        ' Slots 2 to 4 repeat slot 1, with the slot number appended to each registry name. They
        ' share the same default keys, so all four slots start out identical.
        For i = 1 To 7
            ' This list is filled by its own loop and does not share items with slot 1, so a
            ' selection in one slot never moves the other.
            cboFunaken2.Items.Add(AppProgramAdmin.BoatRaceInfo.GetKachishikiMoji(i))
        Next
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "NinkiKaime2", Auto.REG_INI_KAIME_NINKI_KAIME) = "1" Then
            chkNinkiKaime2.CheckState = CheckState.Checked
        Else
            chkNinkiKaime2.CheckState = CheckState.Unchecked
        End If
        ' Funaken2 is read against the seven-entry list just filled. A stored "3" selects the
        ' fourth entry, GetKachishikiMoji(4), in the same way as for slot 1.
        cboFunaken2.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "Funaken2", Auto.REG_INI_KAIME_NINKI_KAIME_FUNAKEN))
        txtNinkiF2.Text = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "NinkiF2", Auto.REG_INI_KAIME_NINKI_KAIME_NINKI_FROM)
        txtNinkiT2.Text = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "NinkiT2", Auto.REG_INI_KAIME_NINKI_KAIME_NINKI_TO)
        txtOddsF2.Text = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "OddsF2", Auto.REG_INI_KAIME_NINKI_KAIME_ODDS_FROM)
        txtOddsT2.Text = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "OddsT2", Auto.REG_INI_KAIME_NINKI_KAIME_ODDS_TO)

        '買い目３
        cboFunaken3.Items.Clear()
        For i = 1 To 7
            cboFunaken3.Items.Add(AppProgramAdmin.BoatRaceInfo.GetKachishikiMoji(i))
        Next
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "NinkiKaime3", Auto.REG_INI_KAIME_NINKI_KAIME) = "1" Then
            chkNinkiKaime3.CheckState = CheckState.Checked
        Else
            chkNinkiKaime3.CheckState = CheckState.Unchecked
        End If
        cboFunaken3.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "Funaken3", Auto.REG_INI_KAIME_NINKI_KAIME_FUNAKEN))
        txtNinkiF3.Text = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "NinkiF3", Auto.REG_INI_KAIME_NINKI_KAIME_NINKI_FROM)
        txtNinkiT3.Text = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "NinkiT3", Auto.REG_INI_KAIME_NINKI_KAIME_NINKI_TO)
        txtOddsF3.Text = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "OddsF3", Auto.REG_INI_KAIME_NINKI_KAIME_ODDS_FROM)
        txtOddsT3.Text = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "OddsT3", Auto.REG_INI_KAIME_NINKI_KAIME_ODDS_TO)

        '買い目４
        cboFunaken4.Items.Clear()
        For i = 1 To 7
            cboFunaken4.Items.Add(AppProgramAdmin.BoatRaceInfo.GetKachishikiMoji(i))
        Next
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "NinkiKaime4", Auto.REG_INI_KAIME_NINKI_KAIME) = "1" Then
            chkNinkiKaime4.CheckState = CheckState.Checked
        Else
            chkNinkiKaime4.CheckState = CheckState.Unchecked
        End If
        cboFunaken4.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "Funaken4", Auto.REG_INI_KAIME_NINKI_KAIME_FUNAKEN))
        txtNinkiF4.Text = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "NinkiF4", Auto.REG_INI_KAIME_NINKI_KAIME_NINKI_FROM)
        txtNinkiT4.Text = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "NinkiT4", Auto.REG_INI_KAIME_NINKI_KAIME_NINKI_TO)
        txtOddsF4.Text = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "OddsF4", Auto.REG_INI_KAIME_NINKI_KAIME_ODDS_FROM)
        txtOddsT4.Text = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "OddsT4", Auto.REG_INI_KAIME_NINKI_KAIME_ODDS_TO)

        'オッズ境界買い目１
        cboOddsBorderFunaken1.Items.Clear()
        ' Odds-border slots use the same seven-type list as the popularity slots but read their
        ' own default keys.
        For i = 1 To 7
            cboOddsBorderFunaken1.Items.Add(AppProgramAdmin.BoatRaceInfo.GetKachishikiMoji(i))
        Next
        ' OddsBorderKaime1 is a separate flag from NinkiKaime1. Both kinds of slot can load
        ' checked at the same time, because nothing here ties them together.
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "OddsBorderKaime1", Auto.REG_INI_KAIME_ODDS_BORDER_KAIME) = "1" Then
            chkOddsBorderKaime1.CheckState = CheckState.Checked
        Else
            chkOddsBorderKaime1.CheckState = CheckState.Unchecked
        End If
        ' Valid saved values are -1 to 6, as for the popularity slots. For example, a stored "0"
        ' selects GetKachishikiMoji(1).
        cboOddsBorderFunaken1.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "OddsBorderFunaken1", Auto.REG_INI_KAIME_ODDS_BORDER_KAIME_FUNAKEN))
        ' The odds and point count are shown as stored text, with no range or number check.
        txtOdds1.Text = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "OddsBorderOdds1", Auto.REG_INI_KAIME_ODDS_BORDER_KAIME_ODDS)
        ' The key OddsBorderTensu1 fills txtTensu1, whose name drops the OddsBorder prefix. The
        ' key passed here, not the control name, decides which stored value appears.
        txtTensu1.Text = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "OddsBorderTensu1", Auto.REG_INI_KAIME_ODDS_BORDER_KAIME_TENSU)

        'オッズ境界買い目２
        cboOddsBorderFunaken2.Items.Clear()
        For i = 1 To 7
            cboOddsBorderFunaken2.Items.Add(AppProgramAdmin.BoatRaceInfo.GetKachishikiMoji(i))
        Next
        ' The second odds-border slot repeats slot 1 with the number 2 in every key and the same
        ' three default constants.
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "OddsBorderKaime2", Auto.REG_INI_KAIME_ODDS_BORDER_KAIME) = "1" Then
            chkOddsBorderKaime2.CheckState = CheckState.Checked
        Else
            chkOddsBorderKaime2.CheckState = CheckState.Unchecked
        End If
        cboOddsBorderFunaken2.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "OddsBorderFunaken2", Auto.REG_INI_KAIME_ODDS_BORDER_KAIME_FUNAKEN))
        txtOdds2.Text = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "OddsBorderOdds2", Auto.REG_INI_KAIME_ODDS_BORDER_KAIME_ODDS)
        txtTensu2.Text = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "OddsBorderTensu2", Auto.REG_INI_KAIME_ODDS_BORDER_KAIME_TENSU)

        'オッズ境界買い目３
        cboOddsBorderFunaken3.Items.Clear()
        For i = 1 To 7
            cboOddsBorderFunaken3.Items.Add(AppProgramAdmin.BoatRaceInfo.GetKachishikiMoji(i))
        Next
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "OddsBorderKaime3", Auto.REG_INI_KAIME_ODDS_BORDER_KAIME) = "1" Then
            chkOddsBorderKaime3.CheckState = CheckState.Checked
        Else
            chkOddsBorderKaime3.CheckState = CheckState.Unchecked
        End If
        cboOddsBorderFunaken3.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "OddsBorderFunaken3", Auto.REG_INI_KAIME_ODDS_BORDER_KAIME_FUNAKEN))
        txtOdds3.Text = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "OddsBorderOdds3", Auto.REG_INI_KAIME_ODDS_BORDER_KAIME_ODDS)
        txtTensu3.Text = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "OddsBorderTensu3", Auto.REG_INI_KAIME_ODDS_BORDER_KAIME_TENSU)

        'オッズ境界買い目４
        cboOddsBorderFunaken4.Items.Clear()
        For i = 1 To 7
            cboOddsBorderFunaken4.Items.Add(AppProgramAdmin.BoatRaceInfo.GetKachishikiMoji(i))
        Next
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "OddsBorderKaime4", Auto.REG_INI_KAIME_ODDS_BORDER_KAIME) = "1" Then
            chkOddsBorderKaime4.CheckState = CheckState.Checked
        Else
            chkOddsBorderKaime4.CheckState = CheckState.Unchecked
        End If
        cboOddsBorderFunaken4.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "OddsBorderFunaken4", Auto.REG_INI_KAIME_ODDS_BORDER_KAIME_FUNAKEN))
        txtOdds4.Text = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "OddsBorderOdds4", Auto.REG_INI_KAIME_ODDS_BORDER_KAIME_ODDS)
        txtTensu4.Text = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "OddsBorderTensu4", Auto.REG_INI_KAIME_ODDS_BORDER_KAIME_TENSU)

        '3連単ながし購入方法　1着候補１着目の艇番
        cboNagashi3TTeiban1.Items.Clear()
        ' Boats 1 to 6 are shown full-width with the 号艇 suffix, so boat 3 appears as "３号艇".
        For i = 1 To 6
            ' The six entries are added in boat order, so position and boat number stay one apart
            ' for every boat list below.
            cboNagashi3TTeiban1.Items.Add(StrConv(i.ToString, VbStrConv.Wide) & "号艇")
        Next
        ' The saved value is the boat number minus one: index 0 is boat 1, index 5 is boat 6.
        cboNagashi3TTeiban1.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "Nagashi3TTeiban1", Auto.REG_INI_KAIME_NAGASHI_3T_TEIBAN))
        '3連単ながし購入方法　1着候補１着目買い目方式
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "Nagashi3TKaime1", Auto.REG_INI_KAIME_NAGASHI_3T_KAIME) = "1" Then
            ' The method checkbox belongs to the first 3連単 position and is loaded right after that
            ' position's boat list. The two are read independently.
            chkNagashi3TKaime1.CheckState = CheckState.Checked
        Else
            chkNagashi3TKaime1.CheckState = CheckState.Unchecked
        End If

        '3連単ながし購入方法　1着候補２着目の艇番
        cboNagashi3TTeiban2.Items.Clear()
        For i = 1 To 6
            cboNagashi3TTeiban2.Items.Add(StrConv(i.ToString, VbStrConv.Wide) & "号艇")
        Next
        ' Teiban2 has its own list and key. Nothing compares it with Teiban1, so a stored "0" in
        ' both shows 1号艇 in both lists.
        cboNagashi3TTeiban2.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "Nagashi3TTeiban2", Auto.REG_INI_KAIME_NAGASHI_3T_TEIBAN))
        '3連単ながし購入方法　1着候補２着目買い目方式
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "Nagashi3TKaime2", Auto.REG_INI_KAIME_NAGASHI_3T_KAIME) = "1" Then
            chkNagashi3TKaime2.CheckState = CheckState.Checked
        Else
            chkNagashi3TKaime2.CheckState = CheckState.Unchecked
        End If

        '3連単ながし購入方法　1着候補３着目の艇番
        cboNagashi3TTeiban3.Items.Clear()
        For i = 1 To 6
            cboNagashi3TTeiban3.Items.Add(StrConv(i.ToString, VbStrConv.Wide) & "号艇")
        Next
        ' Valid saved values are -1 to 5. A stored 6 equals the item count and throws
        ' ArgumentOutOfRangeException.
        cboNagashi3TTeiban3.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "Nagashi3TTeiban3", Auto.REG_INI_KAIME_NAGASHI_3T_TEIBAN))
        '3連単ながし購入方法　1着候補３着目買い目方式
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "Nagashi3TKaime3", Auto.REG_INI_KAIME_NAGASHI_3T_KAIME) = "1" Then
            chkNagashi3TKaime3.CheckState = CheckState.Checked
        Else
            chkNagashi3TKaime3.CheckState = CheckState.Unchecked
        End If

        '2連単ながし購入方法　1着候補１着目の艇番
        cboNagashi2TTeiban1.Items.Clear()
        ' The 2連単 boat lists are built the same way as the 3連単 ones but take defaults from their
        ' own 2T keys.
        For i = 1 To 6
            cboNagashi2TTeiban1.Items.Add(StrConv(i.ToString, VbStrConv.Wide) & "号艇")
        Next
        ' Only the 2T constants feed these lists, so changing REG_INI_KAIME_NAGASHI_2T_TEIBAN
        ' leaves the 3連単 lists as they are.
        cboNagashi2TTeiban1.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "Nagashi2TTeiban1", Auto.REG_INI_KAIME_NAGASHI_2T_TEIBAN))
        '2連単ながし購入方法　1着候補１着目買い目方式
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "Nagashi2TKaime1", Auto.REG_INI_KAIME_NAGASHI_2T_KAIME) = "1" Then
            chkNagashi2TKaime1.CheckState = CheckState.Checked
        Else
            chkNagashi2TKaime1.CheckState = CheckState.Unchecked
        End If

        '2連単ながし購入方法　1着候補２着目の艇番
        cboNagashi2TTeiban2.Items.Clear()
        For i = 1 To 6
            cboNagashi2TTeiban2.Items.Add(StrConv(i.ToString, VbStrConv.Wide) & "号艇")
        Next
        ' Two 2連単 positions are loaded here, against three for 3連単. Each has its own boat list and
        ' method checkbox.
        cboNagashi2TTeiban2.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "Nagashi2TTeiban2", Auto.REG_INI_KAIME_NAGASHI_2T_TEIBAN))
        '2連単ながし購入方法　1着候補２着目買い目方式
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "Nagashi2TKaime2", Auto.REG_INI_KAIME_NAGASHI_2T_KAIME) = "1" Then
            chkNagashi2TKaime2.CheckState = CheckState.Checked
        Else
            chkNagashi2TKaime2.CheckState = CheckState.Unchecked
        End If

        '3連単艇番固定６種買い目方式
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "TeibanKotei3TKaime1", Auto.REG_INI_KAIME_TEIBANKOTEI_3T_KAIME) = "1" Then
            ' This checkbox chooses the method. The six per-boat flags below come from one
            ' separate registry string under the key TeibanKotei3TKaime1TeibanFlg.
            chkTeibanKotei3TKaime1.CheckState = CheckState.Checked
        Else
            chkTeibanKotei3TKaime1.CheckState = CheckState.Unchecked
        End If

        '3連単艇番固定６種買い目方式チェックボックス
        Dim Teiban3TKo1 As String = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "TeibanKotei3TKaime1TeibanFlg", "000000")
        ' Mid returns an empty string when the position is past the end. A stored string shorter
        ' than six characters therefore leaves the later boats unchecked instead of failing.
        If Mid(Teiban3TKo1, 1, 1) = "1" Then
            ' Position 1 of the string is boat 1. With "101001", boats 1, 3 and 6 are checked and
            ' boats 2, 4 and 5 are unchecked. When "000000" comes back from the call above, all
            ' six are unchecked.
            chkTeibanKotei3TKaime1Teiban1.CheckState = CheckState.Checked
        Else
            chkTeibanKotei3TKaime1Teiban1.CheckState = CheckState.Unchecked
        End If
        ' Any character other than "1" at a position, including "0", a space or "2", leaves that
        ' boat unchecked.
        If Mid(Teiban3TKo1, 2, 1) = "1" Then
            chkTeibanKotei3TKaime1Teiban2.CheckState = CheckState.Checked
        Else
            chkTeibanKotei3TKaime1Teiban2.CheckState = CheckState.Unchecked
        End If
        If Mid(Teiban3TKo1, 3, 1) = "1" Then
            chkTeibanKotei3TKaime1Teiban3.CheckState = CheckState.Checked
        Else
            chkTeibanKotei3TKaime1Teiban3.CheckState = CheckState.Unchecked
        End If
        If Mid(Teiban3TKo1, 4, 1) = "1" Then
            chkTeibanKotei3TKaime1Teiban4.CheckState = CheckState.Checked
        Else
            chkTeibanKotei3TKaime1Teiban4.CheckState = CheckState.Unchecked
        End If
        If Mid(Teiban3TKo1, 5, 1) = "1" Then
            chkTeibanKotei3TKaime1Teiban5.CheckState = CheckState.Checked
        Else
            chkTeibanKotei3TKaime1Teiban5.CheckState = CheckState.Unchecked
        End If
        ' Characters after the sixth are never read. A seven-character "0000011" checks only boat
        ' 6, because position 7 is ignored.
        If Mid(Teiban3TKo1, 6, 1) = "1" Then
            chkTeibanKotei3TKaime1Teiban6.CheckState = CheckState.Checked
        Else
            chkTeibanKotei3TKaime1Teiban6.CheckState = CheckState.Unchecked
        End If

        '２連複を２連単に変換して投票する
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "Change2FTo2T", Auto.REG_INI_KAIME_CHANGE_2F_TO_2T) = "1" Then
            ' Each conversion flag is loaded on its own. chkChange2FTo2T and chkChange3FTo3T can
            ' both load checked, and nothing here clears one when the other is set.
            chkChange2FTo2T.CheckState = CheckState.Checked
        Else
            chkChange2FTo2T.CheckState = CheckState.Unchecked
        End If

        '３連複を３連単に変換して投票する
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "Change3FTo3T", Auto.REG_INI_KAIME_CHANGE_3F_TO_3T) = "1" Then
            chkChange3FTo3T.CheckState = CheckState.Checked
        Else
            chkChange3FTo3T.CheckState = CheckState.Unchecked
        End If

        '２連単（連動）を３連単に変換して投票する（連動）
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "Change2TTo3T", Auto.REG_INI_KAIME_CHANGE_2T_TO_3T) = "1" Then
            ' Change2TTo3T is the third independent flag. It reads its own default constant and
            ' does not depend on Change2FTo2T.
            chkChange2TTo3T.CheckState = CheckState.Checked
        Else
            chkChange2TTo3T.CheckState = CheckState.Unchecked
        End If

        '資金自動配分
        Dim AutoShikinHaibun As String = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoShikinHaibun", Auto.REG_INI_AUTO_SHIKIN_HAIBUN)
        ' Four allocation modes, "0" to "3". A value outside these leaves all four radio buttons
        ' as they were created.
        Select Case AutoShikinHaibun
            ' Matching is on the exact text. "03", "3.0" or " 3" selects none of the four buttons.
            Case "0"
                optAutoShikinHaibun0.Checked = True
            Case "1"
                optAutoShikinHaibun1.Checked = True
            Case "2"
                optAutoShikinHaibun2.Checked = True
            Case "3"
                optAutoShikinHaibun3.Checked = True
        End Select

        '平均資金の設定
        With cboAutoAveKin.Items
            ' Items here are Integers, unlike the string items of the timing lists. Code that
            ' reads SelectedItem must convert according to which list it reads.
            .Clear()
            ' i * 100 is Integer arithmetic, so each item is an Integer. An END above 21474836
            ' would overflow and throw OverflowException before the list was complete.
            For i = Auto.REG_INI_AVEKIN_START To Auto.REG_INI_AVEKIN_END
                ' Each entry is a multiple of 100. With START 1 and END 3 the list shows 100, 200,
                ' 300.
                .Add(i * 100)
            Next
        End With
        ' The saved value is the position, not the amount. In the example above, a stored "2"
        ' selects 300.
        cboAutoAveKin.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoAveKin", Auto.REG_INI_AVEKIN_INDEX))

        '倍率発動平均的中率
        With cboBairitsuFactAve.Items
            ' Items are Integers here, so SelectedItem reads back as an Integer.
            .Clear()
            ' The index again counts from START, so a saved 0 selects START itself, not 0.
            For i = Auto.REG_INI_BAIRITSU_FACT_AVE_START To Auto.REG_INI_BAIRITSU_FACT_AVE_END
                .Add(i)
            Next
        End With
        ' The selected item is START plus the saved index. For example, with START 5 a stored "3"
        ' shows 8.
        cboBairitsuFactAve.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "BairitsuFactAve", Auto.REG_INI_BAIRITSU_FACT_AVE_INDEX))

        '目標利益
        txtAutoRieki.Text = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoRieki", Auto.REG_INI_AUTO_RIEKI)

        '損金倍率の設定
        With cboSonkiFact.Items
            .Clear()
            ' Same scheme as the other numeric lists: the shown value is START plus the saved
            ' index.
            For i = Auto.REG_INI_SONKIN_FACT_START To Auto.REG_INI_SONKIN_FACT_END
                .Add(i)
            Next
        End With
        ' SonkiFact and BairitsuFact below are separate lists with separate ranges. A saved index
        ' for one says nothing about the other, even when both store "0".
        cboSonkiFact.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "SonkiFact", Auto.REG_INI_SONKIN_FACT_INDEX))

        '初回損金額
        txtShokaiSogaku.Text = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "ShokaiSogaku", Auto.REG_INI_SHOKAI_SOGAKU)

        '倍率の設定
        With cboBairitsuFact.Items
            .Clear()
            ' BairitsuFact does not depend on any earlier control. Moving this block would change
            ' only the order in which any change handlers see the values.
            For i = Auto.REG_INI_BAIRITSU_FACT_START To Auto.REG_INI_BAIRITSU_FACT_END
                .Add(i)
            Next
        End With
        ' The default index must lie between -1 and END minus START for the BairitsuFact range, or
        ' the constructor throws here.
        cboBairitsuFact.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "BairitsuFact", Auto.REG_INI_BAIRITSU_FACT_INDEX))

        '所定の範囲から損金を引く
        Dim AutoSonkinRegion As String = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoSonkinRegion", Auto.REG_INI_AUTO_SONKIN_REGION)
        ' Only "1" and "2" select a region. Any other value leaves both options untouched.
        Select Case AutoSonkinRegion
            ' AutoSonkinRegion uses "1" and "2", like MarkLogic and unlike Keiro's "0" and "1".
            Case "1"
                optAutoSonkinRegion1.Checked = True
            Case "2"
                optAutoSonkinRegion2.Checked = True
        End Select

        '単キリ指数１
        txtOddsKirisute1.Text = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "OddsKirisute1", Auto.REG_INI_KIRISUTE1_ODDS)
        'チェックボックス オッズ
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "Kirisute1", Auto.REG_INI_KIRISUTE1) = "1" Then
            ' The odds box above is filled whatever this checkbox loads as. Nothing here disables
            ' txtOddsKirisute1 to match, unlike the Uchidome blocks further down.
            chkKirisute1.CheckState = CheckState.Checked
        Else
            chkKirisute1.CheckState = CheckState.Unchecked
        End If

        '単キリ指数２
        txtOddsKirisute2.Text = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "OddsKirisute2", Auto.REG_INI_KIRISUTE2_ODDS)
        'チェックボックス オッズ
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "Kirisute2", Auto.REG_INI_KIRISUTE2) = "1" Then
            ' Kirisute2 follows Kirisute1: its own odds key, its own flag, and the exact "1" test.
            chkKirisute2.CheckState = CheckState.Checked
        Else
            chkKirisute2.CheckState = CheckState.Unchecked
        End If

        '単キリ指数３
        txtOddsKirisute3_F.Text = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "OddsKirisute3_F", Auto.REG_INI_KIRISUTE3_ODDS_F)
        ' The From and To bounds of this range are separate text boxes and are not compared here.
        txtOddsKirisute3_T.Text = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "OddsKirisute3_T", Auto.REG_INI_KIRISUTE3_ODDS_T)
        'チェックボックス オッズ
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "Kirisute3", Auto.REG_INI_KIRISUTE3) = "1" Then
            ' Kirisute3 covers both range boxes filled just above. Both boxes are filled whether
            ' or not it loads checked.
            chkKirisute3.CheckState = CheckState.Checked
        Else
            chkKirisute3.CheckState = CheckState.Unchecked
        End If

        '単キリ指数４
        With cboKirisute4Tensu
            ' Integer items, so SelectedItem is an Integer, not a string.
            .Items.Clear()
            ' An empty range here, with END below START, leaves the list empty. Any saved index
            ' other than -1 then throws when the selection is set below.
            For i = Auto.REG_INI_KIRISUTE4_TENSU_START To Auto.REG_INI_KIRISUTE4_TENSU_END
                .Items.Add(i)
            Next
        End With
        With cboKirisute4Jyun
            .Items.Clear()
            ' The order is fixed: index 0 is "低い" and index 1 is "高い". The saved Kirisute4Jyun is
            ' that index, so swapping the two Add calls inverts every saved choice.
            .Items.Add("低い")
            ' With two entries, the valid saved values are -1, 0 and 1. A stored 2 throws.
            .Items.Add("高い")
        End With
        ' Both lists are filled before either selection is set, so each index is read against a
        ' complete list.
        cboKirisute4Tensu.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "Kirisute4Tensu", Auto.REG_INI_KIRISUTE4_TENSU_INDEX))
        ' The Jyun default must be 0 or 1 to fit the two entries added above.
        cboKirisute4Jyun.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "Kirisute4Jyun", Auto.REG_INI_KIRISUTE4_JYUN_INDEX))
        'チェックボックス
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "Kirisute4", Auto.REG_INI_KIRISUTE4) = "1" Then
            chkKirisute4.CheckState = CheckState.Checked
        Else
            chkKirisute4.CheckState = CheckState.Unchecked
        End If

        '単キリ指数５
        With cboKirisute5Kaishuritsu
            .Items.Clear()
            ' The Kaishuritsu range is independent of Kirisute4's Tensu range, although both lists
            ' are paired with a 低い/高い list.
            For i = Auto.REG_INI_KIRISUTE5_KAISHURITSU_START To Auto.REG_INI_KIRISUTE5_KAISHURITSU_END
                .Items.Add(i)
            Next
        End With
        With cboKirisute5Jyun
            .Items.Clear()
            ' Same fixed order as Kirisute4Jyun: 0 is "低い", 1 is "高い".
            .Items.Add("低い")
            .Items.Add("高い")
        End With
        cboKirisute5Kaishuritsu.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "Kirisute5Kaishuritsu", Auto.REG_INI_KIRISUTE5_KAISHURITSU_INDEX))
        ' As in the Kirisute4 block, both lists are complete before either selection is set, so
        ' the order of these two assignments does not matter for the values.
        cboKirisute5Jyun.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "Kirisute5Jyun", Auto.REG_INI_KIRISUTE5_JYUN_INDEX))
        'チェックボックス
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "Kirisute5", Auto.REG_INI_KIRISUTE5) = "1" Then
            chkKirisute5.CheckState = CheckState.Checked
        Else
            chkKirisute5.CheckState = CheckState.Unchecked
        End If

        '見送り当方式A１
        With cboMiokuriA1_Ninki
            ' A-block popularity items are strings, while the B-block lists below hold Integers.
            .Items.Clear()
            For i = Auto.REG_INI_MIOKURI_A1_NINKI_START To Auto.REG_INI_MIOKURI_A1_NINKI_END
                ' The list gets its own A1 range, so a saved MiokuriA1_Ninki index is read only
                ' against A1's items.
                .Items.Add(i.ToString)
            Next
        End With
        With cboMiokuriA1_Jyoken
            .Items.Clear()
            ' Index 0 is "以下" and index 1 is "以上". The saved MiokuriA1_Jyoken stores the direction
            ' of the condition as this position.
            .Items.Add("以下")
            .Items.Add("以上")
        End With
        'チェックボックス
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriA1", Auto.REG_INI_MIOKURI_A1_CHK) = "1" Then
            chkMiokuriA1.CheckState = CheckState.Checked
        Else
            chkMiokuriA1.CheckState = CheckState.Unchecked
        End If
        ' The checkbox is loaded before the selections here, unlike the B, C and D blocks. Each
        ' control is set independently, so the order only matters to change handlers.
        cboMiokuriA1_Ninki.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriA1_Ninki", Auto.REG_INI_MIOKURI_A1_NINKI_INDEX))
        ' MiokuriA1_Odds is raw text placed between the two selections. Its position does not
        ' affect either list.
        txtMiokuriA1_Odds.Text = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriA1_Odds", Auto.REG_INI_MIOKURI_A1_ODDS)
        ' The key is MiokuriA1_Jyoken but the default constant ends in KAKESHIKI_JYOKEN. Both
        ' refer to this two-entry list, so the default has to be 0 or 1.
        cboMiokuriA1_Jyoken.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriA1_Jyoken", Auto.REG_INI_MIOKURI_A1_KAKESHIKI_JYOKEN))

        '見送り当方式A２
        With cboMiokuriA2_Ninki
            .Items.Clear()
            ' Each A block reads its own NINKI START and END, unlike the B blocks, which share one
            ' range. Changing A2's range leaves A1, A3 and A4 unchanged.
            For i = Auto.REG_INI_MIOKURI_A2_NINKI_START To Auto.REG_INI_MIOKURI_A2_NINKI_END
                .Items.Add(i.ToString)
            Next
        End With
        With cboMiokuriA2_Jyoken
            .Items.Clear()
            ' Same two-entry order as A1, so the saved index means the same direction in every A
            ' block.
            .Items.Add("以下")
            .Items.Add("以上")
        End With
        'チェックボックス
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriA2", Auto.REG_INI_MIOKURI_A2_CHK) = "1" Then
            chkMiokuriA2.CheckState = CheckState.Checked
        Else
            chkMiokuriA2.CheckState = CheckState.Unchecked
        End If
        ' A2's selections follow its checkbox, in the same order as in A1.
        cboMiokuriA2_Ninki.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriA2_Ninki", Auto.REG_INI_MIOKURI_A2_NINKI_INDEX))
        txtMiokuriA2_Odds.Text = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriA2_Odds", Auto.REG_INI_MIOKURI_A2_ODDS)
        cboMiokuriA2_Jyoken.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriA2_Jyoken", Auto.REG_INI_MIOKURI_A2_KAKESHIKI_JYOKEN))

        '見送り当方式A３
        With cboMiokuriA3_Ninki
            .Items.Clear()
            For i = Auto.REG_INI_MIOKURI_A3_NINKI_START To Auto.REG_INI_MIOKURI_A3_NINKI_END
                .Items.Add(i.ToString)
            Next
        End With
        With cboMiokuriA3_Jyoken
            .Items.Clear()
            .Items.Add("以下")
            .Items.Add("以上")
        End With
        'チェックボックス
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriA3", Auto.REG_INI_MIOKURI_A3_CHK) = "1" Then
            chkMiokuriA3.CheckState = CheckState.Checked
        Else
            chkMiokuriA3.CheckState = CheckState.Unchecked
        End If
        ' A3 reads its own A3 range and defaults. A value saved for A1 or A2 never affects it.
        cboMiokuriA3_Ninki.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriA3_Ninki", Auto.REG_INI_MIOKURI_A3_NINKI_INDEX))
        txtMiokuriA3_Odds.Text = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriA3_Odds", Auto.REG_INI_MIOKURI_A3_ODDS)
        cboMiokuriA3_Jyoken.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriA3_Jyoken", Auto.REG_INI_MIOKURI_A3_KAKESHIKI_JYOKEN))

        '見送り当方式A４
        With cboMiokuriA4_Ninki
            .Items.Clear()
            For i = Auto.REG_INI_MIOKURI_A4_NINKI_START To Auto.REG_INI_MIOKURI_A4_NINKI_END
                .Items.Add(i.ToString)
            Next
        End With
        With cboMiokuriA4_Jyoken
            .Items.Clear()
            .Items.Add("以下")
            .Items.Add("以上")
        End With
        'チェックボックス
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriA4", Auto.REG_INI_MIOKURI_A4_CHK) = "1" Then
            chkMiokuriA4.CheckState = CheckState.Checked
        Else
            chkMiokuriA4.CheckState = CheckState.Unchecked
        End If
        cboMiokuriA4_Ninki.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriA4_Ninki", Auto.REG_INI_MIOKURI_A4_NINKI_INDEX))
        txtMiokuriA4_Odds.Text = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriA4_Odds", Auto.REG_INI_MIOKURI_A4_ODDS)
        ' After this line all four A blocks have their items, their odds text and both selections
        ' set.
        cboMiokuriA4_Jyoken.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriA4_Jyoken", Auto.REG_INI_MIOKURI_A4_KAKESHIKI_JYOKEN))

        '見送り当方式B１
        With cboMiokuriB1_Ninki
            .Items.Clear()
            ' B1 to B6 share one START/END range, but each reads its own default index.
            For i = Auto.REG_INI_MIOKURI_B_NINKI_START To Auto.REG_INI_MIOKURI_B_NINKI_END
                ' Integer items. The shown value is START plus the index, so with START 1 a saved
                ' "2" shows 3.
                .Items.Add(i)
            Next
        End With
        ' In each B block the selection comes before the checkbox, the reverse of the A blocks.
        ' The final control states are the same either way.
        cboMiokuriB1_Ninki.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriB1_Ninki", Auto.REG_INI_MIOKURI_B1_NINKI_INDEX))
        'チェックボックス
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriB1", Auto.REG_INI_MIOKURI_B1_CHK) = "1" Then
            chkMiokuriB1.CheckState = CheckState.Checked
        Else
            chkMiokuriB1.CheckState = CheckState.Unchecked
        End If

        '見送り当方式B２
        With cboMiokuriB2_Ninki
            .Items.Clear()
            For i = Auto.REG_INI_MIOKURI_B_NINKI_START To Auto.REG_INI_MIOKURI_B_NINKI_END
                .Items.Add(i)
            Next
        End With
        ' B2 has its own default index, so the six B lists can start on different entries even
        ' though they hold the same values.
        cboMiokuriB2_Ninki.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriB2_Ninki", Auto.REG_INI_MIOKURI_B2_NINKI_INDEX))
        'チェックボックス
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriB2", Auto.REG_INI_MIOKURI_B2_CHK) = "1" Then
            chkMiokuriB2.CheckState = CheckState.Checked
        Else
            chkMiokuriB2.CheckState = CheckState.Unchecked
        End If

        '見送り当方式B３
        With cboMiokuriB3_Ninki
            .Items.Clear()
            For i = Auto.REG_INI_MIOKURI_B_NINKI_START To Auto.REG_INI_MIOKURI_B_NINKI_END
                .Items.Add(i)
            Next
        End With
        cboMiokuriB3_Ninki.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriB3_Ninki", Auto.REG_INI_MIOKURI_B3_NINKI_INDEX))
        'チェックボックス
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriB3", Auto.REG_INI_MIOKURI_B3_CHK) = "1" Then
            chkMiokuriB3.CheckState = CheckState.Checked
        Else
            chkMiokuriB3.CheckState = CheckState.Unchecked
        End If

        '見送り当方式B４
        With cboMiokuriB4_Ninki
            .Items.Clear()
            For i = Auto.REG_INI_MIOKURI_B_NINKI_START To Auto.REG_INI_MIOKURI_B_NINKI_END
                .Items.Add(i)
            Next
        End With
        cboMiokuriB4_Ninki.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriB4_Ninki", Auto.REG_INI_MIOKURI_B4_NINKI_INDEX))
        'チェックボックス
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriB4", Auto.REG_INI_MIOKURI_B4_CHK) = "1" Then
            chkMiokuriB4.CheckState = CheckState.Checked
        Else
            chkMiokuriB4.CheckState = CheckState.Unchecked
        End If

        '見送り当方式B５
        With cboMiokuriB5_Ninki
            .Items.Clear()
            For i = Auto.REG_INI_MIOKURI_B_NINKI_START To Auto.REG_INI_MIOKURI_B_NINKI_END
                .Items.Add(i)
            Next
        End With
        cboMiokuriB5_Ninki.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriB5_Ninki", Auto.REG_INI_MIOKURI_B5_NINKI_INDEX))
        'チェックボックス
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriB5", Auto.REG_INI_MIOKURI_B5_CHK) = "1" Then
            chkMiokuriB5.CheckState = CheckState.Checked
        Else
            chkMiokuriB5.CheckState = CheckState.Unchecked
        End If

        '見送り当方式B６
        With cboMiokuriB6_Ninki
            .Items.Clear()
            For i = Auto.REG_INI_MIOKURI_B_NINKI_START To Auto.REG_INI_MIOKURI_B_NINKI_END
                .Items.Add(i)
            Next
        End With
        ' There are six B blocks, B1 to B6, each with one list and one checkbox and no text box.
        cboMiokuriB6_Ninki.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriB6_Ninki", Auto.REG_INI_MIOKURI_B6_NINKI_INDEX))
        'チェックボックス
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriB6", Auto.REG_INI_MIOKURI_B6_CHK) = "1" Then
            chkMiokuriB6.CheckState = CheckState.Checked
        Else
            chkMiokuriB6.CheckState = CheckState.Unchecked
        End If

        '見送り当方式C１
        With cboMiokuriC1_Course
            .Items.Clear()
            ' C1 to C6 share one course range, each with its own saved index and default.
            For i = Auto.REG_INI_MIOKURI_C_COURSE_START To Auto.REG_INI_MIOKURI_C_COURSE_END
                ' Items are Integers from C COURSE START to END. With START 1, a saved "0" shows
                ' 1.
                .Items.Add(i)
            Next
        End With
        cboMiokuriC1_Course.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriC1_Course", Auto.REG_INI_MIOKURI_C1_COURSE_INDEX))
        'チェックボックス
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriC1", Auto.REG_INI_MIOKURI_C1_CHK) = "1" Then
            chkMiokuriC1.CheckState = CheckState.Checked
        Else
            chkMiokuriC1.CheckState = CheckState.Unchecked
        End If

        '見送り当方式C２
        With cboMiokuriC2_Course
            .Items.Clear()
            For i = Auto.REG_INI_MIOKURI_C_COURSE_START To Auto.REG_INI_MIOKURI_C_COURSE_END
                .Items.Add(i)
            Next
        End With
        ' C2 reads MiokuriC2_Course. A value stored under another C block's key has no effect
        ' here.
        cboMiokuriC2_Course.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriC2_Course", Auto.REG_INI_MIOKURI_C2_COURSE_INDEX))
        'チェックボックス
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriC2", Auto.REG_INI_MIOKURI_C2_CHK) = "1" Then
            chkMiokuriC2.CheckState = CheckState.Checked
        Else
            chkMiokuriC2.CheckState = CheckState.Unchecked
        End If

        '見送り当方式C３
        With cboMiokuriC3_Course
            .Items.Clear()
            For i = Auto.REG_INI_MIOKURI_C_COURSE_START To Auto.REG_INI_MIOKURI_C_COURSE_END
                .Items.Add(i)
            Next
        End With
        cboMiokuriC3_Course.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriC3_Course", Auto.REG_INI_MIOKURI_C3_COURSE_INDEX))
        'チェックボックス
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriC3", Auto.REG_INI_MIOKURI_C3_CHK) = "1" Then
            chkMiokuriC3.CheckState = CheckState.Checked
        Else
            chkMiokuriC3.CheckState = CheckState.Unchecked
        End If

        '見送り当方式C４
        With cboMiokuriC4_Course
            .Items.Clear()
            For i = Auto.REG_INI_MIOKURI_C_COURSE_START To Auto.REG_INI_MIOKURI_C_COURSE_END
                .Items.Add(i)
            Next
        End With
        cboMiokuriC4_Course.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriC4_Course", Auto.REG_INI_MIOKURI_C4_COURSE_INDEX))
        'チェックボックス
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriC4", Auto.REG_INI_MIOKURI_C4_CHK) = "1" Then
            chkMiokuriC4.CheckState = CheckState.Checked
        Else
            chkMiokuriC4.CheckState = CheckState.Unchecked
        End If

        '見送り当方式C５
        With cboMiokuriC5_Course
            .Items.Clear()
            For i = Auto.REG_INI_MIOKURI_C_COURSE_START To Auto.REG_INI_MIOKURI_C_COURSE_END
                .Items.Add(i)
            Next
        End With
        cboMiokuriC5_Course.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriC5_Course", Auto.REG_INI_MIOKURI_C5_COURSE_INDEX))
        'チェックボックス
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriC5", Auto.REG_INI_MIOKURI_C5_CHK) = "1" Then
            chkMiokuriC5.CheckState = CheckState.Checked
        Else
            chkMiokuriC5.CheckState = CheckState.Unchecked
        End If

        '見送り当方式C６
        With cboMiokuriC6_Course
            .Items.Clear()
            For i = Auto.REG_INI_MIOKURI_C_COURSE_START To Auto.REG_INI_MIOKURI_C_COURSE_END
                .Items.Add(i)
            Next
        End With
        ' There are six C blocks in all, each pairing a course list with its checkbox. Every C
        ' list is cleared before it is filled.
        cboMiokuriC6_Course.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriC6_Course", Auto.REG_INI_MIOKURI_C6_COURSE_INDEX))
        'チェックボックス
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriC6", Auto.REG_INI_MIOKURI_C6_CHK) = "1" Then
            chkMiokuriC6.CheckState = CheckState.Checked
        Else
            chkMiokuriC6.CheckState = CheckState.Unchecked
        End If

        '見送り当方式D１
        With cboMiokuriD1_Course
            .Items.Clear()
            ' The D blocks use their own course range, separate from C. A saved D index is read
            ' against the D list only.
            For i = Auto.REG_INI_MIOKURI_D_COURSE_START To Auto.REG_INI_MIOKURI_D_COURSE_END
                .Items.Add(i)
            Next
        End With
        ' Valid saved values run from -1 to D END minus D START. The C range sets no bound here.
        cboMiokuriD1_Course.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriD1_Course", Auto.REG_INI_MIOKURI_D1_COURSE_INDEX))
        'チェックボックス
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriD1", Auto.REG_INI_MIOKURI_D1_CHK) = "1" Then
            chkMiokuriD1.CheckState = CheckState.Checked
        Else
            chkMiokuriD1.CheckState = CheckState.Unchecked
        End If

        '見送り当方式D２
        With cboMiokuriD2_Course
            .Items.Clear()
            For i = Auto.REG_INI_MIOKURI_D_COURSE_START To Auto.REG_INI_MIOKURI_D_COURSE_END
                .Items.Add(i)
            Next
        End With
        cboMiokuriD2_Course.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriD2_Course", Auto.REG_INI_MIOKURI_D2_COURSE_INDEX))
        'チェックボックス
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriD2", Auto.REG_INI_MIOKURI_D2_CHK) = "1" Then
            chkMiokuriD2.CheckState = CheckState.Checked
        Else
            chkMiokuriD2.CheckState = CheckState.Unchecked
        End If

        '見送り当方式D３
        With cboMiokuriD3_Course
            .Items.Clear()
            For i = Auto.REG_INI_MIOKURI_D_COURSE_START To Auto.REG_INI_MIOKURI_D_COURSE_END
                .Items.Add(i)
            Next
        End With
        cboMiokuriD3_Course.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriD3_Course", Auto.REG_INI_MIOKURI_D3_COURSE_INDEX))
        'チェックボックス
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriD3", Auto.REG_INI_MIOKURI_D3_CHK) = "1" Then
            chkMiokuriD3.CheckState = CheckState.Checked
        Else
            chkMiokuriD3.CheckState = CheckState.Unchecked
        End If

        '見送り当方式D４
        With cboMiokuriD4_Course
            .Items.Clear()
            For i = Auto.REG_INI_MIOKURI_D_COURSE_START To Auto.REG_INI_MIOKURI_D_COURSE_END
                .Items.Add(i)
            Next
        End With
        cboMiokuriD4_Course.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriD4_Course", Auto.REG_INI_MIOKURI_D4_COURSE_INDEX))
        'チェックボックス
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriD4", Auto.REG_INI_MIOKURI_D4_CHK) = "1" Then
            chkMiokuriD4.CheckState = CheckState.Checked
        Else
            chkMiokuriD4.CheckState = CheckState.Unchecked
        End If

        '見送り当方式D５
        With cboMiokuriD5_Course
            .Items.Clear()
            For i = Auto.REG_INI_MIOKURI_D_COURSE_START To Auto.REG_INI_MIOKURI_D_COURSE_END
                .Items.Add(i)
            Next
        End With
        cboMiokuriD5_Course.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriD5_Course", Auto.REG_INI_MIOKURI_D5_COURSE_INDEX))
        'チェックボックス
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriD5", Auto.REG_INI_MIOKURI_D5_CHK) = "1" Then
            chkMiokuriD5.CheckState = CheckState.Checked
        Else
            chkMiokuriD5.CheckState = CheckState.Unchecked
        End If

        '見送り当方式D６
        With cboMiokuriD6_Course
            .Items.Clear()
            For i = Auto.REG_INI_MIOKURI_D_COURSE_START To Auto.REG_INI_MIOKURI_D_COURSE_END
                .Items.Add(i)
            Next
        End With
        ' The C and D lists are never compared with each other here, so the same course can load
        ' selected in both.
        cboMiokuriD6_Course.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriD6_Course", Auto.REG_INI_MIOKURI_D6_COURSE_INDEX))
        'チェックボックス
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriD6", Auto.REG_INI_MIOKURI_D6_CHK) = "1" Then
            chkMiokuriD6.CheckState = CheckState.Checked
        Else
            chkMiokuriD6.CheckState = CheckState.Unchecked
        End If

        '見送り当方式E１
        With cboKirisuteAtoTensu
            .Items.Clear()
            ' The point list for E1 follows the same START-plus-index rule as the others.
            For i = Auto.REG_INI_MIOKURI_E1_KIRISUTE_ATO_TENSU_START To Auto.REG_INI_MIOKURI_E1_KIRISUTE_ATO_TENSU_END
                .Items.Add(i)
            Next
        End With
        ' The key KirisuteAtoTensu has no E1 in it, although its default constant does. Only the
        ' key decides which stored value is read.
        cboKirisuteAtoTensu.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "KirisuteAtoTensu", Auto.REG_INI_MIOKURI_E1_KIRISUTE_ATO_TENSU_INDEX))
        'チェックボックス
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriE1", Auto.REG_INI_MIOKURI_E1_CHK) = "1" Then
            chkMiokuriE1.CheckState = CheckState.Checked
        Else
            chkMiokuriE1.CheckState = CheckState.Unchecked
        End If

        '見送り当方式E２
        With cboKirisuteAtoKaishuritsu
            .Items.Clear()
            ' The recovery-rate list follows the same START-plus-index rule.
            For i = Auto.REG_INI_MIOKURI_E2_KIRISUTE_ATO_KAISHRITSU_START To Auto.REG_INI_MIOKURI_E2_KIRISUTE_ATO_KAISHRITSU_END
                .Items.Add(i)
            Next
        End With
        ' Valid saved values run from -1 to one less than the item count. The range is separate
        ' from cboKirisute5Kaishuritsu's, so the same index can show different values in the two
        ' lists.
        cboKirisuteAtoKaishuritsu.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "KirisuteAtoKaishuritsu", Auto.REG_INI_MIOKURI_E2_KIRISUTE_ATO_KAISHRITSU_INDEX))
        'チェックボックス
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriE2", Auto.REG_INI_MIOKURI_E2_CHK) = "1" Then
            chkMiokuriE2.CheckState = CheckState.Checked
        Else
            chkMiokuriE2.CheckState = CheckState.Unchecked
        End If

        '見送り当方式F１
        txtSkipF1_Kingaku.Text = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "SkipF1_Kingaku", Auto.REG_INI_MIOKURI_F1_KINGAKU)
        'チェックボックス
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriF1", Auto.REG_INI_MIOKURI_F1_CHK) = "1" Then
            ' The F1 amount box was filled above and stays enabled whatever this checkbox loads
            ' as. Only the Uchidome blocks tie Enabled to their checkbox.
            chkMiokuriF1.CheckState = CheckState.Checked
        Else
            chkMiokuriF1.CheckState = CheckState.Unchecked
        End If

        '見送り当方式F２
        txtSkipF2_Kingaku.Text = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "SkipF2_Kingaku", Auto.REG_INI_MIOKURI_F2_KINGAKU)
        'チェックボックス
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriF2", Auto.REG_INI_MIOKURI_F2_CHK) = "1" Then
            chkMiokuriF2.CheckState = CheckState.Checked
        Else
            ' F2 mirrors F1 with its own keys, SkipF2_Kingaku and MiokuriF2, and takes nothing
            ' from F1.
            chkMiokuriF2.CheckState = CheckState.Unchecked
        End If

        '自動調整％の設定
        With cboAutoChoseiPer.Items
            .Clear()
            ' The adjustment percentage is stored as a position in this list, not as the
            ' percentage itself.
            For i = Auto.REG_INI_AUTO_CHOSEI_PER_START To Auto.REG_INI_AUTO_CHOSEI_PER_END
                ' Integer items. A saved index of 0 shows CHOSEI PER START, so with START 5 the
                ' list opens on 5.
                .Add(i)
            Next
        End With
        ' This is the last list that is cleared before it is filled. The Uchidome lists below add
        ' their items without a Clear.
        cboAutoChoseiPer.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoChoseiPer", Auto.REG_INI_AUTO_CHOSEI_PER_INDEX))


        '個別オーダー１　内相
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "Uchidome1_1", Auto.REG_INI_LINE_UCHIDOME1_1) = "1" Then
            ' Setting CheckState raises the checkbox's change events, so any handler already
            ' attached runs while later controls are still unfilled.
            chkUchidome1_1.CheckState = CheckState.Checked
            ' Enabled is set in both branches so the amount box always matches the loaded
            ' checkbox, without relying on any change handler.
            txtUchidome1_Kingaku.Enabled = True
        Else
            ' The Else branch writes both the checkbox and Enabled, so any designer setting for
            ' either is overwritten.
            chkUchidome1_1.CheckState = CheckState.Unchecked
            txtUchidome1_Kingaku.Enabled = False
        End If
        ' The amount is loaded even when its box is disabled, so the saved value is still there
        ' when the user re-enables it.
        txtUchidome1_Kingaku.Text = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "Uchidome1_Kingaku", Auto.REG_INI_LINE_UCHIDOME1_KINGAKU)

        '個別オーダー１　回数
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "Uchidome1_2", Auto.REG_INI_LINE_UCHIDOME1_2) = "1" Then
            chkUchidome1_2.CheckState = CheckState.Checked
            ' Enabled follows Uchidome1_2 exactly: "1" enables the count list, and any other
            ' value, including empty, disables it.
            cboUchidome1_Kaisu.Enabled = True
        Else
            chkUchidome1_2.CheckState = CheckState.Unchecked
            cboUchidome1_Kaisu.Enabled = False
        End If
        ' A disabled combo box still accepts SelectedIndex, so the saved count shows greyed out.
        With cboUchidome1_Kaisu
            ' Items here are Integers. The common-order lists hold strings, so code reading
            ' SelectedItem must handle both forms.
            For i = Auto.REG_INI_LINE_UCHIDOME1_KAISU_START To Auto.REG_INI_LINE_UCHIDOME1_KAISU_END
                ' No Clear comes before these Adds, so the item count is END minus START plus one
                ' only if the list is empty at this point. With START 1 and END 5 that gives five
                ' items, at indices 0 to 4.
                .Items.Add(i)
            Next
            ' The selection is set inside the With, after the fill. In the example above, a saved
            ' "4" shows 5.
            .SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "Uchidome1_Kaisu", Auto.REG_INI_LINE_UCHIDOME1_KAISU_INDEX))
        End With

        '個別オーダー１　連続回数
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "Uchidome1_3", Auto.REG_INI_LINE_UCHIDOME1_3) = "1" Then
            chkUchidome1_3.CheckState = CheckState.Checked
            cboUchidome1_RenzokuKaisu.Enabled = True
        Else
            chkUchidome1_3.CheckState = CheckState.Unchecked
            cboUchidome1_RenzokuKaisu.Enabled = False
        End If
        ' Enabled is already set from the checkbox above, so the saved count is selected whether
        ' or not the list is active.
        With cboUchidome1_RenzokuKaisu
            For i = Auto.REG_INI_LINE_UCHIDOME1_RENZOKUKAISU_START To Auto.REG_INI_LINE_UCHIDOME1_RENZOKUKAISU_END
                ' The list fills without a Clear, like the Kaisu list, over RENZOKUKAISU START to
                ' END.
                .Items.Add(i)
            Next
            .SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "Uchidome1_RenzokuKaisu", Auto.REG_INI_LINE_UCHIDOME1_RENZOKUKAISU_INDEX))
        End With

        '個別オーダー２　内相
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "Uchidome2_1", Auto.REG_INI_LINE_UCHIDOME2_1) = "1" Then
            chkUchidome2_1.CheckState = CheckState.Checked
            ' Same pairing as order 1: the amount box is enabled exactly when its checkbox loads
            ' checked.
            txtUchidome2_Kingaku.Enabled = True
        Else
            chkUchidome2_1.CheckState = CheckState.Unchecked
            ' Order 2 ties Enabled to its own checkbox only. Order 1's flags have no effect on
            ' txtUchidome2_Kingaku.
            txtUchidome2_Kingaku.Enabled = False
        End If
        txtUchidome2_Kingaku.Text = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "Uchidome2_Kingaku", Auto.REG_INI_LINE_UCHIDOME2_KINGAKU)

        '個別オーダー２　回数
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "Uchidome2_2", Auto.REG_INI_LINE_UCHIDOME2_2) = "1" Then
            chkUchidome2_2.CheckState = CheckState.Checked
            cboUchidome2_Kaisu.Enabled = True
        Else
            chkUchidome2_2.CheckState = CheckState.Unchecked
            cboUchidome2_Kaisu.Enabled = False
        End If
        With cboUchidome2_Kaisu
            For i = Auto.REG_INI_LINE_UCHIDOME2_KAISU_START To Auto.REG_INI_LINE_UCHIDOME2_KAISU_END
                .Items.Add(i)
            Next
            ' Order 2 reads the UCHIDOME2 ranges and defaults. Its lists are separate from order
            ' 1's, so the two orders can load different counts.
            .SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "Uchidome2_Kaisu", Auto.REG_INI_LINE_UCHIDOME2_KAISU_INDEX))
        End With

        '個別オーダー２　連続回数
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "Uchidome2_3", Auto.REG_INI_LINE_UCHIDOME2_3) = "1" Then
            chkUchidome2_3.CheckState = CheckState.Checked
            cboUchidome2_RenzokuKaisu.Enabled = True
        Else
            chkUchidome2_3.CheckState = CheckState.Unchecked
            cboUchidome2_RenzokuKaisu.Enabled = False
        End If
        With cboUchidome2_RenzokuKaisu
            For i = Auto.REG_INI_LINE_UCHIDOME2_RENZOKUKAISU_START To Auto.REG_INI_LINE_UCHIDOME2_RENZOKUKAISU_END
                .Items.Add(i)
            Next
            ' From here on, both individual orders have all three settings loaded: amount, count
            ' and consecutive count, each with its own enable flag.
            .SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "Uchidome2_RenzokuKaisu", Auto.REG_INI_LINE_UCHIDOME2_RENZOKUKAISU_INDEX))
        End With

        '共通オーダー１　内相
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "UchidomeCom1_1", Auto.REG_INI_COMMON_UCHIDOME1_1) = "1" Then
            ' Common orders read their own COMMON defaults, separate from the individual orders
            ' above.
            chkUchidomeCom1_1.CheckState = CheckState.Checked
            ' The common amount box is enabled by its own checkbox only. The individual-order
            ' checkboxes above do not affect it.
            txtUchidomeCom1_Kingaku.Enabled = True
        Else
            chkUchidomeCom1_1.CheckState = CheckState.Unchecked
            txtUchidomeCom1_Kingaku.Enabled = False
        End If
        txtUchidomeCom1_Kingaku.Text = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "UchidomeCom1_Kingaku", Auto.REG_INI_COMMON_UCHIDOME1_KINGAKU)

        '共通オーダー１　回数
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "UchidomeCom1_2", Auto.REG_INI_COMMON_UCHIDOME1_2) = "1" Then
            chkUchidomeCom1_2.CheckState = CheckState.Checked
            cboUchidomeCom1_Kaisu.Enabled = True
        Else
            chkUchidomeCom1_2.CheckState = CheckState.Unchecked
            ' As in the individual orders, the Else branch disables the count list, but its items
            ' and saved selection are still loaded below.
            cboUchidomeCom1_Kaisu.Enabled = False
        End If
        With cboUchidomeCom1_Kaisu
            For i = Auto.REG_INI_COMMON_UCHIDOME1_KAISU_START To Auto.REG_INI_COMMON_UCHIDOME1_KAISU_END
                ' Items are strings here, unlike the Integer items of the individual-order lists.
                .Items.Add(i.ToString)
            Next
            ' Selection is by position, so a string list and an Integer list with the same range
            ' show the same value for the same saved index. Only the type of SelectedItem differs.
            .SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "UchidomeCom1_Kaisu", Auto.REG_INI_COMMON_UCHIDOME1_KAISU_INDEX))
        End With

        '共通オーダー１　連続回数
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "UchidomeCom1_3", Auto.REG_INI_COMMON_UCHIDOME1_3) = "1" Then
            chkUchidomeCom1_3.CheckState = CheckState.Checked
            cboUchidomeCom1_RenzokuKaisu.Enabled = True
        Else
            chkUchidomeCom1_3.CheckState = CheckState.Unchecked
            cboUchidomeCom1_RenzokuKaisu.Enabled = False
        End If
        With cboUchidomeCom1_RenzokuKaisu
            For i = Auto.REG_INI_COMMON_UCHIDOME1_RENZOKUKAISU_START To Auto.REG_INI_COMMON_UCHIDOME1_RENZOKUKAISU_END
                ' String items, like the other common-order lists. The saved value is still the
                ' position.
                .Items.Add(i.ToString)
            Next
            .SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "UchidomeCom1_RenzokuKaisu", Auto.REG_INI_COMMON_UCHIDOME1_RENZOKUKAISU_INDEX))
        End With

        '共通オーダー２　内相
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "UchidomeCom2_1", Auto.REG_INI_COMMON_UCHIDOME2_1) = "1" Then
            chkUchidomeCom2_1.CheckState = CheckState.Checked
            txtUchidomeCom2_Kingaku.Enabled = True
        Else
            chkUchidomeCom2_1.CheckState = CheckState.Unchecked
            txtUchidomeCom2_Kingaku.Enabled = False
        End If
        ' Common order 2 follows common order 1, with UchidomeCom2 keys and COMMON_UCHIDOME2
        ' defaults.
        txtUchidomeCom2_Kingaku.Text = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "UchidomeCom2_Kingaku", Auto.REG_INI_COMMON_UCHIDOME2_KINGAKU)

        '共通オーダー２　回数
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "UchidomeCom2_2", Auto.REG_INI_COMMON_UCHIDOME2_2) = "1" Then
            chkUchidomeCom2_2.CheckState = CheckState.Checked
            cboUchidomeCom2_Kaisu.Enabled = True
        Else
            chkUchidomeCom2_2.CheckState = CheckState.Unchecked
            cboUchidomeCom2_Kaisu.Enabled = False
        End If
        With cboUchidomeCom2_Kaisu
            For i = Auto.REG_INI_COMMON_UCHIDOME2_KAISU_START To Auto.REG_INI_COMMON_UCHIDOME2_KAISU_END
                ' String items again, matching common order 1. No Clear comes first, so the list
                ' must be empty here for the saved index to line up.
                .Items.Add(i.ToString)
            Next
            .SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "UchidomeCom2_Kaisu", Auto.REG_INI_COMMON_UCHIDOME2_KAISU_INDEX))
        End With

        '共通オーダー２　連続回数
        If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "UchidomeCom2_3", Auto.REG_INI_COMMON_UCHIDOME2_3) = "1" Then
            chkUchidomeCom2_3.CheckState = CheckState.Checked
            cboUchidomeCom2_RenzokuKaisu.Enabled = True
        Else
            chkUchidomeCom2_3.CheckState = CheckState.Unchecked
            cboUchidomeCom2_RenzokuKaisu.Enabled = False
        End If
        With cboUchidomeCom2_RenzokuKaisu
            For i = Auto.REG_INI_COMMON_UCHIDOME2_RENZOKUKAISU_START To Auto.REG_INI_COMMON_UCHIDOME2_RENZOKUKAISU_END
                .Items.Add(i.ToString)
            Next
            ' This is the last control loaded. Once the constructor returns, every control it
            ' touched holds the value read for it, and no selection or check set here is changed
            ' again.
            .SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "UchidomeCom2_RenzokuKaisu", Auto.REG_INI_COMMON_UCHIDOME2_RENZOKUKAISU_INDEX))
        End With

        '初期化完了
    End Sub
End Class
