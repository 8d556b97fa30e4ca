' A dialog that loads four login values from the current user's registry subkey into text boxes,
' then saves them back trimmed under the same value names when the set button is clicked, and
' closes. KanyushaNo is stored as plain text, while the other three pass through EncryptLoginInfo
' and DecryptLoginInfo.
Option Strict Off
Option Explicit On
Friend Class LoginSetForm

    ''' <summary>「設定」ボタンをクリックしたよ</summary>
    Private Sub cmdSetei_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdSetei.Click
        Try

            'レジストリーに保存
            AppProgramAdmin.RegistryCom.SaveCurrentUserRegistry(AppProgramAdmin.REG_LOGIN_SUBKEY, "KanyushaNo", Trim(txtKanyushaNo.Text))
            ' Only this value and the two below are encrypted, to match the decrypt calls in the
            ' load handler.
            AppProgramAdmin.RegistryCom.SaveCurrentUserRegistry(AppProgramAdmin.REG_LOGIN_SUBKEY, "AnshoNo", AppProgramAdmin.EncryptLoginInfo(Trim(txtAnshoNo.Text)))
            AppProgramAdmin.RegistryCom.SaveCurrentUserRegistry(AppProgramAdmin.REG_LOGIN_SUBKEY, "NinsyoPassword", AppProgramAdmin.EncryptLoginInfo(Trim(txtNinsyoPassword.Text)))
            AppProgramAdmin.RegistryCom.SaveCurrentUserRegistry(AppProgramAdmin.REG_LOGIN_SUBKEY, "TohyoPassword", AppProgramAdmin.EncryptLoginInfo(Trim(txtTohyoPassword.Text)))

            ' Reached only if all four saves succeed. On a failure, Exception_Shori runs, the form
            ' stays open, and any values already written are kept.
            Me.Close()

        Catch ex As Exception
            AppProgramAdmin.Exception_Shori(ex)

        Finally

        End Try
    End Sub

    ''' <summary>フォームがロードされたとき</summary>
    Private Sub frmLoginSet_Load(eventSender As Object, eventArgs As EventArgs) Handles MyBase.Load
        Try

            Me.Icon = My.Resources.SoftIcon
            Me.BackgroundImage = My.Resources.FormBack

            'レジストリーから読み込み
            txtKanyushaNo.Text = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_LOGIN_SUBKEY, "KanyushaNo", "")
            ' A missing value yields the default empty string, which is passed to DecryptLoginInfo
            ' unchanged.
            txtAnshoNo.Text = AppProgramAdmin.DecryptLoginInfo(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_LOGIN_SUBKEY, "AnshoNo", ""))
            txtNinsyoPassword.Text = AppProgramAdmin.DecryptLoginInfo(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_LOGIN_SUBKEY, "NinsyoPassword", ""))
            txtTohyoPassword.Text = AppProgramAdmin.DecryptLoginInfo(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_LOGIN_SUBKEY, "TohyoPassword", ""))

        Catch ex As Exception
            AppProgramAdmin.Exception_Shori(ex)

        Finally

        End Try
    End Sub
End Class
