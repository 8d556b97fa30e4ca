Imports System.IO
Imports System.Net

' The jobs that read the program's data server (import, messages, venue links) and the export,
' against a loopback static file server standing in for www.boatdata.example.
Public Class DataServerTests

    ''' <summary>
    ''' Import stops answering message boxes once it sees this text, so it marks the end of one
    ''' import run.
    ''' </summary>
    Private Const DONE As String = "データ取込が終了しました。"
    ''' <summary>
    ''' Counts December 2026 rows in KaisaiInfo and ShussoHyo as "a/b", so a single string compares
    ''' the whole month before and after an import; a full import gives "6/432".
    ''' </summary>
    Private Const ROWS As String = "SELECT (SELECT COUNT(*) FROM KaisaiInfo WHERE kaisaibi LIKE '202612%') || '/' || (SELECT COUNT(*) FROM ShussoHyo WHERE kaisaibi LIKE '202612%')"
    ''' <summary>
    ''' Climbs five folders up from the test binary's folder to the repository's stubs/www, the tree
    ''' that Serve publishes.
    ''' </summary>
    Private Shared ReadOnly Www As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../../stubs/www"))

    ''' <summary>Serves the files under root on a free loopback port (its base URL: Prefixes(0)).</summary>
    Private Shared Function Serve(root As String) As HttpListener
        ' Binding port 0 lets the system choose a free loopback port; the probe is stopped before
        ' Start so the HttpListener can take that port.
        Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim l As New HttpListener
        l.Prefixes.Add("http://127.0.0.1:" & CType(probe.LocalEndpoint, IPEndPoint).Port & "/")
        probe.Stop()
        l.Start()
        ' Runs on a pool thread so the test thread stays free to drive the forms; when the
        ' listener is disposed, GetContext throws and the empty Catch ends the loop.
        Threading.Tasks.Task.Run(
            Sub()
                Try
                    Do
                        Dim ctx = l.GetContext()
                        ' The URL path without its leading slash is joined to root, so
                        ' /kyotei/data/kt202612.lzh is read from root/kyotei/data/kt202612.lzh.
                        Dim file = Path.Combine(root, ctx.Request.Url.AbsolutePath.TrimStart("/"c))
                        If IO.File.Exists(file) Then
                            Dim b = IO.File.ReadAllBytes(file)
                            ctx.Response.OutputStream.Write(b, 0, b.Length)
                        Else
                            ' Missing files answer 404, which gives the program a real failed
                            ' download, as StartLoadsVenueLinks needs.
                            ctx.Response.StatusCode = 404
                        End If
                        ctx.Response.Close()
                    Loop
                Catch
                End Try
            End Sub)
        Return l
    End Function

    ''' <summary>Opens DataImportForm as MainForm does behind the gate, imports every listed month
    ''' from the server, and returns the texts of the message boxes it showed.</summary>
    Private Shared Function Import(server As HttpListener) As List(Of String)
        ' The program then downloads the month archives from this server's kyotei/data/ folder
        ' instead of the real site.
        URL_KYOTEI_IMP_DATA = server.Prefixes.First() & "kyotei/data/"
        ' The list of months the form offers comes from the served import_datalist.dat, stored in
        ' the registry as the program stores it.
        RegistryCom.SaveCurrentUserRegistry(REG_USER_INFO, "DataImportList", File.ReadAllText(Path.Combine(Www, "kyotei/data/import_datalist.dat")))
        Dim seen As New List(Of String)
        ' answer re-arms itself after each box until DONE appears, so every box is answered OK and
        ' its text recorded, in order, with DONE last.
        Dim answer As Action = Nothing
        answer = Sub() TestEnv.AnswerMessageBox(DialogResult.OK,
                                                Sub(t)
                                                    seen.Add(t)
                                                    If t <> DONE Then answer()
                                                End Sub)
        ' The callback runs once the dialog is open; ShowDialog below blocks until the callback's
        ' Close.
        TestEnv.WhenOpen(Of DataImportForm)(
            Sub(f)
                f.cmdAllCheckON.PerformClick()
                answer()
                f.cmdImport.PerformClick()
                ' Waits at most 60 seconds; if DONE never comes, the form is closed anyway and the
                ' caller's assertions judge the texts collected so far.
                TestEnv.WaitFor(Function() seen.Contains(DONE), 60)
                f.Close()
            End Sub)
        Using frm As New DataImportForm
            frm.ShowDialog()
        End Using
        Return seen
    End Function

    ''' <summary>Packs the four data files of folder into the month's archive under root.</summary>
    Private Shared Sub Pack(folder As String, root As String)
        Directory.CreateDirectory(Path.Combine(root, "kyotei/data"))
        ' The four file names are relative, so they are taken from folder, the working directory,
        ' and stored as kt202612.lzh, the archive the import fetches.
        Using p = Process.Start(New ProcessStartInfo("jlha", "cq " & Path.Combine(root, "kyotei/data/kt202612.lzh") & " ExportDateInfo.dat KaisaiInfo.dat RaceInfo.dat ShussoHyo.dat") With {.WorkingDirectory = folder, .UseShellExecute = False})
            p.WaitForExit()
        End Using
    End Sub

    <Fact>
    Public Sub ImportsMonthFromServer()
        TestEnv.Init()
        Using srv = Serve(Www)
            ' Assert.Single requires exactly one box, the completion message, so any error box
            ' fails the test.
            Assert.Equal(DONE, Assert.Single(Import(srv)))
        End Using
        Assert.Equal("6/432", Scalar(ROWS))
        Assert.Equal("谷口　慎吾", Scalar("SELECT senshuMei FROM ShussoHyo WHERE kaisaibi='20261214' AND kaijyoNo='02' AND raceNo='01' AND teiban='1'"))
        ' The racer records of the month's period were fetched as well.
        Assert.True(CLng(Scalar("SELECT COUNT(*) FROM FanTecho")) > 0)
    End Sub

    <Fact>
    Public Sub BrokenArchiveShowsErrorAndKeepsDatabase()
        TestEnv.Init()
        Using srv = Serve(Www)
            ' A first import fills the month, so before records a non-empty state that the
            ' failures below must leave unchanged.
            Import(srv)
        End Using
        Dim before = Scalar(ROWS)
        Dim root = Path.Combine(Path.GetTempPath(), "broken-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(root, "kyotei/data"))
        File.WriteAllText(Path.Combine(root, "kyotei/data/kt202612.lzh"), "not an archive")
        Using srv = Serve(root)
            Assert.Contains("ファイルの解凍に失敗しました。", Import(srv)(0))
            ' A valid archive with a short ShussoHyo line: the month is rolled back.
            Dim work = Path.Combine(root, "work")
            Directory.CreateDirectory(work)
            File.WriteAllText(Path.Combine(work, "ExportDateInfo.dat"), "20261201,20261231" & vbCrLf)
            File.WriteAllText(Path.Combine(work, "KaisaiInfo.dat"), "20261214$|02$|3$|0$|0$|x" & vbCrLf)
            File.WriteAllText(Path.Combine(work, "RaceInfo.dat"), "")
            ' Four fields, where exported ShussoHyo lines have 35.
            File.WriteAllText(Path.Combine(work, "ShussoHyo.dat"), "20261214$|02$|01$|1" & vbCrLf)
            Pack(work, root)
            ' The short line makes the import show two boxes instead of the single DONE.
            Assert.Equal(2, Import(srv).Count)
        End Using
        Assert.Equal(before, Scalar(ROWS))
    End Sub

    <Fact>
    Public Sub ExportedDaysReimport()
        TestEnv.Init()
        Using srv = Serve(Www)
            Import(srv)
        End Using
        Dim folder As String
        Using f As New DataExportForm
            f.Show()
            ' Backslashes become slashes so the export folder can be read below by plain path
            ' concatenation.
            folder = CStr(TestEnv.GetPrivate(f, "_DataPath")).Replace("\", "/")
            f.oDateFrom.Value = #12/14/2026#
            f.oDateTo.Value = #12/15/2026#
            Dim shown As String = Nothing
            TestEnv.AnswerMessageBox(DialogResult.OK, Sub(t) shown = t)
            f.cmdSTART.PerformClick()
            Assert.Equal("出力が完了しました。", shown)
            ' データフォルダ hands the desktop's opener the export folder (checked outside Mono, which
            ' MONO_IOMAP would let read backslashes).
            Dim dir = WindowTests.Opener()
            f.cmdDir.PerformClick()
            ' test -d exits 0 only when the argument names an existing directory.
            Using p = Process.Start(New ProcessStartInfo("test", "-d """ & WindowTests.Opened(dir, 1).Single() & """") With {.UseShellExecute = False})
                p.WaitForExit()
                Assert.Equal(0, p.ExitCode)
            End Using
        End Using
        Assert.Equal("20261214,20261215", File.ReadAllLines(folder & "/ExportDateInfo.dat").Single())
        Assert.Equal(6, File.ReadAllLines(folder & "/KaisaiInfo.dat").Length)
        Assert.Equal(72, File.ReadAllLines(folder & "/RaceInfo.dat").Length)
        ' Every exported ShussoHyo line splits into exactly 35 fields on "$|".
        Assert.Equal({35}, File.ReadAllLines(folder & "/ShussoHyo.dat").Select(Function(l) Split(l, "$|").Length).Distinct())
        ' The export, served as the month's archive, imports back into an emptied table.
        Dim root = Path.Combine(Path.GetTempPath(), "export-" & Guid.NewGuid().ToString("N"))
        Pack(folder, root)
        ' With ShussoHyo empty, the "6/432" below can only come from the reimported export.
        Sql("DELETE FROM ShussoHyo")
        Using srv = Serve(root)
            Assert.Equal(DONE, Assert.Single(Import(srv)))
        End Using
        Assert.Equal("6/432", Scalar(ROWS))
        ' One racer's values checked after the export and reimport round trip.
        Assert.Equal("6.93|3", Scalar("SELECT shukaiTime || '|' || konsetsu11 FROM ShussoHyo WHERE kaisaibi='20261214' AND kaijyoNo='02' AND raceNo='01' AND teiban='1'"))
    End Sub

    <Fact>
    Public Sub InformationShowsServerMessage()
        Using srv = Serve(Www)
            ' The form shows this served file's text as it is.
            URL_MSG_COM = srv.Prefixes.First() & "kyotei/vendor/valtalio/msg_com/com.msg"
            Using f As New InformationForm
                f.Show()
                Assert.Equal(File.ReadAllText(Path.Combine(Www, "kyotei/vendor/valtalio/msg_com/com.msg")), f.txtMsgCom.Text)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub StartLoadsVenueLinks()
        Using srv = Serve(Www), start As New AppInitForm
            ' Each venue's page URL from hp.dat is stored under REG_HP_URL, keyed by venue code;
            ' the asserts below check codes 01 and 24.
            TestEnv.CallPrivate(start, "GetLinkData", srv.Prefixes.First() & "kyotei/kyotei_com_info/hpdata/hp.dat", REG_HP_URL)
            ' A failed download is only logged.
            TestEnv.CallPrivate(start, "GetLinkData", srv.Prefixes.First() & "missing.dat", REG_LIVE1_URL)
        End Using
        Assert.Equal("https://www.boatrace.jp/owpc/pc/data/stadium?jcd=01", RegistryCom.GetCurrentUserRegistry(REG_HP_URL, "01", ""))
        Assert.Equal("https://www.boatrace.jp/owpc/pc/data/stadium?jcd=24", RegistryCom.GetCurrentUserRegistry(REG_HP_URL, "24", ""))
    End Sub

End Class
