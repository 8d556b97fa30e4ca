' Runs one pass of the automatic betting cycle over every venue and race held in ShoriKaijyoInfo,
' driving each race forward through string status codes. A pass first checks whether any open,
' selected venue still has unfinished races; if none do, it records the balance and either moves
' to the next date in _DateList and restarts, or ends the run. Otherwise it advances the simulated
' clock used by modes 1 and 2 and closes races whose deadline has passed. It then works race by
' race: fetch odds and plan bets, vote, and fetch and score results. Each call does one pass; a
' race whose step fails or is not yet due keeps its status and is picked up by the next call.
' Counters in ShoriKaijyoInfo and in form fields feed the skip and stop rules, and the SQLite
' tables RaceInfo and Kaime hold odds, results and bet amounts.
Imports BoatRaceCom

Partial Friend Class AutoForm
    Inherits Form

    '自動処理実行（実際の処理）
    Private Async Function AutoShori() As Task
        'ローカル変数の定義
        Dim f_Exists As String = "0"     '反映必要得フラグ
        ' Local to this pass. It stays "0" only when the first loop finds no open, selected venue
        ' with an unfinished race. A "0" then sends control to the end-of-day branch instead of
        ' race processing.
        Dim stopFlg As String = "0"      ';強制停止フラグ
        Dim imaMoji As String
        Dim ima As DateTime
        Dim sql As String
        Dim konyuKin As Long
        Dim haraimodoshiKin As Long

        Try

            '停止実行ボタンを確認
            For kaijyoLp As Integer = 1 To UBound(Me.ShoriKaijyoInfo)
                '開催されていて対象の時だけ以下を実行
                If Me.ShoriKaijyoInfo(kaijyoLp).openFlg = "1" And
                    Me.ShoriKaijyoInfo(kaijyoLp).challlengeFlg = "1" And
                    Me.ShoriKaijyoInfo(kaijyoLp).autoEndFlg <> "1" Then

                    ' Assumes the venue is finished; the race scan below puts it back to "0" on
                    ' the first unfinished race it meets. Venues already at "1" are skipped by the
                    ' If above, so they cannot hold the run open again on later passes.
                    Me.ShoriKaijyoInfo(kaijyoLp).autoEndFlg = "1"

                    ' With VB precedence (And before Or), the test below reads: status is 1, 2 or
                    ' 3, or else status is 5 or 8 and kakuteiFlg is not "1". Races in 4, 7, 9, 10,
                    ' 11 or 12, and skipped races whose result is confirmed, therefore do not keep
                    ' a venue open.
                    For raceLp As Integer = 1 To BoatRaceInfo.GetMaxRaceSu
                        '未毎撮なら
                        If Not (Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).status <> "1" _
                        And Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).status <> "2" _
                        And Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).status <> "3") _
                        Or (Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).status = "5" Or
                        Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).status = "8") And
                        Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).kakuteiFlg <> "1" Then
                            ' One unfinished race is enough. Exit For stops scanning this venue's
                            ' races, and SetStopButton is not called for it on this pass.
                            stopFlg = "1"
                            Me.ShoriKaijyoInfo(kaijyoLp).autoEndFlg = "0"
                            Exit For
                        End If
                    Next

                    '自動購入終了把握した時の処理
                    If Me.ShoriKaijyoInfo(kaijyoLp).autoEndFlg = "1" Then Me.SetStopButton(kaijyoLp)
                End If
            Next kaijyoLp

            '停止ボタンがある場合は終了
            If stopFlg = "0" Then
                'フラグ設定
                '日付が前日の場合はデフォルトで閉めた後の収支表を記録
                Me.RecordShushi()
                'フラグ設定
                Me._RecShushiFlg = "1"
                '収支表記録でも日付が進むのでここは関数化できない
                If Me._DateListIndex < UBound(Me._DateList) Then
                    ' Moves to the next date only while one remains after the current index. When
                    ' the index is already at UBound, the Else branch ends the whole run instead.
                    Me._DateListIndex = Me._DateListIndex + 1
                    Me._Kaisaibi = Me._DateList(Me._DateListIndex)
                    ' Builds the display form from the 8-character _Kaisaibi: characters 1-4, 5-6
                    ' and 7-8 joined with slashes, giving yyyy/MM/dd.
                    Me._DateMoji = Mid(Me._Kaisaibi, 1, 4) & "/" & Mid(Me._Kaisaibi, 5, 2) & "/" & Mid(Me._Kaisaibi, 7, 2)
                    ' ShoriStart runs only after _Kaisaibi and _DateMoji hold the new date.
                    ' _RecShushiFlg is "1" from RecordShushi through this call and is reset to "0"
                    ' afterwards.
                    Me.ShoriStart()
                    'フラグ設定
                    Me._RecShushiFlg = "0"
                Else
                    '自動運転終了
                    'フラグ設定
                    Me._AutoEndFlg = "1"
                    ' Reached when the last date in _DateList has finished. _AutoEndFlg "1" marks
                    ' the whole run as over, as distinct from the per-venue autoEndFlg set in the
                    ' loop above.
                    Call AppProgramAdmin.LogCom.LogFileWrite("自動運転終了")
                    Me.ToolStriplblMsg.Text = "自動運転を終了しました"

                    'メール通知
                    If Me._AutoSet.mail = 1 Then
                        ' End-of-run mail goes out for autoMode 1 with mailTiming1_3, or for
                        ' autoMode 3 with mailTiming3_3. autoMode 2 has no branch here, so it gets
                        ' no end-of-run mail.
                        If (Me._AutoSet.autoMode = 1 And Me._AutoSet.mailTiming1_3 = 1) _
                            Or (Me._AutoSet.autoMode = 3 And Me._AutoSet.mailTiming3_3 = 1) Then
                            Me.SendMail(APP_TITLE & " " & Me._AutoModeJp & " 運転終了",
                                        Me._AutoModeJp & vbCr &
                                        Me._DateMoji & vbCr &
                                        "自動運転を終了しました。")
                        End If
                    End If
                End If
                ' Leaves the Try block, and since nothing follows End Try the function returns. No
                ' race is processed on a pass that closed the day.
                Exit Try
            End If


            '処理中メッセージをクリア
            Me.ToolStriplblMsg.Text = ""
            ' Lets the form repaint the cleared status label before the slower database and
            ' network work below starts.
            Application.DoEvents()

            '現在時刻
            imaMoji = Format(Now, "yyyyMMddHHmmss")

            'オッズ種別が２の時
            If Me._AutoSet.autoMode = 1 Or Me._AutoSet.autoMode = 2 Then
                ' For autoMode 1 and 2, a non-empty _DateTime is a simulated clock in
                ' yyyyMMddHHmmss form. It moves forward one minute per pass, except on the pass
                ' right after one that processed a race (_StatusShoriAriFlg "1"). That pass only
                ' clears the flag, so no simulated minute is skipped while a race is being
                ' handled. An empty _DateTime means real time is used.
                If Not Me._DateTime = "" Then
                    '処理中でない時時刻+1
                    If Me._StatusShoriAriFlg = "0" Then
                        ' Parses the first 12 characters as yyyy/MM/dd HH:mm with seconds forced
                        ' to 00, adds one minute, and writes the result back with seconds 00. For
                        ' example, a value ending 102900 becomes one ending 103000. Minute 59
                        ' rolls into the next hour or day through DateAdd.
                        ima = DateAdd(DateInterval.Minute, 1, CDate(Mid(Me._DateTime, 1, 4) & "/" & Mid(Me._DateTime, 5, 2) & "/" & Mid(Me._DateTime, 7, 2) & " " & Mid(Me._DateTime, 9, 2) & ":" & Mid(Me._DateTime, 11, 2) & ":00"))
                        Me._DateTime = Format(ima, "yyyyMMddHHmm") & "00"
                    Else
                        '処理中なら処理中フラグイニシャライズ
                        Me._StatusShoriAriFlg = "0"
                    End If

                    ' Both sides are 14-digit strings in the same layout, so string order equals
                    ' time order. Once the simulated clock runs ahead of the real clock it is
                    ' cleared, and from then on every time check uses Now.
                    If imaMoji < Me._DateTime Then
                        Me._DateTime = ""
                    End If
                End If
                ' TimeHyouji receives the value after any advance or clearing above, including the
                ' empty string once the clock has caught up with real time.
                Me.TimeHyouji(Me._DateTime)
            End If

            '投票終了処理
            If Me._DateTime = "" Then
                ' ima is the reference time for the deadline sweep below: real time when no
                ' simulated clock is set, otherwise the simulated minute. In autoMode 3 the clock
                ' is not advanced above, so a non-empty _DateTime would be used unchanged.
                ima = Now
            Else
                ima = CDate(Mid(Me._DateTime, 1, 4) & "/" & Mid(Me._DateTime, 5, 2) & "/" & Mid(Me._DateTime, 7, 2) & " " & Mid(Me._DateTime, 9, 2) & ":" & Mid(Me._DateTime, 11, 2) & ":00")
            End If

            '締切時刻を過ぎているレース リストの値を締切に置き換え
            For kaijyoLp As Integer = 1 To UBound(Me.ShoriKaijyoInfo)
                ' Deadline sweep. Every race of an open, selected venue that is still in status 1
                ' or 2 and whose deadline is not later than ima becomes status 10. The later steps
                ' look only for 1, 2, 3, 5 or 8, so they no longer touch such a race.
                If Me.ShoriKaijyoInfo(kaijyoLp).openFlg = "1" And
                    Me.ShoriKaijyoInfo(kaijyoLp).challlengeFlg = "1" Then
                    For raceLp As Integer = 1 To BoatRaceInfo.GetMaxRaceSu
                        If Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).status = "1" Or
                            Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).status = "2" Then
                            ' The left side is _Kaisaibi followed by denwaShimekiri, compared as a
                            ' string with a yyyyMMddHHmm value, so it orders correctly only when
                            ' denwaShimekiri is four HHmm digits. Example: deadline 1030 and ima
                            ' 10:30 give equal strings, Not(equal > equal) is true, and the race
                            ' is closed. At 10:29 it stays open.
                            If Not (Me._Kaisaibi & Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).denwaShimekiri) > Format(ima, "yyyyMMddHHmm") Then
                                ' Status 10 is written to the detail list at once by MeisaiSet,
                                ' before the per-race loop starts.
                                Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).status = "10"
                                '明細をセット
                                Me.MeisaiSet(kaijyoLp, raceLp)
                            End If
                        End If
                    Next raceLp
                End If
            Next kaijyoLp

            ' Route flag: "1" when any race in the checked scope is already in status 2 or 3,
            ' which blocks a new race from starting the odds step. It is recomputed for every race
            ' inside the loop, so a race that finishes earlier in the same pass frees its route
            ' for later races.
            Dim keiroJyotai As String = ""
            For kaijyoLp As Integer = 1 To UBound(Me.ShoriKaijyoInfo)

                'openFlgが1とchallegeFlgが1以外は飛ばす
                If Not (Me.ShoriKaijyoInfo(kaijyoLp).openFlg = "1" And Me.ShoriKaijyoInfo(kaijyoLp).challlengeFlg = "1") Then
                    Continue For
                End If

                ' kaijyoNo and the two-digit raceNo built below are the keys for every RaceInfo
                ' and Kaime query and for GetSaishin. For example, raceLp 3 gives "03".
                Dim kaijyoNo As String = Me.ShoriKaijyoInfo(kaijyoLp).kaijyoNo

                ' Each race gets up to four steps, in this order: odds and bet planning, voting,
                ' result for bought races, and result for skipped races. Each step checks the
                ' status the previous one may have just set. A race can therefore pass through
                ' more than one step in a single pass when its times are already due.
                For raceLp As Integer = 1 To BoatRaceInfo.GetMaxRaceSu()
                    'レース番号（２桁）
                    Dim raceNo As String = raceLp.ToString.PadLeft(2, "0"c)

                    'チェック処理
                    '対象レース以外はパス
                    If Me._GoUnloadFlg = "1" Then Exit Function

                    '経路が１の時 全体で経路情報が２又は３のレースが一つでもあるか
                    '経路が０の時 この場で経路情報が２又は３のレースが一つでもあるか
                    If Me._AutoSet.keiro = 1 Then
                        ' keiro 1 treats all venues as one route, so any race in status 2 or 3
                        ' anywhere blocks every venue from starting a new race.
                        keiroJyotai = "0"
                        ' The scan covers every venue index, including venues whose openFlg or
                        ' challlengeFlg is not "1".
                        For kaijyoLp2 As Integer = 1 To UBound(Me.ShoriKaijyoInfo)
                            For raceLp2 As Integer = 1 To BoatRaceInfo.GetMaxRaceSu
                                If (Me.ShoriKaijyoInfo(kaijyoLp2).RaceInfo(raceLp2).status = "2" Or
                                    Me.ShoriKaijyoInfo(kaijyoLp2).RaceInfo(raceLp2).status = "3") Then
                                    keiroJyotai = "1"
                                    ' Exit For leaves only the raceLp2 loop. The kaijyoLp2 loop
                                    ' carries on, but keiroJyotai stays "1" because nothing sets
                                    ' it back.
                                    Exit For
                                End If
                            Next raceLp2
                        Next kaijyoLp2
                    Else
                        ' keiro 0 gives each venue its own route. Only this venue's races are
                        ' checked, so different venues can each have one race in progress at the
                        ' same time.
                        keiroJyotai = "0"
                        For raceLp2 As Integer = 1 To BoatRaceInfo.GetMaxRaceSu
                            If (Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp2).status = "2" Or
                                Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp2).status = "3") Then
                                keiroJyotai = "1"
                                Exit For
                            End If
                        Next raceLp2
                    End If

                    ' A status 1 race starts the odds step only when its route has no race in
                    ' status 2 or 3 and the venue's stopFlg is not "1". This keeps at most one
                    ' race per route between planning and result at a time.
                    If keiroJyotai = "0" And Me.ShoriKaijyoInfo(kaijyoLp).stopFlg <> "1" _
                            And Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).status = "1" Then
                        '予定終了時間処理

                        '時刻
                        If Me._DateTime = "" Then
                            ima = Now
                        Else
                            ima = CDate(Mid(Me._DateTime, 1, 4) & "/" & Mid(Me._DateTime, 5, 2) & "/" & Mid(Me._DateTime, 7, 2) & " " & Mid(Me._DateTime, 9, 2) & ":" & Mid(Me._DateTime, 11, 2) & ":00")
                        End If

                        ' The step is due when the deadline is at or before ima plus autoOddsTime
                        ' minutes. Example: with deadline 1030 and autoOddsTime 6, it starts once
                        ' ima reaches 10:24, because the right side then formats to 1030. At 10:23
                        ' the right side reads 1029 and the race waits.
                        If Not (Me._Kaisaibi & Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).denwaShimekiri) > Format(DateAdd(DateInterval.Minute, Me._AutoSet.autoOddsTime, ima), "yyyyMMddHHmm") Then
                            '処理中フラグアクティブ
                            Me._StatusShoriAriFlg = "1"

                            ' f_Exists "1" means odds must be fetched for this race. The choice is
                            ' made against real time (Now), not ima. Before the real deadline,
                            ' odds are always fetched; after it, they are fetched only if the
                            ' stored RaceInfo row has no oddsKonyuTime.
                            f_Exists = "0"
                            If Not (Me._Kaisaibi & Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).denwaShimekiri) < Format(Now, "yyyyMMddHHmm") Then
                                f_Exists = "1"
                            Else

                                ' Past the real deadline, which can happen when ima lags Now, the
                                ' database decides. A single matching row with a null
                                ' oddsKonyuTime needs a fetch and a non-null one does not. Zero or
                                ' several rows leave f_Exists at "0", so nothing is fetched.
                                sql = "SELECT * FROM RaceInfo WHERE"
                                sql = sql & " kaisaibi=@kaisaibi"
                                sql = sql & " AND kaijyoNo=@kaijyoNo"
                                sql = sql & " AND raceNo=@raceNo"

                                ' Each query opens its own connection through GetConnectDB and
                                ' disposes it with Using. These reads are not wrapped in
                                ' DBManager.semaphore, unlike the Kaime updates after voting.
                                Using connect As SQLite.SQLiteConnection = GetConnectDB()
                                    Using adapter As New SQLite.SQLiteDataAdapter(sql.ToString(), connect)
                                        adapter.SelectCommand.Parameters.AddWithValue("@kaisaibi", Me._Kaisaibi)
                                        adapter.SelectCommand.Parameters.AddWithValue("@kaijyoNo", kaijyoNo)
                                        adapter.SelectCommand.Parameters.AddWithValue("@raceNo", raceNo)
                                        Using dt As New DataTable()
                                            adapter.Fill(dt)
                                            ' Only exactly one row is trusted. Any other count
                                            ' keeps the "0" set above.
                                            If dt.Rows.Count = 1 Then
                                                If IsDBNull(dt.Rows(0)("oddsKonyuTime")) Then
                                                    f_Exists = "1"
                                                Else
                                                    f_Exists = "0"
                                                End If
                                            End If
                                        End Using
                                    End Using
                                End Using

                            End If

                            ' GetSaishin is called with 0 here and with 1 in the result steps. The
                            ' status-bar text shows the venue and race while the fetch runs.
                            If f_Exists = "1" Then
                                ' A BoatRaceDataRetryException ends the pass with the race still
                                ' in status 1 and _StatusShoriAriFlg already "1". The next call
                                ' therefore retries this race without the simulated clock moving
                                ' on. Any other exception is rethrown to the outer handler.
                                Try
                                    Me.ToolStriplblMsg.Text = Me.ShoriKaijyoInfo(kaijyoLp).kaijyoName & " " & Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).raceNo & "R オッズ取得処理中・・・"
                                    'ルートの抽出
                                    Await Me.GetSaishin(0, Me._Kaisaibi, kaijyoNo, raceNo)

                                    'レース中止チェック
                                    sql = "SELECT chushiFlg FROM RaceInfo" &
                                        " WHERE kaisaibi=@kaisaibi" &
                                        " AND kaijyoNo=@kaijyoNo" &
                                        " AND raceNo=@raceNo"
                                    Using connect As SQLite.SQLiteConnection = GetConnectDB()
                                        Using adapter As New SQLite.SQLiteDataAdapter(sql.ToString(), connect)
                                            adapter.SelectCommand.Parameters.AddWithValue("@kaisaibi", Me._Kaisaibi)
                                            adapter.SelectCommand.Parameters.AddWithValue("@kaijyoNo", kaijyoNo)
                                            adapter.SelectCommand.Parameters.AddWithValue("@raceNo", raceNo)
                                            Using dt As New DataTable()
                                                adapter.Fill(dt)
                                                If dt.Rows.Count = 1 Then
                                                    ' chushiFlg is read through TypeChangeCom.DBNull2Str
                                                    ' after the fresh fetch. A value of "1" or "2" marks
                                                    ' the race as status 12, which skips bet planning
                                                    ' below.
                                                    If TypeChangeCom.DBNull2Str(dt.Rows(0)("chushiFlg")) = "1" Or TypeChangeCom.DBNull2Str(dt.Rows(0)("chushiFlg")) = "2" Then
                                                        Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).status = "12"
                                                    End If
                                                End If
                                            End Using
                                        End Using
                                    End Using
                                Catch ex As BoatRaceDataRetryException
                                    Me.ToolStriplblMsg.Text = Me.ShoriKaijyoInfo(kaijyoLp).kaijyoName & " " & Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).raceNo & "R " & ex.Message
                                    ' Exit Function here also skips the remaining venues and races
                                    ' of this pass. The status-bar text set just above stays
                                    ' visible until the next pass clears it.
                                    Exit Function
                                Catch ex As Exception
                                    Throw
                                End Try

                            End If

                            '6分前の処理
                            If Not (Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).status = "12") Then
                                '（最新の買い目を取得）

                                Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).status = "2"

                                '連続不的中場数
                                Dim fu_cnt As Integer
                                ' fu_cnt is the consecutive-miss count that AutoGetKaime receives.
                                ' It is the venue's own count under keiro 0 and the form-wide
                                ' count otherwise, matching the route scope chosen above.
                                If Me._AutoSet.keiro = 0 Then
                                    fu_cnt = Me.ShoriKaijyoInfo(kaijyoLp).renzokuFuTekichuCnt
                                Else
                                    fu_cnt = Me._RenzokuFuTekichuCnt
                                End If

                                '予定が組まれていなければ生成
                                Me.AutoGetKaime(kaijyoLp, Me._Kaisaibi, kaijyoNo, raceNo, fu_cnt)
                                ' Status is set to 2 before AutoGetKaime runs. If it comes back as
                                ' 8, the skip checks are bypassed; a 5 coming from AutoGetKaime or
                                ' MiokuriCheck bypasses them too. Either way, MeisaiSet writes the
                                ' race to the detail list at the end of this step.
                                If Not (Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).status = "8") Then
                                    '見送フラグ設定
                                    If Not (Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).status = "5") Then
                                        Call Me.MiokuriCheck(kaijyoLp, Me._Kaisaibi, kaijyoNo, raceNo)
                                    End If

                                    If Not (Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).status = "5") And
                                       Not (Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).status = "8") Then
                                        '見送り処理

                                        '☆この処理ここだと抜けて自動購入される・・・改めてきるず捨て条件を配置
                                        If Not UBound(Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).kaime) = 0 AndAlso
                                            Not Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).konyuKin = 0 Then

                                            ' E1 skips when the number of bet lines (UBound of the
                                            ' kaime array, which is read from index 1) is not
                                            ' above kirisuteAtoTensu. With kirisuteAtoTensu 3,
                                            ' three lines are skipped and four pass. All skip
                                            ' rules run only when the race has lines and a nonzero
                                            ' planned amount.
                                            If Me._AutoSet.miokuriE1 = 1 Then
                                                If Not UBound(Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).kaime) > Me._AutoSet.kirisuteAtoTensu Then
                                                    Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).status = "5"
                                                    Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).msg = "購入点数が不足しています"
                                                End If
                                            End If

                                            If Not Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).status = "5" Then
                                                If Me._AutoSet.miokuriE2 = 1 Then
                                                    ' E2 runs only if E1 did not already skip. It skips
                                                    ' when choseiAveKaishuritsu is at or below
                                                    ' kirisuteAtoKaishuritsu, and msg shows the value
                                                    ' with a % sign.
                                                    If Not Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).choseiAveKaishuritsu > Me._AutoSet.kirisuteAtoKaishuritsu Then
                                                        Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).status = "5"
                                                        Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).msg = "調整平均回収率:" & Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).choseiAveKaishuritsu & "%"
                                                    End If
                                                End If
                                            End If

                                            ' F1 and F2 are not guarded by the status, so they run
                                            ' even after E1 or E2 chose 5, and a later rule that
                                            ' also fires replaces msg. F1 sums amounts over
                                            ' statuses 2, 3, 4 and 7 in the route scope. The
                                            ' current race is status 2 by now, so its own planned
                                            ' konyuKin is included.
                                            If Me._AutoSet.miokuriF1 = 1 Then
                                                konyuKin = 0
                                                haraimodoshiKin = 0
                                                ' keiro 0 sums only this venue. keiro 1 sums every
                                                ' venue index without the openFlg and challlengeFlg
                                                ' filter. Any other keiro value leaves both sums at
                                                ' 0.
                                                If Me._AutoSet.keiro = 0 Then
                                                    For raceLp2 As Integer = 1 To BoatRaceInfo.GetMaxRaceSu
                                                        Select Case Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp2).status
                                                            Case "2", "3", "4", "7"
                                                                konyuKin = konyuKin + Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp2).konyuKin
                                                                haraimodoshiKin = haraimodoshiKin + Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp2).haraimodoshiKin
                                                        End Select
                                                    Next
                                                Else
                                                    If Me._AutoSet.keiro = 1 Then
                                                        For kaijyoLp2 As Integer = 1 To UBound(Me.ShoriKaijyoInfo)
                                                            For raceLp2 As Integer = 1 To BoatRaceInfo.GetMaxRaceSu
                                                                Select Case Me.ShoriKaijyoInfo(kaijyoLp2).RaceInfo(raceLp2).status
                                                                    Case "2", "3", "4", "7"
                                                                        konyuKin = konyuKin + Me.ShoriKaijyoInfo(kaijyoLp2).RaceInfo(raceLp2).konyuKin
                                                                        haraimodoshiKin = haraimodoshiKin + Me.ShoriKaijyoInfo(kaijyoLp2).RaceInfo(raceLp2).haraimodoshiKin
                                                                End Select
                                                            Next
                                                        Next
                                                    End If
                                                End If
                                                ' Skips when the route loss (bought minus paid back)
                                                ' is at or above skipF1_Kingaku. Example: 3000
                                                ' bought and 500 returned in earlier races, plus
                                                ' 1000 planned now, give a loss of 3500. With a
                                                ' limit of 3000 the race is skipped, and msg shows
                                                ' 3500 and 3000.
                                                If Not (konyuKin - haraimodoshiKin) < Me._AutoSet.skipF1_Kingaku Then
                                                    Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).status = "5"
                                                    Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).msg = "見送F1(追上経路の損金予定：" & (konyuKin - haraimodoshiKin).ToString & "円>=" & Me._AutoSet.skipF1_Kingaku.ToString & "円の為)"
                                                End If
                                            End If

                                            ' F2 applies the same test over the whole day. Only
                                            ' open, selected venues are summed, whatever keiro is,
                                            ' and the loss is compared with skipF2_Kingaku.
                                            If Me._AutoSet.miokuriF2 = 1 Then
                                                konyuKin = 0
                                                haraimodoshiKin = 0
                                                For kaijyoLp2 As Integer = 1 To UBound(Me.ShoriKaijyoInfo)
                                                    ' Unlike the keiro 1 sum in F1, venues that are not
                                                    ' open or not selected are left out here.
                                                    If Me.ShoriKaijyoInfo(kaijyoLp2).openFlg = "1" And Me.ShoriKaijyoInfo(kaijyoLp2).challlengeFlg = "1" Then
                                                        For raceLp2 As Integer = 1 To BoatRaceInfo.GetMaxRaceSu
                                                            Select Case Me.ShoriKaijyoInfo(kaijyoLp2).RaceInfo(raceLp2).status
                                                                Case "2", "3", "4", "7"
                                                                    konyuKin = konyuKin + Me.ShoriKaijyoInfo(kaijyoLp2).RaceInfo(raceLp2).konyuKin
                                                                    haraimodoshiKin = haraimodoshiKin + Me.ShoriKaijyoInfo(kaijyoLp2).RaceInfo(raceLp2).haraimodoshiKin
                                                            End Select
                                                        Next
                                                    End If
                                                Next
                                                If Not (konyuKin - haraimodoshiKin) < Me._AutoSet.skipF2_Kingaku Then
                                                    Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).status = "5"
                                                    Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).msg = "見送F2(全体の損金予定：" & (konyuKin - haraimodoshiKin).ToString & "円>=" & Me._AutoSet.skipF2_Kingaku.ToString & "円の為)"
                                                End If
                                            End If

                                        Else
                                            ' Reached when AutoGetKaime produced no lines or a
                                            ' zero total, so nothing could be allotted. The race
                                            ' is skipped rather than voted.
                                            Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).status = "5"
                                            Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).msg = "資金配分できませんでした"
                                        End If
                                    End If
                                End If
                            End If

                            '明細をセット
                            Me.MeisaiSet(kaijyoLp, raceLp)
                        End If
                    End If

                    'チェック処理
                    '対象レース以外はパス
                    If Me._GoUnloadFlg = "1" Then Exit Function

                    '2分前の処理
                    If Not Me.ShoriKaijyoInfo(kaijyoLp).stopFlg = "1" Then
                        '締め切り状態ならば
                        If Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).status = "2" Then

                            '時刻
                            If Me._DateTime = "" Then
                                ima = Now
                            Else
                                ima = CDate(Mid(Me._DateTime, 1, 4) & "/" & Mid(Me._DateTime, 5, 2) & "/" & Mid(Me._DateTime, 7, 2) & " " & Mid(Me._DateTime, 9, 2) & ":" & Mid(Me._DateTime, 11, 2) & ":00")
                            End If

                            ' Voting is due once the deadline is at or before ima plus
                            ' autoTohyoTime minutes; with deadline 1030 and autoTohyoTime 2, that
                            ' is from 10:28. This block runs only for status 2, so a race that
                            ' just passed the odds step on this pass can be voted at once if both
                            ' times are due.
                            If Not (Me._Kaisaibi & Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).denwaShimekiri) > Format(DateAdd(DateInterval.Minute, Me._AutoSet.autoTohyoTime, ima), "yyyyMMddHHmm") Then
                                '処理中フラグアクティブ
                                Me._StatusShoriAriFlg = "1"

                                ' Only autoMode 3 places real bets, through
                                ' BoatRaceBet.TohyoShori. Modes 1 and 2 go to the Else branch and
                                ' mark the race bought (status 3) without any external call,
                                ' keeping the planned amounts.
                                If Me._AutoSet.autoMode = 3 Then
                                    Me.ToolStriplblMsg.Text = Me.ShoriKaijyoInfo(kaijyoLp).kaijyoName & " " & Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).raceNo & "R 舟券購入処理中・・・"
                                    '２０１９／１２４追加
                                    Application.DoEvents()
                                    'ログ更新
                                    Call AppProgramAdmin.LogCom.LogFileWrite(Me.ShoriKaijyoInfo(kaijyoLp).kaijyoName & " " & Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).raceNo & "R 舟券購入処理－開始")
                                    '投票処理
                                    Try
                                        ' After TohyoShori returns, the loop below reads tohyoFlg
                                        ' on each kaime entry. Entries not at "1" are treated as
                                        ' not bought, and the race's konyuKin is rebuilt from the
                                        ' bought entries only.
                                        AppProgramAdmin.BoatRaceBet.TohyoShori(APP_TITLE, APP_NAME, kaijyoNo, raceNo, Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).kaime, Me._LoginInfo, 1)

                                        '戻されたデータでステータス設定

                                        konyuKin = 0
                                        ' The Kaime updates run under DBManager.semaphore and in
                                        ' one transaction. On an error the transaction is rolled
                                        ' back and the exception goes on to the outer handler.
                                        ' Release in Finally frees the semaphore on both the
                                        ' success and the failure path.
                                        Try
                                            DBManager.semaphore.Wait()
                                            Using connect As SQLite.SQLiteConnection = GetConnectDB()
                                                Using tran = connect.BeginTransaction
                                                    Try
                                                        For kaimeLp As Integer = 1 To UBound(Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).kaime)
                                                            ' For a line not bought, its Kaime row's toshikin is
                                                            ' set to 0 and its in-memory konyuKin is cleared.
                                                            ' Bought lines add to the race total. Example: lines
                                                            ' of 500, 300 and 200 with only the first two bought
                                                            ' give a race konyuKin of 800.
                                                            If Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).kaime(kaimeLp).tohyoFlg <> "1" Then
                                                                '売上を噛ましてない、購入なしの場合はキャンセル扱い
                                                                sql = "SELECT * FROM Kaime"
                                                                sql = sql & " WHERE kaisaibi=@kaisaibi"
                                                                sql = sql & " AND kaijyoNo=@kaijyoNo"
                                                                sql = sql & " AND raceNo=@raceNo"
                                                                sql = sql & " AND noId=@noId"
                                                                Using adapter As New SQLite.SQLiteDataAdapter(sql.ToString(), connect)
                                                                    adapter.SelectCommand.Parameters.AddWithValue("@kaisaibi", Me._Kaisaibi)
                                                                    adapter.SelectCommand.Parameters.AddWithValue("@kaijyoNo", kaijyoNo)
                                                                    adapter.SelectCommand.Parameters.AddWithValue("@raceNo", raceNo)
                                                                    adapter.SelectCommand.Parameters.AddWithValue("@noId", Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).kaime(kaimeLp).noId)
                                                                    ' The update command comes from
                                                                    ' DBManager.GetSqlUpdateCmd for TABLE_KAIME and
                                                                    ' COL_KAIME. adapter.Update writes only changed
                                                                    ' rows, so a lookup that finds no row updates
                                                                    ' nothing.
                                                                    adapter.UpdateCommand = DBManager.GetSqlUpdateCmd(connect, TABLE_KAIME, COL_KAIME)
                                                                    Using dt As New DataTable
                                                                        adapter.Fill(dt)
                                                                        If dt.Rows.Count = 1 Then
                                                                            dt.Rows(0)("toshikin") = 0
                                                                        End If
                                                                        adapter.Update(dt)
                                                                    End Using
                                                                End Using
                                                                ' Clearing the line's konyuKin in memory keeps the
                                                                ' purchase mail and the later totals from counting a
                                                                ' line that was not bought.
                                                                Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).kaime(kaimeLp).konyuKin = 0
                                                            Else
                                                                konyuKin = konyuKin + Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).kaime(kaimeLp).konyuKin
                                                            End If
                                                        Next
                                                        ' Commit happens only after every line has been
                                                        ' handled. A failure on any line rolls back the
                                                        ' zeroing of all earlier lines in this race.
                                                        tran.Commit()
                                                    Catch ex As Exception
                                                        tran.Rollback()
                                                        Throw ex
                                                    End Try
                                                End Using
                                            End Using
                                        Catch ex As Exception
                                            Throw ex
                                        Finally
                                            DBManager.semaphore.Release()
                                        End Try

                                        '各種フラグのセットおよび購入金額のセット
                                        Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).konyuKin = konyuKin
                                        ' Status 3 and the chosen counters are set only after the
                                        ' database work commits. If the update throws, the race
                                        ' stays in status 2 and the exception ends the pass.
                                        Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).status = "3"
                                        ' _ChosenCnt counts bought races for the whole form and
                                        ' chosenCnt counts them for the venue. Both rise on a
                                        ' completed vote here or on a simulated purchase below.
                                        Me._ChosenCnt = Me._ChosenCnt + 1
                                        Me.ShoriKaijyoInfo(kaijyoLp).chosenCnt = Me.ShoriKaijyoInfo(kaijyoLp).chosenCnt + 1

                                    Catch ex As BoatRaceBetRetryException
                                        ' A retryable betting warning puts the race back to status
                                        ' 2. Exit For then leaves this venue's race loop, so the
                                        ' next venue is processed and this race is voted again on
                                        ' a later pass.
                                        Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).status = "2"
                                        Call AppProgramAdmin.LogCom.LogFileWrite(Me.ShoriKaijyoInfo(kaijyoLp).kaijyoName & " " & Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).raceNo & "R 警告が発生したが、リトライする:" & ex.Message)
                                        Me.MeisaiSet(kaijyoLp, raceLp)
                                        Exit For

                                    Catch ex As BoatRaceBetSkipException
                                        ' A skip from the betting side records status 8 with zero
                                        ' purchase and payout. The race then goes to the
                                        ' skipped-race result step below rather than the
                                        ' bought-race step.
                                        Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).status = "8"
                                        Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).msg = ex.Message()
                                        Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).haraimodoshiKin = 0
                                        Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).konyuKin = 0
                                        Call AppProgramAdmin.LogCom.LogFileWrite( _
                                                Me.ShoriKaijyoInfo(kaijyoLp).kaijyoName & " " & Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).raceNo & "R " & _
                                                "エラー発生:" & _
                                                Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).msg & ":" & ex.Message)

                                    Catch ex As BoatRaceBetStopException
                                        '投票不可でストップする時は他のレースもストップする
                                        Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).status = "9"
                                        ' Status 9 marks a refused vote. Unlike status 8, this
                                        ' path also cancels unbought lines in Kaime and stops
                                        ' later races before ending the pass.
                                        Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).msg = ex.Message()
                                        Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).haraimodoshiKin = 0
                                        Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).konyuKin = 0
                                        Call AppProgramAdmin.LogCom.LogFileWrite( _
                                                Me.ShoriKaijyoInfo(kaijyoLp).kaijyoName & " " & Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).raceNo & "R " & _
                                                "エラー発生:" & _
                                                Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).msg & ":" & ex.Message)

                                        '売上実績を強制キャンセルにする

                                        konyuKin = 0
                                        ' Cancellation works as on the normal path: unbought lines
                                        ' get toshikin 0 in one transaction under the semaphore.
                                        ' The bought total is kept on the race, so money already
                                        ' spent is still counted.
                                        Try
                                            DBManager.semaphore.Wait()
                                            Using connect As SQLite.SQLiteConnection = GetConnectDB()
                                                Using tran = connect.BeginTransaction
                                                    Try
                                                        For kaimeLp As Integer = 1 To UBound(Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).kaime)
                                                            If Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).kaime(kaimeLp).tohyoFlg <> "1" Then
                                                                '売上を噛ましてない、購入なしの場合はキャンセル扱い
                                                                sql = "SELECT * FROM Kaime"
                                                                sql = sql & " WHERE kaisaibi=@kaisaibi"
                                                                sql = sql & " AND kaijyoNo=@kaijyoNo"
                                                                sql = sql & " AND raceNo=@raceNo"
                                                                sql = sql & " AND noId=@noId"
                                                                Using adapter As New SQLite.SQLiteDataAdapter(sql.ToString(), connect)
                                                                    adapter.SelectCommand.Parameters.AddWithValue("@kaisaibi", Me._Kaisaibi)
                                                                    adapter.SelectCommand.Parameters.AddWithValue("@kaijyoNo", kaijyoNo)
                                                                    adapter.SelectCommand.Parameters.AddWithValue("@raceNo", raceNo)
                                                                    adapter.SelectCommand.Parameters.AddWithValue("@noId", Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).kaime(kaimeLp).noId)
                                                                    adapter.UpdateCommand = DBManager.GetSqlUpdateCmd(connect, TABLE_KAIME, COL_KAIME)
                                                                    Using dt As New DataTable
                                                                        adapter.Fill(dt)
                                                                        If dt.Rows.Count = 1 Then
                                                                            dt.Rows(0)("toshikin") = 0
                                                                        End If
                                                                        adapter.Update(dt)
                                                                    End Using
                                                                End Using
                                                                Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).kaime(kaimeLp).konyuKin = 0
                                                            Else
                                                                konyuKin = konyuKin + Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).kaime(kaimeLp).konyuKin
                                                            End If
                                                        Next
                                                        tran.Commit()
                                                    Catch ex3 As Exception
                                                        tran.Rollback()
                                                        Throw ex3
                                                    End Try
                                                End Using
                                            End Using
                                        Catch ex2 As Exception
                                            Throw ex2
                                        Finally
                                            DBManager.semaphore.Release()
                                        End Try

                                        '購入金額は残す
                                        Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).konyuKin = konyuKin

                                        ' The refused race is written to the detail list before
                                        ' the later races are stopped.
                                        Me.MeisaiSet(kaijyoLp, raceLp)

                                        '強制中止の時はレース停止する
                                        Select Case Me._AutoSet.keiro
                                            Case 0
                                                ' keiro 0 stops only this venue's races numbered
                                                ' after the current one, and only those still in
                                                ' status 1 or 2. Earlier races and races already
                                                ' voted keep their status.
                                                For raceLp2 As Integer = raceLp + 1 To BoatRaceInfo.GetMaxRaceSu
                                                    Select Case Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp2).status
                                                        Case "1", "2"
                                                            Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp2).status = "11" 'オート停止
                                                            Me.MeisaiSet(kaijyoLp, raceLp2)
                                                    End Select
                                                Next
                                            Case 1
                                                ' keiro 1 applies the same cut to every venue index,
                                                ' for race numbers after raceLp. On another venue, a
                                                ' lower-numbered race that has not run yet is left
                                                ' alone. Other keiro values stop nothing.
                                                For kaijyoLp2 As Integer = 1 To UBound(Me.ShoriKaijyoInfo)
                                                    For raceLp2 As Integer = raceLp + 1 To BoatRaceInfo.GetMaxRaceSu
                                                        Select Case Me.ShoriKaijyoInfo(kaijyoLp2).RaceInfo(raceLp2).status
                                                            Case "1", "2"
                                                                Me.ShoriKaijyoInfo(kaijyoLp2).RaceInfo(raceLp2).status = "11" 'オート停止
                                                                Me.MeisaiSet(kaijyoLp2, raceLp2)
                                                        End Select
                                                    Next
                                                Next

                                        End Select

                                        ' The pass ends right after a refused vote, so no later
                                        ' race of any venue is processed until the next call.
                                        Exit Function
                                    End Try

                                    'ログ更新
                                    Call AppProgramAdmin.LogCom.LogFileWrite(Me.ShoriKaijyoInfo(kaijyoLp).kaijyoName & " " & Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).raceNo & "R 舟券購入処理－終了")

                                    Me.ToolStriplblMsg.Text = ""
                                    '２０１９／１２４追加
                                    Application.DoEvents()
                                Else
                                    ' Simulation modes count the race as bought with the planned
                                    ' amounts from AutoGetKaime unchanged. Totals and stop rules
                                    ' then treat it exactly like a real purchase.
                                    Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).status = "3"
                                    Me._ChosenCnt = Me._ChosenCnt + 1
                                    Me.ShoriKaijyoInfo(kaijyoLp).chosenCnt = Me.ShoriKaijyoInfo(kaijyoLp).chosenCnt + 1
                                End If

                                '明細をセット
                                Me.MeisaiSet(kaijyoLp, raceLp)
                            End If

                            '投票終了状態ならば
                            If Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).status = "3" Then

                                ' This block is nested inside the status 2 check, so it runs only
                                ' in the pass where the race moved from 2 to 3. That keeps the
                                ' purchase mail from repeating on later passes.
                                Me.SetLineTotal(kaijyoLp)
                                Me.SetTotal()

                                '投票が行われたメールを送る
                                If Me._AutoSet.mail = 1 Then
                                    ' And binds tighter than Or, so mail goes out for autoMode 1
                                    ' or 2 with mailTiming1_1, or for autoMode 3 with
                                    ' mailTiming3_1.
                                    If (Me._AutoSet.autoMode = 1 Or Me._AutoSet.autoMode = 2) And Me._AutoSet.mailTiming1_1 = 1 _
                                            Or (Me._AutoSet.autoMode = 3 And Me._AutoSet.mailTiming3_1 = 1) Then

                                        ' The mail body lists each line as [kachishikiMoji], then
                                        ' kaime and its amount. Unbought lines show 0 yen because
                                        ' their konyuKin was cleared above.
                                        Dim kaimeMoji As String = "------------------" & vbCr & "資金配分表"
                                        For kaimeLp As Integer = 1 To UBound(Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).kaime)
                                            kaimeMoji = kaimeMoji & vbCr &
                                                "[" & Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).kaime(kaimeLp).kachishikiMoji & "] " &
                                                Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).kaime(kaimeLp).kaime & " " &
                                                Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).kaime(kaimeLp).konyuKin & "円"
                                        Next
                                        ' Venue names are trimmed and the race number is padded to
                                        ' two digits for both the mail subject and the body.
                                        Dim mailRaceInfo As String = Me._DateMoji & " " & Trim(Me.ShoriKaijyoInfo(kaijyoLp).kaijyoName) & " " & raceLp.ToString.PadLeft(2, "0"c) & "R"
                                        Me.SendMail(APP_TITLE & " " & Me._AutoModeJp & " " & mailRaceInfo & " 舟券購入",
                                                    Me._AutoModeJp & vbCr &
                                                    Me._DateMoji & vbCr &
                                                    "「" & Trim(Me.ShoriKaijyoInfo(kaijyoLp).kaijyoName) & " " & raceLp.ToString.PadLeft(2, "0"c) & "R」の投票を実行しました。" & vbCr &
                                                    "購入金額:" & Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).konyuKin & "円" & vbCr &
                                                    kaimeMoji)
                                    End If
                                End If

                            End If
                        End If
                    End If

                    'チェック処理
                    '対象レース以外はパス
                    If Me._GoUnloadFlg = "1" Then Exit Function

                    '結果待ちの処理
                    '5分
                    If Not Me.ShoriKaijyoInfo(kaijyoLp).stopFlg = "1" Then
                        '投票終了状態かつ結果表示されていないレースならば
                        If Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).status = "3" Then
                            '時刻
                            If Me._DateTime = "" Then
                                ima = Now
                            Else
                                ima = CDate(Mid(Me._DateTime, 1, 4) & "/" & Mid(Me._DateTime, 5, 2) & "/" & Mid(Me._DateTime, 7, 2) & " " & Mid(Me._DateTime, 9, 2) & ":" & Mid(Me._DateTime, 11, 2) & ":00")
                            End If

                            ' The result step is due once ima is at least autoKekkaTime minutes
                            ' past the deadline. With deadline 1030 and autoKekkaTime 5, the right
                            ' side is 1030 at 10:35 and the check passes. At 10:34 it reads 1029
                            ' and the race waits.
                            If Not (Me._Kaisaibi & Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).denwaShimekiri) > Format(DateAdd(DateInterval.Minute, -(Me._AutoSet.autoKekkaTime), ima), "yyyyMMddHHmm") Then

                                '結果確定フラグ取得
                                sql = "SELECT kakuteiFlg from RaceInfo WHERE kaisaibi=@kaisaibi AND kaijyoNo=@kaijyoNo AND raceNo=@raceNo"

                                ' The flag is read straight from the RaceInfo row. A missing or
                                ' duplicated row counts as "0", which triggers a fetch.
                                Dim kakuteiFlg As String

                                Using connect As SQLite.SQLiteConnection = GetConnectDB()
                                    Using adapter As New SQLite.SQLiteDataAdapter(sql.ToString(), connect)
                                        adapter.SelectCommand.Parameters.AddWithValue("@kaisaibi", Me._Kaisaibi)
                                        adapter.SelectCommand.Parameters.AddWithValue("@kaijyoNo", kaijyoNo)
                                        adapter.SelectCommand.Parameters.AddWithValue("@raceNo", raceNo)
                                        Using dt As New DataTable()
                                            adapter.Fill(dt)
                                            If dt.Rows.Count = 1 Then
                                                kakuteiFlg = dt.Rows(0)("kakuteiFlg")
                                            Else
                                                kakuteiFlg = "0"
                                            End If
                                        End Using
                                    End Using
                                End Using

                                ' Only an unconfirmed result triggers a fetch. When the stored
                                ' flag is already "1", the fetch is skipped and the stored data is
                                ' used.
                                If kakuteiFlg = "0" Then

                                    Me.ToolStriplblMsg.Text = Me.ShoriKaijyoInfo(kaijyoLp).kaijyoName & " " & Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).raceNo & "R 結果取得処理中・・・"

                                    ' A retryable data error ends the pass with the race still in
                                    ' status 3, so the next call repeats the result step. Other
                                    ' errors go on to Exception_Shori.
                                    Try
                                        'レース結果ＨＴＭＬ取得
                                        Await Me.GetSaishin(1, Me._Kaisaibi, kaijyoNo, raceNo)
                                    Catch ex As BoatRaceDataRetryException
                                        Exit Function
                                    Catch ex As Exception
                                        Throw
                                    End Try

                                End If

                                ' RaceInfo is read again after the possible fetch, this time with
                                ' chushiFlg too. That flag decides between the cancelled branch
                                ' and the scoring below.
                                sql = "SELECT * from RaceInfo WHERE kaisaibi=@kaisaibi AND kaijyoNo=@kaijyoNo AND raceNo=@raceNo"

                                Dim totoFuyo As String
                                Using connect As SQLite.SQLiteConnection = GetConnectDB()
                                    Using adapter As New SQLite.SQLiteDataAdapter(sql.ToString(), connect)
                                        adapter.SelectCommand.Parameters.AddWithValue("@kaisaibi", Me._Kaisaibi)
                                        adapter.SelectCommand.Parameters.AddWithValue("@kaijyoNo", kaijyoNo)
                                        adapter.SelectCommand.Parameters.AddWithValue("@raceNo", raceNo)
                                        Using dt As New DataTable()
                                            adapter.Fill(dt)
                                            If dt.Rows.Count = 1 Then
                                                kakuteiFlg = dt.Rows(0)("kakuteiFlg")
                                                totoFuyo = dt.Rows(0)("chushiFlg")
                                            Else
                                                kakuteiFlg = "0"
                                                totoFuyo = "0"
                                            End If
                                        End Using
                                    End Using
                                End Using

                                ' A cancelled race becomes status 12, and the line and overall
                                ' totals are refreshed. The hit and miss counters are not changed.
                                If totoFuyo = "1" Or totoFuyo = "2" Then
                                    'レース中止
                                    Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).status = "12"
                                    '明細をセット
                                    Me.MeisaiSet(kaijyoLp, raceLp)

                                    Me.SetLineTotal(kaijyoLp)
                                    Me.SetTotal()
                                Else
                                    'レース中止でない時
                                    If kakuteiFlg = "1" Then

                                        '買目情報取得（配当金を買い目に記録）
                                        Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).kaime = DBAccess.GetKaime(Me._Kaisaibi, kaijyoNo, raceNo)

                                        ' When kakuteiFlg is still not "1", nothing in this Else
                                        ' changes, and the race stays in status 3 for a later
                                        ' pass. When it is "1", kaime has just been reloaded
                                        ' through DBAccess.GetKaime before scoring.
                                        Dim tekichuFlg As String = "0"

                                        '的中有無による処理
                                        haraimodoshiKin = 0
                                        konyuKin = 0
                                        ' Every line adds its konyuKin, and every line with a
                                        ' nonzero payout adds that payout. A hit needs a line with
                                        ' a payout, a nonzero purchase and henkan "0", so refunds
                                        ' raise the payout without making a hit. Example: 1000 on
                                        ' a miss plus 500 returning 2400 give 1500 bought, 2400
                                        ' paid, and a hit.
                                        For kaimeLp As Integer = 1 To UBound(Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).kaime)
                                            konyuKin = konyuKin + Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).kaime(kaimeLp).konyuKin
                                            If Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).kaime(kaimeLp).haraimodoshiKin <> 0 Then
                                                haraimodoshiKin = haraimodoshiKin + Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).kaime(kaimeLp).haraimodoshiKin
                                                If Not Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).kaime(kaimeLp).konyuKin = 0 Then
                                                    If Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).kaime(kaimeLp).henkan = "0" Then
                                                        tekichuFlg = "1"
                                                    End If
                                                End If
                                            End If
                                        Next
                                        ' The race totals are overwritten with the recomputed
                                        ' values. The route and day sums in the stop rules below
                                        ' read them.
                                        Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).konyuKin = konyuKin
                                        Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).haraimodoshiKin = haraimodoshiKin


                                        ' On a hit, the form-wide consecutive miss count restarts
                                        ' at 0 and the hit counts rise. The venue's counters
                                        ' follow the same pattern, while its total miss count is
                                        ' left unchanged.
                                        If tekichuFlg = "1" Then
                                            Me._RenzokuFuTekichuCnt = 0
                                            Me._RenzokuTekichuCnt = Me._RenzokuTekichuCnt + 1
                                            Me._TekichuCnt = Me._TekichuCnt + 1

                                            '的中確定
                                            Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).status = "7"
                                            Me.ShoriKaijyoInfo(kaijyoLp).renzokuFuTekichuCnt = 0
                                            Me.ShoriKaijyoInfo(kaijyoLp).renzokuTekichuCnt += 1
                                            Me.ShoriKaijyoInfo(kaijyoLp).tekichuCnt += 1

                                            '明細をセット
                                            Me.MeisaiSet(kaijyoLp, raceLp)

                                            Me.SetLineTotal(kaijyoLp)
                                            Me.SetTotal()

                                            '結果が分かったメールを送る
                                            If Me._AutoSet.mail = 1 Then
                                                ' Same And-before-Or reading as the purchase mail,
                                                ' using mailTiming1_2 for autoMode 1 or 2 and
                                                ' mailTiming3_2 for autoMode 3.
                                                If (Me._AutoSet.autoMode = 1 Or Me._AutoSet.autoMode = 2) And Me._AutoSet.mailTiming1_2 = 1 _
                                                        Or (Me._AutoSet.autoMode = 3 And Me._AutoSet.mailTiming3_2 = 1) Then

                                                    Dim kaimeMoji As String = "------------------" & vbCr & "資金配分表"
                                                    For kaimeLp As Integer = 1 To UBound(Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).kaime)
                                                        ' Each line is tagged: henkan "1" as returned,
                                                        ' otherwise a circle for a payout and a cross for
                                                        ' none.
                                                        Select Case Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).kaime(kaimeLp).henkan
                                                            Case "1"
                                                                kaimeMoji = kaimeMoji & vbCr &
                                                                    "[" & Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).kaime(kaimeLp).kachishikiMoji & "] " &
                                                                    Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).kaime(kaimeLp).kaime & " " &
                                                                    Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).kaime(kaimeLp).konyuKin & "円 返還"

                                                            Case Else
                                                                If Not Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).kaime(kaimeLp).haraimodoshiKin = 0 Then
                                                                    kaimeMoji = kaimeMoji & vbCr &
                                                                        "[" & Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).kaime(kaimeLp).kachishikiMoji & "] " &
                                                                        Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).kaime(kaimeLp).kaime & " " &
                                                                        Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).kaime(kaimeLp).konyuKin & "円 ○"
                                                                Else
                                                                    kaimeMoji = kaimeMoji & vbCr &
                                                                        "[" & Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).kaime(kaimeLp).kachishikiMoji & "] " &
                                                                        Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).kaime(kaimeLp).kaime & " " &
                                                                        Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).kaime(kaimeLp).konyuKin & "円 ×"
                                                                End If
                                                        End Select
                                                    Next
                                                    'レース結果の文字列
                                                    Dim kekkaMoji As String
                                                    ' GetMailKekkaMoji is given raceLp padded to two
                                                    ' digits, the same form as raceNo, and its text ends
                                                    ' the mail body.
                                                    kekkaMoji = Me.GetMailKekkaMoji(Me._Kaisaibi, Me.ShoriKaijyoInfo(kaijyoLp).kaijyoNo, raceLp.ToString.PadLeft(2, "0"c))

                                                    Dim mailRaceInfo As String = Me._DateMoji & " " & Trim(Me.ShoriKaijyoInfo(kaijyoLp).kaijyoName) & " " & raceLp.ToString.PadLeft(2, "0"c) & "R"
                                                    Me.SendMail(APP_TITLE & " " & Me._AutoModeJp & " " & mailRaceInfo & " 結果確定",
                                                                Me._AutoModeJp & vbCr &
                                                                Me._DateMoji & vbCr &
                                                                "「" & Trim(Me.ShoriKaijyoInfo(kaijyoLp).kaijyoName) & " " & raceLp.ToString.PadLeft(2, "0"c) & "R」の投票は的中しました。" & vbCr &
                                                                "購入金額:" & Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).konyuKin & "円" & vbCr &
                                                                "払戻金額:" & Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).haraimodoshiKin & "円" & vbCr &
                                                                kaimeMoji & vbCr &
                                                                kekkaMoji)
                                                End If
                                            End If

                                            '的中の連打処理
                                            If Me._AutoSet.uchidome1_1 = 1 Then
                                                ' Stop rule by profit: payout minus purchase over
                                                ' races in statuses 3, 4 and 7 in the route scope.
                                                ' Status 2 races are not counted, unlike in the F1
                                                ' and F2 skip sums. Example: 3000 bought and 8000
                                                ' paid back give 5000; with uchidome1_Kingaku 5000
                                                ' the rule fires, because 5000 is not below 5000.
                                                konyuKin = 0
                                                haraimodoshiKin = 0
                                                ' Under keiro 0, only this venue's races still in
                                                ' status 1 or 2 become 11. Finished, voted and
                                                ' skipped races keep their status.
                                                If Me._AutoSet.keiro = 0 Then
                                                    '経路がバラバラの時
                                                    For raceLp2 As Integer = 1 To BoatRaceInfo.GetMaxRaceSu
                                                        Select Case Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp2).status
                                                            Case "3", "4", "7"
                                                                konyuKin = konyuKin + Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp2).konyuKin
                                                                haraimodoshiKin = haraimodoshiKin + Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp2).haraimodoshiKin
                                                        End Select
                                                    Next
                                                    '指定金額を超えているならば
                                                    If Not (haraimodoshiKin - konyuKin) < Me._AutoSet.uchidome1_Kingaku Then
                                                        '強制中止の時はレース停止する
                                                        For raceLp2 As Integer = 1 To BoatRaceInfo.GetMaxRaceSu
                                                            Select Case Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp2).status
                                                                Case "1", "2"
                                                                    Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp2).status = "11" 'オート停止
                                                                    Me.MeisaiSet(kaijyoLp, raceLp2)
                                                            End Select
                                                        Next
                                                    End If

                                                Else
                                                    If Me._AutoSet.keiro = 1 Then
                                                        ' keiro 1 sums and stops across every venue index,
                                                        ' without the open and selected filter.
                                                        For kaijyoLp2 As Integer = 1 To UBound(Me.ShoriKaijyoInfo)
                                                            For raceLp2 As Integer = 1 To BoatRaceInfo.GetMaxRaceSu
                                                                Select Case Me.ShoriKaijyoInfo(kaijyoLp2).RaceInfo(raceLp2).status
                                                                    Case "3", "4", "7"
                                                                        konyuKin = konyuKin + Me.ShoriKaijyoInfo(kaijyoLp2).RaceInfo(raceLp2).konyuKin
                                                                        haraimodoshiKin = haraimodoshiKin + Me.ShoriKaijyoInfo(kaijyoLp2).RaceInfo(raceLp2).haraimodoshiKin
                                                                End Select
                                                            Next
                                                        Next
                                                        '指定金額を超えているならば
                                                        If Not (haraimodoshiKin - konyuKin) < Me._AutoSet.uchidome1_Kingaku Then
                                                            For kaijyoLp2 As Integer = 1 To UBound(Me.ShoriKaijyoInfo)
                                                                '強制中止の時はレース停止する
                                                                For raceLp2 As Integer = 1 To BoatRaceInfo.GetMaxRaceSu
                                                                    Select Case Me.ShoriKaijyoInfo(kaijyoLp2).RaceInfo(raceLp2).status
                                                                        Case "1", "2"
                                                                            Me.ShoriKaijyoInfo(kaijyoLp2).RaceInfo(raceLp2).status = "11" 'オート停止
                                                                            Me.MeisaiSet(kaijyoLp2, raceLp2)
                                                                    End Select
                                                                Next
                                                            Next
                                                        End If
                                                    End If
                                                End If
                                            End If
                                            ' Stop rule by hit count: the venue's tekichuCnt under
                                            ' keiro 0, or the form-wide _TekichuCnt under keiro 1,
                                            ' compared with uchidome1_Kaisu using >=.
                                            If Me._AutoSet.uchidome1_2 = 1 Then
                                                If Me._AutoSet.keiro = 0 Then
                                                    '経路がバラバラの時
                                                    If Me.ShoriKaijyoInfo(kaijyoLp).tekichuCnt >= Me._AutoSet.uchidome1_Kaisu Then
                                                        '強制中止の時はレース停止する
                                                        For raceLp2 As Integer = 1 To BoatRaceInfo.GetMaxRaceSu
                                                            Select Case Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp2).status
                                                                Case "1", "2"
                                                                    Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp2).status = "11" 'オート停止
                                                                    Me.MeisaiSet(kaijyoLp, raceLp2)
                                                            End Select
                                                        Next
                                                    End If
                                                Else
                                                    If Me._AutoSet.keiro = 1 Then
                                                        If Me._TekichuCnt >= Me._AutoSet.uchidome1_Kaisu Then
                                                            For kaijyoLp2 As Integer = 1 To UBound(Me.ShoriKaijyoInfo)
                                                                '強制中止の時はレース停止する
                                                                For raceLp2 As Integer = 1 To BoatRaceInfo.GetMaxRaceSu
                                                                    Select Case Me.ShoriKaijyoInfo(kaijyoLp2).RaceInfo(raceLp2).status
                                                                        Case "1", "2"
                                                                            Me.ShoriKaijyoInfo(kaijyoLp2).RaceInfo(raceLp2).status = "11" 'オート停止
                                                                            Me.MeisaiSet(kaijyoLp2, raceLp2)
                                                                    End Select
                                                                Next
                                                            Next
                                                        End If
                                                    End If
                                                End If
                                            End If
                                            ' Stop rule by consecutive hits against
                                            ' uchidome1_RenzokuKaisu. The counts were raised just
                                            ' above, so a limit of 2 fires on the second hit in a
                                            ' row.
                                            If Me._AutoSet.uchidome1_3 = 1 Then
                                                If Me._AutoSet.keiro = 0 Then
                                                    '経路がバラバラの時
                                                    If Me.ShoriKaijyoInfo(kaijyoLp).renzokuTekichuCnt >= Me._AutoSet.uchidome1_RenzokuKaisu Then
                                                        '強制中止の時はレース停止する
                                                        For raceLp2 As Integer = 1 To BoatRaceInfo.GetMaxRaceSu
                                                            Select Case Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp2).status
                                                                Case "1", "2"
                                                                    Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp2).status = "11" 'オート停止
                                                                    Me.MeisaiSet(kaijyoLp, raceLp2)
                                                            End Select
                                                        Next
                                                    End If
                                                Else
                                                    If Me._AutoSet.keiro = 1 Then
                                                        If Me._RenzokuTekichuCnt >= Me._AutoSet.uchidome1_RenzokuKaisu Then
                                                            For kaijyoLp2 As Integer = 1 To UBound(Me.ShoriKaijyoInfo)
                                                                '強制中止の時はレース停止する
                                                                For raceLp2 As Integer = 1 To BoatRaceInfo.GetMaxRaceSu
                                                                    Select Case Me.ShoriKaijyoInfo(kaijyoLp2).RaceInfo(raceLp2).status
                                                                        Case "1", "2"
                                                                            Me.ShoriKaijyoInfo(kaijyoLp2).RaceInfo(raceLp2).status = "11" 'オート停止
                                                                            Me.MeisaiSet(kaijyoLp2, raceLp2)
                                                                    End Select
                                                                Next
                                                            Next
                                                        End If
                                                    End If
                                                End If
                                            End If

                                            'ここからcomトータルの的中の連打処理
                                            If Me._AutoSet.uchidomeCom1_1 = 1 Then
                                                ' The Com rules always work on the whole day: only
                                                ' open, selected venues are summed and stopped, and
                                                ' the form-wide counters are used regardless of
                                                ' keiro. They run after the route rules, so both can
                                                ' fire on the same hit.
                                                konyuKin = 0
                                                haraimodoshiKin = 0
                                                For kaijyoLp2 As Integer = 1 To UBound(Me.ShoriKaijyoInfo)
                                                    If Me.ShoriKaijyoInfo(kaijyoLp2).openFlg = "1" And Me.ShoriKaijyoInfo(kaijyoLp2).challlengeFlg = "1" Then
                                                        For raceLp2 As Integer = 1 To BoatRaceInfo.GetMaxRaceSu
                                                            Select Case Me.ShoriKaijyoInfo(kaijyoLp2).RaceInfo(raceLp2).status
                                                                Case "3", "4", "7"
                                                                    konyuKin = konyuKin + Me.ShoriKaijyoInfo(kaijyoLp2).RaceInfo(raceLp2).konyuKin
                                                                    haraimodoshiKin = haraimodoshiKin + Me.ShoriKaijyoInfo(kaijyoLp2).RaceInfo(raceLp2).haraimodoshiKin
                                                            End Select
                                                        Next
                                                    End If
                                                Next
                                                '指定金額を超えているならば
                                                If Not (haraimodoshiKin - konyuKin) < Me._AutoSet.uchidomeCom1_Kingaku Then
                                                    For kaijyoLp2 As Integer = 1 To UBound(Me.ShoriKaijyoInfo)
                                                        If Me.ShoriKaijyoInfo(kaijyoLp2).openFlg = "1" And Me.ShoriKaijyoInfo(kaijyoLp2).challlengeFlg = "1" Then
                                                            '強制中止の時はレース停止する
                                                            For raceLp2 As Integer = 1 To BoatRaceInfo.GetMaxRaceSu
                                                                Select Case Me.ShoriKaijyoInfo(kaijyoLp2).RaceInfo(raceLp2).status
                                                                    Case "1", "2"
                                                                        Me.ShoriKaijyoInfo(kaijyoLp2).RaceInfo(raceLp2).status = "11" 'オート停止
                                                                        Me.MeisaiSet(kaijyoLp2, raceLp2)
                                                                End Select
                                                            Next
                                                        End If
                                                    Next
                                                End If
                                            End If
                                            If Me._AutoSet.uchidomeCom1_2 = 1 Then
                                                ' Fires when the form-wide hit count reaches
                                                ' uchidomeCom1_Kaisu. Only races still in status 1
                                                ' or 2 on open, selected venues are stopped.
                                                If Me._TekichuCnt >= Me._AutoSet.uchidomeCom1_Kaisu Then
                                                    For kaijyoLp2 As Integer = 1 To UBound(Me.ShoriKaijyoInfo)
                                                        If Me.ShoriKaijyoInfo(kaijyoLp2).openFlg = "1" And Me.ShoriKaijyoInfo(kaijyoLp2).challlengeFlg = "1" Then
                                                            '強制中止の時はレース停止する
                                                            For raceLp2 As Integer = 1 To BoatRaceInfo.GetMaxRaceSu
                                                                Select Case Me.ShoriKaijyoInfo(kaijyoLp2).RaceInfo(raceLp2).status
                                                                    Case "1", "2"
                                                                        Me.ShoriKaijyoInfo(kaijyoLp2).RaceInfo(raceLp2).status = "11" 'オート停止
                                                                        Me.MeisaiSet(kaijyoLp2, raceLp2)
                                                                End Select
                                                            Next
                                                        End If
                                                    Next
                                                End If
                                            End If
                                            If Me._AutoSet.uchidomeCom1_3 = 1 Then
                                                ' Fires when the form-wide consecutive hit count
                                                ' reaches uchidomeCom1_RenzokuKaisu.
                                                If Me._RenzokuTekichuCnt >= Me._AutoSet.uchidomeCom1_RenzokuKaisu Then
                                                    For kaijyoLp2 As Integer = 1 To UBound(Me.ShoriKaijyoInfo)
                                                        If Me.ShoriKaijyoInfo(kaijyoLp2).openFlg = "1" And Me.ShoriKaijyoInfo(kaijyoLp2).challlengeFlg = "1" Then
                                                            '強制中止の時はレース停止する
                                                            For raceLp2 As Integer = 1 To BoatRaceInfo.GetMaxRaceSu
                                                                Select Case Me.ShoriKaijyoInfo(kaijyoLp2).RaceInfo(raceLp2).status
                                                                    Case "1", "2"
                                                                        Me.ShoriKaijyoInfo(kaijyoLp2).RaceInfo(raceLp2).status = "11" 'オート停止
                                                                        Me.MeisaiSet(kaijyoLp2, raceLp2)
                                                                End Select
                                                            Next
                                                        End If
                                                    Next
                                                End If
                                            End If
                                        Else
                                            '的中せず
                                            Me._RenzokuFuTekichuCnt = Me._RenzokuFuTekichuCnt + 1
                                            ' On a miss, the form-wide consecutive hit count
                                            ' restarts and the miss counts rise. The race gets
                                            ' status 4, and the venue's counters change the same
                                            ' way, with its total hit count left unchanged.
                                            Me._FuTekichuCnt = Me._FuTekichuCnt + 1
                                            Me._RenzokuTekichuCnt = 0
                                            Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).status = "4"
                                            Me.ShoriKaijyoInfo(kaijyoLp).renzokuTekichuCnt = 0
                                            Me.ShoriKaijyoInfo(kaijyoLp).fuTekichuCnt += 1
                                            Me.ShoriKaijyoInfo(kaijyoLp).renzokuFuTekichuCnt += 1

                                            '明細をセット
                                            Me.MeisaiSet(kaijyoLp, raceLp)

                                            Me.SetLineTotal(kaijyoLp)
                                            Me.SetTotal()

                                            '結果が分かったメールを送る
                                            If Me._AutoSet.mail = 1 Then
                                                ' Same mail condition as the hit branch. The body
                                                ' below differs only in the sentence reporting a
                                                ' miss.
                                                If (Me._AutoSet.autoMode = 1 Or Me._AutoSet.autoMode = 2) And Me._AutoSet.mailTiming1_2 = 1 _
                                                        Or (Me._AutoSet.autoMode = 3 And Me._AutoSet.mailTiming3_2 = 1) Then
                                                    Dim kaimeMoji As String = "------------------" & vbCr & "資金配分表"
                                                    For kaimeLp As Integer = 1 To UBound(Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).kaime)
                                                        Select Case Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).kaime(kaimeLp).henkan
                                                            Case "1"
                                                                kaimeMoji = kaimeMoji & vbCr &
                                                                    "[" & Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).kaime(kaimeLp).kachishikiMoji & "] " &
                                                                    Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).kaime(kaimeLp).kaime & " " &
                                                                    Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).kaime(kaimeLp).konyuKin & "円 返還"

                                                            Case Else
                                                                If Not Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).kaime(kaimeLp).haraimodoshiKin = 0 Then
                                                                    kaimeMoji = kaimeMoji & vbCr &
                                                                        "[" & Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).kaime(kaimeLp).kachishikiMoji & "] " &
                                                                        Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).kaime(kaimeLp).kaime & " " &
                                                                        Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).kaime(kaimeLp).konyuKin & "円 ○"
                                                                Else
                                                                    kaimeMoji = kaimeMoji & vbCr &
                                                                        "[" & Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).kaime(kaimeLp).kachishikiMoji & "] " &
                                                                        Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).kaime(kaimeLp).kaime & " " &
                                                                        Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).kaime(kaimeLp).konyuKin & "円 ×"
                                                                End If
                                                        End Select
                                                    Next
                                                    'レース結果の文字列
                                                    Dim kekkaMoji As String
                                                    kekkaMoji = Me.GetMailKekkaMoji(Me._Kaisaibi, Me.ShoriKaijyoInfo(kaijyoLp).kaijyoNo, raceLp.ToString.PadLeft(2, "0"c))

                                                    Dim mailRaceInfo As String = Me._DateMoji & " " & Trim(Me.ShoriKaijyoInfo(kaijyoLp).kaijyoName) & " " & raceLp.ToString.PadLeft(2, "0"c) & "R"
                                                    Me.SendMail(APP_TITLE & " " & Me._AutoModeJp & " " & mailRaceInfo & " 結果確定",
                                                                Me._AutoModeJp & vbCr &
                                                                Me._DateMoji & vbCr &
                                                                "「" & Trim(Me.ShoriKaijyoInfo(kaijyoLp).kaijyoName) & " " & raceLp.ToString.PadLeft(2, "0"c) & "R」の投票は不的中でした。" & vbCr &
                                                                "購入金額:" & Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).konyuKin & "円" & vbCr &
                                                                "払戻金額:" & Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).haraimodoshiKin & "円" & vbCr &
                                                                kaimeMoji & vbCr &
                                                                kekkaMoji)
                                                End If
                                            End If

                                            '不的中の連打処理
                                            If Me._AutoSet.uchidome2_1 = 1 Then
                                                ' Stop rule by loss, the mirror of the profit rule:
                                                ' purchase minus payout over statuses 3, 4 and 7,
                                                ' compared with uchidome2_Kingaku. Example: 6000
                                                ' bought and 1000 paid back give a loss of 5000,
                                                ' which stops the route when the limit is 5000 or
                                                ' less.
                                                konyuKin = 0
                                                haraimodoshiKin = 0
                                                If Me._AutoSet.keiro = 0 Then
                                                    '経路がバラバラの時
                                                    For raceLp2 As Integer = 1 To BoatRaceInfo.GetMaxRaceSu
                                                        Select Case Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp2).status
                                                            Case "3", "4", "7"
                                                                konyuKin = konyuKin + Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp2).konyuKin
                                                                haraimodoshiKin = haraimodoshiKin + Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp2).haraimodoshiKin
                                                        End Select
                                                    Next
                                                    '指定損金を超えているならば
                                                    If Not (konyuKin - haraimodoshiKin) < Me._AutoSet.uchidome2_Kingaku Then
                                                        '強制中止の時はレース停止する
                                                        For raceLp2 As Integer = 1 To BoatRaceInfo.GetMaxRaceSu
                                                            Select Case Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp2).status
                                                                Case "1", "2"
                                                                    Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp2).status = "11" 'オート停止
                                                                    Me.MeisaiSet(kaijyoLp, raceLp2)
                                                            End Select
                                                        Next
                                                    End If
                                                Else
                                                    If Me._AutoSet.keiro = 1 Then
                                                        For kaijyoLp2 As Integer = 1 To UBound(Me.ShoriKaijyoInfo)
                                                            For raceLp2 As Integer = 1 To BoatRaceInfo.GetMaxRaceSu
                                                                Select Case Me.ShoriKaijyoInfo(kaijyoLp2).RaceInfo(raceLp2).status
                                                                    Case "3", "4", "7"
                                                                        konyuKin = konyuKin + Me.ShoriKaijyoInfo(kaijyoLp2).RaceInfo(raceLp2).konyuKin
                                                                        haraimodoshiKin = haraimodoshiKin + Me.ShoriKaijyoInfo(kaijyoLp2).RaceInfo(raceLp2).haraimodoshiKin
                                                                End Select
                                                            Next
                                                        Next
                                                        '指定損金を超えているならば
                                                        If Not (konyuKin - haraimodoshiKin) < Me._AutoSet.uchidome2_Kingaku Then
                                                            ' keiro 1 stops races in status 1 or 2 on every
                                                            ' venue index. Any keiro other than 0 or 1 skips
                                                            ' these route rules entirely.
                                                            For kaijyoLp2 As Integer = 1 To UBound(Me.ShoriKaijyoInfo)
                                                                '強制中止の時はレース停止する
                                                                For raceLp2 As Integer = 1 To BoatRaceInfo.GetMaxRaceSu
                                                                    Select Case Me.ShoriKaijyoInfo(kaijyoLp2).RaceInfo(raceLp2).status
                                                                        Case "1", "2"
                                                                            Me.ShoriKaijyoInfo(kaijyoLp2).RaceInfo(raceLp2).status = "11" 'オート停止
                                                                            Me.MeisaiSet(kaijyoLp2, raceLp2)
                                                                    End Select
                                                                Next
                                                            Next
                                                        End If
                                                    End If
                                                End If
                                            End If
                                            ' Stop rule by total misses: the venue's fuTekichuCnt
                                            ' under keiro 0, or _FuTekichuCnt under keiro 1,
                                            ' against uchidome2_Kaisu.
                                            If Me._AutoSet.uchidome2_2 = 1 Then
                                                If Me._AutoSet.keiro = 0 Then
                                                    '経路がバラバラの時
                                                    If Me.ShoriKaijyoInfo(kaijyoLp).fuTekichuCnt >= Me._AutoSet.uchidome2_Kaisu Then
                                                        '強制中止の時はレース停止する
                                                        For raceLp2 As Integer = 1 To BoatRaceInfo.GetMaxRaceSu
                                                            Select Case Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp2).status
                                                                Case "1", "2"
                                                                    Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp2).status = "11" 'オート停止
                                                                    Me.MeisaiSet(kaijyoLp, raceLp2)
                                                            End Select
                                                        Next
                                                    End If
                                                Else
                                                    If Me._AutoSet.keiro = 1 Then
                                                        If Me._FuTekichuCnt >= Me._AutoSet.uchidome2_Kaisu Then
                                                            For kaijyoLp2 As Integer = 1 To UBound(Me.ShoriKaijyoInfo)
                                                                '強制中止の時はレース停止する
                                                                For raceLp2 As Integer = 1 To BoatRaceInfo.GetMaxRaceSu
                                                                    Select Case Me.ShoriKaijyoInfo(kaijyoLp2).RaceInfo(raceLp2).status
                                                                        Case "1", "2"
                                                                            Me.ShoriKaijyoInfo(kaijyoLp2).RaceInfo(raceLp2).status = "11" 'オート停止
                                                                            Me.MeisaiSet(kaijyoLp2, raceLp2)
                                                                    End Select
                                                                Next
                                                            Next
                                                        End If
                                                    End If
                                                End If
                                            End If
                                            ' Stop rule by consecutive misses against
                                            ' uchidome2_RenzokuKaisu; a limit of 3 fires on the
                                            ' third miss in a row. The same consecutive miss
                                            ' counts feed fu_cnt for AutoGetKaime on later races.
                                            If Me._AutoSet.uchidome2_3 = 1 Then
                                                If Me._AutoSet.keiro = 0 Then
                                                    '経路がバラバラの時
                                                    If Me.ShoriKaijyoInfo(kaijyoLp).renzokuFuTekichuCnt >= Me._AutoSet.uchidome2_RenzokuKaisu Then
                                                        '強制中止の時はレース停止する
                                                        For raceLp2 As Integer = 1 To BoatRaceInfo.GetMaxRaceSu
                                                            Select Case Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp2).status
                                                                Case "1", "2"
                                                                    Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp2).status = "11" 'オート停止
                                                                    Me.MeisaiSet(kaijyoLp, raceLp2)
                                                            End Select
                                                        Next
                                                    End If
                                                Else
                                                    If Me._AutoSet.keiro = 1 Then
                                                        If Me._RenzokuFuTekichuCnt >= Me._AutoSet.uchidome2_RenzokuKaisu Then
                                                            For kaijyoLp2 As Integer = 1 To UBound(Me.ShoriKaijyoInfo)
                                                                '強制中止の時はレース停止する
                                                                For raceLp2 As Integer = 1 To BoatRaceInfo.GetMaxRaceSu
                                                                    Select Case Me.ShoriKaijyoInfo(kaijyoLp2).RaceInfo(raceLp2).status
                                                                        Case "1", "2"
                                                                            Me.ShoriKaijyoInfo(kaijyoLp2).RaceInfo(raceLp2).status = "11" 'オート停止
                                                                            Me.MeisaiSet(kaijyoLp2, raceLp2)
                                                                    End Select
                                                                Next
                                                            Next
                                                        End If
                                                    End If
                                                End If
                                            End If

                                            'ここからcomトータルの不的中の連打処理
                                            If Me._AutoSet.uchidomeCom2_1 = 1 Then
                                                ' Day-wide loss rule over open, selected venues
                                                ' against uchidomeCom2_Kingaku, independent of
                                                ' keiro.
                                                konyuKin = 0
                                                haraimodoshiKin = 0
                                                For kaijyoLp2 As Integer = 1 To UBound(Me.ShoriKaijyoInfo)
                                                    If Me.ShoriKaijyoInfo(kaijyoLp2).openFlg = "1" And Me.ShoriKaijyoInfo(kaijyoLp2).challlengeFlg = "1" Then
                                                        For raceLp2 As Integer = 1 To BoatRaceInfo.GetMaxRaceSu
                                                            Select Case Me.ShoriKaijyoInfo(kaijyoLp2).RaceInfo(raceLp2).status
                                                                Case "3", "4", "7"
                                                                    konyuKin = konyuKin + Me.ShoriKaijyoInfo(kaijyoLp2).RaceInfo(raceLp2).konyuKin
                                                                    haraimodoshiKin = haraimodoshiKin + Me.ShoriKaijyoInfo(kaijyoLp2).RaceInfo(raceLp2).haraimodoshiKin
                                                            End Select
                                                        Next
                                                    End If
                                                Next
                                                '指定損金を超えているならば
                                                If Not (konyuKin - haraimodoshiKin) < Me._AutoSet.uchidomeCom2_Kingaku Then
                                                    For kaijyoLp2 As Integer = 1 To UBound(Me.ShoriKaijyoInfo)
                                                        If Me.ShoriKaijyoInfo(kaijyoLp2).openFlg = "1" And Me.ShoriKaijyoInfo(kaijyoLp2).challlengeFlg = "1" Then
                                                            '強制中止の時はレース停止する
                                                            For raceLp2 As Integer = 1 To BoatRaceInfo.GetMaxRaceSu
                                                                Select Case Me.ShoriKaijyoInfo(kaijyoLp2).RaceInfo(raceLp2).status
                                                                    Case "1", "2"
                                                                        Me.ShoriKaijyoInfo(kaijyoLp2).RaceInfo(raceLp2).status = "11" 'オート停止
                                                                        Me.MeisaiSet(kaijyoLp2, raceLp2)
                                                                End Select
                                                            Next
                                                        End If
                                                    Next
                                                End If
                                            End If
                                            If Me._AutoSet.uchidomeCom2_2 = 1 Then
                                                ' Fires when the form-wide miss count reaches
                                                ' uchidomeCom2_Kaisu.
                                                If Me._FuTekichuCnt >= Me._AutoSet.uchidomeCom2_Kaisu Then
                                                    For kaijyoLp2 As Integer = 1 To UBound(Me.ShoriKaijyoInfo)
                                                        If Me.ShoriKaijyoInfo(kaijyoLp2).openFlg = "1" And Me.ShoriKaijyoInfo(kaijyoLp2).challlengeFlg = "1" Then
                                                            '強制中止の時はレース停止する
                                                            For raceLp2 As Integer = 1 To BoatRaceInfo.GetMaxRaceSu
                                                                Select Case Me.ShoriKaijyoInfo(kaijyoLp2).RaceInfo(raceLp2).status
                                                                    Case "1", "2"
                                                                        Me.ShoriKaijyoInfo(kaijyoLp2).RaceInfo(raceLp2).status = "11" 'オート停止
                                                                        Me.MeisaiSet(kaijyoLp2, raceLp2)
                                                                End Select
                                                            Next
                                                        End If
                                                    Next
                                                End If
                                            End If
                                            If Me._AutoSet.uchidomeCom2_3 = 1 Then
                                                ' Fires when the form-wide consecutive miss count
                                                ' reaches uchidomeCom2_RenzokuKaisu.
                                                If Me._RenzokuFuTekichuCnt >= Me._AutoSet.uchidomeCom2_RenzokuKaisu Then
                                                    For kaijyoLp2 As Integer = 1 To UBound(Me.ShoriKaijyoInfo)
                                                        If Me.ShoriKaijyoInfo(kaijyoLp2).openFlg = "1" And Me.ShoriKaijyoInfo(kaijyoLp2).challlengeFlg = "1" Then
                                                            '強制中止の時はレース停止する
                                                            For raceLp2 As Integer = 1 To BoatRaceInfo.GetMaxRaceSu
                                                                Select Case Me.ShoriKaijyoInfo(kaijyoLp2).RaceInfo(raceLp2).status
                                                                    Case "1", "2"
                                                                        Me.ShoriKaijyoInfo(kaijyoLp2).RaceInfo(raceLp2).status = "11" 'オート停止
                                                                        Me.MeisaiSet(kaijyoLp2, raceLp2)
                                                                End Select
                                                            Next
                                                        End If
                                                    Next
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If

                    '結果待ちの処理（見送分）
                    If Not (Me.ShoriKaijyoInfo(kaijyoLp).stopFlg = "1") Then
                        '見送り状態かつ結果確定していないレースならば
                        If (Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).status = "5" Or
                                Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).status = "8") And
                                Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).kakuteiFlg <> "1" Then
                            '時刻
                            If Me._DateTime = "" Then
                                ima = Now
                            Else
                                ima = CDate(Mid(Me._DateTime, 1, 4) & "/" & Mid(Me._DateTime, 5, 2) & "/" & Mid(Me._DateTime, 7, 2) & " " & Mid(Me._DateTime, 9, 2) & ":" & Mid(Me._DateTime, 11, 2) & ":00")
                            End If

                            ' Skipped races (status 5 or 8) are followed up once the same
                            ' autoKekkaTime delay after the deadline has passed. This repeats
                            ' until their in-memory kakuteiFlg becomes "1", which is what lets the
                            ' first loop of a pass treat them as finished.
                            If Not (Me._Kaisaibi & Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).denwaShimekiri) > Format(DateAdd(DateInterval.Minute, -(Me._AutoSet.autoKekkaTime), ima), "yyyyMMddHHmm") Then
                                Dim tmpKakuteiFlg As String = "1"
                                '結果確定フラグ取得
                                sql = "SELECT kakuteiFlg from RaceInfo WHERE kaisaibi=@kaisaibi AND kaijyoNo=@kaijyoNo AND raceNo=@raceNo"

                                ' Only the flag is read here; a missing or duplicated row counts
                                ' as "0".
                                Dim kakuteiFlg As String

                                Using connect As SQLite.SQLiteConnection = GetConnectDB()
                                    Using adapter As New SQLite.SQLiteDataAdapter(sql.ToString(), connect)
                                        adapter.SelectCommand.Parameters.AddWithValue("@kaisaibi", Me._Kaisaibi)
                                        adapter.SelectCommand.Parameters.AddWithValue("@kaijyoNo", kaijyoNo)
                                        adapter.SelectCommand.Parameters.AddWithValue("@raceNo", raceNo)
                                        Using dt As New DataTable()
                                            adapter.Fill(dt)
                                            If dt.Rows.Count = 1 Then
                                                kakuteiFlg = dt.Rows(0)("kakuteiFlg")
                                            Else
                                                kakuteiFlg = "0"
                                            End If
                                        End Using
                                    End Using
                                End Using

                                ' An unconfirmed result is fetched with GetSaishin(1) and then
                                ' read again. The in-memory flag is set only when the database now
                                ' says "1", so an unconfirmed race is tried again on later passes.
                                If kakuteiFlg = "0" Then
                                    Me.ToolStriplblMsg.Text = Me.ShoriKaijyoInfo(kaijyoLp).kaijyoName & " " & Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).raceNo & "R(見送分) 結果取得処理中・・・"
                                    '２０１９／１２４追加
                                    Application.DoEvents()

                                    Try
                                        'レース結果ＨＴＭＬ取得
                                        Await Me.GetSaishin(1, Me._Kaisaibi, kaijyoNo, raceNo)
                                    Catch ex As BoatRaceDataRetryException
                                        ' A retryable data error ends the pass with the race
                                        ' unchanged, so it is retried on the next call.
                                        Exit Function
                                    Catch ex As Exception
                                        Throw
                                    End Try

                                    Me.ToolStriplblMsg.Text = ""
                                    '２０１９／１２４追加
                                    Application.DoEvents()

                                    '再度結果確定フラグを取得
                                    sql = "SELECT kakuteiFlg from RaceInfo WHERE kaisaibi=@kaisaibi AND kaijyoNo=@kaijyoNo AND raceNo=@raceNo"

                                    Using connect As SQLite.SQLiteConnection = GetConnectDB()
                                        Using adapter As New SQLite.SQLiteDataAdapter(sql.ToString(), connect)
                                            adapter.SelectCommand.Parameters.AddWithValue("@kaisaibi", Me._Kaisaibi)
                                            adapter.SelectCommand.Parameters.AddWithValue("@kaijyoNo", kaijyoNo)
                                            adapter.SelectCommand.Parameters.AddWithValue("@raceNo", raceNo)
                                            Using dt As New DataTable()
                                                adapter.Fill(dt)
                                                If dt.Rows.Count = 1 Then
                                                    kakuteiFlg = dt.Rows(0)("kakuteiFlg")
                                                Else
                                                    kakuteiFlg = "0"
                                                End If
                                            End Using
                                        End Using
                                    End Using

                                    '購入時には確定していたがリト前にここを確定にするとバグる
                                    If kakuteiFlg = "1" Then Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).kakuteiFlg = "1"
                                Else
                                    ' The result is already confirmed in the database, so the race
                                    ' is marked confirmed without another fetch.
                                    Me.ShoriKaijyoInfo(kaijyoLp).RaceInfo(raceLp).kakuteiFlg = "1"
                                End If

                                '明細をセット
                                Me.MeisaiSet(kaijyoLp, raceLp)
                            End If
                        End If
                    End If
                Next
            Next


        Catch ex As Exception
            ' Any exception not handled inside, including those rethrown from the fetch and Kaime
            ' update blocks, ends this pass here. It goes to Exception_Shori and does not
            ' propagate out of AutoShori.
            Call AppProgramAdmin.Exception_Shori(ex)
        End Try
    End Function


End Class
