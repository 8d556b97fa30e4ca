' Copies the settings held in this form's controls into the current user's registry and connects
' the form's two buttons to that save. SaveReg reads the controls through With Me and writes one
' named string value per setting under REG_AUTOSET_CUSTOM_SUBKEY with
' RegistryCom.SaveCurrentUserRegistry. Check boxes become "1" or "0", combo boxes their
' SelectedIndex as text, radio groups a fixed digit and text boxes their Text. cmdSet_Click runs
' the save and then closes the form, while cmdClose_Click closes without writing, so the registry
' changes only through the set button. Each value is a separate call with no rollback, so a
' failure part way leaves the earlier values written.
Imports BoatRaceCom
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32

Partial Friend Class AutoSetMainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the form's current control state to the registry, one value per setting, in a fixed
    ''' order from the timing combos down to the UchidomeCom group. It returns nothing and reports
    ''' failure only through the Catch block. The value names here are plain string literals that
    ''' are not derived from the control names, so renaming a control does not change its stored
    ''' name. Changing a literal, however, moves the setting to a new registry value and leaves the
    ''' old one behind.
    ''' </summary>
    Private Sub SaveReg()

        ' One Try covers every write, so an exception from any single call skips all the writes
        ' after it. Values already written before that point stay in the registry, and nothing is
        ' undone.
        Try

            ' Inside this block a leading dot refers to a member of this form, so .cboX and .txtX
            ' are the form's own controls.
            With Me

                ' The four timing combos are stored as their zero-based SelectedIndex converted
                ' with CStr. No -1 guard is applied here, so a combo with no selection is stored
                ' as "-1", and the third item selected is stored as "2".
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "AutoChoseiPer", CStr(.cboAutoChoseiPer.SelectedIndex))
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "AutoOddsTime", CStr(.cboAutoOddsTime.SelectedIndex))
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "AutoTohyoTime", CStr(.cboAutoTohyoTime.SelectedIndex))
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "AutoKekkaTime", CStr(.cboAutoKekkaTime.SelectedIndex))

                ' The two options are tested separately rather than with If/Else. When exactly one
                ' is checked, Keiro gets "0" or "1". When neither is checked, no call is made and
                ' whatever Keiro already held in the registry stays unchanged.
                If .optKeiro0.Checked = True Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Keiro", "0")
                End If
                ' If both options in the pair were checked, this second write would run last and
                ' Keiro would end up as "1".
                If .optKeiro1.Checked = True Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Keiro", "1")
                End If

                ' MarkLogic uses the digits "1" and "2" rather than starting from "0" like Keiro.
                ' When neither option is checked, the value is not written at all.
                If .optMarkLogic1.Checked = True Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MarkLogic", "1")
                End If
                If .optMarkLogic2.Checked = True Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MarkLogic", "2")
                End If

                ' Only CheckState.Checked counts as on. Unchecked and Indeterminate both store
                ' "0", so a three-state box in its middle state saves the same value as an
                ' unchecked one.
                If .chkNinkiKaime1.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "NinkiKaime1", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "NinkiKaime1", "0")
                End If
                ' SelectedIndex is -1 when nothing is chosen, and that case stores "0" instead of
                ' "-1". For example, an empty cboFunaken1 and one with its first item chosen both
                ' save Funaken1 as "0", so the registry cannot tell them apart.
                If .cboFunaken1.SelectedIndex <> -1 Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Funaken1", CStr(.cboFunaken1.SelectedIndex))
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Funaken1", CStr(0))
                End If
                ' The four text boxes of this group are saved as raw Text with no trimming,
                ' numeric check or empty default. An empty box therefore stores an empty string,
                ' and nothing here checks that the F value is no larger than the T value.
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "NinkiF1", .txtNinkiF1.Text)
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "NinkiT1", .txtNinkiT1.Text)
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "OddsF1", .txtOddsF1.Text)
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "OddsT1", .txtOddsT1.Text)

                ' Group 2 repeats the layout of group 1 exactly: an on/off flag, a Funaken index
                ' guarded against -1, then the Ninki and Odds F/T texts. Only the trailing digit
                ' of each value name changes.
                If .chkNinkiKaime2.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "NinkiKaime2", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "NinkiKaime2", "0")
                End If
                ' This uses the same -1 to "0" substitution as Funaken1, so an unselected combo is
                ' stored as the first index.
                If .cboFunaken2.SelectedIndex <> -1 Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Funaken2", CStr(.cboFunaken2.SelectedIndex))
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Funaken2", CStr(0))
                End If
                ' These are raw text copies, as in group 1, so spaces or non-numeric input are
                ' kept exactly as typed.
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "NinkiF2", .txtNinkiF2.Text)
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "NinkiT2", .txtNinkiT2.Text)
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "OddsF2", .txtOddsF2.Text)
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "OddsT2", .txtOddsT2.Text)

                ' Group 3 has the same flag, guarded index and four texts, with the suffix 3.
                If .chkNinkiKaime3.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "NinkiKaime3", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "NinkiKaime3", "0")
                End If
                If .cboFunaken3.SelectedIndex <> -1 Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Funaken3", CStr(.cboFunaken3.SelectedIndex))
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Funaken3", CStr(0))
                End If
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "NinkiF3", .txtNinkiF3.Text)
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "NinkiT3", .txtNinkiT3.Text)
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "OddsF3", .txtOddsF3.Text)
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "OddsT3", .txtOddsT3.Text)

                ' Group 4 is the last of the Ninki groups and keeps the same structure, with the
                ' suffix 4 on every value name.
                If .chkNinkiKaime4.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "NinkiKaime4", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "NinkiKaime4", "0")
                End If
                If .cboFunaken4.SelectedIndex <> -1 Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Funaken4", CStr(.cboFunaken4.SelectedIndex))
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Funaken4", CStr(0))
                End If
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "NinkiF4", .txtNinkiF4.Text)
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "NinkiT4", .txtNinkiT4.Text)
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "OddsF4", .txtOddsF4.Text)
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "OddsT4", .txtOddsT4.Text)

                ' The four OddsBorder groups store a flag, a guarded Funaken index and two texts
                ' each. The value names carry an OddsBorder prefix that their text boxes do not,
                ' so txtOdds1 is written as OddsBorderOdds1.
                If .chkOddsBorderKaime1.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "OddsBorderKaime1", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "OddsBorderKaime1", "0")
                End If
                ' With nothing selected this stores "0", the same as the first entry. A selection
                ' of the second entry stores "1".
                If .cboOddsBorderFunaken1.SelectedIndex <> -1 Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "OddsBorderFunaken1", CStr(.cboOddsBorderFunaken1.SelectedIndex))
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "OddsBorderFunaken1", CStr(0))
                End If
                ' txtOdds1 and txtTensu1 are saved as typed, with no empty default.
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "OddsBorderOdds1", .txtOdds1.Text)
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "OddsBorderTensu1", .txtTensu1.Text)

                ' Group 2 of OddsBorder pairs txtOdds2 and txtTensu2 with the value names
                ' OddsBorderOdds2 and OddsBorderTensu2.
                If .chkOddsBorderKaime2.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "OddsBorderKaime2", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "OddsBorderKaime2", "0")
                End If
                If .cboOddsBorderFunaken2.SelectedIndex <> -1 Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "OddsBorderFunaken2", CStr(.cboOddsBorderFunaken2.SelectedIndex))
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "OddsBorderFunaken2", CStr(0))
                End If
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "OddsBorderOdds2", .txtOdds2.Text)
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "OddsBorderTensu2", .txtTensu2.Text)

                ' Group 3 of OddsBorder has the same layout and suffix 3.
                If .chkOddsBorderKaime3.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "OddsBorderKaime3", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "OddsBorderKaime3", "0")
                End If
                If .cboOddsBorderFunaken3.SelectedIndex <> -1 Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "OddsBorderFunaken3", CStr(.cboOddsBorderFunaken3.SelectedIndex))
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "OddsBorderFunaken3", CStr(0))
                End If
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "OddsBorderOdds3", .txtOdds3.Text)
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "OddsBorderTensu3", .txtTensu3.Text)

                ' Group 4 of OddsBorder has the same layout and suffix 4, and the OddsBorder
                ' settings end here.
                If .chkOddsBorderKaime4.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "OddsBorderKaime4", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "OddsBorderKaime4", "0")
                End If
                If .cboOddsBorderFunaken4.SelectedIndex <> -1 Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "OddsBorderFunaken4", CStr(.cboOddsBorderFunaken4.SelectedIndex))
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "OddsBorderFunaken4", CStr(0))
                End If
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "OddsBorderOdds4", .txtOdds4.Text)
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "OddsBorderTensu4", .txtTensu4.Text)

                ' Each Nagashi3T slot stores only a flag and one guarded Teiban index, with no
                ' text. There are three slots, numbered 1 to 3.
                If .chkNagashi3TKaime1.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Nagashi3TKaime1", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Nagashi3TKaime1", "0")
                End If
                ' A Teiban combo with no selection is saved as "0", so an empty slot reads back
                ' the same as one with its first item chosen.
                If .cboNagashi3TTeiban1.SelectedIndex <> -1 Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Nagashi3TTeiban1", CStr(.cboNagashi3TTeiban1.SelectedIndex))
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Nagashi3TTeiban1", CStr(0))
                End If

                ' The second Nagashi3T slot uses the same flag-then-index order.
                If .chkNagashi3TKaime2.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Nagashi3TKaime2", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Nagashi3TKaime2", "0")
                End If
                If .cboNagashi3TTeiban2.SelectedIndex <> -1 Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Nagashi3TTeiban2", CStr(.cboNagashi3TTeiban2.SelectedIndex))
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Nagashi3TTeiban2", CStr(0))
                End If

                ' The third Nagashi3T slot is the last of the 3T slots.
                If .chkNagashi3TKaime3.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Nagashi3TKaime3", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Nagashi3TKaime3", "0")
                End If
                If .cboNagashi3TTeiban3.SelectedIndex <> -1 Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Nagashi3TTeiban3", CStr(.cboNagashi3TTeiban3.SelectedIndex))
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Nagashi3TTeiban3", CStr(0))
                End If

                ' Nagashi2T has two slots, each with the same flag and guarded index pattern as
                ' Nagashi3T.
                If .chkNagashi2TKaime1.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Nagashi2TKaime1", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Nagashi2TKaime1", "0")
                End If
                If .cboNagashi2TTeiban1.SelectedIndex <> -1 Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Nagashi2TTeiban1", CStr(.cboNagashi2TTeiban1.SelectedIndex))
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Nagashi2TTeiban1", CStr(0))
                End If

                ' The second and last Nagashi2T slot stores its index under Nagashi2TTeiban2.
                If .chkNagashi2TKaime2.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Nagashi2TKaime2", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Nagashi2TKaime2", "0")
                End If
                If .cboNagashi2TTeiban2.SelectedIndex <> -1 Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Nagashi2TTeiban2", CStr(.cboNagashi2TTeiban2.SelectedIndex))
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Nagashi2TTeiban2", CStr(0))
                End If

                ' TeibanKotei3TKaime1 stores its main flag as its own value. Its six sub-boxes are
                ' packed into a single value just below.
                If .chkTeibanKotei3TKaime1.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "TeibanKotei3TKaime1", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "TeibanKotei3TKaime1", "0")
                End If
                ' buf starts empty, and each of the six checks below appends exactly one
                ' character, so the saved string always has length six.
                Dim buf As String = ""
                ' The first character of the string comes from Teiban1, so the position in the
                ' string equals the box number.
                If .chkTeibanKotei3TKaime1Teiban1.CheckState = System.Windows.Forms.CheckState.Checked Then
                    buf &= "1"
                Else
                    buf &= "0"
                End If
                ' The second character comes from Teiban2, following the same Checked-only rule,
                ' so an Indeterminate box appends "0".
                If .chkTeibanKotei3TKaime1Teiban2.CheckState = System.Windows.Forms.CheckState.Checked Then
                    buf &= "1"
                Else
                    buf &= "0"
                End If
                If .chkTeibanKotei3TKaime1Teiban3.CheckState = System.Windows.Forms.CheckState.Checked Then
                    buf &= "1"
                Else
                    buf &= "0"
                End If
                ' The fourth character comes from Teiban4.
                If .chkTeibanKotei3TKaime1Teiban4.CheckState = System.Windows.Forms.CheckState.Checked Then
                    buf &= "1"
                Else
                    buf &= "0"
                End If
                If .chkTeibanKotei3TKaime1Teiban5.CheckState = System.Windows.Forms.CheckState.Checked Then
                    buf &= "1"
                Else
                    buf &= "0"
                End If
                ' The sixth and last character comes from Teiban6. Adding a seventh box would
                ' change the string length.
                If .chkTeibanKotei3TKaime1Teiban6.CheckState = System.Windows.Forms.CheckState.Checked Then
                    buf &= "1"
                Else
                    buf &= "0"
                End If
                ' Example: if only Teiban1 and Teiban3 are checked, buf is "101000". If all six
                ' are checked, it is "111111".
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "TeibanKotei3TKaime1TeibanFlg", buf)

                ' Kirisute1 and Kirisute2 each store a flag followed by one raw odds text.
                If .chkKirisute1.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Kirisute1", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Kirisute1", "0")
                End If
                ' This text is saved unmodified, so an empty box stores an empty string rather
                ' than "0".
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "OddsKirisute1", .txtOddsKirisute1.Text)

                If .chkKirisute2.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Kirisute2", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Kirisute2", "0")
                End If
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "OddsKirisute2", .txtOddsKirisute2.Text)

                ' Kirisute3 differs from the first two groups: it stores a pair of bounds,
                ' OddsKirisute3_F and OddsKirisute3_T, both as raw text with no check on how they
                ' relate to each other.
                If .chkKirisute3.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Kirisute3", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Kirisute3", "0")
                End If
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "OddsKirisute3_F", .txtOddsKirisute3_F.Text)
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "OddsKirisute3_T", .txtOddsKirisute3_T.Text)

                ' Kirisute4 stores a flag and two combo indices. Unlike the Funaken combos, these
                ' have no -1 guard.
                If .chkKirisute4.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Kirisute4", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Kirisute4", "0")
                End If
                ' With no selection, Kirisute4Tensu and Kirisute4Jyun are stored as "-1".
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Kirisute4Tensu", CStr(.cboKirisute4Tensu.SelectedIndex))
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Kirisute4Jyun", CStr(.cboKirisute4Jyun.SelectedIndex))

                ' Kirisute5 follows the Kirisute4 layout, with unguarded Kaishuritsu and Jyun
                ' indices.
                If .chkKirisute5.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Kirisute5", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Kirisute5", "0")
                End If
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Kirisute5Kaishuritsu", CStr(.cboKirisute5Kaishuritsu.SelectedIndex))
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Kirisute5Jyun", CStr(.cboKirisute5Jyun.SelectedIndex))

                ' MiokuriA1 to A4 each store a flag, a Ninki index, an odds text and a Jyoken
                ' index.
                If .chkMiokuriA1.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriA1", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriA1", "0")
                End If
                ' SelectedIndex.ToString gives the same text as CStr for an integer, including
                ' "-1" when the combo has no selection.
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriA1_Ninki", .cboMiokuriA1_Ninki.SelectedIndex.ToString)
                ' The odds text is copied as typed, so an empty box stores an empty string.
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriA1_Odds", .txtMiokuriA1_Odds.Text)
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriA1_Jyoken", .cboMiokuriA1_Jyoken.SelectedIndex.ToString)

                ' MiokuriA2 keeps the same four values, with the suffix 2 placed before the
                ' underscore.
                If .chkMiokuriA2.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriA2", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriA2", "0")
                End If
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriA2_Ninki", .cboMiokuriA2_Ninki.SelectedIndex.ToString)
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriA2_Odds", .txtMiokuriA2_Odds.Text)
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriA2_Jyoken", .cboMiokuriA2_Jyoken.SelectedIndex.ToString)

                ' MiokuriA3 has the same four values.
                If .chkMiokuriA3.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriA3", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriA3", "0")
                End If
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriA3_Ninki", .cboMiokuriA3_Ninki.SelectedIndex.ToString)
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriA3_Odds", .txtMiokuriA3_Odds.Text)
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriA3_Jyoken", .cboMiokuriA3_Jyoken.SelectedIndex.ToString)

                ' MiokuriA4 is the last A group.
                If .chkMiokuriA4.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriA4", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriA4", "0")
                End If
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriA4_Ninki", .cboMiokuriA4_Ninki.SelectedIndex.ToString)
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriA4_Odds", .txtMiokuriA4_Odds.Text)
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriA4_Jyoken", .cboMiokuriA4_Jyoken.SelectedIndex.ToString)

                ' MiokuriB1 to B6 each store only a flag and one Ninki index, and the index is
                ' stored as "-1" when nothing is selected.
                If .chkMiokuriB1.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriB1", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriB1", "0")
                End If
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriB1_Ninki", .cboMiokuriB1_Ninki.SelectedIndex.ToString)

                If .chkMiokuriB2.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriB2", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriB2", "0")
                End If
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriB2_Ninki", .cboMiokuriB2_Ninki.SelectedIndex.ToString)

                If .chkMiokuriB3.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriB3", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriB3", "0")
                End If
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriB3_Ninki", .cboMiokuriB3_Ninki.SelectedIndex.ToString)

                If .chkMiokuriB4.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriB4", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriB4", "0")
                End If
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriB4_Ninki", .cboMiokuriB4_Ninki.SelectedIndex.ToString)

                ' MiokuriB5 and MiokuriB6 complete the six B slots, which is two more slots than
                ' the A groups have.
                If .chkMiokuriB5.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriB5", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriB5", "0")
                End If
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriB5_Ninki", .cboMiokuriB5_Ninki.SelectedIndex.ToString)

                If .chkMiokuriB6.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriB6", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriB6", "0")
                End If
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriB6_Ninki", .cboMiokuriB6_Ninki.SelectedIndex.ToString)

                ' MiokuriC1 to C6 each store a flag and a Course index, with the same unguarded -1
                ' behaviour.
                If .chkMiokuriC1.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriC1", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriC1", "0")
                End If
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriC1_Course", .cboMiokuriC1_Course.SelectedIndex.ToString)

                If .chkMiokuriC2.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriC2", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriC2", "0")
                End If
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriC2_Course", .cboMiokuriC2_Course.SelectedIndex.ToString)

                If .chkMiokuriC3.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriC3", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriC3", "0")
                End If
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriC3_Course", .cboMiokuriC3_Course.SelectedIndex.ToString)

                If .chkMiokuriC4.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriC4", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriC4", "0")
                End If
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriC4_Course", .cboMiokuriC4_Course.SelectedIndex.ToString)

                If .chkMiokuriC5.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriC5", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriC5", "0")
                End If
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriC5_Course", .cboMiokuriC5_Course.SelectedIndex.ToString)

                If .chkMiokuriC6.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriC6", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriC6", "0")
                End If
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriC6_Course", .cboMiokuriC6_Course.SelectedIndex.ToString)

                ' MiokuriD1 to D6 have the same flag and Course layout as the C groups, but under
                ' their own value names.
                If .chkMiokuriD1.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriD1", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriD1", "0")
                End If
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriD1_Course", .cboMiokuriD1_Course.SelectedIndex.ToString)

                If .chkMiokuriD2.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriD2", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriD2", "0")
                End If
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriD2_Course", .cboMiokuriD2_Course.SelectedIndex.ToString)

                If .chkMiokuriD3.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriD3", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriD3", "0")
                End If
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriD3_Course", .cboMiokuriD3_Course.SelectedIndex.ToString)

                If .chkMiokuriD4.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriD4", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriD4", "0")
                End If
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriD4_Course", .cboMiokuriD4_Course.SelectedIndex.ToString)

                If .chkMiokuriD5.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriD5", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriD5", "0")
                End If
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriD5_Course", .cboMiokuriD5_Course.SelectedIndex.ToString)

                ' MiokuriD6 is the last of the six D slots.
                If .chkMiokuriD6.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriD6", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriD6", "0")
                End If
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriD6_Course", .cboMiokuriD6_Course.SelectedIndex.ToString)

                ' The three Change flags are written independently, so any combination, including
                ' all three set to "1", can be saved.
                If .chkChange2FTo2T.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Change2FTo2T", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Change2FTo2T", "0")
                End If

                If .chkChange3FTo3T.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Change3FTo3T", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Change3FTo3T", "0")
                End If

                If .chkChange2TTo3T.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Change2TTo3T", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Change2TTo3T", "0")
                End If

                ' Only the checked option of the four writes a value, "0" through "3" matching the
                ' option's suffix. For example, with optAutoShikinHaibun2 checked,
                ' AutoShikinHaibun becomes "2". With none checked, the existing value is left as
                ' it was.
                If .optAutoShikinHaibun0.Checked = True Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "AutoShikinHaibun", "0")
                End If
                If .optAutoShikinHaibun1.Checked = True Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "AutoShikinHaibun", "1")
                End If
                If .optAutoShikinHaibun2.Checked = True Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "AutoShikinHaibun", "2")
                End If
                If .optAutoShikinHaibun3.Checked = True Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "AutoShikinHaibun", "3")
                End If
                ' AutoAveKin is stored as an unguarded combo index.
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "AutoAveKin", CStr(.cboAutoAveKin.SelectedIndex))

                ' BairitsuFactAve is stored as an unguarded combo index, so it is "-1" when
                ' nothing is selected.
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "BairitsuFactAve", CStr(.cboBairitsuFactAve.SelectedIndex))
                ' Trim is used only for the emptiness test. A box holding only spaces is saved as
                ' "0", but a non-empty entry is saved untrimmed, so " 500" is stored with its
                ' leading space.
                If Trim(.txtAutoRieki.Text) = "" Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "AutoRieki", "0")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "AutoRieki", .txtAutoRieki.Text)
                End If

                ' SonkiFact is stored as a plain SelectedIndex string with no guard.
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "SonkiFact", CStr(.cboSonkiFact.SelectedIndex))

                ' ShokaiSogaku follows the AutoRieki rule: blank or whitespace-only text becomes
                ' "0", and anything else is saved as typed.
                If Trim(.txtShokaiSogaku.Text) = "" Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "ShokaiSogaku", "0")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "ShokaiSogaku", .txtShokaiSogaku.Text)
                End If

                ' BairitsuFact is a separate value from BairitsuFactAve, and each is read from its
                ' own combo.
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "BairitsuFact", CStr(.cboBairitsuFact.SelectedIndex))

                ' AutoSonkinRegion uses the digits "1" and "2". If neither option is checked, no
                ' write happens for it.
                If .optAutoSonkinRegion1.Checked = True Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "AutoSonkinRegion", "1")
                End If
                If .optAutoSonkinRegion2.Checked = True Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "AutoSonkinRegion", "2")
                End If

                ' MiokuriE1's flag is paired with a combo whose value name is KirisuteAtoTensu,
                ' not MiokuriE1_something, so the two are linked only by their position in this
                ' code.
                If .chkMiokuriE1.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriE1", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriE1", "0")
                End If
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "KirisuteAtoTensu", CStr(.cboKirisuteAtoTensu.SelectedIndex))

                ' MiokuriE2 pairs with KirisuteAtoKaishuritsu, stored as an unguarded index.
                If .chkMiokuriE2.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriE2", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriE2", "0")
                End If
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "KirisuteAtoKaishuritsu", CStr(.cboKirisuteAtoKaishuritsu.SelectedIndex))

                ' MiokuriF1 and MiokuriF2 each store a flag and a SkipF Kingaku text. The text is
                ' copied raw, so blank input is stored as an empty string.
                If .chkMiokuriF1.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriF1", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriF1", "0")
                End If
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "SkipF1_Kingaku", .txtSkipF1_Kingaku.Text)

                If .chkMiokuriF2.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriF2", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriF2", "0")
                End If
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "SkipF2_Kingaku", .txtSkipF2_Kingaku.Text)

                ' Each Uchidome group has three flags, _1 to _3, and each flag is followed by its
                ' own parameter: an amount, a count index and a consecutive-count index.
                If .chkUchidome1_1.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Uchidome1_1", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Uchidome1_1", "0")
                End If
                ' A blank amount is stored as "0" under the same Trim test used for AutoRieki. For
                ' example, an empty box saves "0", while "1000" saves "1000".
                If Trim(.txtUchidome1_Kingaku.Text) = "" Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Uchidome1_Kingaku", "0")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Uchidome1_Kingaku", .txtUchidome1_Kingaku.Text)
                End If
                If .chkUchidome1_2.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Uchidome1_2", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Uchidome1_2", "0")
                End If
                ' The count is stored as an unguarded index, so it is "-1" when no entry is
                ' selected.
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Uchidome1_Kaisu", CStr(.cboUchidome1_Kaisu.SelectedIndex))
                If .chkUchidome1_3.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Uchidome1_3", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Uchidome1_3", "0")
                End If
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Uchidome1_RenzokuKaisu", CStr(.cboUchidome1_RenzokuKaisu.SelectedIndex))

                ' Uchidome2 mirrors Uchidome1 exactly, including the blank-to-"0" rule for its
                ' amount.
                If .chkUchidome2_1.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Uchidome2_1", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Uchidome2_1", "0")
                End If
                If Trim(.txtUchidome2_Kingaku.Text) = "" Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Uchidome2_Kingaku", "0")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Uchidome2_Kingaku", .txtUchidome2_Kingaku.Text)
                End If
                If .chkUchidome2_2.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Uchidome2_2", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Uchidome2_2", "0")
                End If
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Uchidome2_Kaisu", CStr(.cboUchidome2_Kaisu.SelectedIndex))
                If .chkUchidome2_3.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Uchidome2_3", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Uchidome2_3", "0")
                End If
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "Uchidome2_RenzokuKaisu", CStr(.cboUchidome2_RenzokuKaisu.SelectedIndex))

                ' The UchidomeCom groups keep the three-flag layout, but their Kingaku text has no
                ' blank check. An empty box is saved as an empty string here, whereas Uchidome1
                ' and Uchidome2 save "0".
                If .chkUchidomeCom1_1.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "UchidomeCom1_1", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "UchidomeCom1_1", "0")
                End If
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "UchidomeCom1_Kingaku", .txtUchidomeCom1_Kingaku.Text)
                If .chkUchidomeCom1_2.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "UchidomeCom1_2", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "UchidomeCom1_2", "0")
                End If
                ' UchidomeCom1's count and consecutive-count combos are stored as unguarded
                ' indices.
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "UchidomeCom1_Kaisu", CStr(.cboUchidomeCom1_Kaisu.SelectedIndex))
                If .chkUchidomeCom1_3.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "UchidomeCom1_3", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "UchidomeCom1_3", "0")
                End If
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "UchidomeCom1_RenzokuKaisu", CStr(.cboUchidomeCom1_RenzokuKaisu.SelectedIndex))

                ' UchidomeCom2 repeats the UchidomeCom1 layout and is the final group written.
                If .chkUchidomeCom2_1.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "UchidomeCom2_1", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "UchidomeCom2_1", "0")
                End If
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "UchidomeCom2_Kingaku", .txtUchidomeCom2_Kingaku.Text)
                If .chkUchidomeCom2_2.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "UchidomeCom2_2", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "UchidomeCom2_2", "0")
                End If
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "UchidomeCom2_Kaisu", CStr(.cboUchidomeCom2_Kaisu.SelectedIndex))
                If .chkUchidomeCom2_3.CheckState = System.Windows.Forms.CheckState.Checked Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "UchidomeCom2_3", "1")
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "UchidomeCom2_3", "0")
                End If
                ' This is the last write. An exception here leaves every earlier value already
                ' saved.
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_CUSTOM_SUBKEY, "UchidomeCom2_RenzokuKaisu", CStr(.cboUchidomeCom2_RenzokuKaisu.SelectedIndex))

            End With

        Catch ex As Exception
            ' Any failure from a control read or a registry write is passed to Exception_Shori,
            ' and SaveReg then returns normally instead of rethrowing.
            Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' This is the set button handler. It saves first and only then closes, so the values written
    ''' are those in the controls at the moment of the click.
    ''' </summary>
    Private Sub cmdSet_Click(sender As Object, e As EventArgs) Handles cmdSet.Click
        ' SaveReg catches its own exceptions, so a failed write does not skip the Close below, as
        ' long as Exception_Shori returns.
        Call SaveReg()

        ' Closing comes after the save. Reversing these two lines would read the controls after
        ' the form had begun closing.
        Me.Close()
    End Sub

    ''' <summary>
    ''' This is the close button handler. It dismisses the form without calling SaveReg, so any
    ''' edits made in the controls are not written to the registry.
    ''' </summary>
    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

End Class
