' Keeps the automatic-setting part of the form in step with its option buttons and check boxes.
' Each handler reads the Checked or CheckState of the control it handles. When that control is on,
' it enables the inputs tied to it and paints its caption and labels with FR_COLOR_ACTIVE. When it
' is off, it disables those inputs, resets the caption to FR_COLOR_NORMAL and greys the labels
' with FR_COLOR_DEACTIVE. No handler reads another's state: they share only the colour constants
' and Exception_Shori, which receives any exception raised while updating the controls. The
' handlers run only when a state changes, so the starting look depends on how the controls'
' checked values are first set.
Partial Friend Class AutoSetMainForm
    Inherits System.Windows.Forms.Form

    'オートモード関連'

    '自動設定モード：均等倍率'

    Private Sub optAutoShikinHaibun0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optAutoShikinHaibun0.CheckedChanged
        ' Any exception raised while setting these properties goes to Exception_Shori instead of
        ' escaping the CheckedChanged event.
        Try

            ' If these option buttons share a container, selecting another one raises
            ' CheckedChanged here too, with Checked now False. That is how this mode's inputs get
            ' switched off when the user picks a different mode.
            If optAutoShikinHaibun0.Checked = True Then
                ' Both combo boxes belong to the equal-multiplier mode, so they are enabled
                ' together and are never left half-enabled.
                cboAutoAveKin.Enabled = True
                cboBairitsuFactAve.Enabled = True

                ' The option caption and its two labels share one colour, so the whole row reads
                ' as active.
                optAutoShikinHaibun0.ForeColor = FR_COLOR_ACTIVE
                lblShikinHaibun0_1.ForeColor = FR_COLOR_ACTIVE
                lblShikinHaibun0_2.ForeColor = FR_COLOR_ACTIVE

            Else
                ' Disabling leaves the combos' current selections in place. Switching modes back
                ' and forth keeps earlier choices visible.
                cboAutoAveKin.Enabled = False
                cboBairitsuFactAve.Enabled = False

                ' The caption falls back to FR_COLOR_NORMAL, not FR_COLOR_DEACTIVE, so the option
                ' stays readable as something the user can still pick. Only its dependent labels
                ' are greyed.
                optAutoShikinHaibun0.ForeColor = FR_COLOR_NORMAL
                lblShikinHaibun0_1.ForeColor = FR_COLOR_DEACTIVE
                lblShikinHaibun0_2.ForeColor = FR_COLOR_DEACTIVE
            End If
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    '自動設定モード：オートモード（損益・増減）'

    Private Sub optAutoShikinHaibun1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optAutoShikinHaibun1.CheckedChanged
        ' Same exception routing as the other mode handlers.
        Try

            ' The same pattern as the first mode, applied to the profit and increase-or-decrease
            ' mode, which has three labels instead of two.
            If optAutoShikinHaibun1.Checked = True Then
                txtAutoRieki.Enabled = True
                cboSonkiFact.Enabled = True
                ' This is the one mode that changes Visible, not just Enabled.
                ' GroupBoxSonkinRegion and everything inside it appear only while this option is
                ' selected.
                GroupBoxSonkinRegion.Visible = True

                optAutoShikinHaibun1.ForeColor = FR_COLOR_ACTIVE
                lblShikinHaibun1_1.ForeColor = FR_COLOR_ACTIVE
                lblShikinHaibun1_2.ForeColor = FR_COLOR_ACTIVE
                lblShikinHaibun1_3.ForeColor = FR_COLOR_ACTIVE

            Else
                txtAutoRieki.Enabled = False
                cboSonkiFact.Enabled = False
                ' Hiding the group box also hides its child controls, whatever their own Enabled
                ' values are.
                GroupBoxSonkinRegion.Visible = False

                ' The caption is reset to normal while all three labels are greyed, matching the
                ' other option handlers.
                optAutoShikinHaibun1.ForeColor = FR_COLOR_NORMAL
                lblShikinHaibun1_1.ForeColor = FR_COLOR_DEACTIVE
                lblShikinHaibun1_2.ForeColor = FR_COLOR_DEACTIVE
                lblShikinHaibun1_3.ForeColor = FR_COLOR_DEACTIVE
            End If
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    '自動設定モード：オートモード（倍率）'

    Private Sub optAutoShikinHaibun2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optAutoShikinHaibun2.CheckedChanged
        ' Exceptions are routed to Exception_Shori as in the other handlers.
        Try

            ' Same pattern for the multiplier mode: the initial total text box and its factor
            ' combo go on or off together.
            If optAutoShikinHaibun2.Checked = True Then
                txtShokaiSogaku.Enabled = True
                cboBairitsuFact.Enabled = True

                optAutoShikinHaibun2.ForeColor = FR_COLOR_ACTIVE
                lblShikinHaibun2_1.ForeColor = FR_COLOR_ACTIVE
                lblShikinHaibun2_2.ForeColor = FR_COLOR_ACTIVE
                lblShikinHaibun2_3.ForeColor = FR_COLOR_ACTIVE
            Else
                ' The text box keeps its typed value while disabled, so reselecting this mode
                ' restores the previous entry.
                txtShokaiSogaku.Enabled = False
                cboBairitsuFact.Enabled = False

                optAutoShikinHaibun2.ForeColor = FR_COLOR_NORMAL
                lblShikinHaibun2_1.ForeColor = FR_COLOR_DEACTIVE
                lblShikinHaibun2_2.ForeColor = FR_COLOR_DEACTIVE
                lblShikinHaibun2_3.ForeColor = FR_COLOR_DEACTIVE
            End If
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The nine Uchidome handlers below are alike. Each check box enables one input and colours
    ''' itself and two labels. The suffix _1 pairs with a Kingaku text box, _2 with a Kaisu combo
    ''' and _3 with a RenzokuKaisu combo.
    ''' </summary>
    Private Sub chkUchidome1_1_CheckStateChanged(eventSender As Object, eventArgs As EventArgs) Handles chkUchidome1_1.CheckStateChanged
        Try

            ' Only CheckState.Checked enables the input. If the box is three-state and set to
            ' Indeterminate, the Else branch runs, and txtUchidome1_Kingaku is disabled just as it
            ' is for Unchecked.
            If chkUchidome1_1.CheckState = System.Windows.Forms.CheckState.Checked Then
                chkUchidome1_1.ForeColor = FR_COLOR_ACTIVE
                ' Only the amount text box depends on this check box. The other Uchidome1 inputs
                ' follow their own check boxes.
                txtUchidome1_Kingaku.Enabled = True

                lblUchidome1_1_1.ForeColor = FR_COLOR_ACTIVE
                lblUchidome1_1_2.ForeColor = FR_COLOR_ACTIVE
            Else
                ' The caption goes to normal colour and the two labels to the deactivated colour,
                ' the same split used for the option buttons.
                chkUchidome1_1.ForeColor = FR_COLOR_NORMAL
                txtUchidome1_Kingaku.Enabled = False

                lblUchidome1_1_1.ForeColor = FR_COLOR_DEACTIVE
                lblUchidome1_1_2.ForeColor = FR_COLOR_DEACTIVE
            End If
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Controls the count combo for group 1. It is independent of chkUchidome1_1, so any mix of the
    ''' three conditions can be enabled.
    ''' </summary>
    Private Sub chkUchidome1_2_CheckStateChanged(eventSender As Object, eventArgs As EventArgs) Handles chkUchidome1_2.CheckStateChanged
        Try

            ' As in the other check box handlers, Indeterminate counts as off here.
            If chkUchidome1_2.CheckState = System.Windows.Forms.CheckState.Checked Then
                chkUchidome1_2.ForeColor = FR_COLOR_ACTIVE
                cboUchidome1_Kaisu.Enabled = True

                lblUchidome1_2_1.ForeColor = FR_COLOR_ACTIVE
                lblUchidome1_2_2.ForeColor = FR_COLOR_ACTIVE
            Else
                chkUchidome1_2.ForeColor = FR_COLOR_NORMAL
                cboUchidome1_Kaisu.Enabled = False

                lblUchidome1_2_1.ForeColor = FR_COLOR_DEACTIVE
                lblUchidome1_2_2.ForeColor = FR_COLOR_DEACTIVE
            End If
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Controls the consecutive-count combo for group 1 with the same on and off colouring.
    ''' </summary>
    Private Sub chkUchidome1_3_CheckStateChanged(eventSender As Object, eventArgs As EventArgs) Handles chkUchidome1_3.CheckStateChanged
        Try

            If chkUchidome1_3.CheckState = System.Windows.Forms.CheckState.Checked Then
                chkUchidome1_3.ForeColor = FR_COLOR_ACTIVE
                cboUchidome1_RenzokuKaisu.Enabled = True

                lblUchidome1_3_1.ForeColor = FR_COLOR_ACTIVE
                lblUchidome1_3_2.ForeColor = FR_COLOR_ACTIVE
            Else
                chkUchidome1_3.ForeColor = FR_COLOR_NORMAL
                cboUchidome1_RenzokuKaisu.Enabled = False

                lblUchidome1_3_1.ForeColor = FR_COLOR_DEACTIVE
                lblUchidome1_3_2.ForeColor = FR_COLOR_DEACTIVE
            End If
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try

    End Sub

    ''' <summary>
    ''' The group 2 handlers repeat the group 1 logic on the Uchidome2 controls. Changing one
    ''' group's layout does not affect the other.
    ''' </summary>
    Private Sub chkUchidome2_1_CheckStateChanged(eventSender As Object, eventArgs As EventArgs) Handles chkUchidome2_1.CheckStateChanged
        Try

            If chkUchidome2_1.CheckState = System.Windows.Forms.CheckState.Checked Then
                chkUchidome2_1.ForeColor = FR_COLOR_ACTIVE
                txtUchidome2_Kingaku.Enabled = True

                lblUchidome2_1_1.ForeColor = FR_COLOR_ACTIVE
                lblUchidome2_1_2.ForeColor = FR_COLOR_ACTIVE
            Else
                chkUchidome2_1.ForeColor = FR_COLOR_NORMAL
                txtUchidome2_Kingaku.Enabled = False

                lblUchidome2_1_1.ForeColor = FR_COLOR_DEACTIVE
                lblUchidome2_1_2.ForeColor = FR_COLOR_DEACTIVE
            End If
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Group 2 count combo. It is enabled only while chkUchidome2_2 is exactly Checked.
    ''' </summary>
    Private Sub chkUchidome2_2_CheckStateChanged(eventSender As Object, eventArgs As EventArgs) Handles chkUchidome2_2.CheckStateChanged
        Try

            If chkUchidome2_2.CheckState = System.Windows.Forms.CheckState.Checked Then
                chkUchidome2_2.ForeColor = FR_COLOR_ACTIVE
                cboUchidome2_Kaisu.Enabled = True

                lblUchidome2_2_1.ForeColor = FR_COLOR_ACTIVE
                lblUchidome2_2_2.ForeColor = FR_COLOR_ACTIVE
            Else
                chkUchidome2_2.ForeColor = FR_COLOR_NORMAL
                cboUchidome2_Kaisu.Enabled = False

                lblUchidome2_2_1.ForeColor = FR_COLOR_DEACTIVE
                lblUchidome2_2_2.ForeColor = FR_COLOR_DEACTIVE
            End If
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Group 2 consecutive-count combo, following the same rule.
    ''' </summary>
    Private Sub chkUchidome2_3_CheckStateChanged(eventSender As Object, eventArgs As EventArgs) Handles chkUchidome2_3.CheckStateChanged
        Try

            If chkUchidome2_3.CheckState = System.Windows.Forms.CheckState.Checked Then
                chkUchidome2_3.ForeColor = FR_COLOR_ACTIVE
                cboUchidome2_RenzokuKaisu.Enabled = True

                lblUchidome2_3_1.ForeColor = FR_COLOR_ACTIVE
                lblUchidome2_3_2.ForeColor = FR_COLOR_ACTIVE
            Else
                chkUchidome2_3.ForeColor = FR_COLOR_NORMAL
                cboUchidome2_RenzokuKaisu.Enabled = False

                lblUchidome2_3_1.ForeColor = FR_COLOR_DEACTIVE
                lblUchidome2_3_2.ForeColor = FR_COLOR_DEACTIVE
            End If
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try

    End Sub

    ''' <summary>
    ''' The Com handlers repeat the Uchidome pattern for two further groups. They are declared with
    ''' sender and e parameter names but behave the same way.
    ''' </summary>
    Private Sub chkUchidomeCom1_1_CheckStateChanged(sender As Object, e As EventArgs) Handles chkUchidomeCom1_1.CheckStateChanged
        Try

            ' Only Checked enables txtUchidomeCom1_Kingaku. Both other states disable it.
            If chkUchidomeCom1_1.CheckState = System.Windows.Forms.CheckState.Checked Then
                chkUchidomeCom1_1.ForeColor = FR_COLOR_ACTIVE
                txtUchidomeCom1_Kingaku.Enabled = True

                lblUchidomeCom1_1_1.ForeColor = FR_COLOR_ACTIVE
                lblUchidomeCom1_1_2.ForeColor = FR_COLOR_ACTIVE
            Else
                chkUchidomeCom1_1.ForeColor = FR_COLOR_NORMAL
                txtUchidomeCom1_Kingaku.Enabled = False

                lblUchidomeCom1_1_1.ForeColor = FR_COLOR_DEACTIVE
                lblUchidomeCom1_1_2.ForeColor = FR_COLOR_DEACTIVE
            End If
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Com group 1 count combo.
    ''' </summary>
    Private Sub chkUchidomeCom1_2_CheckStateChanged(sender As Object, e As EventArgs) Handles chkUchidomeCom1_2.CheckStateChanged
        Try

            If chkUchidomeCom1_2.CheckState = System.Windows.Forms.CheckState.Checked Then
                chkUchidomeCom1_2.ForeColor = FR_COLOR_ACTIVE
                cboUchidomeCom1_Kaisu.Enabled = True

                lblUchidomeCom1_2_1.ForeColor = FR_COLOR_ACTIVE
                lblUchidomeCom1_2_2.ForeColor = FR_COLOR_ACTIVE
            Else
                chkUchidomeCom1_2.ForeColor = FR_COLOR_NORMAL
                cboUchidomeCom1_Kaisu.Enabled = False

                lblUchidomeCom1_2_1.ForeColor = FR_COLOR_DEACTIVE
                lblUchidomeCom1_2_2.ForeColor = FR_COLOR_DEACTIVE
            End If
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Com group 1 consecutive-count combo.
    ''' </summary>
    Private Sub chkUchidomeCom1_3_CheckStateChanged(sender As Object, e As EventArgs) Handles chkUchidomeCom1_3.CheckStateChanged
        Try

            If chkUchidomeCom1_3.CheckState = System.Windows.Forms.CheckState.Checked Then
                chkUchidomeCom1_3.ForeColor = FR_COLOR_ACTIVE
                cboUchidomeCom1_RenzokuKaisu.Enabled = True

                lblUchidomeCom1_3_1.ForeColor = FR_COLOR_ACTIVE
                lblUchidomeCom1_3_2.ForeColor = FR_COLOR_ACTIVE
            Else
                chkUchidomeCom1_3.ForeColor = FR_COLOR_NORMAL
                cboUchidomeCom1_RenzokuKaisu.Enabled = False

                lblUchidomeCom1_3_1.ForeColor = FR_COLOR_DEACTIVE
                lblUchidomeCom1_3_2.ForeColor = FR_COLOR_DEACTIVE
            End If
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Com group 2 amount text box.
    ''' </summary>
    Private Sub chkUchidomeCom2_1_CheckStateChanged(sender As Object, e As EventArgs) Handles chkUchidomeCom2_1.CheckStateChanged
        Try

            If chkUchidomeCom2_1.CheckState = System.Windows.Forms.CheckState.Checked Then
                chkUchidomeCom2_1.ForeColor = FR_COLOR_ACTIVE
                txtUchidomeCom2_Kingaku.Enabled = True

                lblUchidomeCom2_1_1.ForeColor = FR_COLOR_ACTIVE
                lblUchidomeCom2_1_2.ForeColor = FR_COLOR_ACTIVE
            Else
                chkUchidomeCom2_1.ForeColor = FR_COLOR_NORMAL
                txtUchidomeCom2_Kingaku.Enabled = False

                lblUchidomeCom2_1_1.ForeColor = FR_COLOR_DEACTIVE
                lblUchidomeCom2_1_2.ForeColor = FR_COLOR_DEACTIVE
            End If
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Com group 2 count combo.
    ''' </summary>
    Private Sub chkUchidomeCom2_2_CheckStateChanged(sender As Object, e As EventArgs) Handles chkUchidomeCom2_2.CheckStateChanged
        Try

            If chkUchidomeCom2_2.CheckState = System.Windows.Forms.CheckState.Checked Then
                chkUchidomeCom2_2.ForeColor = FR_COLOR_ACTIVE
                cboUchidomeCom2_Kaisu.Enabled = True

                lblUchidomeCom2_2_1.ForeColor = FR_COLOR_ACTIVE
                lblUchidomeCom2_2_2.ForeColor = FR_COLOR_ACTIVE
            Else
                chkUchidomeCom2_2.ForeColor = FR_COLOR_NORMAL
                cboUchidomeCom2_Kaisu.Enabled = False

                lblUchidomeCom2_2_1.ForeColor = FR_COLOR_DEACTIVE
                lblUchidomeCom2_2_2.ForeColor = FR_COLOR_DEACTIVE
            End If
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Com group 2 consecutive-count combo, the last of the stop-condition handlers.
    ''' </summary>
    Private Sub chkUchidomeCom2_3_CheckStateChanged(sender As Object, e As EventArgs) Handles chkUchidomeCom2_3.CheckStateChanged
        Try

            If chkUchidomeCom2_3.CheckState = System.Windows.Forms.CheckState.Checked Then
                chkUchidomeCom2_3.ForeColor = FR_COLOR_ACTIVE
                cboUchidomeCom2_RenzokuKaisu.Enabled = True

                lblUchidomeCom2_3_1.ForeColor = FR_COLOR_ACTIVE
                lblUchidomeCom2_3_2.ForeColor = FR_COLOR_ACTIVE
            Else
                chkUchidomeCom2_3.ForeColor = FR_COLOR_NORMAL
                cboUchidomeCom2_RenzokuKaisu.Enabled = False

                lblUchidomeCom2_3_1.ForeColor = FR_COLOR_DEACTIVE
                lblUchidomeCom2_3_2.ForeColor = FR_COLOR_DEACTIVE
            End If
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    '自動設定モード：取消条件'

    Private Sub chkKirisute1_CheckStateChanged(sender As Object, e As EventArgs) Handles chkKirisute1.CheckStateChanged
        ' The Kirisute handlers cover the cancel conditions. They colour the controls before
        ' toggling the inputs, but each branch sets every control it touches, so the order makes
        ' no difference.
        Try
            ' Any state other than Checked, Indeterminate included, leaves txtOddsKirisute1
            ' disabled.
            If chkKirisute1.CheckState = CheckState.Checked Then
                chkKirisute1.ForeColor = FR_COLOR_ACTIVE
                lblKirisute1_1.ForeColor = FR_COLOR_ACTIVE
                lblKirisute1_2.ForeColor = FR_COLOR_ACTIVE
                txtOddsKirisute1.Enabled = True
            Else
                chkKirisute1.ForeColor = FR_COLOR_NORMAL
                lblKirisute1_1.ForeColor = FR_COLOR_DEACTIVE
                lblKirisute1_2.ForeColor = FR_COLOR_DEACTIVE
                txtOddsKirisute1.Enabled = False
            End If
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same single-text-box pattern for the second cancel condition.
    ''' </summary>
    Private Sub chkKirisute2_CheckStateChanged(sender As Object, e As EventArgs) Handles chkKirisute2.CheckStateChanged
        Try
            If chkKirisute2.CheckState = CheckState.Checked Then
                chkKirisute2.ForeColor = FR_COLOR_ACTIVE
                lblKirisute2_1.ForeColor = FR_COLOR_ACTIVE
                lblKirisute2_2.ForeColor = FR_COLOR_ACTIVE
                txtOddsKirisute2.Enabled = True
            Else
                chkKirisute2.ForeColor = FR_COLOR_NORMAL
                lblKirisute2_1.ForeColor = FR_COLOR_DEACTIVE
                lblKirisute2_2.ForeColor = FR_COLOR_DEACTIVE
                txtOddsKirisute2.Enabled = False
            End If
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The third condition has a pair of odds boxes and three labels. Both boxes are switched
    ''' together, so neither can be edited alone.
    ''' </summary>
    Private Sub chkKirisute3_CheckStateChanged(sender As Object, e As EventArgs) Handles chkKirisute3.CheckStateChanged
        Try
            If chkKirisute3.CheckState = CheckState.Checked Then
                chkKirisute3.ForeColor = FR_COLOR_ACTIVE
                lblKirisute3_1.ForeColor = FR_COLOR_ACTIVE
                lblKirisute3_2.ForeColor = FR_COLOR_ACTIVE
                lblKirisute3_3.ForeColor = FR_COLOR_ACTIVE
                ' Enabling _F and _T in the same branch keeps the two values of the pair available
                ' together.
                txtOddsKirisute3_F.Enabled = True
                txtOddsKirisute3_T.Enabled = True
            Else
                chkKirisute3.ForeColor = FR_COLOR_NORMAL
                lblKirisute3_1.ForeColor = FR_COLOR_DEACTIVE
                lblKirisute3_2.ForeColor = FR_COLOR_DEACTIVE
                lblKirisute3_3.ForeColor = FR_COLOR_DEACTIVE
                txtOddsKirisute3_F.Enabled = False
                txtOddsKirisute3_T.Enabled = False
            End If
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The fourth condition drives two combo boxes, a Tensu and a Jyun selector. They are always
    ''' enabled or disabled as a pair.
    ''' </summary>
    Private Sub chkKirisute4_CheckStateChanged(sender As Object, e As EventArgs) Handles chkKirisute4.CheckStateChanged
        Try
            If chkKirisute4.CheckState = CheckState.Checked Then
                chkKirisute4.ForeColor = FR_COLOR_ACTIVE
                lblKirisute4_1.ForeColor = FR_COLOR_ACTIVE
                lblKirisute4_2.ForeColor = FR_COLOR_ACTIVE
                lblKirisute4_3.ForeColor = FR_COLOR_ACTIVE
                cboKirisute4Tensu.Enabled = True
                cboKirisute4Jyun.Enabled = True
            Else
                chkKirisute4.ForeColor = FR_COLOR_NORMAL
                lblKirisute4_1.ForeColor = FR_COLOR_DEACTIVE
                lblKirisute4_2.ForeColor = FR_COLOR_DEACTIVE
                lblKirisute4_3.ForeColor = FR_COLOR_DEACTIVE
                cboKirisute4Tensu.Enabled = False
                cboKirisute4Jyun.Enabled = False
            End If
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The fifth condition also drives a pair of combo boxes, Kaishuritsu and Jyun, switched
    ''' together with three labels.
    ''' </summary>
    Private Sub chkKirisute5_CheckStateChanged(sender As Object, e As EventArgs) Handles chkKirisute5.CheckStateChanged
        Try
            If chkKirisute5.CheckState = CheckState.Checked Then
                chkKirisute5.ForeColor = FR_COLOR_ACTIVE
                lblKirisute5_1.ForeColor = FR_COLOR_ACTIVE
                lblKirisute5_2.ForeColor = FR_COLOR_ACTIVE
                lblKirisute5_3.ForeColor = FR_COLOR_ACTIVE
                ' As with condition 4, the two combos are only meaningful together, so they share
                ' one switch.
                cboKirisute5Kaishuritsu.Enabled = True
                cboKirisute5Jyun.Enabled = True
            Else
                chkKirisute5.ForeColor = FR_COLOR_NORMAL
                lblKirisute5_1.ForeColor = FR_COLOR_DEACTIVE
                lblKirisute5_2.ForeColor = FR_COLOR_DEACTIVE
                lblKirisute5_3.ForeColor = FR_COLOR_DEACTIVE
                cboKirisute5Kaishuritsu.Enabled = False
                cboKirisute5Jyun.Enabled = False
            End If
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The three Change check boxes have no dependent input. Their handlers only recolour the box
    ''' and its one label, so they affect appearance only.
    ''' </summary>
    Private Sub chkChange2FTo2T_CheckStateChanged(sender As Object, e As EventArgs) Handles chkChange2FTo2T.CheckStateChanged
        Try
            ' Indeterminate is shown the same as Unchecked here, just as in the handlers with
            ' inputs.
            If chkChange2FTo2T.CheckState = CheckState.Checked Then
                chkChange2FTo2T.ForeColor = FR_COLOR_ACTIVE
                lblChange2FTo2T.ForeColor = FR_COLOR_ACTIVE
            Else
                chkChange2FTo2T.ForeColor = FR_COLOR_NORMAL
                lblChange2FTo2T.ForeColor = FR_COLOR_DEACTIVE
            End If
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same colour-only handling for chkChange3FTo3T.
    ''' </summary>
    Private Sub chkChange3FTo3T_CheckStateChanged(sender As Object, e As EventArgs) Handles chkChange3FTo3T.CheckStateChanged
        Try
            If chkChange3FTo3T.CheckState = CheckState.Checked Then
                chkChange3FTo3T.ForeColor = FR_COLOR_ACTIVE
                lblChange3FTo3T.ForeColor = FR_COLOR_ACTIVE
            Else
                chkChange3FTo3T.ForeColor = FR_COLOR_NORMAL
                lblChange3FTo3T.ForeColor = FR_COLOR_DEACTIVE
            End If
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same colour-only handling for chkChange2TTo3T, the last handler in the class.
    ''' </summary>
    Private Sub chkChange2TTo3T_CheckStateChanged(sender As Object, e As EventArgs) Handles chkChange2TTo3T.CheckStateChanged
        Try
            If chkChange2TTo3T.CheckState = CheckState.Checked Then
                chkChange2TTo3T.ForeColor = FR_COLOR_ACTIVE
                lblChange2TTo3T.ForeColor = FR_COLOR_ACTIVE
            Else
                chkChange2TTo3T.ForeColor = FR_COLOR_NORMAL
                lblChange2TTo3T.ForeColor = FR_COLOR_DEACTIVE
            End If
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

End Class
