Imports System.Configuration
Imports System.Net
Imports System.Reflection
Imports System.Text.RegularExpressions

' Shared set-up for the tests: a private database folder, and a driver for modal windows.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Friend Module TestEnv

    Private _Ready As Boolean
    Private ReadOnly _Timers As New List(Of Timer)
    Private _Data As String

    ''' <summary>
    ''' Points the program's database at a fresh folder and creates its tables; closes what an
    ''' earlier test left open. Each test starts with no race programme stored and the shipped
    ''' sample data (days 20261214 and 20261215) in BoatRaceDataFolder.
    ''' </summary>
    Friend Sub Init()
        For Each tm In _Timers
            tm.Dispose()
        Next
        _Timers.Clear()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
            f.Dispose()
        Next
        If Not _Ready Then
            DBManager.DataBasePath = IO.Path.Combine(IO.Path.GetTempPath(), "valtalio-test-" & Guid.NewGuid().ToString("N"))
            _Ready = True
        End If
        DBManager.CheckCreateTable()
        SetDataFolder("data")
        Using cn = DBManager.GetConnectDB(), cmd = cn.CreateCommand()
            cmd.CommandText = "DELETE FROM KaisaiInfo; DELETE FROM RaceInfo; DELETE FROM ShussoHyo"
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Points BoatRaceDataFolder at a copy of the sample data with its days 20261214 and 20261215
    ''' moved to day1 and day2 (by default the day after day1), and its fan handbook periods (2610,
    ''' the one 20261214 falls in, and 2604 before it) to day1's period and the one before.
    ''' </summary>
    Friend Sub SampleDays(day1 As String, Optional day2 As String = Nothing)
        Dim d = Date.ParseExact(day1, "yyyyMMdd", Nothing)
        Dim p = New Date(d.Year, 11, 1)     ' day1's period begins on the last 1 November or 1 May
        Do While p > d : p = p.AddMonths(-6) : Loop
        Dim map As New Dictionary(Of String, String) From {{"20261214", day1}, {"20261215", If(day2, Format(d.AddDays(1), "yyyyMMdd"))}}
        For Each back In {0, -6}
            Dim sample = Period(New Date(2026, 11, 1).AddMonths(back)), moved = Period(p.AddMonths(back))
            map(sample(0)) = moved(0) : map(sample(1)) = moved(1)
        Next
        If _Data IsNot Nothing Then IO.Directory.Delete(_Data, True)
        _Data = IO.Path.Combine(DBManager.DataBasePath, "data-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(_Data)
        Dim sjis = Text.Encoding.GetEncoding(932)
        ' In the sample each key occurs only with that meaning; all are replaced at once.
        For Each f In IO.Directory.GetFiles(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data"))
            IO.File.WriteAllText(IO.Path.Combine(_Data, IO.Path.GetFileName(f)),
                                 Regex.Replace(IO.File.ReadAllText(f, sjis), String.Join("|", map.Keys.Select(AddressOf Regex.Escape)), Function(m) map(m.Value)), sjis)
        Next
        SetDataFolder(_Data)
    End Sub

    ''' <summary>The fan handbook period beginning on p (1 May or 1 November) as the sample writes
    ''' it: its code opening a FanTecho line (2604$|), and its year, half and counted days inside
    ''' the record (2026 1 20251101 20260430).</summary>
    Private Function Period(p As Date) As String()
        Dim half = If(p.Month = 5, "1", "2")
        Return {Format(p, "yy") & If(half = "1", "04", "10") & "$|", Format(p, "yyyy") & half & Format(p.AddMonths(-6), "yyyyMMdd") & Format(p.AddDays(-1), "yyyyMMdd")}
    End Function

    ''' <summary>Changes the setting where Mono keeps it: AppSettings is rebuilt from the loaded configuration on each read.</summary>
    Private Sub SetDataFolder(dir As String)
        Dim configSystem = GetType(ConfigurationManager).GetField("configSystem", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        Dim config = configSystem.GetType().GetProperty("Configuration", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(configSystem)
        config.AppSettings.Settings("BoatRaceDataFolder").Value = dir
    End Sub

    ''' <summary>
    ''' Calls handler with the first visible form of type T (a MessageBox when T is Form and
    ''' name is "MessageBox") once it is open, from the UI thread's message loop.
    ''' </summary>
    Friend Sub WhenOpen(Of T As Form)(handler As Action(Of T), Optional typeName As String = Nothing)
        Dim tm As New Timer With {.Interval = 50}
        _Timers.Add(tm)
        AddHandler tm.Tick,
            Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                    If TypeOf f Is T AndAlso f.Visible AndAlso (typeName Is Nothing OrElse f.GetType().Name.Contains(typeName)) Then
                        tm.Stop()
                        tm.Dispose()
                        handler(DirectCast(f, T))
                        Exit For
                    End If
                Next
            End Sub
        tm.Start()
    End Sub

    ''' <summary>Answers the next MessageBox with result, and hands its text to seen.</summary>
    Friend Sub AnswerMessageBox(result As DialogResult, Optional seen As Action(Of String) = Nothing)
        WhenOpen(Of Form)(
            Sub(f)
                Dim textField = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                If seen IsNot Nothing Then seen(CStr(textField.GetValue(f)))
                f.DialogResult = result
                f.Close()
            End Sub, "MessageBox")
    End Sub

    ''' <summary>Runs the message loop until done() or the time runs out.</summary>
    Friend Function WaitFor(done As Func(Of Boolean), Optional seconds As Integer = 20) As Boolean
        Dim limit = Now.AddSeconds(seconds)
        Do Until done()
            If Now > limit Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return True
    End Function

    ''' <summary>Calls a private method of the program's object.</summary>
    Friend Function CallPrivate(target As Object, name As String, ParamArray args As Object()) As Object
        Return target.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(target, args)
    End Function

    ''' <summary>Reads a private field of the program's object.</summary>
    Friend Function GetPrivate(target As Object, name As String) As Object
        Return target.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(target)
    End Function

End Module
