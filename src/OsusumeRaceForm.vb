''' <summary>
''' Dialog that lets the user choose one of five options and stores the choice as the string "1" to
''' "5" in the current user's "OsusumeRace" registry value under REG_AUTOSET_COM_SUBKEY. On load,
''' the stored value checks the matching option. OK writes the checked option's number and closes
''' the form. Cancel closes it without writing. Each option's CheckedChanged handler recolors that
''' option's text, and every handler sends exceptions to Exception_Shori.
''' </summary>
Friend Class OsusumeRaceForm

    Private Sub frmOsusumeRace_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try

            ' ==================================================================================
            'アイコンをセット
            Me.Icon = My.Resources.SoftIcon

            Dim sGamenIti As String

            Const OsusumeRace1 As String = "1"
            Const OsusumeRace2 As String = "2"
            Const OsusumeRace3 As String = "3"
            Const OsusumeRace4 As String = "4"
            Const OsusumeRace5 As String = "5"


            ' If the value does not exist yet, the default "1" is returned, so option 1 is checked
            ' the first time the form opens.
            sGamenIti = RegistryCom.GetCurrentUserRegistry(REG_AUTOSET_COM_SUBKEY, "OsusumeRace", "1")

            ' The match is an exact string comparison, so a stored value such as "6", " 2" or an
            ' empty string falls through to Case Else.
            Select Case sGamenIti

                Case OsusumeRace1
                    ' Setting Checked here raises that option's CheckedChanged handler, so the
                    ' load also applies the active text color.
                    Me.optOsusumeRace1.Checked = True

                Case OsusumeRace2
                    Me.optOsusumeRace2.Checked = True

                Case OsusumeRace3
                    Me.optOsusumeRace3.Checked = True

                Case OsusumeRace4
                    Me.optOsusumeRace4.Checked = True

                Case OsusumeRace5
                    Me.optOsusumeRace5.Checked = True

                Case Else
                    ' An unrecognized stored value is not rewritten here; it is only replaced once
                    ' the user presses OK.
                    Me.optOsusumeRace1.Checked = True
            End Select

        Catch ex As Exception
            Exception_Shori(ex)
        End Try

    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click

        Try

            ' Nothing is saved on this path, so the registry keeps whatever value it held before
            ' the form opened.
            Me.Close()

        Catch ex As Exception
            Exception_Shori(ex)
        End Try

    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click

        Try

            ' These checks are independent Ifs. If more than one option were checked, each would
            ' be written in turn and option 5's value would be the one left stored.
            If Me.optOsusumeRace1.Checked = True Then
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_COM_SUBKEY, "OsusumeRace", "1")
            End If

            If Me.optOsusumeRace2.Checked = True Then
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_COM_SUBKEY, "OsusumeRace", "2")
            End If

            If Me.optOsusumeRace3.Checked = True Then
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_COM_SUBKEY, "OsusumeRace", "3")
            End If

            If Me.optOsusumeRace4.Checked = True Then
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_COM_SUBKEY, "OsusumeRace", "4")
            End If

            If Me.optOsusumeRace5.Checked = True Then
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_COM_SUBKEY, "OsusumeRace", "5")
            End If

            ' If a save throws, control jumps to the Catch before this line, so the form stays
            ' open.
            Me.Close()

        Catch ex As Exception
            Exception_Shori(ex)
        End Try

    End Sub

    Private Sub optOsusumeRace1_CheckedChanged(sender As Object, e As EventArgs) Handles optOsusumeRace1.CheckedChanged
        Try
            ' The color always follows the current checked state. An option that loses its check
            ' is set back to FR_COLOR_NORMAL through its own handler.
            If Me.optOsusumeRace1.Checked = True Then
                optOsusumeRace1.ForeColor = FR_COLOR_ACTIVE
            Else
                optOsusumeRace1.ForeColor = FR_COLOR_NORMAL
            End If

        Catch ex As Exception
            Exception_Shori(ex)
        End Try
    End Sub

    Private Sub optOsusumeRace2_CheckedChanged(sender As Object, e As EventArgs) Handles optOsusumeRace2.CheckedChanged
        Try
            If Me.optOsusumeRace2.Checked = True Then
                optOsusumeRace2.ForeColor = FR_COLOR_ACTIVE
            Else
                optOsusumeRace2.ForeColor = FR_COLOR_NORMAL
            End If

        Catch ex As Exception
            Exception_Shori(ex)
        End Try
    End Sub

    Private Sub optOsusumeRace3_CheckedChanged(sender As Object, e As EventArgs) Handles optOsusumeRace3.CheckedChanged
        Try
            If Me.optOsusumeRace3.Checked = True Then
                optOsusumeRace3.ForeColor = FR_COLOR_ACTIVE
            Else
                optOsusumeRace3.ForeColor = FR_COLOR_NORMAL
            End If

        Catch ex As Exception
            Exception_Shori(ex)
        End Try
    End Sub

    Private Sub optOsusumeRace4_CheckedChanged(sender As Object, e As EventArgs) Handles optOsusumeRace4.CheckedChanged
        Try
            If Me.optOsusumeRace4.Checked = True Then
                optOsusumeRace4.ForeColor = FR_COLOR_ACTIVE
            Else
                optOsusumeRace4.ForeColor = FR_COLOR_NORMAL
            End If

        Catch ex As Exception
            Exception_Shori(ex)
        End Try
    End Sub

    Private Sub optOsusumeRace5_CheckedChanged(sender As Object, e As EventArgs) Handles optOsusumeRace5.CheckedChanged
        Try
            If Me.optOsusumeRace5.Checked = True Then
                optOsusumeRace5.ForeColor = FR_COLOR_ACTIVE
            Else
                optOsusumeRace5.ForeColor = FR_COLOR_NORMAL
            End If

        Catch ex As Exception
            Exception_Shori(ex)
        End Try
    End Sub

End Class
