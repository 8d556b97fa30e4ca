' Picks "recommended" races automatically and ticks their checkboxes on the form, using the race
' entries held in BangumiInfo and the per-boat data in each entry's ShussoHyoInfo(1 to 6).
' OsusumeRace4 and OsusumeRace5 share one flow. They clear every checkbox and every autoSelect
' flag, then score each race into autoSelect = 1 or 0. Next they drop flagged races whose deadline
' is too early or too close to the previously kept race, and call SetRaceCheckON for the
' survivors, showing a message if none remain. SaveRegKaijyo writes one venue's race checkbox
' states to the current-user registry, and SetGamen_layout_back paints the silver background
' blocks into the _bmp image.
Option Strict Off
Option Explicit On

Imports ValtaLio.AppProgramAdmin
Partial Friend Class MainForm
    Inherits Form

#Region " フィールド定義 "

    '競艇場チェックボックスコントロールインデックス
    '競走番組チェックボックスコントロールインデックス


    '初期コントロール添字
    '縦サイズ
    '横サイズ

#End Region

    ' ===============================================================================
    '   機能：  おすすめレース機能の自動選択、スタイル型4
    '           現在の状況で、レース番組一覧のチェックボックスを自動に選択するモジュール
    '           デフォルト返還後、該当レースのチェックボックスをオンにします。
    '   補足：  各会場のおすすめレースの選択を行います。
    '
    ' ===============================================================================
    Private Sub OsusumeRace4()

        Try

            Call SetAllRaceCheckOFF() ' 画面上の全てのレースのチェックをOFFにする(23/01/2018)

            Dim comb As Integer
            Dim cnt As Integer
            Dim raceAvg As Decimal

            Dim avg, avg2 As Decimal
            Dim sum, sum2 As Decimal
            Dim varsum, varsum2 As Decimal
            Dim i, j, rank As Integer
            Dim raceRankSum(6) As Decimal
            Dim dateStr, minTime As String
            Dim minimumRace As String
            ' Every flag is reset before scoring, so no race stays selected from an earlier run.
            ' BangumiInfo is walked from index 1 to its upper bound, so element 0 is never read or
            ' reset.
            For comb = 1 To UBound(BangumiInfo)
                BangumiInfo(comb).autoSelect = 0
            Next

            Dim raceCnt As Integer
            Dim distValue As Decimal

            ' raceCnt counts how many of six spread tests fall under their limits: the variance of
            ' the top four boats and of all six boats, taken for noryokuShisu, for zenkokuShoritsu
            ' and for a composite score. Only a race with a count of 0 or 1 can be selected later.
            For comb = 1 To UBound(BangumiInfo)

                '能力指数の分散を求める
                raceCnt = 0
                sum = 0
                sum2 = 0
                ' Each boat's rank is 1 plus the number of boats with a higher value, and ties go
                ' to the lower boat number, so ranks 1 to 6 are all distinct. For values
                ' 50,60,60,40,55,45 on boats 1-6, boats 2,3,5,1 get ranks 1,2,3,4.
                For i = 1 To 6
                    rank = 1
                    For j = 1 To 6
                        If j = i Then
                        ElseIf CDec(BangumiInfo(comb).ShussoHyoInfo(i).noryokuShisu) < CDec(BangumiInfo(comb).ShussoHyoInfo(j).noryokuShisu) Then
                            rank = rank + 1
                        ElseIf CDec(BangumiInfo(comb).ShussoHyoInfo(i).noryokuShisu) = CDec(BangumiInfo(comb).ShussoHyoInfo(j).noryokuShisu) Then
                            If j < i Then
                                rank = rank + 1
                            End If
                        End If
                    Next
                    ' Only boats ranked 1 to 4 go into the top-four sum, and a blank noryokuShisu
                    ' is skipped there. Every boat goes into sum2.
                    If rank > 4 Then
                    ElseIf BangumiInfo(comb).ShussoHyoInfo(i).noryokuShisu <> "" Then
                        sum = sum + CDec(BangumiInfo(comb).ShussoHyoInfo(i).noryokuShisu)
                    End If

                    sum2 = sum2 + CDec(BangumiInfo(comb).ShussoHyoInfo(i).noryokuShisu)
                Next
                ' The divisors stay fixed at 4 and 6 even when a blank value was left out of the
                ' top-four sum.
                avg = sum / 4
                avg2 = sum2 / 6

                '分散であつまり具合を求める
                varsum = 0
                varsum2 = 0
                ' The ranking is recomputed the same way, so the same four boats are used for the
                ' deviation sum as for the mean.
                For i = 1 To 6
                    rank = 1
                    For j = 1 To 6
                        If j = i Then
                        ElseIf CDec(BangumiInfo(comb).ShussoHyoInfo(i).noryokuShisu) < CDec(BangumiInfo(comb).ShussoHyoInfo(j).noryokuShisu) Then
                            rank = rank + 1
                        ElseIf CDec(BangumiInfo(comb).ShussoHyoInfo(i).noryokuShisu) = CDec(BangumiInfo(comb).ShussoHyoInfo(j).noryokuShisu) Then
                            If j < i Then
                                rank = rank + 1
                            End If
                        End If
                    Next
                    If rank > 4 Then
                    Else
                        If BangumiInfo(comb).ShussoHyoInfo(i).noryokuShisu <> "" Then
                            varsum = varsum + (CDec(BangumiInfo(comb).ShussoHyoInfo(i).noryokuShisu) - avg) ^ 2
                        End If
                    End If
                    varsum2 = varsum2 + (CDec(BangumiInfo(comb).ShussoHyoInfo(i).noryokuShisu) - avg2) ^ 2
                Next
                ' Both sums are divided by their counts, which gives population variances. A
                ' variance under 10 counts as a tightly grouped field and adds one to raceCnt.
                varsum = varsum / 4
                varsum2 = varsum2 / 6
                If varsum < 10 Then
                    raceCnt = raceCnt + 1
                End If
                If varsum2 < 10 Then
                    raceCnt = raceCnt + 1
                End If


                '全国勝率の分散を求める
                sum = 0
                sum2 = 0
                For i = 1 To 6
                    rank = 1
                    For j = 1 To 6
                        If j = i Then
                        ElseIf CDec(BangumiInfo(comb).ShussoHyoInfo(i).zenkokuShoritsu) < CDec(BangumiInfo(comb).ShussoHyoInfo(j).zenkokuShoritsu) Then
                            rank = rank + 1
                        ElseIf CDec(BangumiInfo(comb).ShussoHyoInfo(i).zenkokuShoritsu) = CDec(BangumiInfo(comb).ShussoHyoInfo(j).zenkokuShoritsu) Then
                            If j < i Then
                                rank = rank + 1
                            End If
                        End If
                    Next
                    If rank > 4 Then
                    Else
                        If BangumiInfo(comb).ShussoHyoInfo(i).zenkokuShoritsu <> "" Then
                            sum = sum + CDec(BangumiInfo(comb).ShussoHyoInfo(i).zenkokuShoritsu)
                        End If
                    End If
                    sum2 = sum2 + CDec(BangumiInfo(comb).ShussoHyoInfo(i).zenkokuShoritsu)
                Next
                avg = sum / 4
                avg2 = sum2 / 6

                '分散であつまり具合を求める
                varsum = 0
                varsum2 = 0
                For i = 1 To 6
                    rank = 1
                    For j = 1 To 6
                        If j = i Then
                        ElseIf CDec(BangumiInfo(comb).ShussoHyoInfo(i).zenkokuShoritsu) < CDec(BangumiInfo(comb).ShussoHyoInfo(j).zenkokuShoritsu) Then
                            rank = rank + 1
                        ElseIf CDec(BangumiInfo(comb).ShussoHyoInfo(i).zenkokuShoritsu) = CDec(BangumiInfo(comb).ShussoHyoInfo(j).zenkokuShoritsu) Then
                            If j < i Then
                                rank = rank + 1
                            End If
                        End If
                    Next
                    If rank > 4 Then
                    Else
                        If BangumiInfo(comb).ShussoHyoInfo(i).zenkokuShoritsu <> "" Then
                            varsum = varsum + (CDec(BangumiInfo(comb).ShussoHyoInfo(i).zenkokuShoritsu) - avg) ^ 2
                        End If
                    End If
                    varsum2 = varsum2 + (CDec(BangumiInfo(comb).ShussoHyoInfo(i).zenkokuShoritsu) - avg2) ^ 2
                Next
                varsum = varsum / 4
                varsum2 = varsum2 / 6
                ' The limit here is 0.5 rather than 10, because this value is on a much smaller
                ' scale than noryokuShisu.
                If varsum < 0.5 Then
                    raceCnt = raceCnt + 1
                End If
                If varsum2 < 0.5 Then
                    raceCnt = raceCnt + 1
                End If

                For i = 1 To 6
                    ' The composite score is zenkokuShoritsu×10 + tochiShoritsu + motor2ritsu/3.
                    ' For example, 6.5, 6.0 and 45 give 65 + 6 + 15 = 86 before the race-result
                    ' term is added.
                    distValue = CDec(BangumiInfo(comb).ShussoHyoInfo(i).zenkokuShoritsu) * 10 + CDec(BangumiInfo(comb).ShussoHyoInfo(i).tochiShoritsu) + CDec(BangumiInfo(comb).ShussoHyoInfo(i).motor2ritsu) / 3

                    cnt = 0
                    raceAvg = 0

                    ' nichime is compared as a string, so "3" passes the checks against "1" and
                    ' "2". Only the konSetsu11, 12, 21 and 22 results are then considered, and any
                    ' entry that is not numeric is skipped.
                    If BangumiInfo(comb).nichime > "1" Then
                        If IsNumeric(BangumiInfo(comb).ShussoHyoInfo(i).konSetsu11) Then
                            raceAvg = raceAvg + CDec(BangumiInfo(comb).ShussoHyoInfo(i).konSetsu11)
                            cnt = cnt + 1
                        End If

                        If IsNumeric(BangumiInfo(comb).ShussoHyoInfo(i).konSetsu12) Then
                            raceAvg = raceAvg + CDec(BangumiInfo(comb).ShussoHyoInfo(i).konSetsu12)
                            cnt = cnt + 1
                        End If

                    End If

                    If BangumiInfo(comb).nichime > "2" Then
                        If IsNumeric(BangumiInfo(comb).ShussoHyoInfo(i).konSetsu21) Then
                            raceAvg = raceAvg + CDec(BangumiInfo(comb).ShussoHyoInfo(i).konSetsu21)
                            cnt = cnt + 1
                        End If


                        If IsNumeric(BangumiInfo(comb).ShussoHyoInfo(i).konSetsu22) Then
                            raceAvg = raceAvg + CDec(BangumiInfo(comb).ShussoHyoInfo(i).konSetsu22)
                            cnt = cnt + 1
                        End If

                    End If

                    If BangumiInfo(comb).nichime > "3" Then
                        If IsNumeric(BangumiInfo(comb).ShussoHyoInfo(i).konSetsu31) Then
                            raceAvg = raceAvg + CDec(BangumiInfo(comb).ShussoHyoInfo(i).konSetsu31)
                            cnt = cnt + 1
                        End If

                        If IsNumeric(BangumiInfo(comb).ShussoHyoInfo(i).konSetsu32) Then
                            raceAvg = raceAvg + CDec(BangumiInfo(comb).ShussoHyoInfo(i).konSetsu32)
                            cnt = cnt + 1
                        End If

                    End If

                    If BangumiInfo(comb).nichime > "4" Then

                        If IsNumeric(BangumiInfo(comb).ShussoHyoInfo(i).konSetsu41) Then
                            raceAvg = raceAvg + CDec(BangumiInfo(comb).ShussoHyoInfo(i).konSetsu41)
                            cnt = cnt + 1
                        End If

                        If IsNumeric(BangumiInfo(comb).ShussoHyoInfo(i).konSetsu42) Then
                            raceAvg = raceAvg + CDec(BangumiInfo(comb).ShussoHyoInfo(i).konSetsu42)
                            cnt = cnt + 1
                        End If

                    End If

                    If BangumiInfo(comb).nichime > "5" Then
                        If IsNumeric(BangumiInfo(comb).ShussoHyoInfo(i).konSetsu51) Then
                            raceAvg = raceAvg + CDec(BangumiInfo(comb).ShussoHyoInfo(i).konSetsu51)
                            cnt = cnt + 1
                        End If

                        If IsNumeric(BangumiInfo(comb).ShussoHyoInfo(i).konSetsu52) Then
                            raceAvg = raceAvg + CDec(BangumiInfo(comb).ShussoHyoInfo(i).konSetsu52)
                            cnt = cnt + 1
                        End If

                    End If

                    ' When no usable result exists, raceAvg is 0, so the term below adds the full
                    ' 50 points.
                    If cnt <> 0 Then
                        raceAvg = raceAvg / cnt
                    Else
                        raceAvg = 0
                    End If

                    ' A smaller average of result values raises the score. In the example above,
                    ' an average of 3 adds (10−3)×5 = 35, giving 121.
                    distValue = distValue + (10 - raceAvg) * 5
                    raceRankSum(i) = distValue
                Next
                ' The same ranking and variance procedure runs on the composite scores, with no
                ' blank check because these are already numbers.
                sum = 0
                sum2 = 0
                For i = 1 To 6
                    rank = 1
                    For j = 1 To 6
                        If j = i Then
                        ElseIf raceRankSum(i) < raceRankSum(j) Then
                            rank = rank + 1
                        ElseIf raceRankSum(i) = raceRankSum(j) Then
                            If j < i Then
                                rank = rank + 1
                            End If
                        End If
                    Next
                    If rank > 4 Then
                    Else
                        sum = sum + raceRankSum(i)
                    End If

                    sum2 = sum2 + raceRankSum(i)
                Next
                avg = sum / 4
                avg2 = sum2 / 6

                '分散であつまり具合を求める
                varsum = 0
                varsum2 = 0
                For i = 1 To 6
                    rank = 1
                    For j = 1 To 6
                        If j = i Then
                        ElseIf raceRankSum(i) < raceRankSum(j) Then
                            rank = rank + 1
                        ElseIf raceRankSum(i) = raceRankSum(j) Then
                            If j < i Then
                                rank = rank + 1
                            End If
                        End If
                    Next
                    If rank > 4 Then
                    Else
                        varsum = varsum + (raceRankSum(i) - avg) ^ 2
                    End If
                    varsum2 = varsum2 + (raceRankSum(i) - avg2) ^ 2
                Next
                varsum = varsum / 4
                varsum2 = varsum2 / 6
                ' The limit for the composite score is 100.
                If varsum < 100 Then
                    raceCnt = raceCnt + 1
                End If
                If varsum2 < 100 Then
                    raceCnt = raceCnt + 1
                End If

                ' A race is a candidate only when at most one of the six variances was under its
                ' limit, that is, when its numbers are spread out rather than bunched.
                If raceCnt = 0 Or raceCnt = 1 Then

                    BangumiInfo(comb).autoSelect = 1

                    '能力値B順位1位が6号艇の場合は自動選択対象外
                    If Mid(BangumiInfo(comb).noryokuChiBJyuni, 1, 1) = "6" Then
                        BangumiInfo(comb).autoSelect = 0
                    Else

                        'Ａ１の選手が3名以上いる場合に自動選択対象外
                        Dim a1Cnt As Integer = 0
                        ' kyubetsu is matched exactly against "A1".
                        For i = 1 To 6
                            If BangumiInfo(comb).ShussoHyoInfo(i).kyubetsu = "A1" Then
                                a1Cnt = a1Cnt + 1
                            End If
                        Next
                        ' Three or more A1 boats remove the race. Otherwise the boats named by the
                        ' first two characters of kinkyoZenkokuShoritsuJyuni are examined.
                        If a1Cnt >= 3 Then  '3名以上
                            BangumiInfo(comb).autoSelect = 0
                        Else
                            '近況全国勝率２位以内の選手がＡ１
                            If BangumiInfo(comb).ShussoHyoInfo(CInt(Mid(BangumiInfo(comb).kinkyoZenkokuShoritsuJyuni, 1, 1))).kyubetsu = "A1" _
                            AndAlso BangumiInfo(comb).ShussoHyoInfo(CInt(Mid(BangumiInfo(comb).kinkyoZenkokuShoritsuJyuni, 2, 1))).kyubetsu = "A1" Then


                                '全国勝率1位と2位の差が0.6未満の場合のみ自動選択対象から漏れます。
                                If CDec(BangumiInfo(comb).ShussoHyoInfo(CInt(Mid(BangumiInfo(comb).kinkyoZenkokuShoritsuJyuni, 1, 1))).zenkokuShoritsu) _
                                - CDec(BangumiInfo(comb).ShussoHyoInfo(CInt(Mid(BangumiInfo(comb).kinkyoZenkokuShoritsuJyuni, 2, 1))).zenkokuShoritsu) < 0.6 Then
                                    ' Reached when both of those boats are A1 and the first boat's
                                    ' zenkokuShoritsu exceeds the second's by less than 0.6. For
                                    ' example, "25…" with 6.80 and 6.30 gives 0.50, so the race is
                                    ' dropped. The lookup uses CInt on the characters, so a
                                    ' non-digit character ends up in the Catch.
                                    BangumiInfo(comb).autoSelect = 0
                                End If
                            End If
                        End If
                    End If
                Else
                    ' Two or more variances under their limits remove the race.
                    BangumiInfo(comb).autoSelect = 0
                End If

            Next

            ' This pass runs in BangumiInfo order and measures each flagged race against the last
            ' race it kept, not against the closest one in time.
            Dim minimumTime As Integer
            ' 締切時刻から公開時刻が決定されるため、ここで公開時刻を読む必要はない。
            '締切時刻は25分以上を条件にする
            dateStr = "09"
            minTime = "00"
            minimumTime = 25
            minimumRace = ""
            ' 締切時刻の開催終了時が締切との間が最も短いレース
            For comb = 1 To UBound(BangumiInfo)
                If BangumiInfo(comb).autoSelect = 1 Then
                    ' Characters 9-12 of denwaShimekiri are treated as HHMM and compared as
                    ' strings with "0900", so a deadline such as "0845" is dropped.
                    If Mid(BangumiInfo(comb).denwaShimekiri, 9, 4) < dateStr & minTime Then
                        BangumiInfo(comb).autoSelect = 0
                    Else
                        If minimumRace = "" Then
                            minimumRace = Mid(BangumiInfo(comb).denwaShimekiri, 9, 4)
                        Else
                            ' 直前の選択レースとの間隔が最少時間未満の場合、自動フラグを落とす。
                            If CInt(Mid(BangumiInfo(comb).denwaShimekiri, 9, 2)) * 60 + CInt(Mid(BangumiInfo(comb).denwaShimekiri, 11, 2)) - (CInt(Mid(minimumRace, 1, 2)) * 60 + CInt(Mid(minimumRace, 3, 2))) >= minimumTime Then
                                ' The gap is computed in minutes from characters 9-10 (hours) and
                                ' 11-12 (minutes). With the last kept race at "1010" and this one
                                ' at "1030", the gap is 630−610 = 20, which is under 25, so this
                                ' race is dropped. A race earlier than the last kept one gives a
                                ' negative gap and is dropped too.
                                minimumRace = Mid(BangumiInfo(comb).denwaShimekiri, 9, 4)
                            Else
                                BangumiInfo(comb).autoSelect = 0
                            End If
                        End If
                    End If
                End If

            Next

            Dim ruikei As Integer = 0

            For comb = 1 To UBound(BangumiInfo)

                If BangumiInfo(comb).autoSelect = 1 Then

                    ' Every race still flagged has its checkbox ticked, and ruikei counts how many
                    ' were ticked.
                    Call SetRaceCheckON(BangumiInfo(comb).kaijyoNo, BangumiInfo(comb).raceNo)

                    ruikei += 1 '制限回数を加算

                End If

            Next

            ' A count of zero shows the "no matching race" message instead of leaving the screen
            ' silently empty.
            If ruikei = 0 Then
                '該当レース無し

                Call MsgBoxTop(MSG_OSUSUME_RACE_NASHI, APP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            End If

        Catch ex As Exception

            ' Any exception is passed to Exception_Shori. Checkboxes already cleared or ticked
            ' before the failure stay as they are.
            Call Exception_Shori(ex)

        End Try

    End Sub

    ' ===============================================================================
    '   機能：  おすすめレース機能の自動選択、スタイル型5
    '           現在の状況で、レース番組一覧のチェックボックスを自動に選択するモジュール
    '           デフォルト返還後、該当レースのチェックボックスをオンにします。
    '   補足：  各会場のおすすめレースの選択を行います。
    '
    ' ===============================================================================
    Private Sub OsusumeRace5()

        Try

            Call SetAllRaceCheckOFF() ' 画面上の全てのレースのチェックをOFFにする(23/01/2018)

            Dim comb As Integer
            Dim i As Integer
            Dim equalCnt As Integer

            Dim ruikei As Integer = 0


            ' Flags are cleared here for the same reason as in OsusumeRace4.
            For comb = 1 To UBound(BangumiInfo)
                BangumiInfo(comb).autoSelect = 0
            Next

            For comb = 1 To UBound(BangumiInfo)
                ' equalCnt counts the boats whose kibetsuZenkokuShoritsuJyuni and
                ' kinkyoZenkokuShoritsuJyuni give the same rank, for ranks 1 to 4.
                equalCnt = 0
                For i = 1 To 6
                    If BangumiInfo(comb).ShussoHyoInfo(i).kibetsuZenkokuShoritsuJyuni = 1 Then
                        If BangumiInfo(comb).ShussoHyoInfo(i).kinkyoZenkokuShoritsuJyuni = 1 Then
                            ' A matching rank 1 counts only when it belongs to boat 1, 2 or 3.
                            If i <= 3 Then  '３号艇以内
                                equalCnt += 1
                            End If
                        End If
                    End If

                    If BangumiInfo(comb).ShussoHyoInfo(i).kibetsuZenkokuShoritsuJyuni = 2 Then
                        If BangumiInfo(comb).ShussoHyoInfo(i).kinkyoZenkokuShoritsuJyuni = 2 Then
                            equalCnt += 1
                        End If
                    End If
                    If BangumiInfo(comb).ShussoHyoInfo(i).kibetsuZenkokuShoritsuJyuni = 3 Then
                        If BangumiInfo(comb).ShussoHyoInfo(i).kinkyoZenkokuShoritsuJyuni = 3 Then
                            equalCnt += 1
                        End If
                    End If

                    If BangumiInfo(comb).ShussoHyoInfo(i).kibetsuZenkokuShoritsuJyuni = 4 Then
                        If BangumiInfo(comb).ShussoHyoInfo(i).kinkyoZenkokuShoritsuJyuni = 4 Then
                            equalCnt += 1
                        End If
                    End If
                Next
                ' The race is flagged only when all four counted cases held. A rank-1 match on
                ' boat 4, 5 or 6 therefore keeps the race out.
                If equalCnt = 4 Then
                    BangumiInfo(comb).autoSelect = 1
                End If
            Next

            Dim dateStr, minTime As String
            Dim minimumTime As Integer
            Dim minimumRace As String
            dateStr = "09"
            minTime = "00"
            ' The same spacing filter as in OsusumeRace4 is applied, but with 15 minutes between
            ' kept deadlines instead of 25.
            minimumTime = 15
            minimumRace = ""
            ' 締切時刻の開催終了時が締切との間が最も短いレース
            For comb = 1 To UBound(BangumiInfo)
                If BangumiInfo(comb).autoSelect = 1 Then
                    If Mid(BangumiInfo(comb).denwaShimekiri, 9, 4) < dateStr & minTime Then
                        BangumiInfo(comb).autoSelect = 0
                    Else
                        If minimumRace = "" Then
                            minimumRace = Mid(BangumiInfo(comb).denwaShimekiri, 9, 4)
                        Else
                            ' 直前の選択レースとの間隔が最少時間未満の場合、自動フラグを落とす。
                            If CInt(Mid(BangumiInfo(comb).denwaShimekiri, 9, 2)) * 60 + CInt(Mid(BangumiInfo(comb).denwaShimekiri, 11, 2)) - (CInt(Mid(minimumRace, 1, 2)) * 60 + CInt(Mid(minimumRace, 3, 2))) >= minimumTime Then
                                minimumRace = Mid(BangumiInfo(comb).denwaShimekiri, 9, 4)
                            Else
                                BangumiInfo(comb).autoSelect = 0
                            End If
                        End If
                    End If
                End If
            Next

            ' 抽出対象をチェックする。
            For comb = 1 To UBound(BangumiInfo)
                If BangumiInfo(comb).autoSelect = 1 Then
                    ' SetRaceCheckON receives the venue number and race number stored in the
                    ' entry.
                    Call SetRaceCheckON(BangumiInfo(comb).kaijyoNo, BangumiInfo(comb).raceNo)

                    ruikei += 1

                End If

            Next

            If ruikei = 0 Then
                '該当レース無し
                Call MsgBoxTop(MSG_OSUSUME_RACE_NASHI, APP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            End If

        Catch ex As Exception

            ' Exceptions go to Exception_Shori, and whatever was already ticked stays ticked.
            Call Exception_Shori(ex)

        End Try

    End Sub

#Region " 内部処理 "


    ' ===============================================================================
    '   機能：  競艇場選択状態をレジストリに保存します
    '
    '   引数：  pIndex  競艇場インデックス
    '
    '   戻値：  なし
    ' ===============================================================================
    Private Sub SaveRegKaijyo(ByVal pIndex As Integer)

        Dim raceStr As String

        Try

            ' raceStr holds one character per race, starting empty so nothing carries over between
            ' calls.
            raceStr = ""

            ' Nothing is written when the venue checkbox is not checked, so any registry values
            ' from before are left unchanged.
            If _
                chkKaijyo(pIndex).CheckState = CheckState.Checked Then

                ' 競艇場にレースの選択情報を保存(16/07/2012)
                For r As Integer = 1 To BoatRaceInfo.GetMaxRaceSu()
                    ' Races 1 to GetMaxRaceSu() are encoded in order, "1" for checked and "0"
                    ' otherwise. With 12 races and only races 1 and 3 checked, the string is
                    ' "101000000000".
                    If chkRace(pIndex, r).CheckState = CheckState.Checked Then
                        raceStr = raceStr & "1"
                    Else
                        raceStr = raceStr & "0"
                    End If
                Next

                ' レースの選択をレジストリに保存(16/07/2012)
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_COM_SUBKEY, "Kaijyo" & pIndex.ToString.PadLeft(2, "0"c), "1")
                ' The value names use the index padded to two digits. Index 3 writes "1" under
                ' "Kaijyo03" and the race string under "Kaijyo03Race".
                RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_COM_SUBKEY, "Kaijyo" & pIndex.ToString.PadLeft(2, "0"c) & "Race", raceStr)

            End If

        Catch ex As Exception

            Call Exception_Shori(ex)

        End Try

    End Sub
    ' ===============================================================================
    '   機能：  画面イメージにレース番組表示領域の背景を描画します
    '
    '   引数：  なし
    '
    '   戻値：  なし
    ' ===============================================================================
    Private Sub SetGamen_layout_back()

        Dim y As Integer
        Dim x As Integer
        Dim i As Integer
        Dim width As Integer
        Dim height As Integer
        Dim g As Graphics

        Try

            ' The drawing goes into the _bmp image rather than onto the screen directly.
            g = Graphics.FromImage(_bmp)

            ' One block covers a race label, a checkbox and three horizontal gaps. Its height fits
            ' a title cell and 14 cells with 15 gaps.
            width = WIDTH_LBL_RACE + WIDTH_CHK_RACE + WIDTH_INTERVAL * 3
            height = HEIGHT_TITLE_CELL + HEIGHT_CELL * 14 + HEIGHT_INTERVAL * 15

            y = OFFSET_TOP

            For i = 1 To 12
                ' Neighbouring blocks are one block width plus WIDTH_GROUP_INTERVAL apart, giving
                ' 12 blocks from OFFSET_LEFT.
                x = OFFSET_LEFT + (WIDTH_LBL_RACE + WIDTH_CHK_RACE + WIDTH_GROUP_INTERVAL + WIDTH_INTERVAL * 3) * (i - 1)
                g.FillRectangle(Brushes.Silver, x, y, width, height)
            Next

            ' The second row of 12 blocks starts one block height plus HEIGHT_GROUP_INTERVAL below
            ' the first.
            y = OFFSET_TOP + HEIGHT_TITLE_CELL + HEIGHT_CELL * 14 + HEIGHT_INTERVAL * 15 + HEIGHT_GROUP_INTERVAL

            For i = 1 To 12
                x = OFFSET_LEFT + (WIDTH_LBL_RACE + WIDTH_CHK_RACE + WIDTH_GROUP_INTERVAL + WIDTH_INTERVAL * 3) * (i - 1)
                g.FillRectangle(Brushes.Silver, x, y, width, height)
            Next

            ' Dispose runs only on the normal path.
            g.Dispose()

        Catch ex As Exception

            Call Exception_Shori(ex)

        End Try

    End Sub

#End Region

End Class
