' While the form loads, it sets the icon and fills txtMsgPay with text downloaded from
' AppProgramAdmin.URL_MSG_TOKUSEN2. The request uses the header names and values held in WebCtl,
' and the reply is decoded as UTF-8. If the download fails, the box is left empty, and the close
' button shuts the form.
Option Explicit On
Option Strict On
Imports System
Partial Class MsgTokusen2Form

    Private Sub frmMsgTokusen2_Load(sender As Object, e As EventArgs) Handles Me.Load

        'フォーム　ICON　設定
        Me.Icon = My.Resources.SoftIcon

        Try

            ' The download is synchronous, so the form waits for the response before it appears.
            ' The nested Using blocks dispose the reader, the stream and the client even when an
            ' exception is thrown.
            Using client As New System.Net.WebClient
                client.Headers.Add(WebCtl.WEBCTL_CLIENT_USER_AGENT_HEADERS_NAME, WebCtl.WEBCTL_CLIENT_USER_AGENT_HEADERS_VALUE)
                client.Headers.Add(WebCtl.WEBCTL_CLIENT_CONTENT_TYPE_HEADERS_NAME, WebCtl.WEBCTL_CLIENT_CONTENT_TYPE_HEADERS_VALUE)
                Using st As System.IO.Stream = client.OpenRead(AppProgramAdmin.URL_MSG_TOKUSEN2)
                    Using sr As New System.IO.StreamReader(st, System.Text.Encoding.GetEncoding("UTF-8"))
                        Dim s As String = sr.ReadToEnd()

                        txtMsgPay.Text = s
                    End Using
                End Using
            End Using


        Catch ex As Exception
            ' Any failure in the request or while reading leaves the text box empty instead of
            ' showing an error; the form still opens.
            txtMsgPay.Text = ""

        End Try

    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

End Class
