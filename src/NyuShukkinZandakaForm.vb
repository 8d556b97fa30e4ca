''' <summary>
''' Shows six figures kept under the current user's registry and lets the user run three BoatRaceBet
''' operations: NyukinShori with an amount picked from a combo box, ZandakaShori, and SeisanShori.
''' Each of the three button handlers rebuilds the login details from the registry, disables every
''' control through ButtonStatus, calls one BoatRaceBet routine with this form passed in, and
''' re-enables the controls in Finally. ZandakaShori's result is written to the registry by
''' RecordZandaka and then redrawn by ReadZandaka, so the labels always show the registry copy,
''' never the returned struct directly. Clear follows the same write-then-read path with zeros. The
''' constructor positions the labels in code before Load fills the combo box and the labels.
''' </summary>
Friend Class NyuShukkinZandakaForm

    ' ========================
    ' コンストラクター
    ' ========================
    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        SetGamen_layout()
    End Sub

    ''' <summary>
    ''' Runs after the constructor has placed the labels. Any failure here goes to Exception_Shori
    ''' and skips the remaining steps, so the labels can stay unfilled.
    ''' </summary>
    Private Sub frmNyuShukkinZandaka_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' アイコン設定
            Me.Icon = My.Resources.SoftIcon
            ' 背景画像設定
            Me.BackgroundImage = My.Resources.FormBack

            Dim i As Integer

            '入金額の選択データを作成する。1000-999000円
            For i = 1 To 999
                ' The item at index n holds (n+1)*1000: index 0 is 1000 and index 998 is 999000.
                ' The Nyukin click handler depends on this mapping.
                cboNmoney.Items.Add(i * 1000)
            Next i
            ' The saved index comes back as a string and is converted implicitly. The default "9"
            ' selects the 10000 item. A stored value outside 0 to 998 makes this assignment throw,
            ' which jumps to the Catch and skips ReadZandaka.
            cboNmoney.SelectedIndex = RegistryCom.GetCurrentUserRegistry(REG_NYUKIN_SUBKEY, "NyukinIndex", "9")

            ' 残高情報取得
            ReadZandaka()
        Catch ex As Exception
            Exception_Shori(ex)
        End Try
    End Sub

    Private Sub cmdNyukin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNyukin.Click
        Try
            ' ボタン制御１
            ButtonStatus(False)

            Dim loginInfo As BoatRaceCom.BoatRaceBet.LoginInfoStruct
            ' KanyushaNo is used exactly as stored, while the other three values pass through
            ' DecryptLoginInfo first. The other two server handlers repeat these same four reads.
            loginInfo.kn = RegistryCom.GetCurrentUserRegistry(REG_LOGIN_SUBKEY, "KanyushaNo", "")
            loginInfo.an = DecryptLoginInfo(RegistryCom.GetCurrentUserRegistry(REG_LOGIN_SUBKEY, "AnshoNo", ""))
            loginInfo.np = DecryptLoginInfo(RegistryCom.GetCurrentUserRegistry(REG_LOGIN_SUBKEY, "NinsyoPassword", ""))
            loginInfo.tp = DecryptLoginInfo(RegistryCom.GetCurrentUserRegistry(REG_LOGIN_SUBKEY, "TohyoPassword", ""))

            ' 入金実行
            Dim nShuKin As Integer = cboNmoney.SelectedIndex + 1
            ' The amount is passed in thousands, not yen. For example, index 9 gives nShuKin = 10,
            ' which matches the 10000 item shown in the combo box.
            BoatRaceBet.NyukinShori(APP_TITLE, APP_NAME, loginInfo, Me, nShuKin)

            ' レジストリ記録
            RegistryCom.SaveCurrentUserRegistry(REG_NYUKIN_SUBKEY, "NyukinIndex", cboNmoney.SelectedIndex)

        Catch ex As Exception
            ' Errors are shown in a message box here instead of going to Exception_Shori.
            ' NyukinIndex is saved only after NyukinShori returns without throwing, so a failed
            ' call keeps the previously stored index.
            MsgBoxTop(ex.Message, APP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            ' ボタン制御２
            ButtonStatus(True)
        End Try
    End Sub

    ''' <summary>
    ''' Turns all six interactive controls on or off together. The handlers call it with False
    ''' before a BoatRaceBet call and with True in Finally, so the form cannot start a second call
    ''' while one is running.
    ''' </summary>
    Private Sub ButtonStatus(pEnable As Boolean)
        Try
            With Me
                .cmdNyukin.Enabled = pEnable
                .cboNmoney.Enabled = pEnable
                .cmdSeisan.Enabled = pEnable
                .cmdZandaka.Enabled = pEnable
                .cmdClear.Enabled = pEnable
                .cmdClose.Enabled = pEnable
            End With
        Catch ex As Exception
            Exception_Shori(ex)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Resets the displayed figures locally by writing zeros to the registry and redrawing. No
    ''' BoatRaceBet routine is called.
    ''' </summary>
    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        Try
            ' 情報クリア
            Dim zandakaInfo As BoatRaceCom.BoatRaceBet.ZandakaInfoStruct


            ' Only these six fields are set, because RecordZandaka reads only these. Other members
            ' of the struct, such as errFlg, keep their default values.
            zandakaInfo.shokiKonyuGendo = 0
            zandakaInfo.konyuKin = 0
            zandakaInfo.haraimodoshi = 0
            zandakaInfo.konyuGendoKin = 0
            zandakaInfo.konyuKanoBetSu = 0
            zandakaInfo.konyuKanoKin = 0
            RecordZandaka(zandakaInfo)

            ' Reading back from the registry makes each label show "0 円" or "0 点", which confirms
            ' the write.
            ReadZandaka()
        Catch ex As Exception
            Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the six fields under REG_ZANDAKA_SUBKEY, using the same value names that ReadZandaka
    ''' reads. If a save throws, the values after it are not written.
    ''' </summary>
    Private Sub RecordZandaka(zandakaInfo As BoatRaceCom.BoatRaceBet.ZandakaInfoStruct)
        Try

            ' 初期購入限度金額
            RegistryCom.SaveCurrentUserRegistry(REG_ZANDAKA_SUBKEY, "ShokiKonyuGendo", zandakaInfo.shokiKonyuGendo)
            ' 本日購入金額
            RegistryCom.SaveCurrentUserRegistry(REG_ZANDAKA_SUBKEY, "KonyuKin", zandakaInfo.konyuKin)
            ' 本日払戻金額
            RegistryCom.SaveCurrentUserRegistry(REG_ZANDAKA_SUBKEY, "Haraimodoshi", zandakaInfo.haraimodoshi)
            ' 現在購入限度額
            RegistryCom.SaveCurrentUserRegistry(REG_ZANDAKA_SUBKEY, "KonyuGendoKin", zandakaInfo.konyuGendoKin)
            ' 購入可能ベット数
            RegistryCom.SaveCurrentUserRegistry(REG_ZANDAKA_SUBKEY, "KonyuKanoBetSu", zandakaInfo.konyuKanoBetSu)
            ' 購入可能金額
            RegistryCom.SaveCurrentUserRegistry(REG_ZANDAKA_SUBKEY, "KonyuKanoKin", zandakaInfo.konyuKanoKin)

        Catch ex As Exception
            Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' For each value, removes any 円 or 点 suffix, converts it with CInt and formats it with "#,0",
    ''' then adds the unit back. For example, "1234567" or "1234567円" both show as "1,234,567 円". A
    ''' missing value defaults to "0". A non-numeric value throws, and the labels after it keep
    ''' their old text.
    ''' </summary>
    Private Sub ReadZandaka()
        Try

            ' 初期購入限度金額
            lblInfo1Value.Text = Format(CInt(Replace(RegistryCom.GetCurrentUserRegistry(REG_ZANDAKA_SUBKEY, "ShokiKonyuGendo", "0"),
                                                                        "円", "")), "#,0") & " 円"
            ' 本日購入金額
            lblInfo2Value.Text = Format(CInt(Replace(RegistryCom.GetCurrentUserRegistry(REG_ZANDAKA_SUBKEY, "KonyuKin", "0"),
                                                                        "円", "")), "#,0") & " 円"
            ' 本日払戻金額
            lblInfo3Value.Text = Format(CInt(Replace(RegistryCom.GetCurrentUserRegistry(REG_ZANDAKA_SUBKEY, "Haraimodoshi", "0"),
                                                                        "円", "")), "#,0") & " 円"
            ' 現在購入限度額
            lblInfo4Value.Text = Format(CInt(Replace(RegistryCom.GetCurrentUserRegistry(REG_ZANDAKA_SUBKEY, "KonyuGendoKin", "0"),
                                                                        "円", "")), "#,0") & " 円"
            ' 購入可能ベット数
            lblInfo5Value.Text = Format(CInt(Replace(RegistryCom.GetCurrentUserRegistry(REG_ZANDAKA_SUBKEY, "KonyuKanoBetSu", "0"),
                                                                        "点", "")), "#,0") & " 点"
            ' 購入可能金額
            lblInfo6Value.Text = Format(CInt(Replace(RegistryCom.GetCurrentUserRegistry(REG_ZANDAKA_SUBKEY, "KonyuKanoKin", "0"),
                                                                        "円", "")), "#,0") & " 円"
        Catch ex As Exception
            Exception_Shori(ex)
        End Try
    End Sub

    Private Sub cmdZandaka_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdZandaka.Click
        Try
            ' ボタン制御１
            ButtonStatus(False)

            Dim loginInfo As BoatRaceCom.BoatRaceBet.LoginInfoStruct
            loginInfo.kn = RegistryCom.GetCurrentUserRegistry(REG_LOGIN_SUBKEY, "KanyushaNo", "")
            loginInfo.an = DecryptLoginInfo(RegistryCom.GetCurrentUserRegistry(REG_LOGIN_SUBKEY, "AnshoNo", ""))
            loginInfo.np = DecryptLoginInfo(RegistryCom.GetCurrentUserRegistry(REG_LOGIN_SUBKEY, "NinsyoPassword", ""))
            loginInfo.tp = DecryptLoginInfo(RegistryCom.GetCurrentUserRegistry(REG_LOGIN_SUBKEY, "TohyoPassword", ""))

            Dim zandakaInfo As BoatRaceCom.BoatRaceBet.ZandakaInfoStruct
            ' Errors from ZandakaShori are signalled by errFlg in the returned struct rather than
            ' by an exception.
            zandakaInfo = BoatRaceBet.ZandakaShori(APP_TITLE, APP_NAME, loginInfo, Me)


            ' Only a zero errFlg updates the registry. Otherwise the last stored figures stay as
            ' they are.
            If zandakaInfo.errFlg = 0 Then
                ' 正常終了の場合
                RecordZandaka(zandakaInfo)
            Else
                MsgBoxTop("残高照会に失敗しました。", APP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End If

            ' Runs in both branches, so after a failure the labels still show the earlier stored
            ' figures.
            ReadZandaka()

        Catch ex As Exception
            MsgBoxTop(ex.Message, APP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            ' ボタン制御２
            ButtonStatus(True)
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the Zandaka handler, this one writes nothing to the registry and does not redraw the
    ''' labels after the call.
    ''' </summary>
    Private Sub cmdSeisan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSeisan.Click
        Try
            ' ボタン制御１
            ButtonStatus(False)

            Dim loginInfo As BoatRaceCom.BoatRaceBet.LoginInfoStruct
            loginInfo.kn = RegistryCom.GetCurrentUserRegistry(REG_LOGIN_SUBKEY, "KanyushaNo", "")
            loginInfo.an = DecryptLoginInfo(RegistryCom.GetCurrentUserRegistry(REG_LOGIN_SUBKEY, "AnshoNo", ""))
            loginInfo.np = DecryptLoginInfo(RegistryCom.GetCurrentUserRegistry(REG_LOGIN_SUBKEY, "NinsyoPassword", ""))
            loginInfo.tp = DecryptLoginInfo(RegistryCom.GetCurrentUserRegistry(REG_LOGIN_SUBKEY, "TohyoPassword", ""))

            ' 精算実行
            BoatRaceBet.SeisanShori(APP_TITLE, APP_NAME, loginInfo, Me)

        Catch ex As Exception
            MsgBoxTop(ex.Message, APP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            ' ボタン制御２
            ButtonStatus(True)
        End Try
    End Sub

    ' ========================
    ' 画面レイアウト
    ' ========================
    Private Sub SetGamen_layout()
        Try
            ' Lays out a two-column grid of six rows. Titles are 150 wide and values are 170 wide,
            ' each row is 25 high, and there is a 1-pixel gap between cells.
            Dim xpos, ypos, labelHeavy, flameHeavy, langthTitle, langthValue, flameWidth As Integer

            ypos = 10
            xpos = 10
            labelHeavy = 25
            flameHeavy = 1
            langthTitle = 150
            langthValue = 170
            flameWidth = 1

            Dim labelleft1 = xpos + flameWidth
            ' labelleft1 = 10 + 1 = 11 and labelleft2 = 11 + 150 + 1 = 162, so the value column
            ' ends at x = 332.
            Dim labelleft2 = labelleft1 + langthTitle + flameWidth

            Dim labelTop1 = ypos + flameHeavy
            ' Each row starts 26 below the previous one (25 height plus a 1 gap), so the tops are
            ' 11, 37, 63, 89, 115 and 141.
            Dim labelTop2 = labelTop1 + labelHeavy + flameHeavy
            Dim labelTop3 = labelTop2 + labelHeavy + flameHeavy
            Dim labelTop4 = labelTop3 + labelHeavy + flameHeavy
            Dim labelTop5 = labelTop4 + labelHeavy + flameHeavy
            Dim labelTop6 = labelTop5 + labelHeavy + flameHeavy


            ' Title label n and value label n share labelTopn, which keeps each title aligned with
            ' the figure that ReadZandaka writes beside it.
            With Me.lblinfo1Title
                .Top = labelTop1
                .Left = labelleft1
                .Height = labelHeavy
                .Width = langthTitle
            End With
            With Me.lblinfo2Title
                .Top = labelTop2
                .Left = labelleft1
                .Height = labelHeavy
                .Width = langthTitle
            End With
            With Me.lblinfo3Title
                .Top = labelTop3
                .Left = labelleft1
                .Height = labelHeavy
                .Width = langthTitle
            End With
            With Me.lblinfo4Title
                .Top = labelTop4
                .Left = labelleft1
                .Height = labelHeavy
                .Width = langthTitle
            End With
            With Me.lblinfo5Title
                .Top = labelTop5
                .Left = labelleft1
                .Height = labelHeavy
                .Width = langthTitle
            End With
            With Me.lblinfo6Title
                .Top = labelTop6
                .Left = labelleft1
                .Height = labelHeavy
                .Width = langthTitle
            End With


            ' The value labels use the same six tops in the second column, so title and value for
            ' each row line up exactly.
            With Me.lblInfo1Value
                .Top = labelTop1
                .Left = labelleft2
                .Height = labelHeavy
                .Width = langthValue
            End With

            With Me.lblInfo2Value
                .Top = labelTop2
                .Left = labelleft2
                .Height = labelHeavy
                .Width = langthValue
            End With

            With Me.lblInfo3Value
                .Top = labelTop3
                .Left = labelleft2
                .Height = labelHeavy
                .Width = langthValue
            End With
            With Me.lblInfo4Value
                .Top = labelTop4
                .Left = labelleft2
                .Height = labelHeavy
                .Width = langthValue
            End With
            With Me.lblInfo5Value
                .Top = labelTop5
                .Left = labelleft2
                .Height = labelHeavy
                .Width = langthValue
            End With
            With Me.lblInfo6Value
                .Top = labelTop6
                .Left = labelleft2
                .Height = labelHeavy
                .Width = langthValue
            End With

        Catch ex As Exception
            Exception_Shori(ex)
        End Try
    End Sub

End Class
