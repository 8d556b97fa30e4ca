' Holds the main form's logic for starting an automatic run, plus helpers that reset or pre-fill
' the venue and race grid. AutoStart runs its checks in a fixed order: user info, usage status,
' expiry date, the authentication ID, and the optional recommended-pattern download. It then
' checks the selected mode, the selected venues and the per-mode permission flag before saving the
' venue choices and opening AutoForm modally for a date range. The race-selection helpers each
' clear every race check, query the SQLite database for the current _Kaisaibi, and turn on
' matching races through SetRaceCheckON. All methods send unexpected exceptions to Exception_Shori
' instead of letting them escape.
Imports System.Data.SQLite

Partial Friend Class MainForm
    Inherits System.Windows.Forms.Form

    '*************************************************************************************************
    '自動運転開始処理
    '*************************************************************************************************
    Private Sub AutoStart()
        ' Any exception not caught by an inner handler, including one from registry or form code,
        ' ends here and goes to Exception_Shori, so the run never starts after a failure.
        Try

            '認証関連データ取得
            If GetUserInfo(Me, gUserId) = False Then
                ' When user info cannot be loaded, the method only returns, so the main form stays
                ' open and the user can try again.
                MsgBoxTop("ユーザ情報の取得に失敗しました。自動運転を開始できません。" & vbCr & _
                          "この現象が続く場合はサポートセンターへお問い合わせください。", _
                          APP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                ' Exit Sub leaves the main form usable, unlike the status, expiry and ID checks
                ' below, which call End.
                Exit Sub
            End If

            '利用状態の確認
            Dim RiyoStatus As String = RegistryCom.GetCurrentUserRegistry(REG_USER_INFO, "RiyoStatus", "1")
            ' Status "4" stops the application; with the default "1" for a missing value, the
            ' check passes.
            If RiyoStatus = "4" Then
                MsgBoxTop("申し訳ございませんが、現在、お客様のご都合により" & vbCr & _
                          "ソフトが利用停止となっております。" & vbCr & vbCr & _
                          "ご不明な点はサポートセンターにお問合せください。", _
                          APP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1)
                ' The stored last-authentication value is cleared before End terminates the whole
                ' process, so no further code in the form runs.
                RegistryCom.SaveCurrentUserRegistry(REG_USER_INFO, "LastNinshoDateTime", "")
                End
            End If

            '有効期限の確認
            Dim YukoKigen As String = RegistryCom.GetCurrentUserRegistry(REG_USER_INFO, "YukoKigen", "99999999")
            ' Both values are fixed-width yyyyMMdd digit strings, so string comparison orders them
            ' like dates. A day one past YukoKigen compares greater, and the default "99999999"
            ' never expires.
            Dim NowYmd As String = Format(Now(), "yyyyMMdd")
            ' On expiry the Mid calls split YukoKigen into year, month and day for the message,
            ' and End quits the application.
            If NowYmd > YukoKigen Then
                MsgBoxTop("ご利用期限は" & Mid(YukoKigen, 1, 4) & "年" & _
                          Mid(YukoKigen, 5, 2) & "月" & Mid(YukoKigen, 7, 2) & "日迄です。" & vbCr & vbCr & _
                          "ご不明な点はご購入窓口にご連絡ください。", _
                          APP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                End
            End If

            '認証ＩＤ判定（他人への無断転売行為を避けるため）
            Dim NinshoTimeID As String = RegistryCom.GetCurrentUserRegistry(REG_USER_INFO, "NinshoTimeID", "")
            ' NinshoTimeID and LastNinshoDateTime must match exactly for use to continue on this
            ' machine.
            Dim LastNinshoDateTime As String = RegistryCom.GetCurrentUserRegistry(REG_USER_INFO, "LastNinshoDateTime", "")
            ' On a mismatch the last-authentication value is cleared and End quits. The dialog
            ' shows only an OK button, so the user's reply is not read.
            If NinshoTimeID <> LastNinshoDateTime Then
                ' Clearing the value here, before the message, keeps the stored state reset even
                ' if the dialog is closed abnormally.
                RegistryCom.SaveCurrentUserRegistry(REG_USER_INFO, "LastNinshoDateTime", "")
                MsgBoxTop("別のパソコンで認証処理が実行されたまため、" & vbCr & _
                          "このパソコンでのご利用が制限されています。" & vbCr & _
                          "再度、このパソコンで認証処理を行いますか？", _
                          APP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                End
            End If

            'お勧め設定の使用の場合
            If RegistryCom.GetCurrentUserRegistry(REG_AUTOSET_COM_SUBKEY, "AutoSetPlan", "0") = "1" Then
                ' AutoSetPlan "1" means the recommended settings are in use, and they require a
                ' pattern ID. Without one, the start is aborted.
                Dim Pattern As String = RegistryCom.GetCurrentUserRegistry(REG_USER_INFO, "PatternID", "")
                If Pattern = "" Then
                    MsgBoxTop("お勧めパターンが設定されていませんので、" & vbCr & _
                              "お勧め設定はご利用できません。", _
                              APP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                    ' Returning here leaves the earlier checks done but changes nothing in the
                    ' registry.
                    Exit Sub
                End If

                ' The folder under My Documents is created on demand so that it exists for later
                ' use. Nothing in this method writes to it.
                Dim DirName As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\" + APP_NAME + "\Pattern\"
                ' DirectoryExists is checked first, so repeated starts do not try to recreate the
                ' folder.
                If My.Computer.FileSystem.DirectoryExists(DirName) = False Then
                    My.Computer.FileSystem.CreateDirectory(DirName)
                End If

                '公開設定済みの識別キーをダウンロード
                Dim IdKey As String = ""
                ' Only WebException is caught around the download. Other errors fall through to
                ' the outer handler.
                Try
                    ' The pattern ID is left-padded to three digits, so pattern "7" gives the file
                    ' name p007.ref under PATTERN_FOLDER_URL.
                    Dim URL_REF As String = PATTERN_FOLDER_URL & "p" & Pattern.ToString.PadLeft(3, "0") & ".ref"
                    Using wc_ref As New System.Net.WebClient
                        ' Both downloads send the same user-agent and content-type headers from
                        ' the shared constants.
                        wc_ref.Headers.Add(WEBCTL_CLIENT_USER_AGENT_HEADERS_NAME, WEBCTL_CLIENT_USER_AGENT_HEADERS_VALUE)
                        wc_ref.Headers.Add(WEBCTL_CLIENT_CONTENT_TYPE_HEADERS_NAME, WEBCTL_CLIENT_CONTENT_TYPE_HEADERS_VALUE)

                        ' The Using blocks close the stream and reader even if reading fails.
                        Using st_ref As System.IO.Stream = wc_ref.OpenRead(URL_REF)
                            Using sr_ref As New System.IO.StreamReader(st_ref)
                                ' Only the first character of the .ref file is kept as the
                                ' identifying key. An empty file leaves IdKey empty, and the .par
                                ' download is then skipped.
                                IdKey = Mid(sr_ref.ReadToEnd(), 1, 1)
                            End Using
                        End Using
                    End Using
                Catch ex As Net.WebException
                    ' A failed .ref download aborts the start after showing the exception message
                    ' tagged (1).
                    MsgBoxTop("お勧め設定のダウンロードでエラーが発生しました。（１）" & vbCr & vbCr & ex.Message, _
                              APP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    ' No registry values have been changed yet when this exit is taken.
                    Exit Sub
                End Try

                '識別キー取得成功の場合
                If IdKey <> "" Then

                    '名前変更分もダウンロード処理実行
                    Try

                        ' The key is added to the name, so pattern 7 with key "b" downloads
                        ' p007_b.par. This step runs only when IdKey is not empty.
                        Dim URL_PAR As String = PATTERN_FOLDER_URL & "p" & Pattern.ToString.PadLeft(3, "0") & "_" & IdKey & ".par"
                        ' PatText holds the whole .par body, which is read in one call.
                        Dim PatText As String
                        Using wc_par As New System.Net.WebClient
                            wc_par.Headers.Add(WEBCTL_CLIENT_USER_AGENT_HEADERS_NAME, WEBCTL_CLIENT_USER_AGENT_HEADERS_VALUE)
                            wc_par.Headers.Add(WEBCTL_CLIENT_CONTENT_TYPE_HEADERS_NAME, WEBCTL_CLIENT_CONTENT_TYPE_HEADERS_VALUE)

                            Using st_par As System.IO.Stream = wc_par.OpenRead(URL_PAR)
                                Using sr_par As New System.IO.StreamReader(st_par)
                                    ' ReadToEnd reads the entire response before any of it is
                                    ' parsed.
                                    PatText = sr_par.ReadToEnd()
                                End Using
                            End Using
                        End Using

                        ' The body is a colon-separated list of name=value pairs. For example,
                        ' "A=1:B=2" stores A="1" and B="2" under REG_AUTOSET_OSUSUME_SUBKEY.
                        Dim PatSep() As String = Split(PatText, ":")
                        ' Pairs are written in file order, so a name that appears twice keeps its
                        ' last value.
                        For i As Integer = 0 To UBound(PatSep)
                            ' Only the text before the first "=" and the text between the first
                            ' and second "=" are used.
                            Dim PatSep2() As String = Split(PatSep(i), "=")
                            ' A segment without "=" raises IndexOutOfRangeException. That is not a
                            ' WebException, so it reaches Exception_Shori, and any pairs already
                            ' saved stay saved.
                            RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_OSUSUME_SUBKEY, PatSep2(0), PatSep2(1))
                        Next

                    Catch ex As Net.WebException
                        ' A failed .par download is reported as (2). Registry values from this
                        ' download have not been written yet when the exception comes from the
                        ' download itself.
                        MsgBoxTop("お勧め設定のダウンロードで例外が発生しました。（２）" & vbCr & vbCr & ex.Message, _
                                  APP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                        ' Exit Sub aborts the start, so the mode, venue and form steps below do
                        ' not run.
                        Exit Sub
                    End Try

                End If

            End If

            '自動運転モードを判定する
            Dim AutoMode As Integer
            ' Combo indexes 0, 1 and 2 map to modes 1, 2 and 3, and each mode is saved to the
            ' registry before any confirmation. Any other index leaves AutoMode at 0.
            If ToolStripComboBoxAutoMode.SelectedIndex = 0 Then
                ' The mode is saved even if the user later cancels a confirmation dialog.
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_COM_SUBKEY, "AutoMode", "1")
                AutoMode = 1
            End If
            ' Index 1 selects mode 2, the period test, which later uses the _KaisaibiF to
            ' _KaisaibiT date range.
            If ToolStripComboBoxAutoMode.SelectedIndex = 1 Then
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_COM_SUBKEY, "AutoMode", "2")
                AutoMode = 2
            End If
            ' Index 2 selects mode 3, the practice mode, the only mode subject to the maintenance
            ' check below.
            If ToolStripComboBoxAutoMode.SelectedIndex = 2 Then
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_COM_SUBKEY, "AutoMode", "3")
                AutoMode = 3
            End If

            '実践モードの場合のみ
            If AutoMode = 3 Then
                ' The maintenance block applies only when the flag is 1 and today is on or after
                ' the stored yyyyMMdd start date. The comparison is a string compare of
                ' fixed-width digits.
                If Enabled_PracticeMentenanceFlg = 1 Then
                    ' No end date is checked, so once active the block lasts until the flag
                    ' changes.
                    If Now.ToString("yyyyMMdd") >= Enabled_PracticeMentenanceDateFrom Then
                        ' The message text comes from Enabled_PracticeMentenanceMessage, and the
                        ' start is aborted.
                        MsgBoxTop(Enabled_PracticeMentenanceMessage, APP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                        Exit Sub
                    End If
                End If
            End If

            '開催場が何か１つでも選択されているか判定
            Dim KaijyoCount As Integer = 0
            ' The venue checkboxes are 1-based, running from 1 to GetMaxKaijyoSu. At least one
            ' must be checked.
            For i As Integer = 1 To BoatRaceInfo.GetMaxKaijyoSu
                If chkKaijyo(i).CheckState = CheckState.Checked Then
                    KaijyoCount += 1
                End If
            Next
            If KaijyoCount = 0 Then
                ' When no venue is checked, the user is asked to choose one and the start is
                ' aborted.
                MsgBoxTop("自動運転する開催場を１つ以上選択してください", APP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Exit Sub
            End If

            '自動運転開始のメッセージ
            If AutoMode = 1 Then
                ' Each mode needs its own permission flag in the registry. A missing flag defaults
                ' to "0", which blocks that mode.
                If RegistryCom.GetCurrentUserRegistry(REG_USER_INFO, "Simulation1Flg", "0") = "0" Then
                    MsgBoxTop("テストモード（単日）での運転が制限されています。" & vbCr & vbCr & _
                              "ご不明な点はサポートセンターまでお問い合わせください。", _
                              APP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                    Exit Sub
                End If
                ' Any answer other than Yes cancels the start. The AutoMode value saved earlier is
                ' kept.
                If MsgBoxTop("テストモード（単日）で、自動運転を開始します。" & vbCr & vbCr & _
                             "よろしいですか？", _
                          APP_TITLE, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) <> _
                          DialogResult.Yes Then
                    Exit Sub
                End If
            ElseIf AutoMode = 2 Then
                ' Mode 2 checks Simulation2Flg. A missing value defaults to "0" and blocks the
                ' mode.
                If RegistryCom.GetCurrentUserRegistry(REG_USER_INFO, "Simulation2Flg", "0") = "0" Then
                    MsgBoxTop("テストモード（期間）での運転が制限されています。" & vbCr & vbCr & _
                              "ご不明な点はサポートセンターまでお問い合わせください。", _
                              APP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                    Exit Sub
                End If
                ' The user must confirm with Yes before the period test starts.
                If MsgBoxTop("テストモード（期間）で、自動運転を開始します。" & vbCr & vbCr & _
                             "よろしいですか？", _
                          APP_TITLE, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) <> _
                          DialogResult.Yes Then
                    Exit Sub
                End If
            ElseIf AutoMode = 3 Then
                ' Mode 3 checks PracticeFlg, and then AutoConfirmForm instead of a message box.
                If RegistryCom.GetCurrentUserRegistry(REG_USER_INFO, "PracticeFlg", "0") = "0" Then
                    MsgBoxTop("実践モードでの運転が制限されています。" & vbCr & vbCr & _
                              "ご不明な点はサポートセンターまでお問い合わせください。", _
                              APP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                    Exit Sub
                End If
                ' The confirmation form is shown modally over this form. Its result is stored
                ' before the form is disposed.
                Dim ConF As New AutoConfirmForm
                Dim KekkaD As DialogResult = ConF.ShowDialog(Me)
                ConF.Dispose()
                ConF = Nothing
                ' DoEvents lets the main form repaint after the dialog closes and before the
                ' checks go on.
                Application.DoEvents()
                ' Only OK continues. Cancel or closing the form aborts the start.
                If KekkaD <> Windows.Forms.DialogResult.OK Then
                    Exit Sub
                End If
            End If

            '選択された開催場を保存し、それ以外をクリア
            For i As Integer = 1 To BoatRaceInfo.GetMaxKaijyoSu
                ' Every venue with a non-empty number is first reset to "0" in the registry.
                Dim KaijyoNo As String = BoatRaceInfo.GetKaijyoNo(i)
                If BoatRaceInfo.GetKaijyoNo(i) <> "" Then
                    RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_COM_SUBKEY, "Kaijyo" & KaijyoNo, "0")
                End If
            Next
            ' SaveRegKaijyo runs for each index after the reset, so anything it writes overrides
            ' the reset values.
            For i As Integer = 1 To BoatRaceInfo.GetMaxKaijyoSu
                SaveRegKaijyo(i)
            Next

            '開催場と開催日程を設定
            Dim AutoKaisaibiF As String = ""
            Dim AutoKaisaibiT As String = ""
            ' Modes 1 and 3 run for the single day _Kaisaibi, and mode 2 runs for a range.
            ' AutoMode 0 leaves both dates empty.
            Select Case AutoMode
                Case 1, 3
                    AutoKaisaibiF = _Kaisaibi
                    AutoKaisaibiT = _Kaisaibi
                Case 2
                    AutoKaisaibiF = _KaisaibiF
                    AutoKaisaibiT = _KaisaibiT
                Case Else
            End Select

            '自動運転フォームを開く
            Dim FOB As New AutoForm(AutoKaisaibiF, AutoKaisaibiT)
            ' The main form is hidden while AutoForm runs modally and shown again when that form
            ' returns.
            Me.Visible = False
            FOB.ShowDialog()
            Me.Visible = True
            ' The form is disposed only after the run dialog closes, and DoEvents then lets the
            ' restored main form repaint.
            FOB.Dispose()
            FOB = Nothing
            Application.DoEvents()

        Catch ex As Exception
            Exception_Shori(ex)
        End Try
    End Sub

    '*************************************************************************************************
    '前日準備の場合、予定表の開催場数の最大取得
    '*************************************************************************************************
    Private Function GetMaxYoseiki(ByVal pKikan As String) As Integer
        ' retSu stays 0 unless the query finishes, so an exception or an empty result returns 0.
        Dim retSu As Integer = 0
        Try
            Dim iKCD As String
            Dim iKS As Integer
            Dim retS As Integer = 0

            ' The naiyo text of every FanTecho row for the given kikan is scanned to find the
            ' largest number stored in it.
            Dim sql As String = "SELECT naiyo from FanTecho WHERE kikan=@kikan"
            Using cn As SQLiteConnection = DBManager.GetConnectDB
                Using da As New SQLiteDataAdapter(sql.ToString, cn)
                    da.SelectCommand.Parameters.AddWithValue("@kikan", pKikan)
                    Using dt As New DataTable
                        da.Fill(dt)
                        For i As Integer = 0 To dt.Rows.Count - 1
                            If Not IsDBNull(dt.Rows(i)("naiyo")) Then
                                ' Each naiyo string is encoded as Shift-JIS bytes so that byte2str
                                ' can read a fixed byte position. The arguments 192 and 3 pick the
                                ' position and width of the field.
                                Dim EncSJIS As System.Text.Encoding = System.Text.Encoding.GetEncoding("shift-jis")
                                iKCD = TypeChangeCom.byte2str(EncSJIS.GetBytes(dt.Rows(i)("naiyo")), 192, 3)
                                ' Fields that are not numeric, and rows where naiyo is null, are
                                ' skipped. For example, fields "012", "008" and "x" give 12.
                                If IsNumeric(iKCD) Then
                                    iKS = CInt(iKCD)
                                    If iKS > retS Then retS = iKS
                                End If
                            End If
                        Next
                    End Using
                End Using
            End Using

            ' The maximum is copied into retSu only after the connection is disposed without
            ' error.
            retSu = retS
        Catch ex As Exception
            Exception_Shori(ex)
        End Try

        ' The function never throws, because errors are reported by Exception_Shori and 0 is
        ' returned.
        Return retSu
    End Function

    '*************************************************************************************************
    '回転用チェック
    '*************************************************************************************************
    Private Sub InitClearChk()
        ' Every venue column and its race cells are reset to the inactive colours, with the dash
        ' text used for races that are not held.
        Try
            For i1 As Integer = 1 To BoatRaceInfo.GetMaxKaijyoSu
                'クリア
                lblInfo1(i1).LinkColor = FRCOLOR_DEACTIVE
                lblInfo1(i1).BackColor = BGCOLOR_DEACTIVE
                lblInfo1(i1).BackgroundImage = Nothing
                ' The first info label stays enabled while the second is disabled and its text
                ' cleared.
                lblInfo1(i1).Enabled = True
                '-----------------------
                lblInfo2(i1).LinkColor = FRCOLOR_DEACTIVE
                lblInfo2(i1).BackColor = BGCOLOR_DEACTIVE
                lblInfo2(i1).BackgroundImage = Nothing
                lblInfo2(i1).Enabled = False

                lblInfo2(i1).Text = ""

                '-----------------------
                chkKaijyo(i1).ForeColor = FRCOLOR_DEACTIVE_UNCHECK
                chkKaijyo(i1).BackColor = BGCOLOR_DEACTIVE_UNCHECK
                ' Venue checkboxes are disabled and unchecked, so none of them can be counted by
                ' AutoStart until a later step enables them.
                chkKaijyo(i1).Enabled = False
                chkKaijyo(i1).CheckState = CheckState.Unchecked
                chkKaijyo(i1).Text = "―"
                ' Race checkboxes are only recoloured and relabelled here. Their enabled and
                ' checked state is not changed.
                For i2 As Integer = 1 To BoatRaceInfo.GetMaxRaceSu
                    lblRace(i1, i2).ForeColor = FRCOLOR_DEACTIVE
                    lblRace(i1, i2).BackColor = BGCOLOR_DEACTIVE
                    chkRace(i1, i2).ForeColor = FRCOLOR_DEACTIVE_UNCHECK
                    chkRace(i1, i2).BackColor = BGCOLOR_DEACTIVE_UNCHECK
                    chkRace(i1, i2).Text = "―"
                Next
            Next
        Catch ex As Exception
            Exception_Shori(ex)
        End Try
    End Sub

    '*************************************************************************************************
    '前日準備回転用チェック初期化（全開催場開催中）
    '*************************************************************************************************
    Private Sub InitAllKaijyoOpen()
        ' This is the mirror of InitClearChk. Every venue and race is marked active and labelled
        ' "挑戦", and every venue checkbox is enabled but left unchecked.
        Try
            For i1 As Integer = 1 To BoatRaceInfo.GetMaxKaijyoSu
                'クリア
                lblInfo1(i1).LinkColor = FRCOLOR_ACTIVE
                lblInfo1(i1).BackColor = BGCOLOR_ACTIVE
                lblInfo1(i1).BackgroundImage = Nothing
                lblInfo1(i1).Enabled = True
                '-----------------------
                lblInfo2(i1).LinkColor = FRCOLOR_ACTIVE
                lblInfo2(i1).BackColor = BGCOLOR_ACTIVE
                lblInfo2(i1).BackgroundImage = Nothing
                ' Both info labels are enabled here, unlike in InitClearChk.
                lblInfo2(i1).Enabled = True

                lblInfo2(i1).Text = ""

                '-----------------------
                chkKaijyo(i1).ForeColor = FRCOLOR_ACTIVE_UNCHECK
                chkKaijyo(i1).BackColor = BGCOLOR_ACTIVE_UNCHECK
                chkKaijyo(i1).Enabled = True
                ' Unchecked state is kept, so the user or a recommendation helper must still
                ' choose the venues.
                chkKaijyo(i1).CheckState = CheckState.Unchecked
                chkKaijyo(i1).Text = "挑戦"
                ' Each race cell for races 1 to GetMaxRaceSu gets the active colours and the
                ' challenge text.
                For i2 As Integer = 1 To BoatRaceInfo.GetMaxRaceSu

                    lblRace(i1, i2).ForeColor = FRCOLOR_ACTIVE
                    lblRace(i1, i2).BackColor = BGCOLOR_ACTIVE
                    chkRace(i1, i2).ForeColor = FRCOLOR_ACTIVE_UNCHECK
                    chkRace(i1, i2).BackColor = BGCOLOR_ACTIVE_UNCHECK
                    chkRace(i1, i2).Text = "挑戦"
                Next
            Next

        Catch ex As Exception
            Exception_Shori(ex)
        End Try
    End Sub

    '*************************************************************************************************
    'おすすめレース１
    '*************************************************************************************************
    Private Sub OsusumeRace1()
        Try
            ' All race checks are cleared first, so the result reflects only this query.
            SetAllRaceCheckOFF()

            Dim iKCD As String
            Dim iRNO As String
            Dim iCnt As Integer = 0

            '新ＥＲチェック
            Dim sql As String = "SELECT * from RaceInfo WHERE kaisaibi=@kaisaibi AND shinnyuHoho='1'"
            Using cn As SQLiteConnection = DBManager.GetConnectDB
                Using da As New SQLiteDataAdapter(sql.ToString, cn)
                    da.SelectCommand.Parameters.AddWithValue("@kaisaibi", _Kaisaibi)
                    Using dt As New DataTable
                        da.Fill(dt)
                        For i As Integer = 0 To dt.Rows.Count - 1
                            iKCD = dt.Rows(i)("kaijyoNo")
                            iRNO = dt.Rows(i)("raceNo")
                            ' Races for which ShinEiLeagCheck returns 1 are left unchecked. All
                            ' other matches are checked and counted.
                            If ShinEiLeagCheck(iKCD, iRNO) = 1 Then
                            Else
                                SetRaceCheckON(iKCD, iRNO)
                                iCnt += 1
                            End If
                        Next
                    End Using
                End Using
            End Using

            ' When nothing was checked, the standard no-recommendation message is shown. The grid
            ' stays fully cleared.
            If iCnt = 0 Then
                MsgBoxTop(MSG_OSUSUME_RACE_NASHI, APP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            End If

        Catch ex As Exception
            Exception_Shori(ex)
        End Try
    End Sub

    '*************************************************************************************************
    'おすすめレース２
    '*************************************************************************************************
    Private Sub OsusumeRace2()
        Try
            ' All race checks are cleared before the venue-based selection runs.
            SetAllRaceCheckOFF()

            Dim iKCD As String
            Dim iRNO As String
            Dim iCnt As Integer = 0
            Dim pTDT As String

            'グレード戦の初日・最終日の場合
            pTDT = "SELECT * from KaisaiInfo WHERE kaisaibi=@kaisaibi AND (nichime='1' or saishubiFlg='1') and grade>='1'"
            Using cn As SQLiteConnection = DBManager.GetConnectDB
                Using da As New SQLiteDataAdapter(pTDT.ToString, cn)
                    da.SelectCommand.Parameters.AddWithValue("@kaisaibi", _Kaisaibi)
                    Using dt As New DataTable
                        da.Fill(dt)
                        For i As Integer = 0 To dt.Rows.Count - 1
                            iKCD = dt.Rows(i)("kaijyoNo")
                            ' For each such venue, its races are loaded on the same connection in
                            ' race-number order. The pTDT variable is reused for this inner query.
                            pTDT = "SELECT * from RaceInfo WHERE kaisaibi=@kaisaibi AND kaijyoNo=@kaijyoNo ORDER BY raceNo ASC"
                            Using da2 As New SQLiteDataAdapter(pTDT.ToString, cn)
                                da2.SelectCommand.Parameters.AddWithValue("@kaisaibi", _Kaisaibi)
                                da2.SelectCommand.Parameters.AddWithValue("@kaijyoNo", iKCD)
                                Using dt2 As New DataTable
                                    da2.Fill(dt2)
                                    For j As Integer = 0 To dt2.Rows.Count - 1
                                        iRNO = dt2.Rows(j)("raceNo")
                                        ' The same ShinEiLeagCheck exclusion as in OsusumeRace1
                                        ' applies to each race.
                                        If ShinEiLeagCheck(iKCD, iRNO) = 1 Then
                                        Else
                                            SetRaceCheckON(iKCD, iRNO)
                                            iCnt += 1
                                        End If
                                    Next
                                End Using
                            End Using
                        Next
                    End Using
                End Using
            End Using

            ' A zero count means no graded first or final day had a race that passed the check.
            If iCnt = 0 Then
                MsgBoxTop(MSG_OSUSUME_RACE_NASHI, APP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            End If
        Catch ex As Exception
            Exception_Shori(ex)
        End Try
    End Sub

    '*************************************************************************************************
    'おすすめレース３
    '*************************************************************************************************
    Private Sub OsusumeRace3()
        Try
            ' All race checks are cleared before the entry-based selection runs.
            SetAllRaceCheckOFF()

            Dim iKCD As String
            Dim iRNO As String
            Dim iCnt As Integer = 0
            Dim pTDT As String
            ' DISTINCT makes a race with several A1 entrants whose motor2ritsu is 40.0 or more
            ' count only once.
            pTDT = "SELECT DISTINCT kaijyoNo,raceNo FROM ShussoHyo WHERE kaisaibi=@kaisaibi AND kyubetsu='A1' AND motor2ritsu>=40.0"
            Using cn As SQLiteConnection = DBManager.GetConnectDB
                Using da As New SQLiteDataAdapter(pTDT.ToString, cn)
                    da.SelectCommand.Parameters.AddWithValue("@kaisaibi", _Kaisaibi)
                    Using dt As New DataTable
                        da.Fill(dt)
                        For i As Integer = 0 To dt.Rows.Count - 1
                            iKCD = dt.Rows(i)("kaijyoNo")
                            iRNO = dt.Rows(i)("raceNo")
                            ' This helper has no ShinEiLeagCheck filter, so every race the query
                            ' returns is checked.
                            SetRaceCheckON(iKCD, iRNO)
                            iCnt += 1
                        Next
                    End Using
                End Using
            End Using
            ' The message is shown when the query returned no rows for the day.
            If iCnt = 0 Then
                MsgBoxTop(MSG_OSUSUME_RACE_NASHI, APP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            End If
        Catch ex As Exception
            Exception_Shori(ex)
        End Try
    End Sub
End Class
