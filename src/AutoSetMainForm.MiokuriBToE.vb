' Keeps rows of options on the main form in step with their check boxes, plus one radio button.
' Each CheckStateChanged handler reads its own check box, recolors that box and its labels with
' the FR_COLOR_ constants, and enables or disables the one combo box tied to the row. A combo can
' therefore be edited only while its row is checked. The radio handler enables a button that opens
' a modal setting dialog. The handlers share no state beyond the controls and the color constants,
' and each one passes any exception to Exception_Shori instead of letting it leave the event.
Partial Class AutoSetMainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This handler runs only when chkMiokuriE1 actually changes state, so the row keeps the colors
    ''' and Enabled value it already had until the first change. The combo it gates is
    ''' cboKirisuteAtoTensu, not a combo carrying the row's own name.
    ''' </summary>
    Private Sub chkMiokuriE1_CheckStateChanged(sender As Object, e As EventArgs) Handles chkMiokuriE1.CheckStateChanged
        Try
            ' Only Checked counts as on. For a three-state box, Indeterminate falls to the Else
            ' branch, and the row is drawn and locked exactly as if unchecked.
            If chkMiokuriE1.CheckState = CheckState.Checked Then
                chkMiokuriE1.ForeColor = FR_COLOR_ACTIVE
                lblMiokuriE1_1.ForeColor = FR_COLOR_ACTIVE
                lblMiokuriE1_2.ForeColor = FR_COLOR_ACTIVE
                cboKirisuteAtoTensu.Enabled = True
            Else
                ' In the off state the check box uses FR_COLOR_NORMAL while its two labels use
                ' FR_COLOR_DEACTIVE. The box still looks clickable while its captions look
                ' inactive.
                chkMiokuriE1.ForeColor = FR_COLOR_NORMAL
                lblMiokuriE1_1.ForeColor = FR_COLOR_DEACTIVE
                lblMiokuriE1_2.ForeColor = FR_COLOR_DEACTIVE
                ' Setting Enabled to False does not clear the combo's selected value; it only
                ' blocks editing, so the old choice reappears when the row is checked again.
                cboKirisuteAtoTensu.Enabled = False
            End If
        Catch ex As Exception
            ' An exception from any of the color or Enabled assignments goes to Exception_Shori,
            ' and the event then returns normally. Assignments made before the failing one stay
            ' applied.
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' This handler follows the same pattern as the E1 row but gates cboKirisuteAtoKaishuritsu. The
    ''' two E rows are independent, so both combos can be enabled at the same time.
    ''' </summary>
    Private Sub chkMiokuriE2_CheckStateChanged(sender As Object, e As EventArgs) Handles chkMiokuriE2.CheckStateChanged
        Try
            ' As in E1, only Checked enables the combo. An Indeterminate state is treated as
            ' unchecked.
            If chkMiokuriE2.CheckState = CheckState.Checked Then
                chkMiokuriE2.ForeColor = FR_COLOR_ACTIVE
                lblMiokuriE2_1.ForeColor = FR_COLOR_ACTIVE
                lblMiokuriE2_2.ForeColor = FR_COLOR_ACTIVE
                cboKirisuteAtoKaishuritsu.Enabled = True
            Else
                ' The box reverts to the normal color while its labels turn to the deactivated
                ' color, matching the E1 row's off state.
                chkMiokuriE2.ForeColor = FR_COLOR_NORMAL
                lblMiokuriE2_1.ForeColor = FR_COLOR_DEACTIVE
                lblMiokuriE2_2.ForeColor = FR_COLOR_DEACTIVE
                cboKirisuteAtoKaishuritsu.Enabled = False
            End If
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' This is the first of six B rows, B1 through B6. Each one enables only its own
    ''' cboMiokuriB#_Ninki combo, so checking one B row never changes another.
    ''' </summary>
    Private Sub chkMiokuriB1_CheckStateChanged(sender As Object, e As EventArgs) Handles chkMiokuriB1.CheckStateChanged
        Try
            If chkMiokuriB1.CheckState = CheckState.Checked Then
                chkMiokuriB1.ForeColor = FR_COLOR_ACTIVE
                lblMiokuriB1_1.ForeColor = FR_COLOR_ACTIVE
                lblMiokuriB1_2.ForeColor = FR_COLOR_ACTIVE
                cboMiokuriB1_Ninki.Enabled = True
            Else
                ' Unchecking recolors and disables only this row's controls. Nothing here resets
                ' the value held in cboMiokuriB1_Ninki.
                chkMiokuriB1.ForeColor = FR_COLOR_NORMAL
                lblMiokuriB1_1.ForeColor = FR_COLOR_DEACTIVE
                lblMiokuriB1_2.ForeColor = FR_COLOR_DEACTIVE
                cboMiokuriB1_Ninki.Enabled = False
            End If
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The B2 row pairs chkMiokuriB2 with lblMiokuriB2_1, lblMiokuriB2_2 and cboMiokuriB2_Ninki. A
    ''' change to this handler's pattern has to be made in each sibling handler too.
    ''' </summary>
    Private Sub chkMiokuriB2_CheckStateChanged(sender As Object, e As EventArgs) Handles chkMiokuriB2.CheckStateChanged
        Try
            If chkMiokuriB2.CheckState = CheckState.Checked Then
                chkMiokuriB2.ForeColor = FR_COLOR_ACTIVE
                lblMiokuriB2_1.ForeColor = FR_COLOR_ACTIVE
                lblMiokuriB2_2.ForeColor = FR_COLOR_ACTIVE
                cboMiokuriB2_Ninki.Enabled = True
            Else
                chkMiokuriB2.ForeColor = FR_COLOR_NORMAL
                lblMiokuriB2_1.ForeColor = FR_COLOR_DEACTIVE
                lblMiokuriB2_2.ForeColor = FR_COLOR_DEACTIVE
                cboMiokuriB2_Ninki.Enabled = False
            End If
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The B3 row follows the same checked-only rule and gates cboMiokuriB3_Ninki.
    ''' </summary>
    Private Sub chkMiokuriB3_CheckStateChanged(sender As Object, e As EventArgs) Handles chkMiokuriB3.CheckStateChanged
        Try
            If chkMiokuriB3.CheckState = CheckState.Checked Then
                chkMiokuriB3.ForeColor = FR_COLOR_ACTIVE
                lblMiokuriB3_1.ForeColor = FR_COLOR_ACTIVE
                lblMiokuriB3_2.ForeColor = FR_COLOR_ACTIVE
                cboMiokuriB3_Ninki.Enabled = True
            Else
                chkMiokuriB3.ForeColor = FR_COLOR_NORMAL
                lblMiokuriB3_1.ForeColor = FR_COLOR_DEACTIVE
                lblMiokuriB3_2.ForeColor = FR_COLOR_DEACTIVE
                cboMiokuriB3_Ninki.Enabled = False
            End If
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The B4 row works the same way. Its combo stays disabled while the box is Unchecked or
    ''' Indeterminate.
    ''' </summary>
    Private Sub chkMiokuriB4_CheckStateChanged(sender As Object, e As EventArgs) Handles chkMiokuriB4.CheckStateChanged
        Try
            If chkMiokuriB4.CheckState = CheckState.Checked Then
                chkMiokuriB4.ForeColor = FR_COLOR_ACTIVE
                lblMiokuriB4_1.ForeColor = FR_COLOR_ACTIVE
                lblMiokuriB4_2.ForeColor = FR_COLOR_ACTIVE
                cboMiokuriB4_Ninki.Enabled = True
            Else
                chkMiokuriB4.ForeColor = FR_COLOR_NORMAL
                lblMiokuriB4_1.ForeColor = FR_COLOR_DEACTIVE
                lblMiokuriB4_2.ForeColor = FR_COLOR_DEACTIVE
                cboMiokuriB4_Ninki.Enabled = False
            End If
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The B5 row works the same way and gates cboMiokuriB5_Ninki.
    ''' </summary>
    Private Sub chkMiokuriB5_CheckStateChanged(sender As Object, e As EventArgs) Handles chkMiokuriB5.CheckStateChanged
        Try
            If chkMiokuriB5.CheckState = CheckState.Checked Then
                chkMiokuriB5.ForeColor = FR_COLOR_ACTIVE
                lblMiokuriB5_1.ForeColor = FR_COLOR_ACTIVE
                lblMiokuriB5_2.ForeColor = FR_COLOR_ACTIVE
                cboMiokuriB5_Ninki.Enabled = True
            Else
                chkMiokuriB5.ForeColor = FR_COLOR_NORMAL
                lblMiokuriB5_1.ForeColor = FR_COLOR_DEACTIVE
                lblMiokuriB5_2.ForeColor = FR_COLOR_DEACTIVE
                cboMiokuriB5_Ninki.Enabled = False
            End If
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' B6 is the last B row, with the same mapping from its check box to its two labels and
    ''' cboMiokuriB6_Ninki.
    ''' </summary>
    Private Sub chkMiokuriB6_CheckStateChanged(sender As Object, e As EventArgs) Handles chkMiokuriB6.CheckStateChanged
        Try
            If chkMiokuriB6.CheckState = CheckState.Checked Then
                chkMiokuriB6.ForeColor = FR_COLOR_ACTIVE
                lblMiokuriB6_1.ForeColor = FR_COLOR_ACTIVE
                lblMiokuriB6_2.ForeColor = FR_COLOR_ACTIVE
                cboMiokuriB6_Ninki.Enabled = True
            Else
                chkMiokuriB6.ForeColor = FR_COLOR_NORMAL
                lblMiokuriB6_1.ForeColor = FR_COLOR_DEACTIVE
                lblMiokuriB6_2.ForeColor = FR_COLOR_DEACTIVE
                cboMiokuriB6_Ninki.Enabled = False
            End If
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The C rows, C1 through C6, use the same pattern but gate cboMiokuriC#_Course combos instead
    ''' of the _Ninki ones used by the B rows.
    ''' </summary>
    Private Sub chkMiokuriC1_CheckStateChanged(sender As Object, e As EventArgs) Handles chkMiokuriC1.CheckStateChanged
        Try
            If chkMiokuriC1.CheckState = CheckState.Checked Then
                chkMiokuriC1.ForeColor = FR_COLOR_ACTIVE
                lblMiokuriC1_1.ForeColor = FR_COLOR_ACTIVE
                lblMiokuriC1_2.ForeColor = FR_COLOR_ACTIVE
                cboMiokuriC1_Course.Enabled = True
            Else
                ' As in every row, the box uses FR_COLOR_NORMAL and the labels use
                ' FR_COLOR_DEACTIVE when it is off.
                chkMiokuriC1.ForeColor = FR_COLOR_NORMAL
                lblMiokuriC1_1.ForeColor = FR_COLOR_DEACTIVE
                lblMiokuriC1_2.ForeColor = FR_COLOR_DEACTIVE
                cboMiokuriC1_Course.Enabled = False
            End If
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The C2 row works the same way. Its combo, cboMiokuriC2_Course, is independent of the other C
    ''' rows.
    ''' </summary>
    Private Sub chkMiokuriC2_CheckStateChanged(sender As Object, e As EventArgs) Handles chkMiokuriC2.CheckStateChanged
        Try
            If chkMiokuriC2.CheckState = CheckState.Checked Then
                chkMiokuriC2.ForeColor = FR_COLOR_ACTIVE
                lblMiokuriC2_1.ForeColor = FR_COLOR_ACTIVE
                lblMiokuriC2_2.ForeColor = FR_COLOR_ACTIVE
                cboMiokuriC2_Course.Enabled = True
            Else
                chkMiokuriC2.ForeColor = FR_COLOR_NORMAL
                lblMiokuriC2_1.ForeColor = FR_COLOR_DEACTIVE
                lblMiokuriC2_2.ForeColor = FR_COLOR_DEACTIVE
                cboMiokuriC2_Course.Enabled = False
            End If
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The C3 row gates cboMiokuriC3_Course on the Checked state only.
    ''' </summary>
    Private Sub chkMiokuriC3_CheckStateChanged(sender As Object, e As EventArgs) Handles chkMiokuriC3.CheckStateChanged
        Try
            If chkMiokuriC3.CheckState = CheckState.Checked Then
                chkMiokuriC3.ForeColor = FR_COLOR_ACTIVE
                lblMiokuriC3_1.ForeColor = FR_COLOR_ACTIVE
                lblMiokuriC3_2.ForeColor = FR_COLOR_ACTIVE
                cboMiokuriC3_Course.Enabled = True
            Else
                chkMiokuriC3.ForeColor = FR_COLOR_NORMAL
                lblMiokuriC3_1.ForeColor = FR_COLOR_DEACTIVE
                lblMiokuriC3_2.ForeColor = FR_COLOR_DEACTIVE
                cboMiokuriC3_Course.Enabled = False
            End If
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The C4 row works the same way, recoloring lblMiokuriC4_1 and lblMiokuriC4_2 with the box.
    ''' </summary>
    Private Sub chkMiokuriC4_CheckStateChanged(sender As Object, e As EventArgs) Handles chkMiokuriC4.CheckStateChanged
        Try
            If chkMiokuriC4.CheckState = CheckState.Checked Then
                chkMiokuriC4.ForeColor = FR_COLOR_ACTIVE
                lblMiokuriC4_1.ForeColor = FR_COLOR_ACTIVE
                lblMiokuriC4_2.ForeColor = FR_COLOR_ACTIVE
                cboMiokuriC4_Course.Enabled = True
            Else
                chkMiokuriC4.ForeColor = FR_COLOR_NORMAL
                lblMiokuriC4_1.ForeColor = FR_COLOR_DEACTIVE
                lblMiokuriC4_2.ForeColor = FR_COLOR_DEACTIVE
                cboMiokuriC4_Course.Enabled = False
            End If
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The C5 row works the same way and gates cboMiokuriC5_Course.
    ''' </summary>
    Private Sub chkMiokuriC5_CheckStateChanged(sender As Object, e As EventArgs) Handles chkMiokuriC5.CheckStateChanged
        Try
            If chkMiokuriC5.CheckState = CheckState.Checked Then
                chkMiokuriC5.ForeColor = FR_COLOR_ACTIVE
                lblMiokuriC5_1.ForeColor = FR_COLOR_ACTIVE
                lblMiokuriC5_2.ForeColor = FR_COLOR_ACTIVE
                cboMiokuriC5_Course.Enabled = True
            Else
                chkMiokuriC5.ForeColor = FR_COLOR_NORMAL
                lblMiokuriC5_1.ForeColor = FR_COLOR_DEACTIVE
                lblMiokuriC5_2.ForeColor = FR_COLOR_DEACTIVE
                cboMiokuriC5_Course.Enabled = False
            End If
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' C6 is the last C row and follows the same rule.
    ''' </summary>
    Private Sub chkMiokuriC6_CheckStateChanged(sender As Object, e As EventArgs) Handles chkMiokuriC6.CheckStateChanged
        Try
            If chkMiokuriC6.CheckState = CheckState.Checked Then
                chkMiokuriC6.ForeColor = FR_COLOR_ACTIVE
                lblMiokuriC6_1.ForeColor = FR_COLOR_ACTIVE
                lblMiokuriC6_2.ForeColor = FR_COLOR_ACTIVE
                cboMiokuriC6_Course.Enabled = True
            Else
                chkMiokuriC6.ForeColor = FR_COLOR_NORMAL
                lblMiokuriC6_1.ForeColor = FR_COLOR_DEACTIVE
                lblMiokuriC6_2.ForeColor = FR_COLOR_DEACTIVE
                cboMiokuriC6_Course.Enabled = False
            End If
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The D rows, D1 through D6, also gate _Course combos, named cboMiokuriD#_Course. Each D combo
    ''' is separate from the C combo with the same number.
    ''' </summary>
    Private Sub chkMiokuriD1_CheckStateChanged(sender As Object, e As EventArgs) Handles chkMiokuriD1.CheckStateChanged
        Try
            If chkMiokuriD1.CheckState = CheckState.Checked Then
                chkMiokuriD1.ForeColor = FR_COLOR_ACTIVE
                lblMiokuriD1_1.ForeColor = FR_COLOR_ACTIVE
                lblMiokuriD1_2.ForeColor = FR_COLOR_ACTIVE
                cboMiokuriD1_Course.Enabled = True
            Else
                ' Off state: the box is drawn normal, its labels deactivated, and its combo
                ' locked.
                chkMiokuriD1.ForeColor = FR_COLOR_NORMAL
                lblMiokuriD1_1.ForeColor = FR_COLOR_DEACTIVE
                lblMiokuriD1_2.ForeColor = FR_COLOR_DEACTIVE
                cboMiokuriD1_Course.Enabled = False
            End If
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The D2 row works the same way and gates cboMiokuriD2_Course.
    ''' </summary>
    Private Sub chkMiokuriD2_CheckStateChanged(sender As Object, e As EventArgs) Handles chkMiokuriD2.CheckStateChanged
        Try
            If chkMiokuriD2.CheckState = CheckState.Checked Then
                chkMiokuriD2.ForeColor = FR_COLOR_ACTIVE
                lblMiokuriD2_1.ForeColor = FR_COLOR_ACTIVE
                lblMiokuriD2_2.ForeColor = FR_COLOR_ACTIVE
                cboMiokuriD2_Course.Enabled = True
            Else
                chkMiokuriD2.ForeColor = FR_COLOR_NORMAL
                lblMiokuriD2_1.ForeColor = FR_COLOR_DEACTIVE
                lblMiokuriD2_2.ForeColor = FR_COLOR_DEACTIVE
                cboMiokuriD2_Course.Enabled = False
            End If
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The D3 row has the same mapping. Indeterminate locks the combo.
    ''' </summary>
    Private Sub chkMiokuriD3_CheckStateChanged(sender As Object, e As EventArgs) Handles chkMiokuriD3.CheckStateChanged
        Try
            If chkMiokuriD3.CheckState = CheckState.Checked Then
                chkMiokuriD3.ForeColor = FR_COLOR_ACTIVE
                lblMiokuriD3_1.ForeColor = FR_COLOR_ACTIVE
                lblMiokuriD3_2.ForeColor = FR_COLOR_ACTIVE
                cboMiokuriD3_Course.Enabled = True
            Else
                chkMiokuriD3.ForeColor = FR_COLOR_NORMAL
                lblMiokuriD3_1.ForeColor = FR_COLOR_DEACTIVE
                lblMiokuriD3_2.ForeColor = FR_COLOR_DEACTIVE
                cboMiokuriD3_Course.Enabled = False
            End If
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The D4 row works the same way and gates cboMiokuriD4_Course.
    ''' </summary>
    Private Sub chkMiokuriD4_CheckStateChanged(sender As Object, e As EventArgs) Handles chkMiokuriD4.CheckStateChanged
        Try
            If chkMiokuriD4.CheckState = CheckState.Checked Then
                chkMiokuriD4.ForeColor = FR_COLOR_ACTIVE
                lblMiokuriD4_1.ForeColor = FR_COLOR_ACTIVE
                lblMiokuriD4_2.ForeColor = FR_COLOR_ACTIVE
                cboMiokuriD4_Course.Enabled = True
            Else
                chkMiokuriD4.ForeColor = FR_COLOR_NORMAL
                lblMiokuriD4_1.ForeColor = FR_COLOR_DEACTIVE
                lblMiokuriD4_2.ForeColor = FR_COLOR_DEACTIVE
                cboMiokuriD4_Course.Enabled = False
            End If
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The D5 row works the same way and gates cboMiokuriD5_Course.
    ''' </summary>
    Private Sub chkMiokuriD5_CheckStateChanged(sender As Object, e As EventArgs) Handles chkMiokuriD5.CheckStateChanged
        Try
            If chkMiokuriD5.CheckState = CheckState.Checked Then
                chkMiokuriD5.ForeColor = FR_COLOR_ACTIVE
                lblMiokuriD5_1.ForeColor = FR_COLOR_ACTIVE
                lblMiokuriD5_2.ForeColor = FR_COLOR_ACTIVE
                cboMiokuriD5_Course.Enabled = True
            Else
                chkMiokuriD5.ForeColor = FR_COLOR_NORMAL
                lblMiokuriD5_1.ForeColor = FR_COLOR_DEACTIVE
                lblMiokuriD5_2.ForeColor = FR_COLOR_DEACTIVE
                cboMiokuriD5_Course.Enabled = False
            End If
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' D6 is the last D row, with the same checked-only rule.
    ''' </summary>
    Private Sub chkMiokuriD6_CheckStateChanged(sender As Object, e As EventArgs) Handles chkMiokuriD6.CheckStateChanged
        Try
            If chkMiokuriD6.CheckState = CheckState.Checked Then
                chkMiokuriD6.ForeColor = FR_COLOR_ACTIVE
                lblMiokuriD6_1.ForeColor = FR_COLOR_ACTIVE
                lblMiokuriD6_2.ForeColor = FR_COLOR_ACTIVE
                cboMiokuriD6_Course.Enabled = True
            Else
                chkMiokuriD6.ForeColor = FR_COLOR_NORMAL
                lblMiokuriD6_1.ForeColor = FR_COLOR_DEACTIVE
                lblMiokuriD6_2.ForeColor = FR_COLOR_DEACTIVE
                cboMiokuriD6_Course.Enabled = False
            End If
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' WinForms raises CheckedChanged both on the radio button being selected and on the one being
    ''' deselected when another radio button in the same container is chosen. The Else branch is
    ''' what disables cmdSetShikinHaibun3 when the user moves to a different option.
    ''' </summary>
    Private Sub optAutoShikinHaibun3_CheckedChanged(sender As Object, e As EventArgs) Handles optAutoShikinHaibun3.CheckedChanged
        Try
            ' The button is enabled only while this option is selected, so the dialog from
            ' cmdSetShikinHaibun3_Click can be opened only for the active option.
            If optAutoShikinHaibun3.Checked Then
                cmdSetShikinHaibun3.Enabled = True
                optAutoShikinHaibun3.ForeColor = FR_COLOR_ACTIVE
            Else
                cmdSetShikinHaibun3.Enabled = False
                ' The deselected radio button goes back to the normal color. It has no labels to
                ' dim, unlike the check-box rows.
                optAutoShikinHaibun3.ForeColor = FR_COLOR_NORMAL
            End If
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' This handler opens the amounts dialog modally. ShowDialog blocks here until the user closes
    ''' it, and the handler reads no DialogResult or values back from the dialog.
    ''' </summary>
    Private Sub cmdSetShikinHaibun3_Click(sender As Object, e As EventArgs) Handles cmdSetShikinHaibun3.Click
        Try
            Dim objShikinhaibun3KingakuSetForm As Shikinhaibun3KingakuSetForm = New Shikinhaibun3KingakuSetForm
            objShikinhaibun3KingakuSetForm.ShowDialog()
            ' A form shown with ShowDialog is hidden rather than disposed when it closes. The
            ' explicit Dispose releases its window and controls, and each click builds a fresh
            ' instance.
            objShikinhaibun3KingakuSetForm.Dispose()
            objShikinhaibun3KingakuSetForm = Nothing
            ' This call processes pending window messages, such as repainting the main form after
            ' the dialog disappears, before the handler returns.
            Application.DoEvents()
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The Nagashi rows set the combo first and the colors second, and recolor only one label per
    ''' row. The order makes no difference, because all three assignments finish before the handler
    ''' returns.
    ''' </summary>
    Private Sub chkNagashi3TKaime1_CheckStateChanged(sender As Object, e As EventArgs) Handles chkNagashi3TKaime1.CheckStateChanged
        Try
            If chkNagashi3TKaime1.CheckState = CheckState.Checked Then
                cboNagashi3TTeiban1.Enabled = True
                chkNagashi3TKaime1.ForeColor = FR_COLOR_ACTIVE
                lblNagashi3TKaime1.ForeColor = FR_COLOR_ACTIVE
            Else
                ' Unchecking disables cboNagashi3TTeiban1 without clearing its value. The box
                ' reverts to the normal color and the label to the deactivated color.
                cboNagashi3TTeiban1.Enabled = False
                chkNagashi3TKaime1.ForeColor = FR_COLOR_NORMAL
                lblNagashi3TKaime1.ForeColor = FR_COLOR_DEACTIVE
            End If
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The second 3T row works the same way, gating cboNagashi3TTeiban2 through lblNagashi3TKaime2
    ''' and its check box.
    ''' </summary>
    Private Sub chkNagashi3TKaime2_CheckStateChanged(sender As Object, e As EventArgs) Handles chkNagashi3TKaime2.CheckStateChanged
        Try
            If chkNagashi3TKaime2.CheckState = CheckState.Checked Then
                cboNagashi3TTeiban2.Enabled = True
                chkNagashi3TKaime2.ForeColor = FR_COLOR_ACTIVE
                lblNagashi3TKaime2.ForeColor = FR_COLOR_ACTIVE
            Else
                cboNagashi3TTeiban2.Enabled = False
                chkNagashi3TKaime2.ForeColor = FR_COLOR_NORMAL
                lblNagashi3TKaime2.ForeColor = FR_COLOR_DEACTIVE
            End If
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The third 3T row works the same way. Each 3T combo follows only its own check box, so any
    ''' combination of the three can be enabled.
    ''' </summary>
    Private Sub chkNagashi3TKaime3_CheckStateChanged(sender As Object, e As EventArgs) Handles chkNagashi3TKaime3.CheckStateChanged
        Try
            If chkNagashi3TKaime3.CheckState = CheckState.Checked Then
                cboNagashi3TTeiban3.Enabled = True
                chkNagashi3TKaime3.ForeColor = FR_COLOR_ACTIVE
                lblNagashi3TKaime3.ForeColor = FR_COLOR_ACTIVE
            Else
                cboNagashi3TTeiban3.Enabled = False
                chkNagashi3TKaime3.ForeColor = FR_COLOR_NORMAL
                lblNagashi3TKaime3.ForeColor = FR_COLOR_DEACTIVE
            End If
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' This 2T row gates cboNagashi2TTeiban1 with the same checked-only rule as the 3T rows and is
    ''' independent of them.
    ''' </summary>
    Private Sub chkNagashi2TKaime1_CheckStateChanged(sender As Object, e As EventArgs) Handles chkNagashi2TKaime1.CheckStateChanged
        Try
            If chkNagashi2TKaime1.CheckState = CheckState.Checked Then
                cboNagashi2TTeiban1.Enabled = True
                chkNagashi2TKaime1.ForeColor = FR_COLOR_ACTIVE
                lblNagashi2TKaime1.ForeColor = FR_COLOR_ACTIVE
            Else
                ' As in the other rows, an Indeterminate or Unchecked box leaves
                ' cboNagashi2TTeiban1 disabled and its label dimmed.
                cboNagashi2TTeiban1.Enabled = False
                chkNagashi2TKaime1.ForeColor = FR_COLOR_NORMAL
                lblNagashi2TKaime1.ForeColor = FR_COLOR_DEACTIVE
            End If
        Catch ex As Exception
            ' Errors are passed to Exception_Shori like every other handler here, so a failure
            ' never leaves this event with an unhandled exception.
            Call Exception_Shori(ex)
        End Try
    End Sub

End Class
