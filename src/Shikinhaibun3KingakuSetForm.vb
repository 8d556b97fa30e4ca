''' <summary>
''' A settings form for 25 numbered amount slots, each picked from its own combo box of multiples of
''' 100 running from Auto.REG_INI_AVEKIN_START*100 to Auto.REG_INI_AVEKIN_END*100. On load, every
''' combo is filled, then its selected position is read back from the current-user registry under
''' REG_AUTOSET_CUSTOM_SUBKEY, using the value names AutoAveKin1 to AutoAveKin25. If a value is
''' absent, a per-slot default index is used instead. The Set button writes all 25 selected indices
''' back under the same names and closes the form, while the Close button closes it without writing
''' anything. Any exception from these handlers is passed to AppProgramAdmin.Exception_Shori.
''' </summary>
Friend Class Shikinhaibun3KingakuSetForm
    ''' <summary>
    ''' Runs the same fill-then-select sequence for slots 1 to 25, in order. Each combo must be
    ''' filled before its SelectedIndex is assigned, because the stored index only has meaning
    ''' against the item list built here.
    ''' </summary>
    Private Sub frmShikinhaibun3KingakuSet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The form icon comes from the application resources, so every form that sets it this
            ' way shows the same icon.
            Me.Icon = My.Resources.SoftIcon

            'ComboBox
            Dim objItems As ComboBox.ObjectCollection

            ' A single loop counter is reused by all 25 fill loops. It is safe to reuse because
            ' each For statement resets it to REG_INI_AVEKIN_START.
            Dim intLoop As Integer
            '1回目
            objItems = cboAutoAveKin1.Items
            ' Clearing first keeps the list from doubling if the load runs again. It also makes
            ' item positions start at 0, which the stored index depends on.
            objItems.Clear()
            ' Item i in the list always holds (REG_INI_AVEKIN_START + i) * 100. For example, a
            ' loop from 3 to 5 would add 300, 400 and 500, and a stored index of 1 would then
            ' select 400. If START were greater than END, the loop would add nothing and any index
            ' of 0 or more would fail.
            For intLoop = Auto.REG_INI_AVEKIN_START To Auto.REG_INI_AVEKIN_END
                ' The values are added as boxed Integers, not strings, so each combo displays the
                ' integer's text and its items are integers.
                objItems.Add(intLoop * 100)
            Next
            ' Setting objItems to Nothing drops only the local alias. The combo keeps the items
            ' that were just added.
            objItems = Nothing
            ' GetCurrentUserRegistry returns text, and the default index is passed to it as text
            ' too, so CInt converts the result back. Non-numeric stored text makes CInt throw. An
            ' index past the last item makes SelectedIndex throw. A value of -1 is accepted and
            ' leaves the combo with no selection.
            cboAutoAveKin1.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoAveKin1", CStr(Auto.REG_INI_AVEKIN1_INDEX)))
            '2回目
            objItems = cboAutoAveKin2.Items
            objItems.Clear()
            For intLoop = Auto.REG_INI_AVEKIN_START To Auto.REG_INI_AVEKIN_END
                objItems.Add(intLoop * 100)
            Next
            objItems = Nothing
            ' Each slot has its own default constant, so slots with nothing stored can open on
            ' different amounts. The name "AutoAveKin2" must match the name used for slot 2 in
            ' cmdSet_Click, or saved choices would not come back.
            cboAutoAveKin2.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoAveKin2", CStr(Auto.REG_INI_AVEKIN2_INDEX)))
            '3回目
            objItems = cboAutoAveKin3.Items
            objItems.Clear()
            For intLoop = Auto.REG_INI_AVEKIN_START To Auto.REG_INI_AVEKIN_END
                objItems.Add(intLoop * 100)
            Next
            objItems = Nothing
            cboAutoAveKin3.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoAveKin3", CStr(Auto.REG_INI_AVEKIN3_INDEX)))
            '4回目
            objItems = cboAutoAveKin4.Items
            objItems.Clear()
            For intLoop = Auto.REG_INI_AVEKIN_START To Auto.REG_INI_AVEKIN_END
                objItems.Add(intLoop * 100)
            Next
            objItems = Nothing
            cboAutoAveKin4.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoAveKin4", CStr(Auto.REG_INI_AVEKIN4_INDEX)))
            '5回目
            objItems = cboAutoAveKin5.Items
            objItems.Clear()
            For intLoop = Auto.REG_INI_AVEKIN_START To Auto.REG_INI_AVEKIN_END
                objItems.Add(intLoop * 100)
            Next
            objItems = Nothing
            cboAutoAveKin5.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoAveKin5", CStr(Auto.REG_INI_AVEKIN5_INDEX)))
            '6回目
            objItems = cboAutoAveKin6.Items
            objItems.Clear()
            For intLoop = Auto.REG_INI_AVEKIN_START To Auto.REG_INI_AVEKIN_END
                objItems.Add(intLoop * 100)
            Next
            objItems = Nothing
            cboAutoAveKin6.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoAveKin6", CStr(Auto.REG_INI_AVEKIN6_INDEX)))
            '7回目
            objItems = cboAutoAveKin7.Items
            objItems.Clear()
            For intLoop = Auto.REG_INI_AVEKIN_START To Auto.REG_INI_AVEKIN_END
                objItems.Add(intLoop * 100)
            Next
            objItems = Nothing
            cboAutoAveKin7.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoAveKin7", CStr(Auto.REG_INI_AVEKIN7_INDEX)))
            '8回目
            objItems = cboAutoAveKin8.Items
            objItems.Clear()
            For intLoop = Auto.REG_INI_AVEKIN_START To Auto.REG_INI_AVEKIN_END
                objItems.Add(intLoop * 100)
            Next
            objItems = Nothing
            cboAutoAveKin8.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoAveKin8", CStr(Auto.REG_INI_AVEKIN8_INDEX)))
            '9回目
            objItems = cboAutoAveKin9.Items
            objItems.Clear()
            For intLoop = Auto.REG_INI_AVEKIN_START To Auto.REG_INI_AVEKIN_END
                objItems.Add(intLoop * 100)
            Next
            objItems = Nothing
            cboAutoAveKin9.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoAveKin9", CStr(Auto.REG_INI_AVEKIN9_INDEX)))
            '10回目
            objItems = cboAutoAveKin10.Items
            objItems.Clear()
            For intLoop = Auto.REG_INI_AVEKIN_START To Auto.REG_INI_AVEKIN_END
                objItems.Add(intLoop * 100)
            Next
            objItems = Nothing
            cboAutoAveKin10.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoAveKin10", CStr(Auto.REG_INI_AVEKIN10_INDEX)))
            '11回目
            objItems = cboAutoAveKin11.Items
            objItems.Clear()
            For intLoop = Auto.REG_INI_AVEKIN_START To Auto.REG_INI_AVEKIN_END
                objItems.Add(intLoop * 100)
            Next
            objItems = Nothing
            ' Because the slots load strictly in order, an exception at any slot stops the Try
            ' block at that point. For example, bad data for slot 11 would leave slots 12 to 25
            ' empty and unselected for as long as the form stays open.
            cboAutoAveKin11.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoAveKin11", CStr(Auto.REG_INI_AVEKIN11_INDEX)))
            '12回目
            objItems = cboAutoAveKin12.Items
            objItems.Clear()
            For intLoop = Auto.REG_INI_AVEKIN_START To Auto.REG_INI_AVEKIN_END
                objItems.Add(intLoop * 100)
            Next
            objItems = Nothing
            cboAutoAveKin12.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoAveKin12", CStr(Auto.REG_INI_AVEKIN12_INDEX)))
            '13回目
            objItems = cboAutoAveKin13.Items
            objItems.Clear()
            For intLoop = Auto.REG_INI_AVEKIN_START To Auto.REG_INI_AVEKIN_END
                objItems.Add(intLoop * 100)
            Next
            objItems = Nothing
            cboAutoAveKin13.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoAveKin13", CStr(Auto.REG_INI_AVEKIN13_INDEX)))
            '14回目
            objItems = cboAutoAveKin14.Items
            objItems.Clear()
            For intLoop = Auto.REG_INI_AVEKIN_START To Auto.REG_INI_AVEKIN_END
                objItems.Add(intLoop * 100)
            Next
            objItems = Nothing
            cboAutoAveKin14.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoAveKin14", CStr(Auto.REG_INI_AVEKIN14_INDEX)))
            '15回目
            objItems = cboAutoAveKin15.Items
            objItems.Clear()
            For intLoop = Auto.REG_INI_AVEKIN_START To Auto.REG_INI_AVEKIN_END
                objItems.Add(intLoop * 100)
            Next
            objItems = Nothing
            cboAutoAveKin15.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoAveKin15", CStr(Auto.REG_INI_AVEKIN15_INDEX)))
            '16回目
            objItems = cboAutoAveKin16.Items
            objItems.Clear()
            For intLoop = Auto.REG_INI_AVEKIN_START To Auto.REG_INI_AVEKIN_END
                objItems.Add(intLoop * 100)
            Next
            objItems = Nothing
            cboAutoAveKin16.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoAveKin16", CStr(Auto.REG_INI_AVEKIN16_INDEX)))
            '17回目
            objItems = cboAutoAveKin17.Items
            objItems.Clear()
            For intLoop = Auto.REG_INI_AVEKIN_START To Auto.REG_INI_AVEKIN_END
                objItems.Add(intLoop * 100)
            Next
            objItems = Nothing
            cboAutoAveKin17.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoAveKin17", CStr(Auto.REG_INI_AVEKIN17_INDEX)))
            '18回目
            objItems = cboAutoAveKin18.Items
            objItems.Clear()
            For intLoop = Auto.REG_INI_AVEKIN_START To Auto.REG_INI_AVEKIN_END
                objItems.Add(intLoop * 100)
            Next
            objItems = Nothing
            cboAutoAveKin18.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoAveKin18", CStr(Auto.REG_INI_AVEKIN18_INDEX)))
            '19回目
            objItems = cboAutoAveKin19.Items
            objItems.Clear()
            For intLoop = Auto.REG_INI_AVEKIN_START To Auto.REG_INI_AVEKIN_END
                objItems.Add(intLoop * 100)
            Next
            objItems = Nothing
            cboAutoAveKin19.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoAveKin19", CStr(Auto.REG_INI_AVEKIN19_INDEX)))
            '20回目
            objItems = cboAutoAveKin20.Items
            objItems.Clear()
            For intLoop = Auto.REG_INI_AVEKIN_START To Auto.REG_INI_AVEKIN_END
                objItems.Add(intLoop * 100)
            Next
            objItems = Nothing
            cboAutoAveKin20.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoAveKin20", CStr(Auto.REG_INI_AVEKIN20_INDEX)))
            '21回目
            objItems = cboAutoAveKin21.Items
            objItems.Clear()
            For intLoop = Auto.REG_INI_AVEKIN_START To Auto.REG_INI_AVEKIN_END
                objItems.Add(intLoop * 100)
            Next
            objItems = Nothing
            ' When a slot is added or removed, its combo, value name and default constant have to
            ' change together here, and the matching save line has to change in cmdSet_Click.
            cboAutoAveKin21.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoAveKin21", CStr(Auto.REG_INI_AVEKIN21_INDEX)))
            '22回目
            objItems = cboAutoAveKin22.Items
            objItems.Clear()
            For intLoop = Auto.REG_INI_AVEKIN_START To Auto.REG_INI_AVEKIN_END
                objItems.Add(intLoop * 100)
            Next
            objItems = Nothing
            cboAutoAveKin22.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoAveKin22", CStr(Auto.REG_INI_AVEKIN22_INDEX)))
            '23回目
            objItems = cboAutoAveKin23.Items
            objItems.Clear()
            For intLoop = Auto.REG_INI_AVEKIN_START To Auto.REG_INI_AVEKIN_END
                objItems.Add(intLoop * 100)
            Next
            objItems = Nothing
            cboAutoAveKin23.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoAveKin23", CStr(Auto.REG_INI_AVEKIN23_INDEX)))
            '24回目
            objItems = cboAutoAveKin24.Items
            objItems.Clear()
            For intLoop = Auto.REG_INI_AVEKIN_START To Auto.REG_INI_AVEKIN_END
                objItems.Add(intLoop * 100)
            Next
            objItems = Nothing
            cboAutoAveKin24.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoAveKin24", CStr(Auto.REG_INI_AVEKIN24_INDEX)))
            '25回目
            objItems = cboAutoAveKin25.Items
            objItems.Clear()
            For intLoop = Auto.REG_INI_AVEKIN_START To Auto.REG_INI_AVEKIN_END
                objItems.Add(intLoop * 100)
            Next
            objItems = Nothing
            ' This is the last slot filled. Its value name has to stay paired with the final write
            ' in cmdSet_Click.
            cboAutoAveKin25.SelectedIndex = CInt(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoAveKin25", CStr(Auto.REG_INI_AVEKIN25_INDEX)))
        Catch ex As Exception
            ' Load failures are passed to the shared handler instead of being rethrown. The form
            ' can therefore still appear, with only the slots that loaded before the failure
            ' filled in.
            Call AppProgramAdmin.Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Closes the form without touching the registry, so any changes made in the combos are thrown
    ''' away and the stored indices stay as they were.
    ''' </summary>
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Try
            ' Closing runs inside Try so that any exception raised while the form shuts down goes
            ' to the same shared handler.
            Me.Close()
        Catch ex As Exception
            Call AppProgramAdmin.Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the chosen slot settings. Each combo's SelectedIndex is converted to text and written
    ''' under its AutoAveKin value name, and the form closes only after all 25 writes complete.
    ''' </summary>
    Private Sub cmdSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSet.Click
        Try
            '登録
            Call AppProgramAdmin.RegistryCom.SaveCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoAveKin1", CStr(cboAutoAveKin1.SelectedIndex))
            ' The writes happen one after another with no rollback. If a write fails partway
            ' through, the slots before it are already saved, the later ones keep their old
            ' values, and the form stays open.
            Call AppProgramAdmin.RegistryCom.SaveCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoAveKin2", CStr(cboAutoAveKin2.SelectedIndex))
            Call AppProgramAdmin.RegistryCom.SaveCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoAveKin3", CStr(cboAutoAveKin3.SelectedIndex))
            Call AppProgramAdmin.RegistryCom.SaveCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoAveKin4", CStr(cboAutoAveKin4.SelectedIndex))
            Call AppProgramAdmin.RegistryCom.SaveCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoAveKin5", CStr(cboAutoAveKin5.SelectedIndex))
            Call AppProgramAdmin.RegistryCom.SaveCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoAveKin6", CStr(cboAutoAveKin6.SelectedIndex))
            Call AppProgramAdmin.RegistryCom.SaveCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoAveKin7", CStr(cboAutoAveKin7.SelectedIndex))
            Call AppProgramAdmin.RegistryCom.SaveCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoAveKin8", CStr(cboAutoAveKin8.SelectedIndex))
            Call AppProgramAdmin.RegistryCom.SaveCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoAveKin9", CStr(cboAutoAveKin9.SelectedIndex))
            Call AppProgramAdmin.RegistryCom.SaveCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoAveKin10", CStr(cboAutoAveKin10.SelectedIndex))
            Call AppProgramAdmin.RegistryCom.SaveCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoAveKin11", CStr(cboAutoAveKin11.SelectedIndex))
            Call AppProgramAdmin.RegistryCom.SaveCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoAveKin12", CStr(cboAutoAveKin12.SelectedIndex))
            Call AppProgramAdmin.RegistryCom.SaveCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoAveKin13", CStr(cboAutoAveKin13.SelectedIndex))
            Call AppProgramAdmin.RegistryCom.SaveCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoAveKin14", CStr(cboAutoAveKin14.SelectedIndex))
            Call AppProgramAdmin.RegistryCom.SaveCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoAveKin15", CStr(cboAutoAveKin15.SelectedIndex))
            Call AppProgramAdmin.RegistryCom.SaveCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoAveKin16", CStr(cboAutoAveKin16.SelectedIndex))
            Call AppProgramAdmin.RegistryCom.SaveCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoAveKin17", CStr(cboAutoAveKin17.SelectedIndex))
            Call AppProgramAdmin.RegistryCom.SaveCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoAveKin18", CStr(cboAutoAveKin18.SelectedIndex))
            Call AppProgramAdmin.RegistryCom.SaveCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoAveKin19", CStr(cboAutoAveKin19.SelectedIndex))
            Call AppProgramAdmin.RegistryCom.SaveCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoAveKin20", CStr(cboAutoAveKin20.SelectedIndex))
            Call AppProgramAdmin.RegistryCom.SaveCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoAveKin21", CStr(cboAutoAveKin21.SelectedIndex))
            Call AppProgramAdmin.RegistryCom.SaveCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoAveKin22", CStr(cboAutoAveKin22.SelectedIndex))
            Call AppProgramAdmin.RegistryCom.SaveCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoAveKin23", CStr(cboAutoAveKin23.SelectedIndex))
            Call AppProgramAdmin.RegistryCom.SaveCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoAveKin24", CStr(cboAutoAveKin24.SelectedIndex))
            ' This is the last of the 25 writes. Slot 25's value name matches the one read for it
            ' in the Load handler.
            Call AppProgramAdmin.RegistryCom.SaveCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoAveKin25", CStr(cboAutoAveKin25.SelectedIndex))

            ' Because Close comes after all the writes inside the Try block, the form closes only
            ' when every slot has been saved.
            Me.Close()
        Catch ex As Exception
            ' After a failure, the error is passed to the shared handler and the form remains
            ' open, so the user can see the current choices and press Set again.
            Call AppProgramAdmin.Exception_Shori(ex)
        End Try
    End Sub
End Class
