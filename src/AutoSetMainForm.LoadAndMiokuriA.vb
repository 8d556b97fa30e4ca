' Event handlers for this form that keep groups of input controls in step with the check box or
' option button that governs them. Each check-box handler reads that box's CheckState and, in one
' pass, enables or disables the combo boxes and text boxes of its row and recolors the box and the
' row's labels. Each option-button handler recolors only its own button. The rows are linked to
' their controls purely by the numeric suffix in the control names, so the handlers share no state
' apart from the color constants FR_COLOR_ACTIVE, FR_COLOR_NORMAL and FR_COLOR_DEACTIVE. Every
' handler except the Load handler sends exceptions to Exception_Shori, so a failure is not raised
' out of the event.
Partial Friend Class AutoSetMainForm
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Row 1 of the odds-border block: its check box governs cboOddsBorderFunaken1, txtOdds1,
	''' txtTensu1 and three labels. This handler runs only when CheckState actually changes, so
	''' setting the box to the value it already holds leaves the row's controls as they were.
	''' </summary>
	Private Sub chkOddsBorderKaime1_CheckStateChanged(sender As Object, e As EventArgs) Handles chkOddsBorderKaime1.CheckStateChanged
		Try
			' Only Checked turns the row on; Unchecked and Indeterminate both fall to the Else
			' branch and disable the row.
			If chkOddsBorderKaime1.CheckState = CheckState.Checked Then
				cboOddsBorderFunaken1.Enabled = True
				txtOdds1.Enabled = True
				txtTensu1.Enabled = True
				' The box itself takes the same active color as its labels, so the whole row reads
				' as one highlighted unit while it is on.
				chkOddsBorderKaime1.ForeColor = FR_COLOR_ACTIVE
				lblOddsBorderKaime1_1.ForeColor = FR_COLOR_ACTIVE
				lblOddsBorderKaime1_2.ForeColor = FR_COLOR_ACTIVE
				lblOddsBorderKaime1_3.ForeColor = FR_COLOR_ACTIVE
			Else
				' Disabling a text box or combo box leaves its Text and selection in place, so
				' values typed earlier come back unchanged when the row is checked again.
				cboOddsBorderFunaken1.Enabled = False
				txtOdds1.Enabled = False
				txtTensu1.Enabled = False
				' The box gets FR_COLOR_NORMAL rather than FR_COLOR_DEACTIVE, while its labels are
				' dimmed; nothing here disables the box itself, so it stays the control for
				' switching the row back on.
				chkOddsBorderKaime1.ForeColor = FR_COLOR_NORMAL
				lblOddsBorderKaime1_1.ForeColor = FR_COLOR_DEACTIVE
				lblOddsBorderKaime1_2.ForeColor = FR_COLOR_DEACTIVE
				lblOddsBorderKaime1_3.ForeColor = FR_COLOR_DEACTIVE
			End If
		Catch ex As Exception
			' Any exception from the property setters above goes to Exception_Shori rather than
			' leaving the event handler.
			Exception_Shori(ex)
		End Try
	End Sub

	''' <summary>
	''' Row 2 repeats row 1 exactly, with every control name ending in 2; a new row needs its own
	''' handler and its own Handles clause in this same form.
	''' </summary>
	Private Sub chkOddsBorderKaime2_CheckStateChanged(sender As Object, e As EventArgs) Handles chkOddsBorderKaime2.CheckStateChanged
		Try
			If chkOddsBorderKaime2.CheckState = CheckState.Checked Then
				cboOddsBorderFunaken2.Enabled = True
				txtOdds2.Enabled = True
				txtTensu2.Enabled = True
				chkOddsBorderKaime2.ForeColor = FR_COLOR_ACTIVE
				lblOddsBorderKaime2_1.ForeColor = FR_COLOR_ACTIVE
				lblOddsBorderKaime2_2.ForeColor = FR_COLOR_ACTIVE
				lblOddsBorderKaime2_3.ForeColor = FR_COLOR_ACTIVE
			Else
				cboOddsBorderFunaken2.Enabled = False
				txtOdds2.Enabled = False
				txtTensu2.Enabled = False
				chkOddsBorderKaime2.ForeColor = FR_COLOR_NORMAL
				lblOddsBorderKaime2_1.ForeColor = FR_COLOR_DEACTIVE
				lblOddsBorderKaime2_2.ForeColor = FR_COLOR_DEACTIVE
				lblOddsBorderKaime2_3.ForeColor = FR_COLOR_DEACTIVE
			End If
		Catch ex As Exception
			Exception_Shori(ex)
		End Try
	End Sub

	''' <summary>
	''' Row 3, the same enable and color pattern applied to the controls suffixed 3.
	''' </summary>
	Private Sub chkOddsBorderKaime3_CheckStateChanged(sender As Object, e As EventArgs) Handles chkOddsBorderKaime3.CheckStateChanged
		Try
			If chkOddsBorderKaime3.CheckState = CheckState.Checked Then
				cboOddsBorderFunaken3.Enabled = True
				txtOdds3.Enabled = True
				txtTensu3.Enabled = True
				chkOddsBorderKaime3.ForeColor = FR_COLOR_ACTIVE
				lblOddsBorderKaime3_1.ForeColor = FR_COLOR_ACTIVE
				lblOddsBorderKaime3_2.ForeColor = FR_COLOR_ACTIVE
				lblOddsBorderKaime3_3.ForeColor = FR_COLOR_ACTIVE
			Else
				cboOddsBorderFunaken3.Enabled = False
				txtOdds3.Enabled = False
				txtTensu3.Enabled = False
				chkOddsBorderKaime3.ForeColor = FR_COLOR_NORMAL
				lblOddsBorderKaime3_1.ForeColor = FR_COLOR_DEACTIVE
				lblOddsBorderKaime3_2.ForeColor = FR_COLOR_DEACTIVE
				lblOddsBorderKaime3_3.ForeColor = FR_COLOR_DEACTIVE
			End If
		Catch ex As Exception
			Exception_Shori(ex)
		End Try
	End Sub

	''' <summary>
	''' Row 4, the last odds-border row shown, applied to the controls suffixed 4.
	''' </summary>
	Private Sub chkOddsBorderKaime4_CheckStateChanged(sender As Object, e As EventArgs) Handles chkOddsBorderKaime4.CheckStateChanged
		Try
			If chkOddsBorderKaime4.CheckState = CheckState.Checked Then
				cboOddsBorderFunaken4.Enabled = True
				txtOdds4.Enabled = True
				txtTensu4.Enabled = True
				chkOddsBorderKaime4.ForeColor = FR_COLOR_ACTIVE
				lblOddsBorderKaime4_1.ForeColor = FR_COLOR_ACTIVE
				lblOddsBorderKaime4_2.ForeColor = FR_COLOR_ACTIVE
				lblOddsBorderKaime4_3.ForeColor = FR_COLOR_ACTIVE
			Else
				cboOddsBorderFunaken4.Enabled = False
				txtOdds4.Enabled = False
				txtTensu4.Enabled = False
				chkOddsBorderKaime4.ForeColor = FR_COLOR_NORMAL
				lblOddsBorderKaime4_1.ForeColor = FR_COLOR_DEACTIVE
				lblOddsBorderKaime4_2.ForeColor = FR_COLOR_DEACTIVE
				lblOddsBorderKaime4_3.ForeColor = FR_COLOR_DEACTIVE
			End If
		Catch ex As Exception
			Exception_Shori(ex)
		End Try
	End Sub

	''' <summary>
	''' Row 1 of the ninki block governs five inputs: cboFunaken1 and the paired text boxes
	''' txtNinkiF1/txtNinkiT1 and txtOddsF1/txtOddsT1. Five labels follow the same color rule as the
	''' odds-border rows.
	''' </summary>
	Private Sub chkNinkiKaime1_CheckStateChanged(sender As Object, e As EventArgs) Handles chkNinkiKaime1.CheckStateChanged
		Try
			' Both halves of each F/T pair are switched together, so neither one is ever left
			' enabled on its own.
			If chkNinkiKaime1.CheckState = CheckState.Checked Then
				cboFunaken1.Enabled = True
				txtNinkiF1.Enabled = True
				txtNinkiT1.Enabled = True
				txtOddsF1.Enabled = True
				txtOddsT1.Enabled = True
				chkNinkiKaime1.ForeColor = FR_COLOR_ACTIVE
				lblNinkiKaime1_1.ForeColor = FR_COLOR_ACTIVE
				lblNinkiKaime1_2.ForeColor = FR_COLOR_ACTIVE
				lblNinkiKaime1_3.ForeColor = FR_COLOR_ACTIVE
				lblNinkiKaime1_4.ForeColor = FR_COLOR_ACTIVE
				lblNinkiKaime1_5.ForeColor = FR_COLOR_ACTIVE
			Else
				' The Else branch disables the same five inputs that the Checked branch enables;
				' keep the two lists in step, or a control stays usable after its row is switched
				' off.
				cboFunaken1.Enabled = False
				txtNinkiF1.Enabled = False
				txtNinkiT1.Enabled = False
				txtOddsF1.Enabled = False
				txtOddsT1.Enabled = False
				chkNinkiKaime1.ForeColor = FR_COLOR_NORMAL
				lblNinkiKaime1_1.ForeColor = FR_COLOR_DEACTIVE
				lblNinkiKaime1_2.ForeColor = FR_COLOR_DEACTIVE
				lblNinkiKaime1_3.ForeColor = FR_COLOR_DEACTIVE
				lblNinkiKaime1_4.ForeColor = FR_COLOR_DEACTIVE
				lblNinkiKaime1_5.ForeColor = FR_COLOR_DEACTIVE
			End If
		Catch ex As Exception
			Exception_Shori(ex)
		End Try
	End Sub

	''' <summary>
	''' Ninki row 2, identical to row 1 apart from the suffix 2 on every control name.
	''' </summary>
	Private Sub chkNinkiKaime2_CheckStateChanged(sender As Object, e As EventArgs) Handles chkNinkiKaime2.CheckStateChanged
		Try
			If chkNinkiKaime2.CheckState = CheckState.Checked Then
				cboFunaken2.Enabled = True
				txtNinkiF2.Enabled = True
				txtNinkiT2.Enabled = True
				txtOddsF2.Enabled = True
				txtOddsT2.Enabled = True
				chkNinkiKaime2.ForeColor = FR_COLOR_ACTIVE
				lblNinkiKaime2_1.ForeColor = FR_COLOR_ACTIVE
				lblNinkiKaime2_2.ForeColor = FR_COLOR_ACTIVE
				lblNinkiKaime2_3.ForeColor = FR_COLOR_ACTIVE
				lblNinkiKaime2_4.ForeColor = FR_COLOR_ACTIVE
				lblNinkiKaime2_5.ForeColor = FR_COLOR_ACTIVE
			Else
				cboFunaken2.Enabled = False
				txtNinkiF2.Enabled = False
				txtNinkiT2.Enabled = False
				txtOddsF2.Enabled = False
				txtOddsT2.Enabled = False
				chkNinkiKaime2.ForeColor = FR_COLOR_NORMAL
				lblNinkiKaime2_1.ForeColor = FR_COLOR_DEACTIVE
				lblNinkiKaime2_2.ForeColor = FR_COLOR_DEACTIVE
				lblNinkiKaime2_3.ForeColor = FR_COLOR_DEACTIVE
				lblNinkiKaime2_4.ForeColor = FR_COLOR_DEACTIVE
				lblNinkiKaime2_5.ForeColor = FR_COLOR_DEACTIVE
			End If
		Catch ex As Exception
			Exception_Shori(ex)
		End Try
	End Sub

	''' <summary>
	''' Ninki row 3, identical to row 1 apart from the suffix 3.
	''' </summary>
	Private Sub chkNinkiKaime3_CheckStateChanged(sender As Object, e As EventArgs) Handles chkNinkiKaime3.CheckStateChanged
		Try
			If chkNinkiKaime3.CheckState = CheckState.Checked Then
				cboFunaken3.Enabled = True
				txtNinkiF3.Enabled = True
				txtNinkiT3.Enabled = True
				txtOddsF3.Enabled = True
				txtOddsT3.Enabled = True
				chkNinkiKaime3.ForeColor = FR_COLOR_ACTIVE
				lblNinkiKaime3_1.ForeColor = FR_COLOR_ACTIVE
				lblNinkiKaime3_2.ForeColor = FR_COLOR_ACTIVE
				lblNinkiKaime3_3.ForeColor = FR_COLOR_ACTIVE
				lblNinkiKaime3_4.ForeColor = FR_COLOR_ACTIVE
				lblNinkiKaime3_5.ForeColor = FR_COLOR_ACTIVE
			Else
				cboFunaken3.Enabled = False
				txtNinkiF3.Enabled = False
				txtNinkiT3.Enabled = False
				txtOddsF3.Enabled = False
				txtOddsT3.Enabled = False
				chkNinkiKaime3.ForeColor = FR_COLOR_NORMAL
				lblNinkiKaime3_1.ForeColor = FR_COLOR_DEACTIVE
				lblNinkiKaime3_2.ForeColor = FR_COLOR_DEACTIVE
				lblNinkiKaime3_3.ForeColor = FR_COLOR_DEACTIVE
				lblNinkiKaime3_4.ForeColor = FR_COLOR_DEACTIVE
				lblNinkiKaime3_5.ForeColor = FR_COLOR_DEACTIVE
			End If
		Catch ex As Exception
			Exception_Shori(ex)
		End Try
	End Sub

	''' <summary>
	''' Ninki row 4, identical to row 1 apart from the suffix 4.
	''' </summary>
	Private Sub chkNinkiKaime4_CheckStateChanged(sender As Object, e As EventArgs) Handles chkNinkiKaime4.CheckStateChanged
		Try
			If chkNinkiKaime4.CheckState = CheckState.Checked Then
				cboFunaken4.Enabled = True
				txtNinkiF4.Enabled = True
				txtNinkiT4.Enabled = True
				txtOddsF4.Enabled = True
				txtOddsT4.Enabled = True
				chkNinkiKaime4.ForeColor = FR_COLOR_ACTIVE
				lblNinkiKaime4_1.ForeColor = FR_COLOR_ACTIVE
				lblNinkiKaime4_2.ForeColor = FR_COLOR_ACTIVE
				lblNinkiKaime4_3.ForeColor = FR_COLOR_ACTIVE
				lblNinkiKaime4_4.ForeColor = FR_COLOR_ACTIVE
				lblNinkiKaime4_5.ForeColor = FR_COLOR_ACTIVE
			Else
				cboFunaken4.Enabled = False
				txtNinkiF4.Enabled = False
				txtNinkiT4.Enabled = False
				txtOddsF4.Enabled = False
				txtOddsT4.Enabled = False
				chkNinkiKaime4.ForeColor = FR_COLOR_NORMAL
				lblNinkiKaime4_1.ForeColor = FR_COLOR_DEACTIVE
				lblNinkiKaime4_2.ForeColor = FR_COLOR_DEACTIVE
				lblNinkiKaime4_3.ForeColor = FR_COLOR_DEACTIVE
				lblNinkiKaime4_4.ForeColor = FR_COLOR_DEACTIVE
				lblNinkiKaime4_5.ForeColor = FR_COLOR_DEACTIVE
			End If
		Catch ex As Exception
			Exception_Shori(ex)
		End Try
	End Sub

	''' <summary>
	''' The only work done at load is setting the window icon from the project resources. It has no
	''' Try block, unlike the other handlers here.
	''' </summary>
	Private Sub frmAutoSetMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		Icon = My.Resources.SoftIcon
	End Sub

	''' <summary>
	''' CheckedChanged fires both when this option button gains the check and when it loses it, so
	''' each button restores its own normal color without help from its partner.
	''' </summary>
	Private Sub optAutoSonkinRegion1_CheckedChanged(sender As Object, e As EventArgs) Handles optAutoSonkinRegion1.CheckedChanged
		Try
			If optAutoSonkinRegion1.Checked Then
				optAutoSonkinRegion1.ForeColor = FR_COLOR_ACTIVE
			Else
				optAutoSonkinRegion1.ForeColor = FR_COLOR_NORMAL
			End If
		Catch ex As Exception
			Exception_Shori(ex)
		End Try
	End Sub

	''' <summary>
	''' Region option 2, the same self-recoloring rule as option 1.
	''' </summary>
	Private Sub optAutoSonkinRegion2_CheckedChanged(sender As Object, e As EventArgs) Handles optAutoSonkinRegion2.CheckedChanged
		Try
			If optAutoSonkinRegion2.Checked Then
				optAutoSonkinRegion2.ForeColor = FR_COLOR_ACTIVE
			Else
				optAutoSonkinRegion2.ForeColor = FR_COLOR_NORMAL
			End If
		Catch ex As Exception
			Exception_Shori(ex)
		End Try
	End Sub

	''' <summary>
	''' The first miokuri F row governs just one input, txtSkipF1_Kingaku, plus two labels and the
	''' box's own color.
	''' </summary>
	Private Sub chkMiokuriF1_CheckStateChanged(sender As Object, e As EventArgs) Handles chkMiokuriF1.CheckStateChanged
		Try
			' As in the other check-box handlers, Indeterminate counts as off here.
			If chkMiokuriF1.CheckState = CheckState.Checked Then
				chkMiokuriF1.ForeColor = FR_COLOR_ACTIVE
				lblMiokuriF1_1.ForeColor = FR_COLOR_ACTIVE
				lblMiokuriF1_2.ForeColor = FR_COLOR_ACTIVE
				txtSkipF1_Kingaku.Enabled = True
			Else
				chkMiokuriF1.ForeColor = FR_COLOR_NORMAL
				lblMiokuriF1_1.ForeColor = FR_COLOR_DEACTIVE
				lblMiokuriF1_2.ForeColor = FR_COLOR_DEACTIVE
				txtSkipF1_Kingaku.Enabled = False
			End If
		Catch ex As Exception
			Exception_Shori(ex)
		End Try
	End Sub

	''' <summary>
	''' Second miokuri F row, the same pattern with the suffix F2.
	''' </summary>
	Private Sub chkMiokuriF2_CheckStateChanged(sender As Object, e As EventArgs) Handles chkMiokuriF2.CheckStateChanged
		Try
			If chkMiokuriF2.CheckState = CheckState.Checked Then
				chkMiokuriF2.ForeColor = FR_COLOR_ACTIVE
				lblMiokuriF2_1.ForeColor = FR_COLOR_ACTIVE
				lblMiokuriF2_2.ForeColor = FR_COLOR_ACTIVE
				txtSkipF2_Kingaku.Enabled = True
			Else
				chkMiokuriF2.ForeColor = FR_COLOR_NORMAL
				lblMiokuriF2_1.ForeColor = FR_COLOR_DEACTIVE
				lblMiokuriF2_2.ForeColor = FR_COLOR_DEACTIVE
				txtSkipF2_Kingaku.Enabled = False
			End If
		Catch ex As Exception
			Exception_Shori(ex)
		End Try
	End Sub

	''' <summary>
	''' Keiro option 0: only the color changes here, and nothing is enabled or disabled.
	''' </summary>
	Private Sub optKeiro0_CheckedChanged(sender As Object, e As EventArgs) Handles optKeiro0.CheckedChanged
		Try
			If optKeiro0.Checked Then
				optKeiro0.ForeColor = FR_COLOR_ACTIVE
			Else
				optKeiro0.ForeColor = FR_COLOR_NORMAL
			End If
		Catch ex As Exception
			Exception_Shori(ex)
		End Try
	End Sub

	''' <summary>
	''' Keiro option 1, the same color-only rule.
	''' </summary>
	Private Sub optKeiro1_CheckedChanged(sender As Object, e As EventArgs) Handles optKeiro1.CheckedChanged
		Try
			If optKeiro1.Checked Then
				optKeiro1.ForeColor = FR_COLOR_ACTIVE
			Else
				optKeiro1.ForeColor = FR_COLOR_NORMAL
			End If
		Catch ex As Exception
			Exception_Shori(ex)
		End Try
	End Sub

	''' <summary>
	''' Mark-logic option 1 recolors itself on both gaining and losing the check.
	''' </summary>
	Private Sub optMarkLogic1_CheckedChanged(sender As Object, e As EventArgs) Handles optMarkLogic1.CheckedChanged
		Try
			If optMarkLogic1.Checked Then
				optMarkLogic1.ForeColor = FR_COLOR_ACTIVE
			Else
				optMarkLogic1.ForeColor = FR_COLOR_NORMAL
			End If
		Catch ex As Exception
			Exception_Shori(ex)
		End Try
	End Sub

	''' <summary>
	''' Mark-logic option 2, the same color-only rule.
	''' </summary>
	Private Sub optMarkLogic2_CheckedChanged(sender As Object, e As EventArgs) Handles optMarkLogic2.CheckedChanged
		Try
			If optMarkLogic2.Checked Then
				optMarkLogic2.ForeColor = FR_COLOR_ACTIVE
			Else
				optMarkLogic2.ForeColor = FR_COLOR_NORMAL
			End If
		Catch ex As Exception
			Exception_Shori(ex)
		End Try
	End Sub

	''' <summary>
	''' The first miokuri A row governs two combo boxes (ninki and jyoken) and one odds text box,
	''' with four labels dimmed or lit alongside them.
	''' </summary>
	Private Sub chkMiokuriA1_CheckStateChanged(sender As Object, e As EventArgs) Handles chkMiokuriA1.CheckStateChanged
		Try
			If chkMiokuriA1.CheckState = CheckState.Checked Then
				chkMiokuriA1.ForeColor = FR_COLOR_ACTIVE
				lblMiokuriA1_1.ForeColor = FR_COLOR_ACTIVE
				lblMiokuriA1_2.ForeColor = FR_COLOR_ACTIVE
				lblMiokuriA1_3.ForeColor = FR_COLOR_ACTIVE
				lblMiokuriA1_4.ForeColor = FR_COLOR_ACTIVE
				' The three inputs are enabled together, so a partly enabled row cannot come out
				' of this handler.
				cboMiokuriA1_Ninki.Enabled = True
				txtMiokuriA1_Odds.Enabled = True
				cboMiokuriA1_Jyoken.Enabled = True
			Else
				chkMiokuriA1.ForeColor = FR_COLOR_NORMAL
				lblMiokuriA1_1.ForeColor = FR_COLOR_DEACTIVE
				lblMiokuriA1_2.ForeColor = FR_COLOR_DEACTIVE
				lblMiokuriA1_3.ForeColor = FR_COLOR_DEACTIVE
				lblMiokuriA1_4.ForeColor = FR_COLOR_DEACTIVE
				' Disabling mirrors the Checked branch input for input; a control added to one
				' branch must be added to the other.
				cboMiokuriA1_Ninki.Enabled = False
				txtMiokuriA1_Odds.Enabled = False
				cboMiokuriA1_Jyoken.Enabled = False
			End If
		Catch ex As Exception
			Exception_Shori(ex)
		End Try
	End Sub

	''' <summary>
	''' Miokuri A row 2, identical to row 1 apart from the A2 suffix.
	''' </summary>
	Private Sub chkMiokuriA2_CheckStateChanged(sender As Object, e As EventArgs) Handles chkMiokuriA2.CheckStateChanged
		Try
			If chkMiokuriA2.CheckState = CheckState.Checked Then
				chkMiokuriA2.ForeColor = FR_COLOR_ACTIVE
				lblMiokuriA2_1.ForeColor = FR_COLOR_ACTIVE
				lblMiokuriA2_2.ForeColor = FR_COLOR_ACTIVE
				lblMiokuriA2_3.ForeColor = FR_COLOR_ACTIVE
				lblMiokuriA2_4.ForeColor = FR_COLOR_ACTIVE
				cboMiokuriA2_Ninki.Enabled = True
				txtMiokuriA2_Odds.Enabled = True
				cboMiokuriA2_Jyoken.Enabled = True
			Else
				chkMiokuriA2.ForeColor = FR_COLOR_NORMAL
				lblMiokuriA2_1.ForeColor = FR_COLOR_DEACTIVE
				lblMiokuriA2_2.ForeColor = FR_COLOR_DEACTIVE
				lblMiokuriA2_3.ForeColor = FR_COLOR_DEACTIVE
				lblMiokuriA2_4.ForeColor = FR_COLOR_DEACTIVE
				cboMiokuriA2_Ninki.Enabled = False
				txtMiokuriA2_Odds.Enabled = False
				cboMiokuriA2_Jyoken.Enabled = False
			End If
		Catch ex As Exception
			Exception_Shori(ex)
		End Try
	End Sub

	''' <summary>
	''' Miokuri A row 3, identical apart from the A3 suffix.
	''' </summary>
	Private Sub chkMiokuriA3_CheckStateChanged(sender As Object, e As EventArgs) Handles chkMiokuriA3.CheckStateChanged
		Try
			If chkMiokuriA3.CheckState = CheckState.Checked Then
				chkMiokuriA3.ForeColor = FR_COLOR_ACTIVE
				lblMiokuriA3_1.ForeColor = FR_COLOR_ACTIVE
				lblMiokuriA3_2.ForeColor = FR_COLOR_ACTIVE
				lblMiokuriA3_3.ForeColor = FR_COLOR_ACTIVE
				lblMiokuriA3_4.ForeColor = FR_COLOR_ACTIVE
				cboMiokuriA3_Ninki.Enabled = True
				txtMiokuriA3_Odds.Enabled = True
				cboMiokuriA3_Jyoken.Enabled = True
			Else
				chkMiokuriA3.ForeColor = FR_COLOR_NORMAL
				lblMiokuriA3_1.ForeColor = FR_COLOR_DEACTIVE
				lblMiokuriA3_2.ForeColor = FR_COLOR_DEACTIVE
				lblMiokuriA3_3.ForeColor = FR_COLOR_DEACTIVE
				lblMiokuriA3_4.ForeColor = FR_COLOR_DEACTIVE
				cboMiokuriA3_Ninki.Enabled = False
				txtMiokuriA3_Odds.Enabled = False
				cboMiokuriA3_Jyoken.Enabled = False
			End If
		Catch ex As Exception
			Exception_Shori(ex)
		End Try
	End Sub

	''' <summary>
	''' Miokuri A row 4, the last handler in this part of the form, identical apart from the A4
	''' suffix.
	''' </summary>
	Private Sub chkMiokuriA4_CheckStateChanged(sender As Object, e As EventArgs) Handles chkMiokuriA4.CheckStateChanged
		Try
			If chkMiokuriA4.CheckState = CheckState.Checked Then
				chkMiokuriA4.ForeColor = FR_COLOR_ACTIVE
				lblMiokuriA4_1.ForeColor = FR_COLOR_ACTIVE
				lblMiokuriA4_2.ForeColor = FR_COLOR_ACTIVE
				lblMiokuriA4_3.ForeColor = FR_COLOR_ACTIVE
				lblMiokuriA4_4.ForeColor = FR_COLOR_ACTIVE
				cboMiokuriA4_Ninki.Enabled = True
				txtMiokuriA4_Odds.Enabled = True
				cboMiokuriA4_Jyoken.Enabled = True
			Else
				chkMiokuriA4.ForeColor = FR_COLOR_NORMAL
				lblMiokuriA4_1.ForeColor = FR_COLOR_DEACTIVE
				lblMiokuriA4_2.ForeColor = FR_COLOR_DEACTIVE
				lblMiokuriA4_3.ForeColor = FR_COLOR_DEACTIVE
				lblMiokuriA4_4.ForeColor = FR_COLOR_DEACTIVE
				cboMiokuriA4_Ninki.Enabled = False
				txtMiokuriA4_Odds.Enabled = False
				cboMiokuriA4_Jyoken.Enabled = False
			End If
		Catch ex As Exception
			' The exception path matches every other handler in this file except the Load handler.
			Exception_Shori(ex)
		End Try
	End Sub

End Class
