Imports System.Net

' The start (AppInitForm) and the licence check, against a server that refuses.
Public Class StartTests

    ''' <summary>Serves one licence reply per request on the address App.config names.</summary>
    Private Shared Function LicenceServer(reply As String, posts As List(Of String)) As HttpListener
        Dim listener As New HttpListener
        listener.Prefixes.Add("http://127.0.0.1:8814/")
        listener.Start()
        Threading.Tasks.Task.Run(
            Sub()
                Try
                    Do
                        Dim ctx = listener.GetContext()
                        Using r As New IO.StreamReader(ctx.Request.InputStream)
                            SyncLock posts
                                posts.Add(r.ReadToEnd())
                            End SyncLock
                        End Using
                        Dim b = Text.Encoding.UTF8.GetBytes(reply & vbLf)
                        ctx.Response.OutputStream.Write(b, 0, b.Length)
                        ctx.Response.Close()
                    Loop
                Catch
                End Try
            End Sub)
        Return listener
    End Function

    <Fact>
    Public Sub StartShowsLicenceDialogRefusesAndEnds()
        TestEnv.Init()
        Dim posts As New List(Of String)
        Using srv = LicenceServer("NDATA", posts)
            Dim shown As String = Nothing
            Dim emptyWarning As String = Nothing
            ' First an empty serial: the warning, the dialog stays; then a refused entry.
            TestEnv.WhenOpen(Of NinshoForm)(
                Sub(f)
                    f.txtUserID.Text = "user1"
                    TestEnv.AnswerMessageBox(DialogResult.OK,
                        Sub(t)
                            emptyWarning = t
                            TestEnv.WhenOpen(Of NinshoForm)(
                                Sub(f2)
                                    f2.txtSerialNo1.Text = "SERIAL"
                                    TestEnv.AnswerMessageBox(DialogResult.OK, Sub(t2) shown = t2)
                                    f2.cmdNinsho.PerformClick()
                                End Sub)
                        End Sub)
                    f.cmdNinsho.PerformClick()
                End Sub)
            Dim start As New AppInitForm
            start.Show()
            Assert.True(TestEnv.WaitFor(Function() start.IsDisposed))
            Assert.Contains("ユーザーIDとシリアルNo.を入力してください。", emptyWarning)
            Assert.Contains("一致しません", shown)
            Assert.Contains("ソフトを終了します。", shown)
            Assert.Single(posts)
            Assert.Contains("UserID=USER1", posts(0))
            Assert.Contains("Action=activate", posts(0))
            Assert.False(Application.OpenForms.OfType(Of MainForm).Any())
        End Using
    End Sub

End Class
