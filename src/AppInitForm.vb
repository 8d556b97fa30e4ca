''' <summary>
''' 起動処理：テーブル作成、場のリンク取得、ライセンス確認の後にメイン画面を開く
''' </summary>
Friend Class AppInitForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Load runs before the form is first shown, so the position set here applies from the start.
    ''' </summary>
    Private Sub AppInitForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.StartPosition = FormStartPosition.Manual
        ' With a manual start position, this far off-screen location keeps the startup form out of
        ' view while Shown does its work.
        Me.Location = New Point(-10000, -10000)
    End Sub

    Private Sub AppInitForm_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Try
            ' If the table check throws, the Catch below skips the link, license and main-screen
            ' steps, and the form still closes.
            DBManager.CheckCreateTable()

            '場のホームページ・実況放送のURL
            GetLinkData(URL_HP_DATA & HP_DAT, REG_HP_URL)
            GetLinkData(URL_LIVE_DATA & LIVE1_DAT, REG_LIVE1_URL)

            'ライセンス確認
            If Not GetUserInfo(Me, RegistryCom.GetCurrentUserRegistry(REG_USER_INFO, "LicenseUserID", "")) Then
                Using frm As New NinshoForm
                    ' Any result other than OK closes this form and skips opening the main screen.
                    If frm.ShowDialog() <> DialogResult.OK Then
                        Me.Close()
                        Exit Sub
                    End If
                End Using
            End If

            Dim frmMain As New MainForm(Format(Now, "yyyyMMdd"))
            ' The main form is switched before this form closes, so closing the startup form does
            ' not end the application.
            My.Application.ApplicationContext.MainForm = frmMain
            frmMain.Show()
        Catch ex As Exception
            Exception_Shori(ex)
        End Try
        ' This runs after success and after a handled exception.
        Me.Close()
    End Sub

    ''' <summary>「場番号,URL」の行を場番号ごとにレジストリへ保存</summary>
    Private Sub GetLinkData(url As String, subKey As String)
        Try
            Using wc As New System.Net.WebClient
                wc.Encoding = System.Text.Encoding.UTF8
                ' CRLF and LF endings are both accepted, and blank lines are skipped.
                For Each line In wc.DownloadString(url).Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
                    Dim w_Data = line.Split(","c)
                    ' A line without a comma throws on w_Data(1), and the Catch then ends the
                    ' loop, so the lines after it are not saved.
                    RegistryCom.SaveCurrentUserRegistry(subKey, w_Data(0), w_Data(1))
                Next
            End Using
        Catch ex As Exception
            LogCom.LogFileWrite("リンク情報取得失敗：" & url & " " & ex.Message)
        End Try
    End Sub

End Class
