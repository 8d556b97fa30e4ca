' At startup, shows a warning when the program was not started through ClickOnce activation but
' its executable path lies inside the ClickOnce cache folder; the other startup handler and the
' shutdown handler are empty.
Namespace My
Partial Friend Class MyApplication

    Private Sub ClickOnceKidoCheck_Startup(sender As Object, e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
        ' Any exception is swallowed by the empty Catch, so this check cannot stop startup.
        Try
            'Started through ClickOnce activation: nothing to warn about
            If AppDomain.CurrentDomain.ActivationContext IsNot Nothing Then Exit Sub

            'Only the ClickOnce cache folder is checked
            Dim exePath As String = System.Windows.Forms.Application.ExecutablePath
            ' The match is ordinal and case-insensitive, so a path containing "\apps\2.0\" also
            ' counts.
            If exePath.IndexOf("\Apps\2.0\", StringComparison.OrdinalIgnoreCase) < 0 Then Exit Sub

            Dim strMsg As String
            strMsg = "いまの起動のしかたでは、ソフトが新しい版に更新されません。" & vbCr & vbCr _
                    & "タスクバーにピン留めしたアイコンから起動すると、このようになることがあります。" & vbCr _
                    & "ピン留めを外して、スタートメニュー（またはデスクトップ）のアイコンから起動してください。" & vbCr & vbCr _
                    & "タスクバーから起動したいときは、スタートメニューのソフト名を右クリックして" & vbCr _
                    & "「タスクバーにピン留めする」を選び直してください。"
            ' The Japanese text says this launch will not update the software, and asks the user
            ' to unpin the taskbar icon and start from the Start menu or desktop.
            MessageBox.Show(strMsg, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        Catch
        End Try
    End Sub

    Private Sub MyApplication_Startup(sender As Object, e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
    End Sub

    Private Sub MyApplication_Shutdown(sender As Object, e As EventArgs) Handles Me.Shutdown
    End Sub
End Class
End Namespace
