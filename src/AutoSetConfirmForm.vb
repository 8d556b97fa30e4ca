''' <summary>
''' Lets the user choose between two plans stored as "0" or "1" under "AutoSetPlan" in the
''' current-user registry. On load it preselects the stored choice. OK saves the choice, and for "0"
''' it also runs AutoSetMainForm as a modal dialog before closing. Every handler passes exceptions
''' to Exception_Shori.
''' </summary>
Friend Class AutoSetConfirmForm

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Try
            If Me.optAutoSet0.Checked = True Then
                Call RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_COM_SUBKEY, "AutoSetPlan", "0")
                ' This form is hidden while AutoSetMainForm runs modally with it as owner, so
                ' Close below only runs after that dialog returns.
                Me.Visible = False
                Dim wkform As New AutoSetMainForm
                wkform.ShowDialog(Me)
                wkform.Dispose()
                wkform = Nothing
                Application.DoEvents()
            End If
            If Me.optAutoSet1.Checked = True Then
                Call RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_COM_SUBKEY, "AutoSetPlan", "1")
            End If

            ' If neither option is checked, nothing is saved and the form simply closes.
            Close()
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Try
            Close()
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    Private Sub frmAutoSetConfirm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.SoftIcon
            ' A missing value defaults to "0", so the first run preselects optAutoSet0; any stored
            ' value other than "0" selects optAutoSet1.
            If RegistryCom.GetCurrentUserRegistry(REG_AUTOSET_COM_SUBKEY, "AutoSetPlan", "0") = "0" Then
                Me.optAutoSet0.Checked = True
            Else
                Me.optAutoSet1.Checked = True
            End If
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    Private Sub optAutoSet0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optAutoSet0.CheckedChanged
        Try
            ' The color follows the checked state both ways, so FR_COLOR_NORMAL is restored when
            ' the option is cleared.
            If Me.optAutoSet0.Checked = True Then
                Me.optAutoSet0.ForeColor = FR_COLOR_ACTIVE
            Else
                Me.optAutoSet0.ForeColor = FR_COLOR_NORMAL
            End If
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    Private Sub optAutoSet1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optAutoSet1.CheckedChanged
        Try
            If Me.optAutoSet1.Checked = True Then
                Me.optAutoSet1.ForeColor = FR_COLOR_ACTIVE
            Else
                Me.optAutoSet1.ForeColor = FR_COLOR_NORMAL
            End If
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

End Class
