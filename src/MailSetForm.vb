' Lets the user turn SMTP mail notifications on or off, choose which timing checkboxes apply, and
' enter the To and From addresses, SMTP server, login account, password and port. The constructor
' fills each saved setting from the current user's registry under REG_MAIL_SUBKEY, and
' cmdSet_Click writes them back through SaveReg and then closes the form. CheckMailAddress and
' CheckSmtpServer serve both the test-send path and the save path. Each returns 1 on failure,
' after focusing the bad field and showing a message, and 0 on success, and callers stop at the
' first 1. chkSmtpMail_CheckedChanged greys out or re-enables the mail fields and the test button
' to follow the main checkbox.
Option Explicit On

Imports System.Text.RegularExpressions

Friend Class MailSetForm

    Private Sub frmMailSet_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Only the icon is set at load; the constructor has already filled every field value.
        Me.Icon = My.Resources.SoftIcon
    End Sub

    ''' <summary>
    ''' Validates the fields, then sends one fixed test message through Kcommon.MailCom.SmtpSend,
    ''' built from the trimmed field values. The subject is APP_NAME followed by a fixed test-mail
    ''' suffix. A failed check exits here without a message of its own, because the check function
    ''' has already shown one. Any exception from the port conversion or from the send lands in the
    ''' Catch, which shows the failure text plus ex.Message instead of the success box.
    ''' </summary>
    Private Sub SendMailTest()
        Try
            ' Addresses are checked before the server, so when an address fails the server check
            ' never runs and the user fixes fields in form order.
            If CheckMailAddress() = 1 Then Exit Sub

            If CheckSmtpServer() = 1 Then Exit Sub

            Dim strSendTo As String
            strSendTo = Trim$(Me.txtMailAddressTo.Text)

            Dim strSendFrom As String
            strSendFrom = Trim$(Me.txtMailAddressFrom.Text)

            Dim strSmtpServerName As String
            strSmtpServerName = Trim$(Me.txtSmtpServer.Text)

            Dim strSmtpServerLoginAccount As String
            strSmtpServerLoginAccount = Trim$(Me.txtSmtpServerAccount.Text)

            Dim strSmtpServerLoginPassword As String
            strSmtpServerLoginPassword = Trim$(Me.txtSmtpServerPassword.Text)

            Dim iSmtpServerPortNo As Integer
            ' CheckSmtpServer has already required non-blank text that IsNumeric accepts and CInt
            ' can convert. Fractional text still gets through and is rounded here, for example
            ' "25.5" becomes 26.
            iSmtpServerPortNo = CInt(Trim$(Me.txtSmtpPortNo.Text))

            Dim objMail As New Kcommon.MailCom
            ' Subject and body are fixed text; only the connection and address values come from
            ' the form.
            Call objMail.SmtpSend(strSmtpServerName, iSmtpServerPortNo,
                    strSmtpServerLoginAccount, strSmtpServerLoginPassword,
                    strSendFrom, strSendTo,
                    APP_NAME & " お知らせテストメール",
                    "テストメールです",
                    "")

            ' Reached only when SmtpSend returns without throwing, which shows the call completed
            ' but not that the message arrived, hence the prompt to check the inbox.
            Call MsgBoxTop("メールを送信しました。メールが届いたかご確認ください。", APP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

        Catch ex As Exception
            Call MsgBoxTop("メールの送信に失敗しました。" & vbCr & vbCr & ex.Message, APP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub


    ''' <summary>
    ''' The result stays 1 until every test passes. An early Exit Function and an exception caught
    ''' below both leave it at 1, and only reaching the end sets 0. Each failure moves focus to the
    ''' offending box before showing the message, so the user lands on it after closing the dialog.
    ''' </summary>
    Private Function CheckMailAddress() As Integer
        CheckMailAddress = 1

        Try
            ' The blank test trims first, so a value of only spaces counts as empty.
            If Trim$(Me.txtMailAddressTo.Text) = "" Then
                Me.txtMailAddressTo.Focus()
                Call MsgBoxTop("メールアドレス(To)を入力してください。", APP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Exit Function
            End If

            If Regex.IsMatch(Me.txtMailAddressTo.Text,
                             "^[A-Z0-9._%+-]+@[A-Z0-9.-]+\.[A-Z]{2,}$", RegexOptions.IgnoreCase) = False Then
                Me.txtMailAddressTo.Focus()
                Call MsgBoxTop("メールアドレス(To)の形式が正しくありません。", APP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Exit Function
            End If

            If Trim$(Me.txtMailAddressFrom.Text) = "" Then
                Me.txtMailAddressFrom.Focus()
                Call MsgBoxTop("メールアドレス(From)を入力してください。", APP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Exit Function
            End If

            If Regex.IsMatch(Me.txtMailAddressFrom.Text,
                             "^[A-Z0-9._%+-]+@[A-Z0-9.-]+\.[A-Z]{2,}$", RegexOptions.IgnoreCase) = False Then
                Me.txtMailAddressFrom.Focus()
                Call MsgBoxTop("メールアドレス(From)の形式が正しくありません。", APP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Exit Function
            End If

            CheckMailAddress = 0
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Function

    ''' <summary>
    ''' Follows the same 1/0 contract as CheckMailAddress. It tests the server, account, password
    ''' and port in that order, and the first blank or invalid one gets focus and a message.
    ''' </summary>
    Private Function CheckSmtpServer() As Integer
        CheckSmtpServer = 1

        Dim strSmtpServerName As String
        strSmtpServerName = Trim$(Me.txtSmtpServer.Text)

        Dim strSmtpServerLoginAccount As String
        strSmtpServerLoginAccount = Trim$(Me.txtSmtpServerAccount.Text)

        Dim strSmtpServerLoginPassword As String
        strSmtpServerLoginPassword = Trim$(Me.txtSmtpServerPassword.Text)

        Try
            ' Trimmed text is tested here as in the address checks, so a field of only spaces is
            ' treated as blank.
            If Trim$(Me.txtSmtpServer.Text) = "" Then
                Me.txtSmtpServer.Focus()
                Call MsgBoxTop("送信サーバーを入力してください。", APP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Exit Function
            End If

            If Trim$(Me.txtSmtpServerAccount.Text) = "" Then
                Me.txtSmtpServerAccount.Focus()
                Call MsgBoxTop("送信サーバーのログインアカウント名を入力してください。", APP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Exit Function
            End If

            If Trim$(Me.txtSmtpServerPassword.Text) = "" Then
                Me.txtSmtpServerPassword.Focus()
                Call MsgBoxTop("送信サーバーのログインパスワードを入力してください。", APP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Exit Function
            End If

            ' The port box is a NumericUpDown limited to 0 to 65535 by the designer. These checks
            ' only see its text, which can be blank after the user clears it.
            If Trim$(Me.txtSmtpPortNo.Text) = "" Then
                Me.txtSmtpPortNo.Focus()
                Call MsgBoxTop("送信サーバーのポート番号を入力してください。", APP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Exit Function
            End If
            ' IsNumeric accepts forms such as "25.5", so passing this test alone does not yet
            ' prove the text fits an Integer.
            If IsNumeric(Me.txtSmtpPortNo.Text) = False Then
                Me.txtSmtpPortNo.Focus()
                Call MsgBoxTop("送信サーバーのポート番号は数値を入力してください。", APP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Exit Function
            End If

            Dim iSmtpServerPortNo As Integer
            ' The conversion also acts as a range check. Text that IsNumeric accepts but an
            ' Integer cannot hold, such as "9999999999", makes CInt throw. The Catch then reports
            ' it through Exception_Shori, and the function still returns 1.
            iSmtpServerPortNo = CInt(Trim$(Me.txtSmtpPortNo.Text))

            CheckSmtpServer = 0

        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Function

    ''' <summary>
    ''' Writes each setting to the current user's registry under REG_MAIL_SUBKEY, using the same
    ''' value names the constructor reads. Checkboxes are stored as "1" or "0" and text boxes as
    ''' typed, without trimming. An exception stops the remaining writes and is passed to
    ''' Exception_Shori, so values written before it stay saved.
    ''' </summary>
    Private Sub SaveReg()
        Try
            If Me.chkSmtpMail.CheckState = CheckState.Checked Then
                Call RegistryCom.SaveCurrentUserRegistry(REG_MAIL_SUBKEY, "SmtpMail", "1")
            Else
                Call RegistryCom.SaveCurrentUserRegistry(REG_MAIL_SUBKEY, "SmtpMail", "0")
            End If

            Call RegistryCom.SaveCurrentUserRegistry(REG_MAIL_SUBKEY, "MailAddressTo", Me.txtMailAddressTo.Text)
            Call RegistryCom.SaveCurrentUserRegistry(REG_MAIL_SUBKEY, "MailAddressFrom", Me.txtMailAddressFrom.Text)
            Call RegistryCom.SaveCurrentUserRegistry(REG_MAIL_SUBKEY, "SmtpServer", Me.txtSmtpServer.Text)
            Call RegistryCom.SaveCurrentUserRegistry(REG_MAIL_SUBKEY, "SmtpServerAccount", Me.txtSmtpServerAccount.Text)
            Call RegistryCom.SaveCurrentUserRegistry(REG_MAIL_SUBKEY, "SmtpServerPassword", Me.txtSmtpServerPassword.Text)
            Call RegistryCom.SaveCurrentUserRegistry(REG_MAIL_SUBKEY, "SmtpPortNo", Me.txtSmtpPortNo.Text)

            If Me.chkMailTiming1_1.CheckState = CheckState.Checked Then
                Call RegistryCom.SaveCurrentUserRegistry(REG_MAIL_SUBKEY, "MailTiming1_1", "1")
            Else
                Call RegistryCom.SaveCurrentUserRegistry(REG_MAIL_SUBKEY, "MailTiming1_1", "0")
            End If
            If Me.chkMailTiming1_2.CheckState = CheckState.Checked Then
                Call RegistryCom.SaveCurrentUserRegistry(REG_MAIL_SUBKEY, "MailTiming1_2", "1")
            Else
                Call RegistryCom.SaveCurrentUserRegistry(REG_MAIL_SUBKEY, "MailTiming1_2", "0")
            End If
            If Me.chkMailTiming1_3.CheckState = CheckState.Checked Then
                Call RegistryCom.SaveCurrentUserRegistry(REG_MAIL_SUBKEY, "MailTiming1_3", "1")
            Else
                Call RegistryCom.SaveCurrentUserRegistry(REG_MAIL_SUBKEY, "MailTiming1_3", "0")
            End If

            If Me.chkMailTiming3_1.CheckState = CheckState.Checked Then
                Call RegistryCom.SaveCurrentUserRegistry(REG_MAIL_SUBKEY, "MailTiming3_1", "1")
            Else
                Call RegistryCom.SaveCurrentUserRegistry(REG_MAIL_SUBKEY, "MailTiming3_1", "0")
            End If
            If Me.chkMailTiming3_2.CheckState = CheckState.Checked Then
                Call RegistryCom.SaveCurrentUserRegistry(REG_MAIL_SUBKEY, "MailTiming3_2", "1")
            Else
                Call RegistryCom.SaveCurrentUserRegistry(REG_MAIL_SUBKEY, "MailTiming3_2", "0")
            End If
            If Me.chkMailTiming3_3.CheckState = CheckState.Checked Then
                Call RegistryCom.SaveCurrentUserRegistry(REG_MAIL_SUBKEY, "MailTiming3_3", "1")
            Else
                Call RegistryCom.SaveCurrentUserRegistry(REG_MAIL_SUBKEY, "MailTiming3_3", "0")
            End If

        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reads every setting back after InitializeComponent, which must run first because it creates
    ''' the controls being filled. A checkbox is checked only when its stored value is exactly "1";
    ''' "0" or any other text leaves it unchecked.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' Assigning CheckState here raises CheckedChanged only when it differs from the designer's
        ' initial state. When it does, chkSmtpMail_CheckedChanged sets the enabled state and
        ' colours of the mail fields; otherwise those fields keep their designer settings.
        If RegistryCom.GetCurrentUserRegistry(REG_MAIL_SUBKEY, "SmtpMail", Auto.REG_INI_SMTP_MAIL) = "1" Then
            Me.chkSmtpMail.CheckState = CheckState.Checked
        Else
            Me.chkSmtpMail.CheckState = CheckState.Unchecked
        End If

        If RegistryCom.GetCurrentUserRegistry(REG_MAIL_SUBKEY, "MailTiming1_1", Auto.REG_INI_SMTP_MAIL_TIMING1_1) = "1" Then
            Me.chkMailTiming1_1.CheckState = CheckState.Checked
        Else
            Me.chkMailTiming1_1.CheckState = CheckState.Unchecked
        End If
        If RegistryCom.GetCurrentUserRegistry(REG_MAIL_SUBKEY, "MailTiming1_2", Auto.REG_INI_SMTP_MAIL_TIMING1_2) = "1" Then
            Me.chkMailTiming1_2.CheckState = CheckState.Checked
        Else
            Me.chkMailTiming1_2.CheckState = CheckState.Unchecked
        End If
        If RegistryCom.GetCurrentUserRegistry(REG_MAIL_SUBKEY, "MailTiming1_3", Auto.REG_INI_SMTP_MAIL_TIMING1_3) = "1" Then
            Me.chkMailTiming1_3.CheckState = CheckState.Checked
        Else
            Me.chkMailTiming1_3.CheckState = CheckState.Unchecked
        End If
        If RegistryCom.GetCurrentUserRegistry(REG_MAIL_SUBKEY, "MailTiming3_1", Auto.REG_INI_SMTP_MAIL_TIMING3_1) = "1" Then
            Me.chkMailTiming3_1.CheckState = CheckState.Checked
        Else
            Me.chkMailTiming3_1.CheckState = CheckState.Unchecked
        End If
        If RegistryCom.GetCurrentUserRegistry(REG_MAIL_SUBKEY, "MailTiming3_2", Auto.REG_INI_SMTP_MAIL_TIMING3_2) = "1" Then
            Me.chkMailTiming3_2.CheckState = CheckState.Checked
        Else
            Me.chkMailTiming3_2.CheckState = CheckState.Unchecked
        End If
        If RegistryCom.GetCurrentUserRegistry(REG_MAIL_SUBKEY, "MailTiming3_3", Auto.REG_INI_SMTP_MAIL_TIMING3_3) = "1" Then
            Me.chkMailTiming3_3.CheckState = CheckState.Checked
        Else
            Me.chkMailTiming3_3.CheckState = CheckState.Unchecked
        End If

        ' Text values are loaded without validation. CheckMailAddress and CheckSmtpServer test
        ' them only when the user sends a test or saves with SMTP enabled.
        Me.txtMailAddressTo.Text = RegistryCom.GetCurrentUserRegistry(REG_MAIL_SUBKEY, "MailAddressTo", Auto.REG_INI_SMTP_MAIL_ADDRESS_TO)
        Me.txtMailAddressFrom.Text = RegistryCom.GetCurrentUserRegistry(REG_MAIL_SUBKEY, "MailAddressFrom", Auto.REG_INI_SMTP_MAIL_ADDRESS_FROM)
        Me.txtSmtpServer.Text = RegistryCom.GetCurrentUserRegistry(REG_MAIL_SUBKEY, "SmtpServer", Auto.REG_INI_SMTP_MAIL_SERVER)
        Me.txtSmtpServerAccount.Text = RegistryCom.GetCurrentUserRegistry(REG_MAIL_SUBKEY, "SmtpServerAccount", Auto.REG_INI_SMTP_MAIL_SERVER_ACCOUNT)
        Me.txtSmtpServerPassword.Text = RegistryCom.GetCurrentUserRegistry(REG_MAIL_SUBKEY, "SmtpServerPassword", Auto.REG_INI_SMTP_MAIL_SERVER_PASSWORD)
        ' Setting the port box's text from the registry assumes the stored value is a number
        ' within the box's 0 to 65535 range.
        Me.txtSmtpPortNo.Text = RegistryCom.GetCurrentUserRegistry(REG_MAIL_SUBKEY, "SmtpPortNo", Auto.REG_INI_SMTP_MAIL_PORT_NO)
    End Sub

    ''' <summary>
    ''' Keeps the mail fields in step with the main checkbox. Unchecked greys the labels and group
    ''' boxes with FR_COLOR_DEACTIVE, gives the checkbox's own caption FR_COLOR_NORMAL, and disables
    ''' the inputs and the test button. Checked restores FR_COLOR_ACTIVE and enables them.
    ''' Indeterminate matches neither case and changes nothing.
    ''' </summary>
    Private Sub chkSmtpMail_CheckedChanged(sender As Object, e As EventArgs) Handles chkSmtpMail.CheckedChanged
        Try
            Select Case Me.chkSmtpMail.CheckState
                Case CheckState.Unchecked
                    Me.chkSmtpMail.ForeColor = AppProgramAdmin.FR_COLOR_NORMAL
                    Me.lblMailTimingWk1.ForeColor = AppProgramAdmin.FR_COLOR_DEACTIVE
                    Me.lblMailTimingWk2.ForeColor = AppProgramAdmin.FR_COLOR_DEACTIVE
                    Me.lblMailTimingWk3.ForeColor = AppProgramAdmin.FR_COLOR_DEACTIVE
                    Me.lblMailTimingWk4.ForeColor = AppProgramAdmin.FR_COLOR_DEACTIVE
                    Me.lblMailTimingWk5.ForeColor = AppProgramAdmin.FR_COLOR_DEACTIVE
                    Me.chkMailTiming1_1.Enabled = False
                    Me.chkMailTiming1_2.Enabled = False
                    Me.chkMailTiming1_3.Enabled = False
                    Me.chkMailTiming3_1.Enabled = False
                    Me.chkMailTiming3_2.Enabled = False
                    Me.chkMailTiming3_3.Enabled = False
                    Me.lblAddress.ForeColor = AppProgramAdmin.FR_COLOR_DEACTIVE
                    Me.lblAddressTo.ForeColor = AppProgramAdmin.FR_COLOR_DEACTIVE
                    Me.lblAddressFrom.ForeColor = AppProgramAdmin.FR_COLOR_DEACTIVE
                    Me.txtMailAddressTo.Enabled = False
                    Me.txtMailAddressFrom.Enabled = False
                    Me.grpSmtpServer.ForeColor = AppProgramAdmin.FR_COLOR_DEACTIVE
                    Me.lblSmtpServer.ForeColor = AppProgramAdmin.FR_COLOR_DEACTIVE
                    Me.txtSmtpServer.Enabled = False
                    Me.lblSmtpServerSample.ForeColor = AppProgramAdmin.FR_COLOR_DEACTIVE
                    Me.grpSmtpServerAccount.ForeColor = AppProgramAdmin.FR_COLOR_DEACTIVE
                    Me.lblSmtpServerAccount.ForeColor = AppProgramAdmin.FR_COLOR_DEACTIVE
                    Me.txtSmtpServerAccount.Enabled = False
                    Me.lblSmtpServerPassword.ForeColor = AppProgramAdmin.FR_COLOR_DEACTIVE
                    Me.txtSmtpServerPassword.Enabled = False
                    Me.lblSmtpPortNo.ForeColor = AppProgramAdmin.FR_COLOR_DEACTIVE
                    Me.txtSmtpPortNo.Enabled = False
                    Me.lblSmtpPortNoSample.ForeColor = AppProgramAdmin.FR_COLOR_DEACTIVE

                    ' With the test button disabled, SendMailTest cannot be started while SMTP is
                    ' off.
                    Me.cmdMailTest.Enabled = False

                Case CheckState.Checked
                    Me.chkSmtpMail.ForeColor = AppProgramAdmin.FR_COLOR_ACTIVE
                    Me.lblMailTimingWk1.ForeColor = AppProgramAdmin.FR_COLOR_ACTIVE
                    Me.lblMailTimingWk2.ForeColor = AppProgramAdmin.FR_COLOR_ACTIVE
                    Me.lblMailTimingWk3.ForeColor = AppProgramAdmin.FR_COLOR_ACTIVE
                    Me.lblMailTimingWk4.ForeColor = AppProgramAdmin.FR_COLOR_ACTIVE
                    Me.lblMailTimingWk5.ForeColor = AppProgramAdmin.FR_COLOR_ACTIVE
                    Me.chkMailTiming1_1.Enabled = True
                    Me.chkMailTiming1_2.Enabled = True
                    Me.chkMailTiming1_3.Enabled = True
                    Me.chkMailTiming3_1.Enabled = True
                    Me.chkMailTiming3_2.Enabled = True
                    Me.chkMailTiming3_3.Enabled = True
                    Me.lblAddress.ForeColor = AppProgramAdmin.FR_COLOR_ACTIVE
                    Me.lblAddressTo.ForeColor = AppProgramAdmin.FR_COLOR_ACTIVE
                    Me.lblAddressFrom.ForeColor = AppProgramAdmin.FR_COLOR_ACTIVE
                    Me.txtMailAddressTo.Enabled = True
                    Me.txtMailAddressFrom.Enabled = True
                    Me.grpSmtpServer.ForeColor = AppProgramAdmin.FR_COLOR_ACTIVE
                    Me.lblSmtpServer.ForeColor = AppProgramAdmin.FR_COLOR_ACTIVE
                    Me.txtSmtpServer.Enabled = True
                    Me.lblSmtpServerSample.ForeColor = AppProgramAdmin.FR_COLOR_ACTIVE
                    Me.grpSmtpServerAccount.ForeColor = AppProgramAdmin.FR_COLOR_ACTIVE
                    Me.lblSmtpServerAccount.ForeColor = AppProgramAdmin.FR_COLOR_ACTIVE
                    Me.txtSmtpServerAccount.Enabled = True
                    Me.lblSmtpServerPassword.ForeColor = AppProgramAdmin.FR_COLOR_ACTIVE
                    Me.txtSmtpServerPassword.Enabled = True
                    Me.lblSmtpPortNo.ForeColor = AppProgramAdmin.FR_COLOR_ACTIVE
                    Me.txtSmtpPortNo.Enabled = True
                    Me.lblSmtpPortNoSample.ForeColor = AppProgramAdmin.FR_COLOR_ACTIVE

                    Me.cmdMailTest.Enabled = True

            End Select

        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Closing here skips SaveReg, so edits made in this session are not written to the registry.
    ''' </summary>
    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The button is disabled during the send to block a second click. SendMailTest catches its own
    ''' exceptions, so the re-enable below runs after a failed send as well.
    ''' </summary>
    Private Sub cmdMailTest_Click(sender As Object, e As EventArgs) Handles cmdMailTest.Click
        Try
            Me.cmdMailTest.Enabled = False

            Call SendMailTest()

            Me.cmdMailTest.Enabled = True

        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    Private Sub cmdSet_Click(sender As Object, e As EventArgs) Handles cmdSet.Click
        ' Validation runs only when SMTP is on; with it off, the fields are saved as they are,
        ' even if blank or malformed. A failed check returns before SaveReg, which leaves the
        ' registry untouched and the form open.
        If Me.chkSmtpMail.CheckState = CheckState.Checked Then
            If CheckMailAddress() = 1 Then Exit Sub
            If CheckSmtpServer() = 1 Then Exit Sub
        End If

        Call SaveReg()

        ' Close runs once SaveReg returns, including when SaveReg has caught and reported an
        ' exception partway through its writes.
        Me.Close()
    End Sub

End Class
