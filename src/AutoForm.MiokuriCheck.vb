Imports BoatRaceCom
Imports System.Data.SQLite

Partial Class AutoForm
    Inherits System.Windows.Forms.Form

    '========================================================================================
    '　機能：見送りチェック
    '　引数：pIndex      ：場所コード(0~)
    '　　　：pKaisaibi   : 開催日
    '　　　：pKaijyoNo   : 会場No
    '　　　：pRaceNo     : レースNo
    '　戻値：なし
    '========================================================================================
    Private Sub MiokuriCheck(ByVal pIndex As Integer, ByVal pKaisaibi As String, ByVal pKaijyoNo As String, ByVal pRaceNo As String)
        ' Runs the enabled skip rules in a fixed order: exacta odds (A1, A2), trifecta odds (A3,
        ' A4), boat at a popularity rank (B1-B6), course of a given boat (C1-C6), then course of
        ' the boat at a given rank (D1-D6). The first rule that fails writes status "5" (skip) or
        ' "8" (missing data), plus a message naming that rule, and the method returns. So msg only
        ' ever names one rule, and later rules are not evaluated. If every enabled rule passes,
        ' status and msg keep whatever values they had on entry.
        Try
            ' Holds the SQL text for the race card lookups. The C rules write the boat number into
            ' the text itself, while the D rules bind it through @teiban, so each block assigns
            ' its own query just before it builds its adapter.
            Dim wSql As String

            ' Starts empty and is cleared again right before the ranking lookup, so the B and D
            ' rules only ever see a string loaded during this call. In VB a Nothing string
            ' compares equal to "", so a Nothing result from GetNinkiJyun would be treated the
            ' same as an empty ranking.
            Dim wNinkiJyun As String = ""

            Dim wShinnyu1 As String = ""
            Dim wShinnyu2 As String = ""
            Dim wShinnyu3 As String = ""
            Dim wShinnyu4 As String = ""
            Dim wShinnyu5 As String = ""
            Dim wShinnyu6 As String = ""

            ' Reused by all four odds rules. Each rule assigns it from its own array element
            ' before comparing, so a value left by A1 never reaches A2, A3 or A4.
            Dim wOdds As Decimal
            ' Stays Nothing when both A1 and A2 are off. It is only read inside the block that
            ' fills it, so no later rule depends on it.
            Dim wOddsInfo2() As OddsCom.OddsStruct
            ' Filled only when A3 or A4 is enabled, and read only inside that block. The call
            ' passes 6 where the exacta call passes 3, with the other arguments the same.
            Dim wOddsInfo3() As OddsCom.OddsStruct
            ' The race number selects the RaceInfo element directly, so pRaceNo must be numeric.
            ' Text that CInt cannot convert throws into the Catch before any status is written.
            Dim wRaceNo As Integer = CInt(pRaceNo)

            ' One connection serves every race card query below. The Using disposes it on each
            ' early Return as well.
            Using cn As SQLite.SQLiteConnection = DBManager.GetConnectDB

                '二連単人気
                If _AutoSet.miokuriA1 = "1" Or _AutoSet.miokuriA2 = "1" Then
                    ' Fetched once and shared by A1 and A2, and only when at least one of them is
                    ' enabled.
                    wOddsInfo2 = DBAccess.GetOddsInfo(pKaisaibi, pKaijyoNo, pRaceNo, 3, 1)
                    ' A1 runs before A2, so when both are enabled a failure here decides the
                    ' message and A2 is never read. Reordering these blocks would change which
                    ' rule name lands in msg.
                    If _AutoSet.miokuriA1 = "1" Then
                        ' The configured rank is used as the array index itself, so the array must
                        ' reach that index. For example, rank 3 with UBound 2 gives status "8" and
                        ' "2T-ODDS" rather than a skip. If the array is Nothing, UBound throws and
                        ' the Catch takes over.
                        If UBound(wOddsInfo2) < _AutoSet.miokuriA1_ninki Then
                            '人気未取得の場合
                            With ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo)
                                ' Status "8" is written whenever the array is too short for the
                                ' configured rank, even if the race carried a different status on
                                ' entry.
                                .status = "8"
                                ' The message names the odds source, not the rule, so a "2T-ODDS"
                                ' result does not say whether A1 or A2 found the array short.
                                .msg = "2T-ODDS"
                            End With
                        Else
                            ' The UBound test above only guards the upper end. A rank of 0 reads
                            ' element 0, and a negative rank passes that test and then throws
                            ' here, sending control to the Catch with the status untouched.
                            wOdds = wOddsInfo2(_AutoSet.miokuriA1_ninki).konyuOdds
                            ' Zero odds count as a skip ("5") under the rule's own name, not as
                            ' missing data ("8"). A rank that is present but has no odds therefore
                            ' blocks the bet.
                            If wOdds = 0 Then
                                '未取得の場合
                                With ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo)
                                    ' This branch runs before the direction test, so zero odds
                                    ' skip whatever the direction. With jyoken 1 and a threshold
                                    ' of 5.0, odds of 0 would pass the at-or-above comparison, but
                                    ' they are stopped here first.
                                    .status = "5"
                                    .msg = "SKIP_A1"
                                End With
                            Else
                                ' A jyoken of 0 skips when the odds are at or below the threshold;
                                ' any other value skips when they are at or above it. Both bounds
                                ' are inclusive. With a threshold of 3.0 and jyoken 0, odds of 2.9
                                ' and 3.0 skip and 3.1 passes. With jyoken 1, odds of 3.0 and 3.1
                                ' skip and 2.9 passes.
                                If _AutoSet.miokuriA1_jyoken = 0 Then

                                    ' Example with threshold 1.5 and jyoken 0: odds of 1.2 and 1.5
                                    ' both skip, while odds of 4.0 fall through to the status
                                    ' check below, and A2, if enabled, runs next.
                                    If wOdds <= _AutoSet.miokuriA1_odds Then
                                        '見送り
                                        With ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo)
                                            .status = "5"
                                            .msg = "SKIP_A1"
                                        End With
                                    End If
                                Else
                                    ' Example with threshold 20.0 and a non-zero jyoken: odds of
                                    ' 25.0 and 20.0 skip, and odds of 19.9 pass.
                                    If wOdds >= _AutoSet.miokuriA1_odds Then
                                        '見送り
                                        With ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo)
                                            .status = "5"
                                            .msg = "SKIP_A1"
                                        End With
                                    End If
                                End If
                            End If
                        End If

                        ' This check also fires when the status was already "5" or "8" before this
                        ' method was called, so the method stops here even if A1 itself passed.
                        ' The same holds for every later status check that runs.
                        If ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo).status = "5" _
                            OrElse ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo).status = "8" Then
                            ' Returning here leaves the Using, which disposes the connection, and
                            ' bypasses the Catch. The status written above becomes the method's
                            ' result, and no further odds, ranking or race card lookup is made for
                            ' this race.
                            Return
                        End If
                    End If
                    ' A2 reads the same exacta array as A1, with its own rank, threshold and
                    ' direction. It runs only when A1 is off or passed.
                    If _AutoSet.miokuriA2 = "1" Then
                        ' A2 indexes the same array, so a higher rank can fail here after A1
                        ' passed. With A1 at rank 1, A2 at rank 4 and UBound 3, A1 reads element 1
                        ' while A2 writes "8" and "2T-ODDS".
                        If UBound(wOddsInfo2) < _AutoSet.miokuriA2_ninki Then
                            '人気未取得の場合
                            With ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo)
                                .status = "8"
                                .msg = "2T-ODDS"
                            End With
                        Else
                            ' Overwrites the value A1 read. If both rules share a rank, both
                            ' compare the same odds against their own thresholds.
                            wOdds = wOddsInfo2(_AutoSet.miokuriA2_ninki).konyuOdds
                            ' As in A1, zero odds skip before the threshold test, and they carry
                            ' the name SKIP_A2.
                            If wOdds = 0 Then
                                '未取得の場合
                                With ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo)
                                    .status = "5"
                                    .msg = "SKIP_A2"
                                End With
                            Else
                                ' A2 has its own jyoken, so it can bound the opposite side from
                                ' A1. On the same rank, A1 with jyoken 0 and threshold 1.5 plus A2
                                ' with jyoken 1 and threshold 10.0 let only odds strictly between
                                ' 1.5 and 10.0 through.
                                If _AutoSet.miokuriA2_jyoken = 0 Then

                                    ' Example for A2 with jyoken 0 and threshold 2.0: odds of 1.8
                                    ' skip as SKIP_A2, and odds of 2.5 pass on to the trifecta
                                    ' block.
                                    If wOdds <= _AutoSet.miokuriA2_odds Then
                                        '見送り
                                        With ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo)
                                            .status = "5"
                                            .msg = "SKIP_A2"
                                        End With
                                    End If
                                Else
                                    ' Example for A2 with a non-zero jyoken and threshold 15.0:
                                    ' odds of 15.0 skip because the bound is inclusive, and odds
                                    ' of 14.9 pass.
                                    If wOdds >= _AutoSet.miokuriA2_odds Then
                                        '見送り
                                        With ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo)
                                            .status = "5"
                                            .msg = "SKIP_A2"
                                        End With
                                    End If
                                End If
                            End If
                        End If

                        ' Reached only when A2 is enabled. If A2 is off, the A1 check above was
                        ' the last one before the trifecta block.
                        If ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo).status = "5" _
                            OrElse ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo).status = "8" Then
                            Return
                        End If
                    End If
                End If


                '三連単人気
                If _AutoSet.miokuriA3 = "1" Or _AutoSet.miokuriA4 = "1" Then
                    ' Fetched once and shared by A3 and A4. They follow the A1 rules: rank as
                    ' index, zero odds as a skip, inclusive threshold. A short array reports
                    ' "3T-ODDS".
                    wOddsInfo3 = DBAccess.GetOddsInfo(pKaisaibi, pKaijyoNo, pRaceNo, 6, 1)
                    ' A3 is evaluated before A4, and both come after the exacta rules. An exacta
                    ' failure therefore returns before the trifecta array is ever fetched.
                    If _AutoSet.miokuriA3 = "1" Then
                        ' Trifecta ranks use the same index-equals-rank lookup, so the array must
                        ' reach the configured rank. For rank 10 it needs a UBound of 10 or more.
                        If UBound(wOddsInfo3) < _AutoSet.miokuriA3_ninki Then
                            '人気未取得の場合
                            With ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo)
                                ' This "8" message is shared by A3 and A4, just as "2T-ODDS" is
                                ' shared by the exacta rules.
                                .status = "8"
                                .msg = "3T-ODDS"
                            End With
                        Else
                            ' Discards the exacta odds held from A1 or A2. From here on, wOdds
                            ' holds only trifecta odds.
                            wOdds = wOddsInfo3(_AutoSet.miokuriA3_ninki).konyuOdds
                            If wOdds = 0 Then
                                '未取得の場合
                                With ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo)
                                    .status = "5"
                                    .msg = "SKIP_A3"
                                End With
                            Else
                                ' Example with threshold 8.0 and jyoken 0: trifecta odds of 6.5 or
                                ' 8.0 skip as SKIP_A3, while 30.0 passes on to A4.
                                If _AutoSet.miokuriA3_jyoken = 0 Then

                                    If wOdds <= _AutoSet.miokuriA3_odds Then
                                        '見送り
                                        With ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo)
                                            .status = "5"
                                            .msg = "SKIP_A3"
                                        End With
                                    End If
                                Else
                                    ' Example with a non-zero jyoken and threshold 500.0: odds of
                                    ' 650.0 skip, and odds of 499.9 pass.
                                    If wOdds >= _AutoSet.miokuriA3_odds Then
                                        '見送り
                                        With ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo)
                                            .status = "5"
                                            .msg = "SKIP_A3"
                                        End With
                                    End If
                                End If
                            End If
                        End If

                        ' After A3, a race that had status "5" or "8" on entry stops here even
                        ' though A3 itself wrote nothing.
                        If ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo).status = "5" _
                            OrElse ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo).status = "8" Then
                            ' Returning here also skips A4 and every ranking and race card lookup
                            ' after it.
                            Return
                        End If
                    End If
                    ' A4 reads the same trifecta array as A3, with its own rank, threshold and
                    ' direction.
                    If _AutoSet.miokuriA4 = "1" Then
                        ' With A3 at rank 2, A4 at rank 8 and UBound 5, A3 can pass while A4
                        ' writes "8" and "3T-ODDS".
                        If UBound(wOddsInfo3) < _AutoSet.miokuriA4_ninki Then
                            '人気未取得の場合
                            With ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo)
                                .status = "8"
                                .msg = "3T-ODDS"
                            End With
                        Else
                            ' Replaces the A3 value with the element at A4's rank.
                            wOdds = wOddsInfo3(_AutoSet.miokuriA4_ninki).konyuOdds
                            ' Zero odds skip as SKIP_A4 whichever direction A4 is set to.
                            If wOdds = 0 Then
                                '未取得の場合
                                With ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo)
                                    .status = "5"
                                    .msg = "SKIP_A4"
                                End With
                            Else
                                ' Paired with A3 on the opposite side, A4 can form a band. On the
                                ' same rank, A3 skipping at or below 8.0 and A4 skipping at or
                                ' above 500.0 pass only odds between them, with both ends
                                ' excluded.
                                If _AutoSet.miokuriA4_jyoken = 0 Then

                                    ' Example for A4 with jyoken 0 and threshold 12.0: odds of
                                    ' 11.0 skip as SKIP_A4, and odds of 12.1 pass.
                                    If wOdds <= _AutoSet.miokuriA4_odds Then
                                        '見送り
                                        With ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo)
                                            .status = "5"
                                            .msg = "SKIP_A4"
                                        End With
                                    End If
                                Else
                                    ' Example for A4 with a non-zero jyoken and threshold 300.0:
                                    ' odds of 300.0 or more skip as SKIP_A4.
                                    If wOdds >= _AutoSet.miokuriA4_odds Then
                                        '見送り
                                        With ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo)
                                            .status = "5"
                                            .msg = "SKIP_A4"
                                        End With
                                    End If
                                End If
                            End If
                        End If

                        ' This is the last odds check. After it, only the B, C and D rules remain.
                        If ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo).status = "5" _
                            OrElse ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo).status = "8" Then
                            ' Returning here means the ranking string is never loaded, so a
                            ' failing odds rule also avoids the GetNinkiJyun call.
                            Return
                        End If
                    End If
                End If


                'ここからパターンなので毎回には　ならない
                wNinkiJyun = ""

                ' When no B or D rule is enabled, the ranking string stays empty and no ranking
                ' lookup is made.
                If _AutoSet.miokuriB1 = "1" _
                    OrElse _AutoSet.miokuriB2 = "1" _
                    OrElse _AutoSet.miokuriB3 = "1" _
                    OrElse _AutoSet.miokuriB4 = "1" _
                    OrElse _AutoSet.miokuriB5 = "1" _
                    OrElse _AutoSet.miokuriB6 = "1" _
                    OrElse _AutoSet.miokuriD1 = "1" _
                    OrElse _AutoSet.miokuriD2 = "1" _
                    OrElse _AutoSet.miokuriD3 = "1" _
                    OrElse _AutoSet.miokuriD4 = "1" _
                    OrElse _AutoSet.miokuriD5 = "1" _
                    OrElse _AutoSet.miokuriD6 = "1" Then

                    ' Loaded at most once and shared by the B and D rules. Each character is read
                    ' as a boat number at the position given by its rank, because the D rules pass
                    ' a character as teiban. For example, "312456" puts boat 3 at rank 1 and boat
                    ' 1 at rank 2.
                    wNinkiJyun = GetNinkiJyun(pKaisaibi, pKaijyoNo, pRaceNo)
                End If

                ' B1 does not touch the database. Its outcome depends only on the ranking string
                ' loaded above and on the rank configured for it.
                If _AutoSet.miokuriB1 = "1" Then
                    ' When the ranking string is empty, the B rules neither skip nor report
                    ' missing data, and the race passes them.
                    If wNinkiJyun <> "" Then

                        ' The rule passes only when the character at the configured rank is boat
                        ' "1". A rank beyond the string's length makes Mid return "", which skips.
                        ' A rank below 1 makes Mid throw, which ends in the Catch. With "312456",
                        ' rank 2 passes and rank 1 (boat 3) skips.
                        Select Case Mid(wNinkiJyun, _AutoSet.miokuriB1_ninki, 1)
                            ' The empty Case means a match changes nothing, so the race keeps its
                            ' status and goes on to the next rule.
                            Case "1"
                            ' This branch also catches non-digit characters and the "" that Mid
                            ' returns past the end of the string. With "3124" and rank 6, the rule
                            ' skips.
                            Case Else
                                '見送り
                                With ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo)
                                    .status = "5"
                                    .msg = "SKIP_B1"
                                End With
                        End Select
                    End If

                    ' This check sits outside the empty-string test, so it runs even when the B
                    ' rule was not applied.
                    If ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo).status = "5" _
                        OrElse ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo).status = "8" Then
                        ' This check runs even when the ranking string is empty, so a race that
                        ' entered with status "5" or "8" stops here.
                        Return
                    End If
                End If


                ' Rules that share a rank cannot all pass, because the character at that rank
                ' equals at most one boat number. Enabling B1 and B2 with the same positive rank
                ' therefore skips every race whose ranking string is non-empty.
                If _AutoSet.miokuriB2 = "1" Then
                    If wNinkiJyun <> "" Then

                        ' B2 to B6 repeat B1, each expecting its own boat number at its configured
                        ' rank: "2" here, then "3" through "6".
                        Select Case Mid(wNinkiJyun, _AutoSet.miokuriB2_ninki, 1)
                            ' A match on "2" leaves the race untouched, as in B1.
                            Case "2"
                            Case Else
                                '見送り
                                With ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo)
                                    .status = "5"
                                    .msg = "SKIP_B2"
                                End With
                        End Select
                    End If

                    ' As with the B1 check, this runs even when the B rule was passed over for an
                    ' empty string.
                    If ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo).status = "5" _
                        OrElse ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo).status = "8" Then
                        Return
                    End If
                End If

                ' Example with "312456": B3 set to rank 1 passes, because boat 3 holds rank 1,
                ' while B3 set to rank 3 skips, because that position holds boat 2.
                If _AutoSet.miokuriB3 = "1" Then
                    If wNinkiJyun <> "" Then

                        Select Case Mid(wNinkiJyun, _AutoSet.miokuriB3_ninki, 1)
                            Case "3"
                            Case Else
                                '見送り
                                With ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo)
                                    .status = "5"
                                    .msg = "SKIP_B3"
                                End With
                        End Select
                    End If

                    If ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo).status = "5" _
                        OrElse ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo).status = "8" Then
                        Return
                    End If
                End If

                ' Example with "312456": B4 passes only when set to rank 4, the one position where
                ' "4" appears.
                If _AutoSet.miokuriB4 = "1" Then
                    If wNinkiJyun <> "" Then

                        Select Case Mid(wNinkiJyun, _AutoSet.miokuriB4_ninki, 1)
                            Case "4"
                            Case Else
                                '見送り
                                With ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo)
                                    .status = "5"
                                    .msg = "SKIP_B4"
                                End With
                        End Select
                    End If

                    If ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo).status = "5" _
                        OrElse ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo).status = "8" Then
                        Return
                    End If
                End If

                ' Example with "312456": B5 passes when set to rank 5. With "3124", B5 skips at
                ' every rank, since no position holds "5".
                If _AutoSet.miokuriB5 = "1" Then
                    If wNinkiJyun <> "" Then

                        Select Case Mid(wNinkiJyun, _AutoSet.miokuriB5_ninki, 1)
                            Case "5"
                            Case Else
                                '見送り
                                With ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo)
                                    .status = "5"
                                    .msg = "SKIP_B5"
                                End With
                        End Select
                    End If

                    If ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo).status = "5" _
                        OrElse ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo).status = "8" Then
                        Return
                    End If
                End If

                ' B6 is the last rule that reads the ranking string by itself. The C rules that
                ' follow read the race card table instead.
                If _AutoSet.miokuriB6 = "1" Then
                    If wNinkiJyun <> "" Then

                        Select Case Mid(wNinkiJyun, _AutoSet.miokuriB6_ninki, 1)
                            Case "6"
                            Case Else
                                '見送り
                                With ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo)
                                    .status = "5"
                                    .msg = "SKIP_B6"
                                End With
                        End Select
                    End If

                    If ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo).status = "5" _
                        OrElse ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo).status = "8" Then
                        ' Returning after B6 means no race card query runs for this race.
                        Return
                    End If
                End If


                ' C1 does not use the ranking string, so it runs even when every B and D rule is
                ' off or the ranking came back empty.
                If _AutoSet.miokuriC1 = "1" Then
                    ' The boat number is fixed in the SQL text. Only the date, venue and race
                    ' number are bound as parameters.
                    wSql = "SELECT shinnyu from ShussoHyo WHERE kaisaibi=@kaisaibi AND kaijyoNo=@kaijyoNo AND raceNo=@raceNo AND teiban='1'"

                    ' Fill opens the connection if it is closed and restores its previous state
                    ' afterwards, so these lookups work whether or not GetConnectDB hands back an
                    ' open connection.
                    Using da As New SQLiteDataAdapter(wSql.ToString, cn)
                        ' The date, venue and race number are bound as the original strings.
                        ' wRaceNo, the converted number, is used only to index RaceInfo.
                        da.SelectCommand.Parameters.AddWithValue("@kaisaibi", pKaisaibi)
                        da.SelectCommand.Parameters.AddWithValue("@kaijyoNo", pKaijyoNo)
                        da.SelectCommand.Parameters.AddWithValue("@raceNo", pRaceNo)
                        ' The DataTable and adapter are disposed at the end of each block, while
                        ' the shared connection stays open in the outer Using for the next rule.
                        Using dt As New DataTable
                            ' A failing query throws into the Catch, and no status is written for
                            ' it.
                            da.Fill(dt)
                            ' Exactly one race card row is expected for the boat. Zero rows and
                            ' several rows both give status "8" with "ShussoHyo".
                            If dt.Rows.Count = 1 Then
                                ' A null start course counts as a skip ("5") under the rule's own
                                ' message, not as missing data.
                                If IsDBNull(dt.Rows(0)("shinnyu")) = False Then
                                    ' The stored course is compared with the setting's ToString
                                    ' form. Only an equal course passes, and any other course
                                    ' skips.
                                    If dt.Rows(0)("shinnyu") = _AutoSet.miokuriC1_course.ToString Then
                                    Else
                                        '見送り
                                        With ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo)
                                            ' Reached when the stored course differs from the
                                            ' setting, for example a stored "3" against a course
                                            ' setting of 1.
                                            .status = "5"
                                            .msg = "SKIP_C1"
                                        End With
                                    End If
                                Else
                                    '見送り
                                    With ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo)
                                        ' Reached when the shinnyu cell is null, so an unrecorded
                                        ' course counts as a mismatch.
                                        .status = "5"
                                        .msg = "SKIP_C1"
                                    End With
                                End If
                            Else
                                '出走表データなし
                                With ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo)
                                    ' Reached for zero rows and for duplicate rows alike. Both
                                    ' report "8" with the same table name, so the message does not
                                    ' tell them apart.
                                    .status = "8"
                                    .msg = "ShussoHyo"
                                End With
                            End If
                        End Using
                    End Using

                    ' The status here was written by one of the three branches above, or carried
                    ' in from before the call.
                    If ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo).status = "5" _
                        OrElse ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo).status = "8" Then
                        Return
                    End If
                End If


                ' C2 uses the same connection and repeats C1's row-count, null and equality rules
                ' for boat 2.
                If _AutoSet.miokuriC2 = "1" Then
                    ' C2 to C6 repeat C1 for boats 2 to 6, each against its own course setting.
                    wSql = "SELECT shinnyu from ShussoHyo WHERE kaisaibi=@kaisaibi AND kaijyoNo=@kaijyoNo AND raceNo=@raceNo AND teiban='2'"

                    Using da As New SQLiteDataAdapter(wSql.ToString, cn)
                        da.SelectCommand.Parameters.AddWithValue("@kaisaibi", pKaisaibi)
                        da.SelectCommand.Parameters.AddWithValue("@kaijyoNo", pKaijyoNo)
                        da.SelectCommand.Parameters.AddWithValue("@raceNo", pRaceNo)
                        Using dt As New DataTable
                            da.Fill(dt)
                            If dt.Rows.Count = 1 Then
                                If IsDBNull(dt.Rows(0)("shinnyu")) = False Then
                                    ' The cell is an Object, so this comparison is resolved at run
                                    ' time from the stored value's type rather than checked at
                                    ' compile time.
                                    If dt.Rows(0)("shinnyu") = _AutoSet.miokuriC2_course.ToString Then
                                    Else
                                        '見送り
                                        With ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo)
                                            .status = "5"
                                            .msg = "SKIP_C2"
                                        End With
                                    End If
                                Else
                                    '見送り
                                    With ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo)
                                        .status = "5"
                                        .msg = "SKIP_C2"
                                    End With
                                End If
                            Else
                                '出走表データなし
                                With ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo)
                                    .status = "8"
                                    .msg = "ShussoHyo"
                                End With
                            End If
                        End Using
                    End Using

                    If ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo).status = "5" _
                        OrElse ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo).status = "8" Then
                        Return
                    End If
                End If


                ' C3 checks the recorded course of boat 3 against its own setting. It runs only
                ' after C1 and C2 have passed or are switched off.
                If _AutoSet.miokuriC3 = "1" Then
                    wSql = "SELECT shinnyu from ShussoHyo WHERE kaisaibi=@kaisaibi AND kaijyoNo=@kaijyoNo AND raceNo=@raceNo AND teiban='3'"

                    Using da As New SQLiteDataAdapter(wSql.ToString, cn)
                        da.SelectCommand.Parameters.AddWithValue("@kaisaibi", pKaisaibi)
                        da.SelectCommand.Parameters.AddWithValue("@kaijyoNo", pKaijyoNo)
                        da.SelectCommand.Parameters.AddWithValue("@raceNo", pRaceNo)
                        ' Each C block fills a new DataTable, so rows from an earlier rule never
                        ' count toward this one.
                        Using dt As New DataTable
                            da.Fill(dt)
                            If dt.Rows.Count = 1 Then
                                If IsDBNull(dt.Rows(0)("shinnyu")) = False Then
                                    If dt.Rows(0)("shinnyu") = _AutoSet.miokuriC3_course.ToString Then
                                    Else
                                        '見送り
                                        With ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo)
                                            .status = "5"
                                            .msg = "SKIP_C3"
                                        End With
                                    End If
                                Else
                                    '見送り
                                    With ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo)
                                        .status = "5"
                                        .msg = "SKIP_C3"
                                    End With
                                End If
                            Else
                                '出走表データなし
                                With ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo)
                                    .status = "8"
                                    .msg = "ShussoHyo"
                                End With
                            End If
                        End Using
                    End Using

                    If ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo).status = "5" _
                        OrElse ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo).status = "8" Then
                        Return
                    End If
                End If

                ' Example for C4: with a course setting of 4, a stored "4" passes, a stored "5"
                ' skips as SKIP_C4, and two rows for boat 4 give "8".
                If _AutoSet.miokuriC4 = "1" Then
                    wSql = "SELECT shinnyu from ShussoHyo WHERE kaisaibi=@kaisaibi AND kaijyoNo=@kaijyoNo AND raceNo=@raceNo AND teiban='4'"

                    Using da As New SQLiteDataAdapter(wSql.ToString, cn)
                        da.SelectCommand.Parameters.AddWithValue("@kaisaibi", pKaisaibi)
                        da.SelectCommand.Parameters.AddWithValue("@kaijyoNo", pKaijyoNo)
                        da.SelectCommand.Parameters.AddWithValue("@raceNo", pRaceNo)
                        Using dt As New DataTable
                            da.Fill(dt)
                            If dt.Rows.Count = 1 Then
                                If IsDBNull(dt.Rows(0)("shinnyu")) = False Then
                                    If dt.Rows(0)("shinnyu") = _AutoSet.miokuriC4_course.ToString Then
                                    Else
                                        '見送り
                                        With ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo)
                                            .status = "5"
                                            .msg = "SKIP_C4"
                                        End With
                                    End If
                                Else
                                    '見送り
                                    With ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo)
                                        .status = "5"
                                        .msg = "SKIP_C4"
                                    End With
                                End If
                            Else
                                '出走表データなし
                                With ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo)
                                    .status = "8"
                                    .msg = "ShussoHyo"
                                End With
                            End If
                        End Using
                    End Using

                    If ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo).status = "5" _
                        OrElse ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo).status = "8" Then
                        Return
                    End If
                End If


                ' Each C rule opens its own adapter, so enabling all six issues up to six separate
                ' queries on the one connection.
                If _AutoSet.miokuriC5 = "1" Then
                    wSql = "SELECT shinnyu from ShussoHyo WHERE kaisaibi=@kaisaibi AND kaijyoNo=@kaijyoNo AND raceNo=@raceNo AND teiban='5'"

                    Using da As New SQLiteDataAdapter(wSql.ToString, cn)
                        da.SelectCommand.Parameters.AddWithValue("@kaisaibi", pKaisaibi)
                        da.SelectCommand.Parameters.AddWithValue("@kaijyoNo", pKaijyoNo)
                        da.SelectCommand.Parameters.AddWithValue("@raceNo", pRaceNo)
                        Using dt As New DataTable
                            da.Fill(dt)
                            If dt.Rows.Count = 1 Then
                                If IsDBNull(dt.Rows(0)("shinnyu")) = False Then
                                    If dt.Rows(0)("shinnyu") = _AutoSet.miokuriC5_course.ToString Then
                                    Else
                                        '見送り
                                        With ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo)
                                            .status = "5"
                                            .msg = "SKIP_C5"
                                        End With
                                    End If
                                Else
                                    '見送り
                                    With ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo)
                                        .status = "5"
                                        .msg = "SKIP_C5"
                                    End With
                                End If
                            Else
                                '出走表データなし
                                With ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo)
                                    .status = "8"
                                    .msg = "ShussoHyo"
                                End With
                            End If
                        End Using
                    End Using

                    If ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo).status = "5" _
                        OrElse ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo).status = "8" Then
                        Return
                    End If
                End If

                ' C6 is the last rule that names its boat by a fixed number. The D rules that
                ' follow take the boat from the ranking string instead.
                If _AutoSet.miokuriC6 = "1" Then
                    wSql = "SELECT shinnyu from ShussoHyo WHERE kaisaibi=@kaisaibi AND kaijyoNo=@kaijyoNo AND raceNo=@raceNo AND teiban='6'"

                    Using da As New SQLiteDataAdapter(wSql.ToString, cn)
                        da.SelectCommand.Parameters.AddWithValue("@kaisaibi", pKaisaibi)
                        da.SelectCommand.Parameters.AddWithValue("@kaijyoNo", pKaijyoNo)
                        da.SelectCommand.Parameters.AddWithValue("@raceNo", pRaceNo)
                        Using dt As New DataTable
                            da.Fill(dt)
                            If dt.Rows.Count = 1 Then
                                If IsDBNull(dt.Rows(0)("shinnyu")) = False Then
                                    If dt.Rows(0)("shinnyu") = _AutoSet.miokuriC6_course.ToString Then
                                    Else
                                        '見送り
                                        With ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo)
                                            .status = "5"
                                            .msg = "SKIP_C6"
                                        End With
                                    End If
                                Else
                                    '見送り
                                    With ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo)
                                        .status = "5"
                                        .msg = "SKIP_C6"
                                    End With
                                End If
                            Else
                                '出走表データなし
                                With ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo)
                                    .status = "8"
                                    .msg = "ShussoHyo"
                                End With
                            End If
                        End Using
                    End Using

                    ' After C6, only the D rules remain, and they run only with a non-empty
                    ' ranking string.
                    If ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo).status = "5" _
                        OrElse ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo).status = "8" Then
                        Return
                    End If
                End If


                ' D1 needs the ranking string loaded earlier. That is why the condition guarding
                ' the ranking lookup includes all six D settings as well as the B settings.
                If _AutoSet.miokuriD1 = "1" Then
                    ' With an empty ranking string the whole D rule is passed over, its status
                    ' check included, so the race passes it.
                    If wNinkiJyun <> "" Then
                        ' Unlike the C queries, the boat number is bound as @teiban, so the same
                        ' text serves whichever boat the ranking names.
                        wSql = "SELECT shinnyu from ShussoHyo WHERE kaisaibi=@kaisaibi AND kaijyoNo=@kaijyoNo AND raceNo=@raceNo AND teiban=@teiban"

                        Using da As New SQLiteDataAdapter(wSql.ToString, cn)
                            da.SelectCommand.Parameters.AddWithValue("@kaisaibi", pKaisaibi)
                            da.SelectCommand.Parameters.AddWithValue("@kaijyoNo", pKaijyoNo)
                            da.SelectCommand.Parameters.AddWithValue("@raceNo", pRaceNo)
                            ' The boat at rank 1 becomes the teiban, and D2 to D6 take ranks 2 to
                            ' 6 the same way. If the string is shorter than that rank, Mid gives
                            ' "", and the query then looks for a teiban of "".
                            da.SelectCommand.Parameters.AddWithValue("@teiban", Mid(wNinkiJyun, 1, 1))
                            Using dt As New DataTable
                                da.Fill(dt)
                                ' Same row rules as C1: anything but exactly one row gives "8",
                                ' and a null or unequal course skips.
                                If dt.Rows.Count = 1 Then
                                    ' A null course for the top-ranked boat skips as SKIP_D1.
                                    If IsDBNull(dt.Rows(0)("shinnyu")) = False Then
                                        ' With the ranking "312456" and a D1 course setting of 1,
                                        ' the race passes only if boat 3's stored course equals
                                        ' "1".
                                        If dt.Rows(0)("shinnyu") = _AutoSet.miokuriD1_course.ToString Then
                                        Else
                                            '見送り
                                            With ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo)
                                                .status = "5"
                                                .msg = "SKIP_D1"
                                            End With
                                        End If
                                    Else
                                        '見送り
                                        With ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo)
                                            .status = "5"
                                            .msg = "SKIP_D1"
                                        End With
                                    End If
                                Else
                                    '出走表データなし
                                    With ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo)
                                        ' Reached when the boat taken from the string has no
                                        ' single row. A short string's "" teiban ends here unless
                                        ' some row has an empty teiban.
                                        .status = "8"
                                        .msg = "ShussoHyo"
                                    End With
                                End If
                            End Using
                        End Using

                        If ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo).status = "5" _
                            OrElse ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo).status = "8" Then
                            Return
                        End If
                    End If
                End If

                ' D2 checks the boat ranked second, which with "312456" is boat 1.
                If _AutoSet.miokuriD2 = "1" Then
                    If wNinkiJyun <> "" Then
                        wSql = "SELECT shinnyu from ShussoHyo WHERE kaisaibi=@kaisaibi AND kaijyoNo=@kaijyoNo AND raceNo=@raceNo AND teiban=@teiban"

                        Using da As New SQLiteDataAdapter(wSql.ToString, cn)
                            da.SelectCommand.Parameters.AddWithValue("@kaisaibi", pKaisaibi)
                            da.SelectCommand.Parameters.AddWithValue("@kaijyoNo", pKaijyoNo)
                            da.SelectCommand.Parameters.AddWithValue("@raceNo", pRaceNo)
                            da.SelectCommand.Parameters.AddWithValue("@teiban", Mid(wNinkiJyun, 2, 1))
                            Using dt As New DataTable
                                da.Fill(dt)
                                If dt.Rows.Count = 1 Then
                                    If IsDBNull(dt.Rows(0)("shinnyu")) = False Then
                                        ' Example with the ranking "312456" and a D2 course
                                        ' setting of 2: boat 1 stored at course "2" passes, while
                                        ' boat 1 at course "1" skips as SKIP_D2.
                                        If dt.Rows(0)("shinnyu") = _AutoSet.miokuriD2_course.ToString Then
                                        Else
                                            '見送り
                                            With ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo)
                                                .status = "5"
                                                .msg = "SKIP_D2"
                                            End With
                                        End If
                                    Else
                                        '見送り
                                        With ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo)
                                            .status = "5"
                                            .msg = "SKIP_D2"
                                        End With
                                    End If
                                Else
                                    '出走表データなし
                                    With ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo)
                                        .status = "8"
                                        .msg = "ShussoHyo"
                                    End With
                                End If
                            End Using
                        End Using

                        If ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo).status = "5" _
                            OrElse ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo).status = "8" Then
                            Return
                        End If

                    End If
                End If


                ' D3 checks the boat ranked third, which with "312456" is boat 2.
                If _AutoSet.miokuriD3 = "1" Then
                    If wNinkiJyun <> "" Then
                        wSql = "SELECT shinnyu from ShussoHyo WHERE kaisaibi=@kaisaibi AND kaijyoNo=@kaijyoNo AND raceNo=@raceNo AND teiban=@teiban"

                        Using da As New SQLiteDataAdapter(wSql.ToString, cn)
                            da.SelectCommand.Parameters.AddWithValue("@kaisaibi", pKaisaibi)
                            da.SelectCommand.Parameters.AddWithValue("@kaijyoNo", pKaijyoNo)
                            da.SelectCommand.Parameters.AddWithValue("@raceNo", pRaceNo)
                            da.SelectCommand.Parameters.AddWithValue("@teiban", Mid(wNinkiJyun, 3, 1))
                            Using dt As New DataTable
                                da.Fill(dt)
                                If dt.Rows.Count = 1 Then
                                    If IsDBNull(dt.Rows(0)("shinnyu")) = False Then
                                        If dt.Rows(0)("shinnyu") = _AutoSet.miokuriD3_course.ToString Then
                                        Else
                                            '見送り
                                            With ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo)
                                                .status = "5"
                                                .msg = "SKIP_D3"
                                            End With
                                        End If
                                    Else
                                        '見送り
                                        With ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo)
                                            .status = "5"
                                            .msg = "SKIP_D3"
                                        End With
                                    End If
                                Else
                                    '出走表データなし
                                    With ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo)
                                        .status = "8"
                                        .msg = "ShussoHyo"
                                    End With
                                End If
                            End Using
                        End Using

                        If ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo).status = "5" _
                            OrElse ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo).status = "8" Then
                            Return
                        End If
                    End If
                End If

                ' D4 checks the boat ranked fourth. With "312456" that is boat 4, so D4 and C4
                ' read the same race card row, each against its own course setting.
                If _AutoSet.miokuriD4 = "1" Then
                    If wNinkiJyun <> "" Then
                        wSql = "SELECT shinnyu from ShussoHyo WHERE kaisaibi=@kaisaibi AND kaijyoNo=@kaijyoNo AND raceNo=@raceNo AND teiban=@teiban"

                        Using da As New SQLiteDataAdapter(wSql.ToString, cn)
                            da.SelectCommand.Parameters.AddWithValue("@kaisaibi", pKaisaibi)
                            da.SelectCommand.Parameters.AddWithValue("@kaijyoNo", pKaijyoNo)
                            da.SelectCommand.Parameters.AddWithValue("@raceNo", pRaceNo)
                            da.SelectCommand.Parameters.AddWithValue("@teiban", Mid(wNinkiJyun, 4, 1))
                            Using dt As New DataTable
                                da.Fill(dt)
                                If dt.Rows.Count = 1 Then
                                    If IsDBNull(dt.Rows(0)("shinnyu")) = False Then
                                        If dt.Rows(0)("shinnyu") = _AutoSet.miokuriD4_course.ToString Then
                                        Else
                                            '見送り
                                            With ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo)
                                                .status = "5"
                                                .msg = "SKIP_D4"
                                            End With
                                        End If
                                    Else
                                        '見送り
                                        With ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo)
                                            .status = "5"
                                            .msg = "SKIP_D4"
                                        End With
                                    End If
                                Else
                                    '出走表データなし
                                    With ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo)
                                        .status = "8"
                                        .msg = "ShussoHyo"
                                    End With
                                End If
                            End Using
                        End Using

                        If ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo).status = "5" _
                            OrElse ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo).status = "8" Then
                            Return
                        End If
                    End If
                End If


                ' D5 checks the boat ranked fifth, which with "312456" is boat 5.
                If _AutoSet.miokuriD5 = "1" Then
                    If wNinkiJyun <> "" Then
                        wSql = "SELECT shinnyu from ShussoHyo WHERE kaisaibi=@kaisaibi AND kaijyoNo=@kaijyoNo AND raceNo=@raceNo AND teiban=@teiban"

                        Using da As New SQLiteDataAdapter(wSql.ToString, cn)
                            da.SelectCommand.Parameters.AddWithValue("@kaisaibi", pKaisaibi)
                            da.SelectCommand.Parameters.AddWithValue("@kaijyoNo", pKaijyoNo)
                            da.SelectCommand.Parameters.AddWithValue("@raceNo", pRaceNo)
                            da.SelectCommand.Parameters.AddWithValue("@teiban", Mid(wNinkiJyun, 5, 1))
                            Using dt As New DataTable
                                da.Fill(dt)
                                If dt.Rows.Count = 1 Then
                                    If IsDBNull(dt.Rows(0)("shinnyu")) = False Then
                                        If dt.Rows(0)("shinnyu") = _AutoSet.miokuriD5_course.ToString Then
                                        Else
                                            '見送り
                                            With ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo)
                                                .status = "5"
                                                .msg = "SKIP_D5"
                                            End With
                                        End If
                                    Else
                                        '見送り
                                        With ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo)
                                            .status = "5"
                                            .msg = "SKIP_D5"
                                        End With
                                    End If
                                Else
                                    '出走表データなし
                                    With ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo)
                                        .status = "8"
                                        .msg = "ShussoHyo"
                                    End With
                                End If
                            End Using
                        End Using

                        If ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo).status = "5" _
                            OrElse ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo).status = "8" Then
                            Return
                        End If
                    End If
                End If

                ' D6 is the last rule. With "312456" it checks the course of boat 6.
                If _AutoSet.miokuriD6 = "1" Then
                    If wNinkiJyun <> "" Then
                        wSql = "SELECT shinnyu from ShussoHyo WHERE kaisaibi=@kaisaibi AND kaijyoNo=@kaijyoNo AND raceNo=@raceNo AND teiban=@teiban"

                        Using da As New SQLiteDataAdapter(wSql.ToString, cn)
                            da.SelectCommand.Parameters.AddWithValue("@kaisaibi", pKaisaibi)
                            da.SelectCommand.Parameters.AddWithValue("@kaijyoNo", pKaijyoNo)
                            da.SelectCommand.Parameters.AddWithValue("@raceNo", pRaceNo)
                            da.SelectCommand.Parameters.AddWithValue("@teiban", Mid(wNinkiJyun, 6, 1))
                            Using dt As New DataTable
                                da.Fill(dt)
                                If dt.Rows.Count = 1 Then
                                    If IsDBNull(dt.Rows(0)("shinnyu")) = False Then
                                        If dt.Rows(0)("shinnyu") = _AutoSet.miokuriD6_course.ToString Then
                                        Else
                                            '見送り
                                            With ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo)
                                                .status = "5"
                                                .msg = "SKIP_D6"
                                            End With
                                        End If
                                    Else
                                        '見送り
                                        With ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo)
                                            .status = "5"
                                            .msg = "SKIP_D6"
                                        End With
                                    End If
                                Else
                                    '出走表データなし
                                    With ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo)
                                        .status = "8"
                                        .msg = "ShussoHyo"
                                    End With
                                End If
                            End Using
                        End Using

                        ' Nothing follows D6, so returning here and falling through both end the
                        ' method with the same status.
                        If ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo).status = "5" _
                            OrElse ShoriKaijyoInfo(pIndex).RaceInfo(wRaceNo).status = "8" Then
                            Return
                        End If
                    End If
                End If


            End Using

        Catch ex As Exception
            ' Nothing after the handler resets the status. An exception therefore leaves the race
            ' with whatever status it had when the failing step ran, and this method does not mark
            ' it as skipped or missing.
            Call AppProgramAdmin.Exception_Shori(ex)
        End Try

    End Sub

End Class
