' Stand-in for the licence server (CommanderLicenseUrl, http://127.0.0.1:8814/).
' The real server cannot be had here. This one reads the POST that AuthenticateDolphin sends
' (UserID, SerialNo, Action, DeviceToken, Version) and always refuses it: it knows no user,
' so its first line is never YDATA.
Imports System.IO
Imports System.Net

Module LicenseServer

    Sub Main(args As String())
        Dim listener As New HttpListener
        listener.Prefixes.Add(If(args.Length > 0, args(0), "http://127.0.0.1:8814/"))
        listener.Start()
        Console.WriteLine("licence stand-in listening; every request is refused")
        Do
            Dim context = listener.GetContext()
            Dim form As String
            Using reader As New StreamReader(context.Request.InputStream)
                form = reader.ReadToEnd()
            End Using
            Console.WriteLine("refused: " & form.Split("&"c)(0))
            Dim body = Text.Encoding.UTF8.GetBytes("NDATA" & vbLf)
            context.Response.ContentType = "text/plain"
            context.Response.OutputStream.Write(body, 0, body.Length)
            context.Response.Close()
        Loop
    End Sub

End Module
