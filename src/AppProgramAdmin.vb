' Holds the program's shared settings and the global helper instances, along with the dialog,
' exception-reporting and license routines that the forms call. GetUserInfo re-checks a license
' that is already stored in the current user's registry. AuthenticateDolphin posts the user ID,
' serial and a per-device token to the configured license server; on success it writes the
' returned status fields to the registry and sets gUserId. LicenseFailureMessage is shared state:
' AuthenticateDolphin sets it so that a caller can show it after a False result. The serial, the
' device token and the login info are stored as Base64 text protected with DPAPI at CurrentUser
' scope, so only the same Windows user account can read them back.
Option Explicit On

Imports System
Imports System.IO
Imports System.Text
Imports System.Configuration
Imports System.Security.Cryptography

''' <summary>
''' Module members are shared across the whole process, and field initializers run in textual order
''' when the module is first used.
''' </summary>
Module AppProgramAdmin

    '-----------------------------------------------------------------------------------------------------
    '■追加するフォームやモジュールに対応する場合に調整が必要なカスタマイズ
    '-----------------------------------------------------------------------------------------------------
    '-----------------------------------------------------------------------------------------------------
    '定数定義
    '-----------------------------------------------------------------------------------------------------
    '前景色
    Public FR_COLOR_ACTIVE As System.Drawing.Color = System.Drawing.Color.RoyalBlue
    Public FR_COLOR_DEACTIVE As System.Drawing.Color = System.Drawing.Color.Gray
    Public FR_COLOR_NORMAL As System.Drawing.Color = System.Drawing.Color.Black

    '画面サイズ
    Public MONITOR_SIZE_W As Integer = 1024
    Public MONITOR_SIZE_H As Integer = 768
    Public APP_TITLE As String = "ValtaLio"
    Public APP_NAME As String = My.Application.Info.AssemblyName     'アプリケーション名称

    'PHP開始URL
    Public SITE_PHP_PG_URL As String = "http://www.boatdata.example/kyotei/vendor/valtalio/admin/"
    Public PHP_PG_GET_USERINFO As String = "pg_get_userinfo.php"
    Public PHP_PG_GET_DATETIME As String = "pg_get_datetime.php"
    Public PHP_PG_USERINFO_REGISTATION As String = "pg_userinfo_registation.php"

    'パターンフォルダHTTPリード
    Public PATTERN_FOLDER_URL As String = "http://www.boatdata.example/kyotei/vendor/valtalio/pattern/"

    'メッセージファイルURL
    Public URL_MSG_COM As String = "http://www.boatdata.example/kyotei/vendor/valtalio/msg_com/com.msg"
    Public URL_MSG_TOKUSEN1 As String = "http://www.boatdata.example/kyotei/vendor/valtalio/msg_tokusen1/tokusen1.msg"
    Public URL_MSG_TOKUSEN2 As String = "http://www.boatdata.example/kyotei/vendor/valtalio/msg_tokusen2/tokusen2.msg"

    'ヘルプファイルURL
    Public URL_HELP As String = "http://www.boatdata.example/kyotei/vendor/valtalio/help/pdf/valtalio.pdf"

    'データインポートURL
    Public URL_KYOTEI_COM_INFO As String = "http://www.boatdata.example/kyotei/kyotei_com_info/"
    Public URL_KYOTEI_IMP_DATA As String = "http://www.boatdata.example/kyotei/data/"
    ''' <summary>
    ''' Initializers run from top to bottom, so URL_KYOTEI_COM_INFO must stay declared above this
    ''' line. If it were moved below, it would still be Nothing here, and the result would be only
    ''' the relative folder name.
    ''' </summary>
    Public URL_LIVE_DATA As String = URL_KYOTEI_COM_INFO & "livedata/"
    Public URL_HP_DATA As String = URL_KYOTEI_COM_INFO & "hpdata/"
    Public LIVE1_DAT As String = "live1.dat"
    Public LIVE2_DAT As String = "live2.dat"
    Public HP_DAT As String = "hp.dat"
    Public IMPORT_DATA_LST As String = "import_datalist.dat"
    Public IMPORT_ALLDATA_LST As String = "import_alldatalist.dat"
    '-----------------------------------------------------------------------------------------------------
    '■メール送信用
    '-----------------------------------------------------------------------------------------------------
    'メール
    Public MAIL_ADD_FROM As String = "information@mailhost.example"
    Public MAIL_ADD_TO As String = "admin@mailhost.example"
    Public MAIL_ADD_TO_OEM As String = ""         'OEM用宛先メール（オフィシャルアドレスとOEM先が異なる場合にBccに付加する）
    Public MAIL_SMTP_SERVER As String = "smtp.mailhost.example"                  'SMTPサーバー名（アドレス)
    Public MAIL_SMTP_SERVER_ACCOUNT_ID As String = "information@mailhost.example"
    ''' <summary>
    ''' The environment variable is read once, when the module initializes. If the variable is not
    ''' set, the value is Nothing, and a change made after startup is not seen.
    ''' </summary>
    Public MAIL_SMTP_SERVER_ACCOUNT_PWD As String = Environment.GetEnvironmentVariable("DOLPHIN_SMTP_PASSWORD")
    Public MAIL_SMTP_SERVER_PORT_NO As Integer = 587

    'エラーメール
    Public ERR_MAIL_ADD_FROM As String = "information@mailhost.example"
    Public ERR_MAIL_ADD_TO As String = "admin@mailhost.example"
    Public ERR_MAIL_ADD_TO_OEM As String = ""         'OEM用宛先メール（オフィシャルアドレスとOEM先が異なる場合にBccに付加する）
    Public ERR_MAIL_SMTP_SERVER As String = "smtp.mailhost.example"                  'SMTPサーバー名（アドレス)
    Public ERR_MAIL_SMTP_SERVER_ACCOUNT_ID As String = "information@mailhost.example"
    ''' <summary>
    ''' Reads the same environment variable as the normal mail password, so error mail and normal
    ''' mail share one credential.
    ''' </summary>
    Public ERR_MAIL_SMTP_SERVER_ACCOUNT_PWD As String = Environment.GetEnvironmentVariable("DOLPHIN_SMTP_PASSWORD")
    Public ERR_MAIL_SMTP_SERVER_PORT_NO As Integer = 587
    '-----------------------------------------------------------------------------------------------------
    '■メンテナンス実施中メッセージ表示用設定
    '-----------------------------------------------------------------------------------------------------
    Public Enabled_PracticeMentenanceFlg As Integer = 0        'メッセージ表示するかのフラグ（1：する、0：しない）
    ' ※表示日時の設定用変数
    Public Enabled_PracticeMentenanceDateFrom As String = "20160128"
    Public Enabled_PracticeMentenanceMessage As String = "投票システムの変更が発生しております。現在、" & vbCrLf &
                                                        "調査中ですので、投票システムに接続する機能は利用できません。"
    '-----------------------------------------------------------------------------------------------------
    '■レジストリキー
    '-----------------------------------------------------------------------------------------------------
    'レジストリキー
    Public REG_COMPANY_KEY As String = "OOT"
    Public REG_APP_KEY As String = "ValtaLio"
    Public REG_USER_INFO As String = "UserInfo"
    Public REG_AUTOSET_COM_SUBKEY As String = "Settings\AutoSet"
    Public REG_AUTOSET_CUSTOM_SUBKEY As String = "Settings\AutoSet\Custom"
    Public REG_AUTOSET_OSUSUME_SUBKEY As String = "Settings\AutoSet\Osusume"
    Public REG_LOGIN_SUBKEY As String = "Settings\Login"
    Public REG_NYUKIN_SUBKEY As String = "Settings\Nyukin"
    Public REG_AUTO_NYUKIN_SUBKEY As String = "Settings\AutoNyukin"
    Public REG_MAIL_SUBKEY As String = "Settings\Mail"
    Public REG_ODDS_HYO_SUBKEY As String = "Settings\OddsHyo"
    Public REG_HP_URL As String = "info\HpURL"
    Public REG_LIVE1_URL As String = "info\URL1"
    Public REG_LIVE2_URL As String = "info\URL2"
    Public REG_ZANDAKA_SUBKEY As String = "Zandaka"
    '-----------------------------------------------------------------------------------------------------
    '■その他
    '-----------------------------------------------------------------------------------------------------
    Public KAIJYO_CLOSE_MOJI As String = "［休場］"

    '-----------------------------------------------------------------------------------------------------
    '変数定義
    '-----------------------------------------------------------------------------------------------------
    Public gUserId As String = ""

    '-----------------------------------------------------------------------------------------------------
    'インスタンス

    '■作成インスタンス
    'ボート投票制御クラス
    Public BoatRaceBet As New BoatRaceCom.BoatRaceBet("3")
    'ボート情報制御クラス
    Public BoatRaceInfo As New BoatRaceCom.BoatRaceInfo
    'ボート公式WEB制御クラス（ログインルーチン）
    Public BoatRaceOfficialWeb As New BoatRaceCom.BoatRaceOfficialWeb
    'ボート情報データベースアクセスクラス
    Public BoatRaceDataAccess As New BoatRaceCom.BoatRaceDataAccess
    'ログ機能クラス
    Public LogCom As New Kcommon.LogCom(APP_NAME)
    '自動運転フラグ
    Public AutoRunningFlg As String = "0"
    'レジストリー機能クラス
    Public RegistryCom As New Kcommon.RegistryCom(REG_COMPANY_KEY, REG_APP_KEY)
    '型変換制御クラス
    Public TypeChangeCom As New Kcommon.TypeChangeCom
    'WEB制御クラス
    Public WebCom As New Kcommon.WebCom
    '買い目演算制御クラス
    Public KaimeCom As New BoatRaceCom.KaimeCom
    '最寄り連想配列オッズ演算クラス
    Public OddsCom As New BoatRaceCom.OddsCom

    '-----------------------------------------------------------------------------------------------------
    'コード内モジュール
    '-----------------------------------------------------------------------------------------------------
    Friend LicenseFailureMessage As String = ""

    'メッセージ表示
    Public Function MsgBoxTop(pText As String, Optional pCaption As String = "", Optional pButtons As MessageBoxButtons = MessageBoxButtons.OK, Optional pIcon As MessageBoxIcon = MessageBoxIcon.None, Optional pDefBtn As MessageBoxDefaultButton = MessageBoxDefaultButton.Button1) As DialogResult
        ' The owner form is 1x1, placed far off screen, TopMost and hidden from the taskbar. The
        ' message box it owns therefore opens in front of other windows without any visible extra
        ' window, and the Using block disposes the form once the dialog returns.
        Using owner = New Form() With {
                    .StartPosition = FormStartPosition.Manual,
                    .Location = New Point(-10000, -10000),
                    .Size = New Size(1, 1),
                    .TopMost = True,
                    .ShowInTaskbar = False
                    }
            ' Showing the form creates its window, so that it can act as a top-most owner for the
            ' dialog.
            owner.Show()
            Return MessageBox.Show(owner, pText, pCaption, pButtons, pIcon, pDefBtn)
        End Using
    End Function

    '例外が発生した時の処理
    Public Sub Exception_Shori(pEx As Exception)

        ' If anything inside the handler throws, such as the log write, the mail setup or the
        ' send, the outer Catch ends the whole application with End.
        Try
            '自動運転中の例外はログのみ出力
            If AutoRunningFlg = "1" Then
                Try
                    LogCom.LogFileWrite("例外発生（自動運転中のためダイアログ抑止）：" & pEx.Message & vbCrLf & pEx.StackTrace)
                Catch
                    '例外動作の中の例外は処理側で面倒が見れないので、何もしない
                End Try
                Exit Sub
            End If

            ' Any exception whose message contains one of these phrases is dropped with no log and
            ' no mail. InStr returns the position of the phrase, and a nonzero position counts as
            ' True; for example, a message containing 購入残高が不足 exits here.
            If InStr(pEx.Message, "購入可能な金額") Then Exit Sub
            If InStr(pEx.Message, "購入残高が不足") Then Exit Sub
            If InStr(pEx.Message, "舟券の販売が行われていません") Then Exit Sub
            If InStr(pEx.Message, "締切・欠場などの理由") Then Exit Sub
            If InStr(pEx.Message, "当該レース場は最終レース締切済み") Then Exit Sub
            'ボートのログインエラー対応
            If InStr(pEx.Message, "加入者番号") Then Exit Sub
            If InStr(pEx.Message, "暗証番号") Then Exit Sub
            If InStr(pEx.Message, "認証用パスワード") Then Exit Sub
            If InStr(pEx.Message, "投票用パスワード") Then Exit Sub
            If InStr(pEx.Message, "現在、ログインできません。") Then Exit Sub
            '入出金時の例外対応
            If InStr(pEx.Message, "現在、入金できません") Then Exit Sub
            If InStr(pEx.Message, "現在、精算できません") Then Exit Sub

            'JAVAスクリプト内容で下記の文言が含まれる場合変換エラーを引き起こす
            If InStr(pEx.Message, "キャンセル") Then Exit Sub


            ' The mail settings come from the ERR_ fields, not the MAIL_ fields, so error reports
            ' can go to a different server and recipient.
            Dim SmtpMailInfo As Kcommon.ErrorCom.tSmtpMailInfo
            SmtpMailInfo.toMailAddress = ERR_MAIL_ADD_TO
            SmtpMailInfo.fromMailAddress = ERR_MAIL_ADD_FROM
            SmtpMailInfo.smtpServer = ERR_MAIL_SMTP_SERVER
            SmtpMailInfo.smtpServerAccount = ERR_MAIL_SMTP_SERVER_ACCOUNT_ID
            SmtpMailInfo.smtpServerPassword = ERR_MAIL_SMTP_SERVER_ACCOUNT_PWD
            SmtpMailInfo.smtpPortNo = ERR_MAIL_SMTP_SERVER_PORT_NO

            ' gUserId is empty until AuthenticateDolphin has succeeded in this run. The branch on
            ' LogWriteSend returning "1" does nothing, so the return value has no effect.
            Dim objErr As New Kcommon.ErrorCom(APP_TITLE, APP_NAME, gUserId, SmtpMailInfo, pEx, "", "")
            If objErr.LogWriteSend() = "1" Then
                'エラーログはすでに記録されています
            End If
        Catch ex As Exception
            End

        End Try
    End Sub

    'ユーザー情報軸の取得
    Public Function GetUserInfo(ByRef pForm As System.Windows.Forms.Form, pUserId As String) As Boolean

        ' Both values come from the current user's registry and default to empty when missing.
        Dim wUSERID = RegistryCom.GetCurrentUserRegistry(REG_USER_INFO, "LicenseUserID", "")
        Dim wLicenseSerial = RegistryCom.GetCurrentUserRegistry(REG_USER_INFO, "LicenseSerial", "")

        ' The server is contacted only when a serial is stored and the stored ID equals pUserId.
        ' Any other ID returns False without a network call.
        If wUSERID <> "" AndAlso wLicenseSerial <> "" AndAlso wUSERID = pUserId Then
            '暗号化されたシリアル番号を復号して再認証
            Dim wSerial As String
            Try
                Dim bEncrypted = System.Convert.FromBase64String(wLicenseSerial)
                ' A value saved by another Windows user fails with CryptographicException, and
                ' corrupt Base64 fails with FormatException; both give False.
                Dim bSerial = System.Security.Cryptography.ProtectedData.Unprotect(bEncrypted, Nothing, System.Security.Cryptography.DataProtectionScope.CurrentUser)
                wSerial = System.Text.Encoding.UTF8.GetString(bSerial)

                ' Passing save as False sends Action=check and never creates a device token. If no
                ' token is stored, the check fails before any request is made.
                Return AuthenticateDolphin(wUSERID, wSerial, False)
            Catch ex As System.Security.Cryptography.CryptographicException
                Return False
            Catch ex As System.FormatException
                Return False
            End Try
        End If

        Return False
    End Function

    Private Function DescribeLicenseFailure(status As String) As String
        ' status is the first response field whenever it is not YDATA. Unknown codes, including an
        ' empty reply line, fall through to Case Else.
        Select Case status
            Case "DELETED"
                Return "このユーザーIDは削除されています。管理者にお問い合わせください。"
            Case "DISABLED"
                Return "このライセンスは無効になっています。管理者にお問い合わせください。"
            Case "SERIAL_CHANGED"
                Return "シリアルNo.が変更されました。管理者に新しい番号をご確認ください。"
            Case "EXPIRED"
                Return "ライセンスの有効期限が切れています。管理者にお問い合わせください。"
            Case "ALREADY_ACTIVE"
                Return "このライセンスは既に認証済みです。別のPCで使う場合は管理者に端末登録の解除をご依頼ください。"
            Case "RESET"
                Return "端末登録が解除されています。"
            Case Else
                Return "ユーザーID、シリアルNo.、または端末の登録情報が一致しません。"
        End Select
    End Function

    ''' <summary>
    ''' Returns the stored device token after decrypting it. A new token is generated only when
    ''' create is True and none is stored yet.
    ''' </summary>
    Private Function GetLicenseDeviceToken(create As Boolean) As String
        Dim encoded = RegistryCom.GetCurrentUserRegistry(REG_USER_INFO, "LicenseDeviceToken", "")
        If encoded <> "" Then
            ' An exception from Unprotect or FromBase64String propagates to the caller.
            ' AuthenticateDolphin catches both kinds and returns False.
            Return System.Text.Encoding.UTF8.GetString(
                System.Security.Cryptography.ProtectedData.Unprotect(
                    System.Convert.FromBase64String(encoded),
                    Nothing,
                    System.Security.Cryptography.DataProtectionScope.CurrentUser))
        End If

        If Not create Then
            Return ""
        End If

        ' A VB array bound of 31 gives 32 bytes.
        Dim bytes(31) As Byte
        Dim newToken As String
        Using generator = System.Security.Cryptography.RandomNumberGenerator.Create()
            generator.GetBytes(bytes)
        End Using
        ' BitConverter produces pairs separated by dashes, such as "AB-CD-…". Removing the dashes
        ' leaves 64 uppercase hexadecimal characters.
        newToken = BitConverter.ToString(bytes).Replace("-", "")

        Dim bEncrypted = System.Security.Cryptography.ProtectedData.Protect(
            System.Text.Encoding.UTF8.GetBytes(newToken),
            Nothing,
            System.Security.Cryptography.DataProtectionScope.CurrentUser)
        ' The token is saved before it is returned, so later calls reuse it instead of generating
        ' a different one.
        RegistryCom.SaveCurrentUserRegistry(REG_USER_INFO, "LicenseDeviceToken", System.Convert.ToBase64String(bEncrypted))
        Return newToken
    End Function

    ''' <summary>
    ''' Validates the configured URL, posts the form and parses the one-line reply. On success it
    ''' stores the license fields. Every False path leaves LicenseFailureMessage describing the
    ''' cause, or empty for RESET.
    ''' </summary>
    Friend Function AuthenticateDolphin(userId As String, serial As String, save As Boolean) As Boolean
        ' The message is preset so that any False returned before a server reply still carries the
        ' connection message. It is replaced or cleared only further down.
        LicenseFailureMessage = "ライセンス認証サーバーに接続できません。ネットワーク接続をご確認ください。"
        Dim licenseUri As System.Uri = Nothing
        ' A missing configuration key gives Nothing, TryCreate then fails, and the method returns
        ' False.
        Dim configuredUrl = System.Configuration.ConfigurationManager.AppSettings("CommanderLicenseUrl")
        ' Accepts https to any host, and plain http only to the loopback address on port 8814. Any
        ' URL carrying user info is rejected, so http to any other host returns False.
        If Not System.Uri.TryCreate(configuredUrl, System.UriKind.Absolute, licenseUri) _
                OrElse (licenseUri.Scheme <> System.Uri.UriSchemeHttps _
                AndAlso (licenseUri.Scheme <> System.Uri.UriSchemeHttp OrElse
                         licenseUri.Host <> "127.0.0.1" OrElse licenseUri.Port <> 8814)) _
                OrElse licenseUri.UserInfo <> "" Then
            Return False
        End If

        Try
            Dim deviceToken = GetLicenseDeviceToken(save)
            ' An empty token occurs only in check mode when none has been stored yet.
            If deviceToken = "" Then
                Return False
            End If
            ' Each value is escaped with EscapeDataString, so an & or = inside the serial cannot
            ' split the form fields.
            Dim postData As Byte() = System.Text.Encoding.UTF8.GetBytes(
                "UserID=" & System.Uri.EscapeDataString(userId) &
                "&SerialNo=" & System.Uri.EscapeDataString(serial) &
                "&Action=" & If(save, "activate", "check") &
                "&DeviceToken=" & System.Uri.EscapeDataString(deviceToken) &
                "&Version=" & System.Uri.EscapeDataString(My.Application.Info.Version.ToString()))
            Dim request As System.Net.HttpWebRequest = DirectCast(System.Net.WebRequest.Create(licenseUri), System.Net.HttpWebRequest)
            request.Method = "POST"
            request.ContentType = "application/x-www-form-urlencoded"
            request.ContentLength = postData.Length
            ' Redirects are not followed, so the request reaches only the URL validated above.
            request.AllowAutoRedirect = False
            ' Both limits are 10 seconds. A timeout surfaces as a WebException and yields False.
            request.Timeout = 10000
            request.ReadWriteTimeout = 10000

            Using writeStream As IO.Stream = request.GetRequestStream()
                writeStream.Write(postData, 0, postData.Length)
            End Using

            Dim results As String()

            Using response = request.GetResponse()
                Using readStream = New IO.StreamReader(response.GetResponseStream())
                    ' Only the first line is read. A missing line becomes "" through the & "", so
                    ' an empty body still splits into one empty field. For example,
                    ' "YDATA$|1$|d8$|3$|d8", where each d8 stands for eight digits, splits into
                    ' five fields.
                    results = (readStream.ReadLine() & "").Split({"$|"}, System.StringSplitOptions.None)
                End Using
            End Using

            If results(0) <> "YDATA" Then
                LicenseFailureMessage = DescribeLicenseFailure(results(0))
                ' For RESET the message is cleared, so the caller has no text to show.
                If results(0) = "RESET" Then LicenseFailureMessage = ""
                Return False
            End If

            ' A YDATA reply with the wrong field count returns False with the connection message
            ' preset at the start still set.
            If results.Length <> 5 Then
                Return False
            End If

            ' The first field must be a single digit, the second and fourth exactly eight digits,
            ' and the third one or more digits.
            If Not System.Text.RegularExpressions.Regex.IsMatch(results(1), "^[0-9]$") _
                    OrElse Not System.Text.RegularExpressions.Regex.IsMatch(results(2), "^[0-9]{8}$") _
                    OrElse Not System.Text.RegularExpressions.Regex.IsMatch(results(3), "^[0-9]+$") _
                    OrElse Not System.Text.RegularExpressions.Regex.IsMatch(results(4), "^[0-9]{8}$") Then
                Return False
            End If

            ' The status must be "1", and the field saved as YukoKigen must not sort before the
            ' one saved as LicenseServerDay. For equal-length digit strings ordinal order matches
            ' numeric order, so equal values pass.
            If results(1) <> "1" OrElse String.CompareOrdinal(results(2), results(4)) < 0 Then
                Return False
            End If

            'ライセンス情報をレジストリに保存
            If save Then
                ' Only activation stores the ID and the protected serial. Check mode leaves the
                ' stored copies as they were.
                Dim wEncrypted = System.Security.Cryptography.ProtectedData.Protect(
                    System.Text.Encoding.UTF8.GetBytes(serial),
                    Nothing,
                    System.Security.Cryptography.DataProtectionScope.CurrentUser)
                RegistryCom.SaveCurrentUserRegistry(REG_USER_INFO, "LicenseUserID", userId)
                RegistryCom.SaveCurrentUserRegistry(REG_USER_INFO, "LicenseSerial", System.Convert.ToBase64String(wEncrypted))
            End If

            ' These four values are overwritten on every successful check or activation.
            RegistryCom.SaveCurrentUserRegistry(REG_USER_INFO, "RiyoStatus", results(1))
            RegistryCom.SaveCurrentUserRegistry(REG_USER_INFO, "YukoKigen", results(2))
            RegistryCom.SaveCurrentUserRegistry(REG_USER_INFO, "UserKbn", results(3))
            RegistryCom.SaveCurrentUserRegistry(REG_USER_INFO, "LicenseServerDay", results(4))
            ' gUserId is set only after success; Exception_Shori passes it into error reports.
            gUserId = userId
            RegistryCom.SaveCurrentUserRegistry(REG_USER_INFO, "USERID", userId)
            LicenseFailureMessage = ""

            Return True
        Catch ex As System.FormatException
            ' Network, stream, decoding and DPAPI errors all return False with the connection
            ' message still set. Any other exception type propagates to the caller.
            Return False
        Catch ex As System.Net.WebException
            Return False
        Catch ex As System.IO.IOException
            Return False
        Catch ex As System.Security.Cryptography.CryptographicException
            Return False
        End Try
    End Function

    ''' <summary>ログイン情報の暗号化（シリアル番号と同じく CurrentUser の DPAPI、Base64 で保存）</summary>
    Public Function EncryptLoginInfo(pText As String) As String
        ' No extra entropy is used, so any process running as the same Windows user can decrypt
        ' the value.
        Return System.Convert.ToBase64String(System.Security.Cryptography.ProtectedData.Protect(
            System.Text.Encoding.UTF8.GetBytes(pText), Nothing, System.Security.Cryptography.DataProtectionScope.CurrentUser))
    End Function

    ''' <summary>ログイン情報の復号。暗号化する前に保存された値はそのまま返す。</summary>
    Public Function DecryptLoginInfo(pStored As String) As String
        ' A value stored as plain text before encryption was introduced fails to decode and is
        ' returned unchanged. For example, "abc" is not valid Base64, throws FormatException and
        ' comes back as "abc".
        Try
            Return System.Text.Encoding.UTF8.GetString(System.Security.Cryptography.ProtectedData.Unprotect(
                System.Convert.FromBase64String(pStored), Nothing, System.Security.Cryptography.DataProtectionScope.CurrentUser))
        Catch ex As System.Security.Cryptography.CryptographicException
            Return pStored
        Catch ex As System.FormatException
            Return pStored
        End Try
    End Function

End Module
