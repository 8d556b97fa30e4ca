Imports System.Net
Imports System.Reflection

' Shared set-up for the tests: a private database folder, and a driver for modal windows.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Friend Module TestEnv

    Private _Ready As Boolean
    Private ReadOnly _Timers As New List(Of Timer)

    ''' <summary>
    ''' Points the program's database at a fresh folder and creates its tables; closes what an
    ''' earlier test left open.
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
