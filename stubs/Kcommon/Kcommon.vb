' Replaces the outside library Kcommon (registry settings, log file, type conversion, browser,
' mail and error report helpers). Only what the program calls.
Imports System.IO
Imports System.Net.Mail
Imports Microsoft.Win32

Namespace Global.Kcommon

    ' Values under HKEY_CURRENT_USER\Software\<company>\<app>\<subKey>, always stored as text.
    Public Class RegistryCom
        Private _RootKey As String

        Public Sub New(pCompanyKey As String, pAppKey As String)
            _RootKey = "Software\" & pCompanyKey & "\" & pAppKey & "\"
        End Sub

        Public Function GetCurrentUserRegistry(pSubKey As String, pName As String, pDefault As Object) As String
            Using key As RegistryKey = Registry.CurrentUser.OpenSubKey(_RootKey & pSubKey)
                If key Is Nothing Then Return CStr(pDefault)
                Return CStr(key.GetValue(pName, pDefault))
            End Using
        End Function

        Public Sub SaveCurrentUserRegistry(pSubKey As String, pName As String, pValue As Object)
            Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(_RootKey & pSubKey)
                key.SetValue(pName, CStr(If(pValue, "")))
            End Using
        End Sub
    End Class

    ' One log file a day (yyyyMMdd.log) in <LocalApplicationData>\<appName>\Log.
    Public Class LogCom
        Private Shared _Lock As New Object
        Private _LogDir As String

        Public Sub New(pAppName As String)
            _LogDir = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), pAppName, "Log")
        End Sub

        Public Function GetLogDirPath() As String
            Return _LogDir
        End Function

        Public Sub LogFileWrite(pText As String)
            Dim wNow As DateTime = Now
            SyncLock _Lock
                Directory.CreateDirectory(_LogDir)
                File.AppendAllText(Path.Combine(_LogDir, wNow.ToString("yyyyMMdd") & ".log"),
                                   wNow.ToString("yyyy/MM/dd HH:mm:ss") & " " & pText & Environment.NewLine)
            End SyncLock
        End Sub
    End Class

    ' Shared so that DBAccess.vb can call them unqualified through Imports Kcommon.TypeChangeCom.
    Public Class TypeChangeCom
        Public Shared Function DBNull2Str(pValue As Object) As String
            If pValue Is Nothing OrElse IsDBNull(pValue) Then Return ""
            Return CStr(pValue)
        End Function

        Public Shared Function DBNull2Int(pValue As Object) As Integer
            If Not IsNumeric(pValue) Then Return 0
            Return CInt(pValue)
        End Function

        Public Shared Function str2Int(pText As String) As Integer
            Return DBNull2Int(pText)
        End Function

        ' pLength bytes from the 1-based byte offset pStart of a Shift-JIS record, trimmed.
        Public Shared Function byte2str(pBytes As Byte(), pStart As Integer, pLength As Integer) As String
            pLength = Math.Max(0, Math.Min(pLength, pBytes.Length - pStart + 1))
            Return Text.Encoding.GetEncoding(932).GetString(pBytes, pStart - 1, pLength).Trim()
        End Function
    End Class

    Public Class WebCom
        ' Mono cannot hand a URL or folder to the shell (Win32Exception); xdg-open is the desktop's opener.
        Public Sub WebNavigate1(pUrl As String)
            ' MONO_IOMAP does not reach a started command: a local path gets the system's separator.
            If Not pUrl.Contains("://") Then pUrl = pUrl.Replace("\"c, IO.Path.DirectorySeparatorChar)
            Process.Start("xdg-open", """" & pUrl & """")
        End Sub
    End Class

    Public Class MailCom
        ' Sends one mail on a pool thread; a failure faults the returned Task. pOption is always "".
        Public Function SmtpSend(pServer As String, pPortNo As Integer, pAccount As String, pPassword As String,
                                 pFrom As String, pTo As String, pSubject As String, pBody As String, pOption As String) As Task
            Return Task.Run(Sub()
                                Using client As New SmtpClient(pServer, pPortNo), msg As New MailMessage(pFrom, pTo, pSubject, pBody)
                                    msg.SubjectEncoding = Text.Encoding.UTF8
                                    msg.BodyEncoding = Text.Encoding.UTF8
                                    If pAccount <> "" Then client.Credentials = New Net.NetworkCredential(pAccount, pPassword)
                                    client.Send(msg)
                                End Using
                            End Sub)
        End Function
    End Class

    ' Error report: the exception goes to the log, then by mail in the background. Never throws.
    Public Class ErrorCom
        Public Structure tSmtpMailInfo
            Public toMailAddress As String
            Public fromMailAddress As String
            Public smtpServer As String
            Public smtpServerAccount As String
            Public smtpServerPassword As String
            Public smtpPortNo As Integer
        End Structure

        Private _AppTitle As String
        Private _AppName As String
        Private _UserId As String
        Private _MailInfo As tSmtpMailInfo
        Private _Ex As Exception

        ' pOption1 and pOption2 are always "".
        Public Sub New(pAppTitle As String, pAppName As String, pUserId As String, pMailInfo As tSmtpMailInfo,
                       pEx As Exception, pOption1 As String, pOption2 As String)
            _AppTitle = pAppTitle
            _AppName = pAppName
            _UserId = pUserId
            _MailInfo = pMailInfo
            _Ex = pEx
        End Sub

        ' Returns "1" once the error is in the log, "0" if even the log could not be written.
        ' A failed mail is written to the log too.
        Public Function LogWriteSend() As String
            Dim log As New LogCom(_AppName)
            Dim wText As String = _AppTitle & " エラー（ユーザーID：" & _UserId & "）" & Environment.NewLine & _Ex.ToString()
            Dim wRtn As String = "1"
            Try
                log.LogFileWrite(wText)
            Catch
                wRtn = "0"
            End Try
            Try
                With _MailInfo
                    Call New MailCom().SmtpSend(.smtpServer, .smtpPortNo, .smtpServerAccount, .smtpServerPassword,
                                           .fromMailAddress, .toMailAddress, _AppTitle & " エラー報告", wText, "").ContinueWith(
                        Sub(tk)
                            Try
                                If tk.Exception IsNot Nothing Then log.LogFileWrite("エラーメールの送信に失敗しました：" & tk.Exception.GetBaseException().Message)
                            Catch
                            End Try
                        End Sub)
                End With
            Catch
            End Try
            Return wRtn
        End Function
    End Class

End Namespace
