' On load, fills three text boxes: a common message downloaded as UTF-8 text from a fixed URL, and
' the group and individual messages read from current-user registry values "GroupMsg" and "Msg".
' Each source has its own Try, so a failure blanks only its own box and the other sources still
' load.
Imports System.IO
Imports System.Net

Friend Class InformationForm

    Private Sub frmMsgCom_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.SoftIcon
        Me.Text = AppProgramAdmin.APP_TITLE

        'WebClientオブジェクトの作成
        Try
            ' Both headers come from WebCtl constants and go out with the single OpenRead request.
            Using myWc As New System.Net.WebClient()

                myWc.Headers.Add(WebCtl.WEBCTL_CLIENT_USER_AGENT_HEADERS_NAME, WebCtl.WEBCTL_CLIENT_USER_AGENT_HEADERS_VALUE)
                myWc.Headers.Add(WebCtl.WEBCTL_CLIENT_CONTENT_TYPE_HEADERS_NAME, WebCtl.WEBCTL_CLIENT_CONTENT_TYPE_HEADERS_VALUE)

                'データを送受信するためのストリームを取得する
                Using resStream As Stream = myWc.OpenRead(AppProgramAdmin.URL_MSG_COM)
                    '受信用ストリームを開く
                    'テキストを取得するときは適切なEncoding('UTF-8'など)を指定する
                    Using sr As New StreamReader(resStream, System.Text.Encoding.GetEncoding("UTF-8"))

                        ' The whole response body is read at once, and the nested Using blocks
                        ' dispose the reader, stream and client even when an exception is thrown.
                        Dim resText As String = sr.ReadToEnd()
                        txtMsgCom.Text = resText
                    End Using
                End Using
            End Using

        Catch ex As Exception
            ' Any network or decoding failure leaves this box empty instead of showing an error.
            txtMsgCom.Text = ""
        End Try

        Try
            Dim strVal As String = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_USER_INFO, "GroupMsg", "")
            txtMsgGroup.Text = strVal
        Catch ex As Exception
            txtMsgGroup.Text = ""
        End Try


        Try
            Dim strVal As String = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_USER_INFO, "Msg", "")
            txtMsgInd.Text = strVal
        Catch ex As Exception
            txtMsgInd.Text = ""
        End Try

    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
