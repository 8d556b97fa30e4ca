' Event handlers that keep controls on the form in step with their check boxes. The
' Nagashi2TKaime2 box enables or disables its combo box and recolors itself and its label. The
' TeibanKotei3TKaime1 box shows or hides six child boxes. Each child recolors itself from
' GetTeiBanColor using its own number while checked, and reverts to black on transparent when
' cleared. The handlers share no state beyond the controls. They fire on any CheckState change,
' whether made by the user or by code.
Option Explicit On
Partial Class AutoSetMainForm
    Inherits System.Windows.Forms.Form

    'ながし－２点目－買い目２
    Private Sub chkNagashi2TKaime2_CheckStateChanged(sender As Object, e As EventArgs) Handles chkNagashi2TKaime2.CheckStateChanged

        ' Any exception raised while updating the controls goes to Exception_Shori instead of
        ' escaping the event handler.
        Try

            ' Only Checked enables the combo box; Indeterminate fails this equality test and takes
            ' the disabling branch.
            If chkNagashi2TKaime2.CheckState = CheckState.Checked Then
                cboNagashi2TTeiban2.Enabled = True
                chkNagashi2TKaime2.ForeColor = AppProgramAdmin.FR_COLOR_ACTIVE
                lblNagashi2TKaime2.ForeColor = AppProgramAdmin.FR_COLOR_ACTIVE
            Else
                ' When cleared, the check box and its label get different colors: the box goes
                ' back to FR_COLOR_NORMAL while the label takes FR_COLOR_DEACTIVE.
                cboNagashi2TTeiban2.Enabled = False
                chkNagashi2TKaime2.ForeColor = AppProgramAdmin.FR_COLOR_NORMAL
                lblNagashi2TKaime2.ForeColor = AppProgramAdmin.FR_COLOR_DEACTIVE
            End If

        Catch ex As Exception
            Exception_Shori(ex)
        End Try

    End Sub

    '買い目絞り込み（１着固定３点目－１着固定）
    Private Sub chkTeibanKotei3TKaime1_CheckStateChanged(sender As Object, e As EventArgs) Handles chkTeibanKotei3TKaime1.CheckStateChanged

        ' Errors here are passed to Exception_Shori, as in the handler above.
        Try

            ' Only Visible is switched here, so each child keeps its own CheckState and colors
            ' while hidden; a child that was checked before hiding shows up checked and colored
            ' again.
            If chkTeibanKotei3TKaime1.CheckState = CheckState.Checked Then
                chkTeibanKotei3TKaime1Teiban1.Visible = True
                chkTeibanKotei3TKaime1Teiban2.Visible = True
                chkTeibanKotei3TKaime1Teiban3.Visible = True
                chkTeibanKotei3TKaime1Teiban4.Visible = True
                chkTeibanKotei3TKaime1Teiban5.Visible = True
                chkTeibanKotei3TKaime1Teiban6.Visible = True
                'チェック時テキストカラー
                chkTeibanKotei3TKaime1.ForeColor = AppProgramAdmin.FR_COLOR_ACTIVE
            Else
                ' Hiding the children does not uncheck them, so code that reads their CheckState
                ' still sees the earlier choices while they are hidden.
                chkTeibanKotei3TKaime1Teiban1.Visible = False
                chkTeibanKotei3TKaime1Teiban2.Visible = False
                chkTeibanKotei3TKaime1Teiban3.Visible = False
                chkTeibanKotei3TKaime1Teiban4.Visible = False
                chkTeibanKotei3TKaime1Teiban5.Visible = False
                chkTeibanKotei3TKaime1Teiban6.Visible = False
                'チェック解除時テキストカラー
                chkTeibanKotei3TKaime1.ForeColor = AppProgramAdmin.FR_COLOR_NORMAL
            End If

        Catch ex As Exception
            Exception_Shori(ex)
        End Try

    End Sub
    '買い目絞り込み（１着固定３点目－１着固定３点目－１）
    Private Sub chkTeibanKotei3TKaime1Teiban1_CheckStateChanged(sender As Object, e As EventArgs) Handles chkTeibanKotei3TKaime1Teiban1.CheckStateChanged

        ' Indeterminate is handled like unchecked here, because only Checked takes the colored
        ' branch.
        If chkTeibanKotei3TKaime1Teiban1.CheckState = CheckState.Checked Then
            ' The struct made by New is replaced at once by the value GetTeiBanColor returns.
            Dim TeibanColor As New BoatRaceCom.BoatRaceInfo.ColorInfoStruct
            ' The lookup key is this box's own number as a string; each sibling handler passes its
            ' own digit, so box 1 passes "1" and box 6 passes "6".
            TeibanColor = AppProgramAdmin.BoatRaceInfo.GetTeiBanColor("1")
            chkTeibanKotei3TKaime1Teiban1.ForeColor = TeibanColor.frColor
            chkTeibanKotei3TKaime1Teiban1.BackColor = TeibanColor.bgColor

        Else
            ' Clearing always restores black text on a transparent background, whatever colors the
            ' lookup gave before.
            chkTeibanKotei3TKaime1Teiban1.ForeColor = Color.Black
            chkTeibanKotei3TKaime1Teiban1.BackColor = Color.Transparent

        End If

    End Sub

    '買い目絞り込み（１着固定３点目－１着固定３点目－２）
    Private Sub chkTeibanKotei3TKaime1Teiban2_CheckStateChanged(sender As Object, e As EventArgs) Handles chkTeibanKotei3TKaime1Teiban2.CheckStateChanged

        ' Same pattern as box 1, with key "2".
        If chkTeibanKotei3TKaime1Teiban2.CheckState = CheckState.Checked Then
            Dim TeibanColor As New BoatRaceCom.BoatRaceInfo.ColorInfoStruct
            TeibanColor = AppProgramAdmin.BoatRaceInfo.GetTeiBanColor("2")
            chkTeibanKotei3TKaime1Teiban2.ForeColor = TeibanColor.frColor
            chkTeibanKotei3TKaime1Teiban2.BackColor = TeibanColor.bgColor
        Else
            chkTeibanKotei3TKaime1Teiban2.ForeColor = Color.Black
            chkTeibanKotei3TKaime1Teiban2.BackColor = Color.Transparent
        End If

    End Sub
    '買い目絞り込み（１着固定３点目－１着固定３点目－３）
    Private Sub chkTeibanKotei3TKaime1Teiban3_CheckStateChanged(sender As Object, e As EventArgs) Handles chkTeibanKotei3TKaime1Teiban3.CheckStateChanged

        ' Same pattern, with key "3"; the number in the control name and the string passed must
        ' match, or the box takes another number's colors.
        If chkTeibanKotei3TKaime1Teiban3.CheckState = CheckState.Checked Then
            Dim TeibanColor As New BoatRaceCom.BoatRaceInfo.ColorInfoStruct
            TeibanColor = AppProgramAdmin.BoatRaceInfo.GetTeiBanColor("3")
            chkTeibanKotei3TKaime1Teiban3.ForeColor = TeibanColor.frColor
            chkTeibanKotei3TKaime1Teiban3.BackColor = TeibanColor.bgColor
        Else
            chkTeibanKotei3TKaime1Teiban3.ForeColor = Color.Black
            chkTeibanKotei3TKaime1Teiban3.BackColor = Color.Transparent
        End If

    End Sub
    '買い目絞り込み（１着固定３点目－１着固定３点目－４）
    Private Sub chkTeibanKotei3TKaime1Teiban4_CheckStateChanged(sender As Object, e As EventArgs) Handles chkTeibanKotei3TKaime1Teiban4.CheckStateChanged

        ' Same pattern, with key "4".
        If chkTeibanKotei3TKaime1Teiban4.CheckState = CheckState.Checked Then
            Dim TeibanColor As New BoatRaceCom.BoatRaceInfo.ColorInfoStruct
            TeibanColor = AppProgramAdmin.BoatRaceInfo.GetTeiBanColor("4")
            chkTeibanKotei3TKaime1Teiban4.ForeColor = TeibanColor.frColor
            chkTeibanKotei3TKaime1Teiban4.BackColor = TeibanColor.bgColor
        Else
            chkTeibanKotei3TKaime1Teiban4.ForeColor = Color.Black
            chkTeibanKotei3TKaime1Teiban4.BackColor = Color.Transparent
        End If

    End Sub
    '買い目絞り込み（１着固定３点目－１着固定３点目－５）
    Private Sub chkTeibanKotei3TKaime1Teiban5_CheckStateChanged(sender As Object, e As EventArgs) Handles chkTeibanKotei3TKaime1Teiban5.CheckStateChanged

        ' Same pattern, with key "5".
        If chkTeibanKotei3TKaime1Teiban5.CheckState = CheckState.Checked Then
            Dim TeibanColor As New BoatRaceCom.BoatRaceInfo.ColorInfoStruct
            TeibanColor = AppProgramAdmin.BoatRaceInfo.GetTeiBanColor("5")
            chkTeibanKotei3TKaime1Teiban5.ForeColor = TeibanColor.frColor
            chkTeibanKotei3TKaime1Teiban5.BackColor = TeibanColor.bgColor
        Else
            chkTeibanKotei3TKaime1Teiban5.ForeColor = Color.Black
            chkTeibanKotei3TKaime1Teiban5.BackColor = Color.Transparent
        End If

    End Sub
    '買い目絞り込み（１着固定３点目－１着固定３点目－６）
    Private Sub chkTeibanKotei3TKaime1Teiban6_CheckStateChanged(sender As Object, e As EventArgs) Handles chkTeibanKotei3TKaime1Teiban6.CheckStateChanged

        ' Same pattern, with key "6", the last of the six children shown by TeibanKotei3TKaime1.
        If chkTeibanKotei3TKaime1Teiban6.CheckState = CheckState.Checked Then
            Dim TeibanColor As New BoatRaceCom.BoatRaceInfo.ColorInfoStruct
            TeibanColor = AppProgramAdmin.BoatRaceInfo.GetTeiBanColor("6")
            chkTeibanKotei3TKaime1Teiban6.ForeColor = TeibanColor.frColor
            chkTeibanKotei3TKaime1Teiban6.BackColor = TeibanColor.bgColor
        Else
            chkTeibanKotei3TKaime1Teiban6.ForeColor = Color.Black
            chkTeibanKotei3TKaime1Teiban6.BackColor = Color.Transparent
        End If

    End Sub

End Class
