' Reshapes a license-authentication dialog into two fields: a user ID prefilled from the current
' user's registry, and a masked serial number. The other controls stay hidden. When authenticate
' is clicked, the inputs are trimmed, the ID is uppercased, and both go to AuthenticateDolphin.
' Success closes the dialog with OK. Empty input only warns and leaves the dialog open, while any
' other failure shows LicenseFailureMessage or a default text and closes with Cancel.
Partial Friend Class NinshoForm
    Inherits System.Windows.Forms.Form
    Private Sub ConfigureForm(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "ライセンス認証"

        'ユーザーID
        Me.txtUserID.Text = RegistryCom.GetCurrentUserRegistry(REG_USER_INFO, "USERID", "")
        Me.txtUserID.MaxLength = 64

        ' The hidden controls stay on the form, so only txtSerialNo1 carries the serial.
        Dim targetControls As Control() = {Me.txtSerialNo2, Me.txtSerialNo3, Me.txtSerialNo4,
            Me.txtUserName, Me.txtMailAddress, Me.Label1, Me.Label2,
            Me.Label3, Me.Label4, Me.Label5, Me.Label6, Me.lblWk, Me.pctLogo}
        For Each ctrl In targetControls
            ctrl.Visible = False
        Next

        'ラベル追加
        Dim lblUserID = New Label() With {
            .Text = "ユーザーID",
            .AutoSize = True,
            .Location = New Point(20, 14)
        }

        Dim lblSerialNo = New Label() With {
            .Text = "シリアル番号",
            .AutoSize = True,
            .Location = New Point(20, 66)
        }


        Me.Controls.AddRange(New Control() {lblUserID, lblSerialNo})

        'テキストボックス位置挿入
        Me.txtUserID.SetBounds(20, 34, 350, 24)
        Me.txtSerialNo1.SetBounds(20, 86, 350, 24)

        'テキストボックス最大長と、パスワード入力時の文字マスク設定
        Me.txtSerialNo1.MaxLength = 64
        Me.txtSerialNo1.UseSystemPasswordChar = True

        'ボタン位置変更
        Me.cmdNinsho.Location = New Point(170, 124)
        Me.cmdEnd.Location = New Point(278, 124)

        'フォームサイズ再定義
        Me.ClientSize = New Drawing.Size(400, 166)

        'Enter, ESCキーに対するボタン設定
        Me.AcceptButton = Me.cmdNinsho
        ' Setting DialogResult on cmdEnd means Esc or a click on it closes a modal dialog with
        ' Cancel.
        Me.cmdEnd.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.CancelButton = Me.cmdEnd


    End Sub
    Private Sub Authenticate(ByVal sender As Object, ByVal e As EventArgs) Handles cmdNinsho.Click
        ' Only the ID is uppercased, with the invariant culture, so the serial keeps the case it
        ' was typed in.
        Dim boatLicense As String = Me.txtUserID.Text.Trim().ToUpperInvariant()
        Dim serialNo As String = Me.txtSerialNo1.Text.Trim()
        ' AndAlso skips AuthenticateDolphin entirely when either field is empty.
        If boatLicense <> "" AndAlso serialNo <> "" AndAlso AuthenticateDolphin(boatLicense, serialNo, True) Then
            Me.DialogResult = DialogResult.OK
            Return
        End If

        '認証失敗後処理
        If boatLicense = "" OrElse serialNo = "" Then
            MessageBox.Show(Me, "ユーザーIDとシリアルNo.を入力してください。", APP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If

        Dim msg As String = If(LicenseFailureMessage = "",
                               "認証できませんでした。管理者にお問い合わせください。",
                               LicenseFailureMessage)

        MessageBox.Show(Me, msg & Environment.NewLine & "ソフトを終了します。", APP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Me.DialogResult = DialogResult.Cancel
    End Sub
End Class
