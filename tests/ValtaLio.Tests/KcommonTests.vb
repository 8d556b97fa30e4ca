Imports System.Data.SQLite
Imports System.Net

' The Kcommon replacement as the program uses it: registry, log, mail, Shift-JIS records, errors.
Public Class KcommonTests

    ''' <summary>Runs action; any MessageBox it opens is closed and its text given back.</summary>
    Private Shared Function MessageDuring(action As Action) As String
        ' Runs action on the calling thread while a forms timer polls every 50 ms; a modal
        ' MessageBox keeps pumping messages, so Tick still fires while the box is open and can
        ' close it, which lets action return.
        Dim seen As String = Nothing
        Using tm As New Timer With {.Interval = 50}
            AddHandler tm.Tick,
                Sub()
                    ' Boxes are found by type name, and their text is read from the private field
                    ' msgbox_text, so this works only where MessageBox is an open Form of that
                    ' shape; ToArray copies the list because closing a form changes OpenForms.
                    For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Visible AndAlso x.GetType().Name.Contains("MessageBox")).ToArray()
                        seen = CStr(TestEnv.GetPrivate(f, "msgbox_text"))
                        f.Close()
                    Next
                End Sub
            tm.Start()
            action()
        End Using
        ' Returns Nothing when no box appeared; with several boxes, it returns the text of the
        ' last one closed.
        Return seen
    End Function

    ''' <summary>All of the program's log files, read together.</summary>
    Private Shared Function LogText() As String
        Dim dir = LogCom.GetLogDirPath()
        ' Returns an empty string when the folder is missing, so a Contains check fails instead of
        ' throwing.
        Return If(IO.Directory.Exists(dir), String.Concat(IO.Directory.GetFiles(dir).Select(AddressOf IO.File.ReadAllText)), "")
    End Function

    <Fact>
    Public Sub LoginSettingsAreStoredAndShownOnReopening()
        ' Not in a Using: the set button itself must close and dispose the form, as the assert
        ' below checks.
        Dim f As New LoginSetForm
        f.Show()
        ' The surrounding spaces do not come back; the reopened form shows "87654321".
        f.txtKanyushaNo.Text = " 87654321 "
        f.txtAnshoNo.Text = "4321"
        f.txtNinsyoPassword.Text = "ninsho-pw"
        f.txtTohyoPassword.Text = "tohyo-pw"
        f.cmdSetei.PerformClick()
        Assert.True(f.IsDisposed)
        ' The PIN and the passwords are not stored as typed.
        Dim stored = {"AnshoNo", "NinsyoPassword", "TohyoPassword"}.Select(Function(n) RegistryCom.GetCurrentUserRegistry(REG_LOGIN_SUBKEY, n, ""))
        ' Intersect is empty only if no stored value equals any of the three typed texts.
        Assert.Empty(stored.Intersect({"4321", "ninsho-pw", "tohyo-pw"}))
        Using g As New LoginSetForm
            g.Show()
            Assert.Equal({"87654321", "4321", "ninsho-pw", "tohyo-pw"}, {g.txtKanyushaNo.Text, g.txtAnshoNo.Text, g.txtNinsyoPassword.Text, g.txtTohyoPassword.Text})
        End Using
    End Sub

    <Fact>
    Public Sub LogMenuFindsTheFolderTheLogIsWrittenTo()
        TestEnv.Init()
        Dim saved = LogCom
        ' A fresh LogCom with a unique name has no log folder yet, which the missing-folder
        ' message needs; the Finally puts the shared one back for the other tests.
        LogCom = New Kcommon.LogCom("ValtaLio-test-" & Guid.NewGuid().ToString("N"))
        Try
            Using main As New MainForm("20261214")
                ' No log yet: the menu says the folder is missing.
                Assert.Equal("データフォルダがありません。", MessageDuring(Sub() main.ToolStripMenuItem1.PerformClick()))
                ' Once written, the log is in the folder the menu opens (WindowTests follows the opening).
                LogCom.LogFileWrite("log menu test")
                Assert.Contains("log menu test", LogText())
            End Using
        Finally
            LogCom = saved
        End Try
    End Sub

    <Fact>
    Public Sub TestMailReachesTheSmtpServer()
        ' The listener takes a free port from 999 down.
        Dim listener As Sockets.TcpListener = Nothing
        ' Start throws SocketException on a port that is in use or not allowed, leaving listener
        ' as Nothing, and the loop then tries the next port down.
        Dim port = 999
        Do
            Try
                listener = New Sockets.TcpListener(IPAddress.Loopback, port)
                listener.Start()
            Catch ex As Sockets.SocketException
                listener = Nothing
                port -= 1
            End Try
        Loop While listener Is Nothing
        Dim received As New Text.StringBuilder
        ' A minimal SMTP server for one client: it greets with 220, answers 250 to each command
        ' and 354 to DATA, sends 250 once a lone "." ends the body, and sends 221 on QUIT.
        Threading.Tasks.Task.Run(
            Sub()
                Try
                    Using c = listener.AcceptTcpClient(), s = c.GetStream(), r As New IO.StreamReader(s), w As New IO.StreamWriter(s) With {.AutoFlush = True, .NewLine = vbCrLf}
                        w.WriteLine("220 test")
                        Dim inData = False
                        Do
                            Dim line = r.ReadLine()
                            If line Is Nothing Then Exit Do
                            ' Lines are added under a lock because the test thread reads the
                            ' builder while this thread writes to it.
                            SyncLock received
                                received.AppendLine(line)
                            End SyncLock
                            If inData Then
                                If line = "." Then inData = False : w.WriteLine("250 OK")
                            ElseIf line.StartsWith("DATA") Then
                                inData = True : w.WriteLine("354 go on")
                            ElseIf line.StartsWith("QUIT") Then
                                w.WriteLine("221 bye") : Exit Do
                            Else
                                w.WriteLine("250 OK")
                            End If
                        Loop
                    End Using
                Catch
                End Try
            End Sub)
        Try
            Using f As New MailSetForm
                f.Show()
                f.chkSmtpMail.Checked = True
                f.txtMailAddressTo.Text = "to@example.com"
                f.txtMailAddressFrom.Text = "from@example.com"
                f.txtSmtpServer.Text = "127.0.0.1"
                f.txtSmtpServerAccount.Text = "account"
                f.txtSmtpServerPassword.Text = "password"
                f.txtSmtpPortNo.Text = CStr(port)
                Assert.Contains("メールを送信しました", MessageDuring(Sub() f.cmdMailTest.PerformClick()))
            End Using
            ' The box may close before the server has read the whole session, so the test waits
            ' for QUIT before checking.
            Assert.True(TestEnv.WaitFor(Function() received.ToString().Contains("QUIT")))
            Dim mail = received.ToString()
            Assert.Contains("MAIL FROM:<from@example.com>", mail)
            Assert.Contains("RCPT TO:<to@example.com>", mail)
            Assert.Contains("Subject:", mail)
        Finally
            ' Stopping the listener also ends an AcceptTcpClient that is still waiting, and the
            ' empty Catch swallows its exception.
            listener.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub HandbookTermIsSlicedByShiftJisBytes()
        TestEnv.Init()
        ' Fixed-width records: the 養成期 is bytes 192-194, after a name of double-byte characters.
        Using cn = DBManager.GetConnectDB(), cmd = cn.CreateCommand()
            ' INSERT OR REPLACE lets the three records be rewritten on every run; period 9901
            ' keeps them apart from the sample's periods.
            cmd.CommandText = "INSERT OR REPLACE INTO FanTecho (kikan,torokuBango,naiyo) VALUES('9901',@t,@n)"
            For Each r In {("9001", "104"), ("9002", "118"), ("9003", "   ")}
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@t", r.Item1)
                ' Counted in Shift-JIS bytes, "9001" is 4, the eight full-width name characters
                ' are 16 and the seven half-width katakana are 7, so 27 + 164 spaces = 191 and the
                ' term takes bytes 192-194; counted in characters, it would begin at 184.
                cmd.Parameters.AddWithValue("@n", r.Item1 & "試験　太郎　　　ｼｹﾝ ﾀﾛｳ" & New String(" "c, 164) & r.Item2 & "1A")
                cmd.ExecuteNonQuery()
            Next
        End Using
        Using main As New MainForm("20261214")
            ' The result is 118, the larger of 104 and 118, with the blank term of 9003 not
            ' counted.
            Assert.Equal(118, CInt(TestEnv.CallPrivate(main, "GetMaxYoseiki", "9901")))
        End Using
    End Sub

    <Fact>
    Public Sub ErrorIsLoggedAndTheProgramRunsOnWhenTheMailFails()
        Dim id = Guid.NewGuid().ToString("N")
        ' Splitting on the message gives one more piece than there are occurrences, so comparing
        ' the counts before and after ignores lines that earlier runs left; the unique id does the
        ' same for the other asserts.
        Dim failures = Function() LogText().Split({"エラーメールの送信に失敗しました"}, StringSplitOptions.None).Length
        Dim before = failures()
        Exception_Shori(New InvalidOperationException("error " & id))
        Assert.Contains("error " & id, LogText())
        ' The mail to the configured server fails in the background and is logged; nothing ends.
        Assert.True(TestEnv.WaitFor(Function() failures() > before))
        ' Known betting-site messages are dropped; during an automatic run only the log is written.
        Exception_Shori(New Exception("購入残高が不足 " & id & " dropped"))
        AutoRunningFlg = "1"
        Try
            Exception_Shori(New Exception("auto " & id))
        Finally
            ' Restored in the Finally so that later code does not run with the flag still set.
            AutoRunningFlg = "0"
        End Try
        Assert.DoesNotContain(id & " dropped", LogText())
        ' This is the expected log line for an error raised while AutoRunningFlg is "1".
        Assert.Contains("自動運転中のためダイアログ抑止）：auto " & id, LogText())
    End Sub

End Class
