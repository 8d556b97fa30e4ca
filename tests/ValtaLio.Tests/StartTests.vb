Imports System.Net

' The start (AppInitForm) and the licence check, against a server that refuses.
Public Class StartTests

    ''' <summary>Serves one licence reply per request on the address App.config names (or prefix).</summary>
    Private Shared Function LicenceServer(reply As Func(Of String), posts As List(Of String), Optional prefix As String = "http://127.0.0.1:8814/") As HttpListener
        ' An HttpListener on the given prefix, served from a background task; each request's body
        ' is added to posts under a lock and answered with reply() and a line feed.
        Dim listener As New HttpListener
        listener.Prefixes.Add(prefix)
        listener.Start()
        Threading.Tasks.Task.Run(
            Sub()
                Try
                    Do
                        ' GetContext blocks until a request arrives; once the caller's Using stops
                        ' the listener, it throws and the empty Catch ends the task.
                        Dim ctx = listener.GetContext()
                        Using r As New IO.StreamReader(ctx.Request.InputStream)
                            SyncLock posts
                                posts.Add(r.ReadToEnd())
                            End SyncLock
                        End Using
                        ' reply is called for each request, so a test can change what the next
                        ' request gets.
                        Dim b = Text.Encoding.UTF8.GetBytes(reply() & vbLf)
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
        ' Every request gets NDATA, which is a refusal.
        Using srv = LicenceServer(Function() "NDATA", posts)
            Dim shown As String = Nothing
            Dim emptyWarning As String = Nothing
            ' First an empty serial: the warning, the dialog stays; then a refused entry.
            TestEnv.WhenOpen(Of NinshoForm)(
                Sub(f)
                    f.txtUserID.Text = "user1"
                    ' The warning's callback registers the next handler, so the serial is filled
                    ' in only after the blank-serial click has been refused.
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
            ' The start form closes itself after the refusal, and waiting for IsDisposed covers
            ' that.
            Assert.True(TestEnv.WaitFor(Function() start.IsDisposed))
            Assert.Contains("ユーザーIDとシリアルNo.を入力してください。", emptyWarning)
            Assert.Contains("一致しません", shown)
            Assert.Contains("ソフトを終了します。", shown)
            ' There is only one post, so the blank serial never reached the server.
            Assert.Single(posts)
            ' Typed as "user1", the ID is sent upper-cased.
            Assert.Contains("UserID=USER1", posts(0))
            Assert.Contains("Action=activate", posts(0))
            ' After the refusal, no main window is opened.
            Assert.False(Application.OpenForms.OfType(Of MainForm).Any())
        End Using
    End Sub

    <Fact>
    Public Sub EachRefusalStatusGivesItsMessage()
        Dim posts As New List(Of String)
        Dim reply As String = Nothing
        Using srv = LicenceServer(Function() reply, posts)
            ' Each reply is paired with a part of its message; an empty reply gives the same
            ' message as NDATA.
            For Each c In {("DELETED", "削除されています"), ("DISABLED$|0", "無効になっています"), ("SERIAL_CHANGED", "シリアルNo.が変更されました"),
                           ("EXPIRED", "有効期限が切れています"), ("ALREADY_ACTIVE", "既に認証済みです"), ("NDATA", "一致しません"), ("", "一致しません")}
                reply = c.Item1
                Assert.False(AuthenticateDolphin("USER1", "SERIAL", True))
                Assert.Contains(c.Item2, LicenseFailureMessage)
            Next
            ' RESET refuses with no message of its own; a re-check (save False) posts Action=check.
            reply = "RESET"
            Assert.False(AuthenticateDolphin("USER1", "SERIAL", False))
            Assert.Equal("", LicenseFailureMessage)
            ' Seven refusals plus RESET make eight posts, with RESET's at index 7.
            Assert.Equal(8, posts.Count)
            Assert.Contains("Action=check", posts(7))
        End Using
    End Sub

    <Fact>
    Public Sub NoActivationOrDisallowedUrlNeverContactsServer()
        Dim posts As New List(Of String)
        ' Port 0 lets the system choose a free port; the listener is stopped at once so the second
        ' server can take that port.
        Dim free As New Sockets.TcpListener(IPAddress.Loopback, 0)
        free.Start()
        Dim port = CType(free.LocalEndpoint, IPEndPoint).Port
        free.Stop()
        ' The setting as ConfigurationManager keeps it (Mono rebuilds AppSettings from the cached
        ' exe configuration on each read); reached by name, the test project has no System.Configuration.
        Dim cm = Type.GetType("System.Configuration.ConfigurationManager, System.Configuration, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")
        cm.GetProperty("AppSettings").GetValue(Nothing)
        Dim setting = TestEnv.GetPrivate(cm.GetField("configSystem", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing), "cfg").AppSettings.Settings("CommanderLicenseUrl")
        Dim saved As String = setting.Value
        ' Servers on both the default prefix and the free port record into one list, so the
        ' Assert.Empty at the end shows that none of the URLs below made a request.
        Using srv = LicenceServer(Function() "NDATA", posts), other = LicenceServer(Function() "NDATA", posts, "http://127.0.0.1:" & port & "/")
            ' Nothing stored: GetUserInfo fails before any request, whatever ID it is given.
            Assert.False(GetUserInfo(Nothing, ""))
            Assert.False(GetUserInfo(Nothing, "USER1"))
            Try
                ' Each value must be refused without a request: another port, credentials in the
                ' address, another scheme, no scheme and an empty value.
                For Each url In {"http://127.0.0.1:" & port & "/", "http://u:p@127.0.0.1:8814/", "ftp://127.0.0.1:8814/", "127.0.0.1:8814", ""}
                    setting.Value = url
                    Assert.False(AuthenticateDolphin("USER1", "SERIAL", True))
                    Assert.Contains("接続できません", LicenseFailureMessage)
                Next
            Finally
                ' The original setting is put back even if an assert fails.
                setting.Value = saved
            End Try
            Assert.Empty(posts)
        End Using
    End Sub

End Class
