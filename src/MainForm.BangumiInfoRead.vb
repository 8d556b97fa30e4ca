' Builds the race-program table for one meeting date (_Kaisaibi) from the local SQLite database
' and ranks the six boats of every race on several measures. The races of the day are read first,
' joined with their meeting info and ordered by a time field, into BangumiInfo from index 1. For
' each race, each boat's entry row and its newest FanTecho record are then read, over the same
' connection. Within each race, ranks, rank-order strings and two combined scores are computed.
' Every field the ranking loops convert with CDec must hold a numeric string. Any exception goes
' to Exception_Shori.
Imports BoatRaceCom
Imports Kcommon
Imports System.Data.SQLite


Partial Friend Class MainForm
    Inherits Form


    ''' <summary>
    ''' Fills the form-level BangumiInfo array for _Kaisaibi in two passes. The first pass creates
    ''' one entry per race. The second pass reads each race's boats and derives the rankings and
    ''' scores from them. An exception leaves the entries up to the failing race filled in and the
    ''' rest as first initialized.
    ''' </summary>
    Private Sub BangumiInfoRead()
        Try

            Dim sb As New System.Text.StringBuilder
            Dim i As Integer, j As Integer, cnt As Integer
            ' Working rank of boat j while it is compared against the other five boats; it always
            ' ends between 1 and 6.
            Dim jyuni As Integer
            Dim toJyuni As Integer
            Dim ritsu As Decimal
            Dim ritsu2 As Decimal
            ' Count of the this-meeting results that were actually averaged into ritsu2, so the
            ' average divides only by numeric entries.
            Dim ritsuShori As Integer
            ' Lane numbers of the boats placed 1st to 6th in the ranking being built. They are
            ' joined into a six-character order string and cleared before each ranking that uses
            ' them.
            Dim rj1 As String, rj2 As String, rj3 As String, rj4 As String, rj5 As String, rj6 As String
            Dim rs As String
            Dim kikanWhere As String

            rj1 = ""
            rj2 = ""
            rj3 = ""
            rj4 = ""
            rj5 = ""
            rj6 = ""


            ' Period key used below to choose each racer's newest FanTecho record at or before
            ' this date. It is computed once because it depends only on _Kaisaibi.
            kikanWhere = GetData.GetKikan(_Kaisaibi)

            sb.Clear()
            ' A LEFT JOIN keeps a race even when no matching KaisaiInfo row exists; nichime and
            ' title then come back as DBNull. Ordering by denwaShimekiri interleaves the venues by
            ' that time, so array order is time order, not venue order.
            sb.Append("SELECT RaceInfo.*,KaisaiInfo.nichime,KaisaiInfo.title from RaceInfo LEFT JOIN KaisaiInfo ON")
            sb.Append(" (RaceInfo.kaisaibi = KaisaiInfo.kaisaibi)")
            sb.Append(" AND (RaceInfo.kaijyoNo = KaisaiInfo.kaijyoNo)")
            sb.Append(" WHERE RaceInfo.kaisaibi=@kaisaibi ORDER BY RaceInfo.denwaShimekiri")

            ' Resets the array so an earlier date's races do not survive if the query fails before
            ' the real size is known.
            ReDim BangumiInfo(0)
            cnt = 0

            ' This one connection serves the race query, every per-race entry query and every
            ' per-boat FanTecho query. It is closed only after all races are processed.
            Using cn As SQLiteConnection = DBManager.GetConnectDB()
                Using da As New SQLiteDataAdapter(sb.ToString, cn),
                    dtb1 As New DataTable
                    da.SelectCommand.Parameters.AddWithValue("@kaisaibi", _Kaisaibi)
                    da.Fill(dtb1)

                    ' Sized to Rows.Count, so valid indexes run from 1 to Rows.Count and index 0
                    ' is left unused. With 36 races, the entries are BangumiInfo(1) to
                    ' BangumiInfo(36).
                    ReDim BangumiInfo(dtb1.Rows.Count)

                    ' cnt runs one ahead of r, which keeps the unused slot at 0. The second pass
                    ' depends on this, since it loops from 1 to UBound.
                    For r = 0 To dtb1.Rows.Count - 1
                        cnt = cnt + 1
                        ' Initialize runs before any field is set. The boat slots written later by
                        ' lane number must already exist on the entry.
                        BangumiInfo(cnt).Initialize()
                        With BangumiInfo(cnt)
                            .kaijyoNo = dtb1.Rows(r)("kaijyoNo")
                            .kaijyoName = BoatRaceInfo.GetKaijyoName(.kaijyoNo)
                            .title = Trim(dtb1.Rows(r)("title").ToString)
                            ' A blank or non-numeric day number, including DBNull from the LEFT
                            ' JOIN, is stored as "0". The later scoring then counts no results
                            ' from this meeting.
                            rs = Trim(dtb1.Rows(r)("nichime").ToString)
                            If IsNumeric(rs) Then
                                .nichime = rs
                            Else
                                .nichime = "0"
                            End If
                            ' Only day 1 gets a special label. Every other day, including a
                            ' non-numeric one, shows the raw column text followed by 日目.
                            If .nichime = "1" Then
                                .nichimeMoji = "初日"
                            Else
                                .nichimeMoji = Trim(dtb1.Rows(r)("nichime").ToString) & "日目"
                            End If
                            .raceNo = dtb1.Rows(r)("raceNo")
                            .raceName = Trim(dtb1.Rows(r)("raceName"))
                            ' The date is prefixed to the raw column text to give a sortable
                            ' date-time string. For example, date & "1530" gives date & "1530".
                            .denwaShimekiri = _Kaisaibi & dtb1.Rows(r)("denwaShimekiri")
                            ' Assumes a four-character HHMM value. "1530" becomes "15:30"; a
                            ' shorter value gives a truncated label.
                            .denwaShimekiriMoji = Mid(dtb1.Rows(r)("denwaShimekiri"), 1, 2) & ":" & Mid(dtb1.Rows(r)("denwaShimekiri"), 3, 2)
                        End With
                    Next
                End Using

                ' Second pass, one race at a time over entries 1 to UBound. A day with no races
                ' leaves UBound at 0, so this loop does not run.
                For i = 1 To UBound(BangumiInfo)
                    sb.Clear()
                    ' The three keys pick out one race's entry rows, ordered by lane number.
                    sb.Append("SELECT * FROM ShussoHyo WHERE kaisaibi=@kaisaibi AND kaijyoNo=@kaijyoNo AND raceNo=@raceNo ORDER BY teiban ASC")
                    Using da1 As New SQLiteDataAdapter(sb.ToString, cn),
                        dtb2 As New DataTable
                        da1.SelectCommand.Parameters.AddWithValue("@kaisaibi", _Kaisaibi)
                        da1.SelectCommand.Parameters.AddWithValue("@kaijyoNo", BangumiInfo(i).kaijyoNo)
                        da1.SelectCommand.Parameters.AddWithValue("@raceNo", BangumiInfo(i).raceNo)
                        da1.Fill(dtb2)

                        For j = 0 To dtb2.Rows.Count - 1
                            ' The lane number is used directly as the index into ShussoHyoInfo, so
                            ' the lanes fill slots 1 to 6. A lane with no row keeps whatever
                            ' Initialize set for it.
                            toJyuni = dtb2.Rows(j)("teiban")
                            With BangumiInfo(i).ShussoHyoInfo(toJyuni)
                                .torokuBango = dtb2.Rows(j)("torokuBango")
                                .chumoku = "0"
                                .senshuMei = dtb2.Rows(j)("senshuMei")
                                .kyubetsu = dtb2.Rows(j)("kyubetsu")
                                .nenrei = dtb2.Rows(j)("nenrei")
                                .taijyu = dtb2.Rows(j)("taijyu")
                                .shusshin = dtb2.Rows(j)("shusshin")
                                ' Rates are turned into strings with two decimals, for example 6.5
                                ' becomes "6.50". These strings are what the rankings below read
                                ' back with CDec.
                                .zenkokuShoritsu = Format(dtb2.Rows(j)("zenkokuShoritsu"), "#0.00")
                                .zenkoku2ritsu = Format(dtb2.Rows(j)("zenkoku2ritsu"), "#0.00")
                                .tochiShoritsu = Format(dtb2.Rows(j)("tochiShoritsu"), "#0.00")
                                .tochi2ritsu = Format(dtb2.Rows(j)("tochi2ritsu"), "#0.00")
                                .motorbango = dtb2.Rows(j)("motorbango")
                                .motor2ritsu = Format(dtb2.Rows(j)("motor2ritsu"), "#0.00")
                                .boatbango = dtb2.Rows(j)("boatbango")
                                .boat2ritsu = Format(dtb2.Rows(j)("boat2ritsu"), "#00.00")

                                ' Each this-meeting result column may be DBNull and then becomes
                                ' "". The averaging step later skips non-numeric values, so an
                                ' empty string simply does not count.
                                If Not IsDBNull(dtb2.Rows(j)("konsetsu11")) Then
                                    .konSetsu11 = dtb2.Rows(j)("konsetsu11")
                                Else
                                    .konSetsu11 = ""
                                End If
                                If Not IsDBNull(dtb2.Rows(j)("konsetsu12")) Then
                                    .konSetsu12 = dtb2.Rows(j)("konsetsu12")
                                Else
                                    .konSetsu12 = ""
                                End If
                                If Not IsDBNull(dtb2.Rows(j)("konsetsu21")) Then
                                    .konSetsu21 = dtb2.Rows(j)("konsetsu21")
                                Else
                                    .konSetsu21 = ""
                                End If
                                If Not IsDBNull(dtb2.Rows(j)("konsetsu22")) Then
                                    .konSetsu22 = dtb2.Rows(j)("konsetsu22")
                                Else
                                    .konSetsu22 = ""
                                End If
                                If Not IsDBNull(dtb2.Rows(j)("konsetsu31")) Then
                                    .konSetsu31 = dtb2.Rows(j)("konsetsu31")
                                Else
                                    .konSetsu31 = ""
                                End If
                                If Not IsDBNull(dtb2.Rows(j)("konsetsu32")) Then
                                    .konSetsu32 = dtb2.Rows(j)("konsetsu32")
                                Else
                                    .konSetsu32 = ""
                                End If
                                If Not IsDBNull(dtb2.Rows(j)("konsetsu41")) Then
                                    .konSetsu41 = dtb2.Rows(j)("konsetsu41")
                                Else
                                    .konSetsu41 = ""
                                End If
                                If Not IsDBNull(dtb2.Rows(j)("konsetsu42")) Then
                                    .konSetsu42 = dtb2.Rows(j)("konsetsu42")
                                Else
                                    .konSetsu42 = ""
                                End If
                                If Not IsDBNull(dtb2.Rows(j)("konsetsu51")) Then
                                    .konSetsu51 = dtb2.Rows(j)("konsetsu51")
                                Else
                                    .konSetsu51 = ""
                                End If
                                If Not IsDBNull(dtb2.Rows(j)("konsetsu52")) Then
                                    .konSetsu52 = dtb2.Rows(j)("konsetsu52")
                                Else
                                    .konSetsu52 = ""
                                End If
                                If Not IsDBNull(dtb2.Rows(j)("konsetsu61")) Then
                                    .konSetsu61 = dtb2.Rows(j)("konsetsu61")
                                Else
                                    .konSetsu61 = ""
                                End If
                                If Not IsDBNull(dtb2.Rows(j)("konsetsu62")) Then
                                    .konSetsu62 = dtb2.Rows(j)("konsetsu62")
                                Else
                                    .konSetsu62 = ""
                                End If
                                ' A missing hayami value is stored as "" rather than left as
                                ' DBNull.
                                If Not IsDBNull(dtb2.Rows(j)("hayami")) Then
                                    .hayami = dtb2.Rows(j)("hayami")
                                Else
                                    .hayami = ""
                                End If

                                '最終期の情報をセット
                                sb.Clear()
                                ' Takes at most one row: the racer's record with the greatest
                                ' kikan not after kikanWhere. In other words, it is the latest
                                ' period available as of this date.
                                sb.Append("SELECT * FROM FanTecho WHERE torokuBango=@torokuBango")
                                sb.Append(" AND kikan<=@kikan ORDER BY kikan DESC LIMIT 1")
                                Using SQLiteDataAdapter1 As New SQLiteDataAdapter(sb.ToString, cn),
                                    dataTable1 As New DataTable
                                    SQLiteDataAdapter1.SelectCommand.Parameters.AddWithValue("@torokuBango", dtb2.Rows(j)("torokuBango").ToString)
                                    SQLiteDataAdapter1.SelectCommand.Parameters.AddWithValue("@kikan", kikanWhere)
                                    SQLiteDataAdapter1.Fill(dataTable1)
                                    ' Exactly one row means a record was found. With no row, or
                                    ' with a null naiyo, the same placeholder values are used.
                                    If dataTable1.Rows.Count = 1 Then
                                        '該当する選手の登録番号あり
                                        If Not IsDBNull(dataTable1.Rows(0)("naiyo")) Then
                                            ' naiyo is converted to Shift-JIS bytes so that fixed
                                            ' byte offsets can select fields. Counting characters
                                            ' would give wrong positions, because double-byte
                                            ' characters take two bytes each.
                                            Dim sen1 As Byte() = System.Text.Encoding.GetEncoding("shift-jis").GetBytes(dataTable1.Rows(0)("naiyo"))
                                            .sex = TypeChangeCom.byte2str(sen1, 45, 1) '性別
                                            .noryokuShisu = TypeChangeCom.byte2str(sen1, 167, 2) '能力指数
                                            ' A blank ability index is replaced with "00". This
                                            ' lets the CDec calls in the ability ranking and in
                                            ' noryokuChiB succeed.
                                            If (.noryokuShisu = "") Then
                                                .noryokuShisu = "00"
                                            End If
                                            .yoseiki = TypeChangeCom.byte2str(sen1, 196, 3) '養成期
                                            ' The stored digits are divided by 100 to give a
                                            ' two-decimal rate. For example, "0652" becomes 6.52
                                            ' and is stored as "6.52". The start-timing field
                                            ' below is scaled the same way.
                                            .zenkokuKibShoRitsu = Format(CDec(TypeChangeCom.byte2str(sen1, 55, 4)) / 100, "0.00") '今期級別勝率
                                            .starttiming = Format(CDec(TypeChangeCom.byte2str(sen1, 76, 3)) / 100, "0.00") 'スタートタイミング
                                        Else
                                            ' Placeholders used when naiyo is null. "00" and
                                            ' "0.00" keep the later CDec calls numeric, and "-.--"
                                            ' makes the start-timing ranking place this boat last.
                                            .sex = ""
                                            .noryokuShisu = "00"
                                            .yoseiki = "000"
                                            .zenkokuKibShoRitsu = "0.00"
                                            .starttiming = "-.--"
                                        End If
                                    Else
                                        ' Same placeholders used when no FanTecho record was found
                                        ' for the racer.
                                        .sex = ""
                                        .noryokuShisu = "00"
                                        .yoseiki = "000"
                                        .zenkokuKibShoRitsu = "0.00"
                                        .starttiming = "-.--"
                                    End If
                                End Using

                            End With
                        Next
                    End Using

                    ' Clears the order strings so the previous race's lanes cannot leak into this
                    ' race.
                    rj1 = ""
                    rj2 = ""
                    rj3 = ""
                    rj4 = ""
                    rj5 = ""
                    rj6 = ""
                    '能力指数による順位
                    For j = 1 To 6
                        jyuni = 1
                        For k = 1 To 6
                            If k <> j Then
                                If CDec(BangumiInfo(i).ShussoHyoInfo(j).noryokuShisu) < CDec(BangumiInfo(i).ShussoHyoInfo(k).noryokuShisu) Then
                                    jyuni += 1
                                ElseIf CDec(BangumiInfo(i).ShussoHyoInfo(j).noryokuShisu) = CDec(BangumiInfo(i).ShussoHyoInfo(k).noryokuShisu) Then
                                    If k < j Then
                                        jyuni += 1
                                    End If
                                End If
                            End If
                        Next
                        ' The rank is stored on the boat. The If chain below then records which
                        ' lane holds each place.
                        BangumiInfo(i).ShussoHyoInfo(j).noryokuShisuJyuni = jyuni
                        If jyuni = 1 Then
                            rj1 = j.ToString
                        End If
                        If jyuni = 2 Then
                            rj2 = j.ToString
                        End If
                        If jyuni = 3 Then
                            rj3 = j.ToString
                        End If
                        If jyuni = 4 Then
                            rj4 = j.ToString
                        End If
                        If jyuni = 5 Then
                            rj5 = j.ToString
                        End If
                        If jyuni = 6 Then
                            rj6 = j.ToString
                        End If
                    Next
                    ' Lanes written in rank order. In the example above this is "251364", which is
                    ' always a permutation of 1 to 6.
                    BangumiInfo(i).noryokuShisuJyuni = rj1 & rj2 & rj3 & rj4 & rj5 & rj6

                    rj1 = ""
                    rj2 = ""
                    rj3 = ""
                    rj4 = ""
                    rj5 = ""
                    rj6 = ""
                    'キンキョー予想用 全国勝率による順位
                    For j = 1 To 6
                        jyuni = 1
                        For k = 1 To 6
                            If k <> j Then
                                If CDec(BangumiInfo(i).ShussoHyoInfo(j).zenkokuShoritsu) < CDec(BangumiInfo(i).ShussoHyoInfo(k).zenkokuShoritsu) Then
                                    jyuni += 1
                                ElseIf CDec(BangumiInfo(i).ShussoHyoInfo(j).zenkokuShoritsu) = CDec(BangumiInfo(i).ShussoHyoInfo(k).zenkokuShoritsu) Then
                                    If k < j Then
                                        jyuni += 1
                                    End If
                                End If
                            End If
                        Next
                        BangumiInfo(i).ShussoHyoInfo(j).kinkyoZenkokuShoritsuJyuni = jyuni
                        If jyuni = 1 Then
                            rj1 = j.ToString
                        End If
                        If jyuni = 2 Then
                            rj2 = j.ToString
                        End If
                        If jyuni = 3 Then
                            rj3 = j.ToString
                        End If
                        If jyuni = 4 Then
                            rj4 = j.ToString
                        End If
                        If jyuni = 5 Then
                            rj5 = j.ToString
                        End If
                        If jyuni = 6 Then
                            rj6 = j.ToString
                        End If
                    Next
                    BangumiInfo(i).kinkyoZenkokuShoritsuJyuni = rj1 & rj2 & rj3 & rj4 & rj5 & rj6

                    rj1 = ""
                    rj2 = ""
                    rj3 = ""
                    rj4 = ""
                    rj5 = ""
                    rj6 = ""

                    '級別勝率による順位
                    For j = 1 To 6
                        jyuni = 1
                        For k = 1 To 6
                            If k <> j Then
                                If CDec(BangumiInfo(i).ShussoHyoInfo(j).zenkokuKibShoRitsu) < CDec(BangumiInfo(i).ShussoHyoInfo(k).zenkokuKibShoRitsu) Then
                                    jyuni += 1
                                ElseIf CDec(BangumiInfo(i).ShussoHyoInfo(j).zenkokuKibShoRitsu) = CDec(BangumiInfo(i).ShussoHyoInfo(k).zenkokuKibShoRitsu) Then
                                    If k < j Then
                                        jyuni += 1
                                    End If
                                End If
                            End If
                        Next
                        BangumiInfo(i).ShussoHyoInfo(j).kibetsuZenkokuShoritsuJyuni = jyuni
                        If jyuni = 1 Then
                            rj1 = j.ToString
                        End If
                        If jyuni = 2 Then
                            rj2 = j.ToString
                        End If
                        If jyuni = 3 Then
                            rj3 = j.ToString
                        End If
                        If jyuni = 4 Then
                            rj4 = j.ToString
                        End If
                        If jyuni = 5 Then
                            rj5 = j.ToString
                        End If
                        If jyuni = 6 Then
                            rj6 = j.ToString
                        End If
                    Next
                    BangumiInfo(i).kibetsuZenkokuShoritsuJyuni = rj1 & rj2 & rj3 & rj4 & rj5 & rj6

                    'モーター2連率による順位
                    For j = 1 To 6
                        jyuni = 1
                        For k = 1 To 6
                            If k <> j Then
                                If CDec(BangumiInfo(i).ShussoHyoInfo(j).motor2ritsu) < CDec(BangumiInfo(i).ShussoHyoInfo(k).motor2ritsu) Then
                                    jyuni += 1
                                ElseIf CDec(BangumiInfo(i).ShussoHyoInfo(j).motor2ritsu) = CDec(BangumiInfo(i).ShussoHyoInfo(k).motor2ritsu) Then
                                    If k < j Then
                                        jyuni += 1
                                    End If
                                End If
                            End If
                        Next
                        BangumiInfo(i).ShussoHyoInfo(j).motor2ritsuJyuni = jyuni
                    Next
                    'ボート2連率による順位
                    For j = 1 To 6
                        jyuni = 1
                        For k = 1 To 6
                            If k <> j Then
                                If CDec(BangumiInfo(i).ShussoHyoInfo(j).boat2ritsu) < CDec(BangumiInfo(i).ShussoHyoInfo(k).boat2ritsu) Then
                                    jyuni += 1
                                ElseIf CDec(BangumiInfo(i).ShussoHyoInfo(j).boat2ritsu) = CDec(BangumiInfo(i).ShussoHyoInfo(k).boat2ritsu) Then
                                    If k < j Then
                                        jyuni += 1
                                    End If
                                End If
                            End If
                        Next
                        BangumiInfo(i).ShussoHyoInfo(j).boat2ritsuJyuni = jyuni
                    Next

                    '能力値作成
                    For j = 1 To 6
                        ritsu = (CDec(BangumiInfo(i).ShussoHyoInfo(j).zenkokuShoritsu) * 10) + CDec(BangumiInfo(i).ShussoHyoInfo(j).tochiShoritsu) + (CDec(BangumiInfo(i).ShussoHyoInfo(j).motor2ritsu) / 3)
                        ritsuShori = 0
                        ritsu2 = 0
                        ' nichime is compared as a string with single-digit characters. For a
                        ' one-digit day N, only the results of days 1 to N−1 are read, so today's
                        ' columns are never included.
                        If BangumiInfo(i).nichime > "1" Then
                            If IsNumeric(BangumiInfo(i).ShussoHyoInfo(j).konSetsu11) Then
                                ritsu2 = ritsu2 + CDec(BangumiInfo(i).ShussoHyoInfo(j).konSetsu11)
                                ritsuShori += 1
                            End If
                            If IsNumeric(BangumiInfo(i).ShussoHyoInfo(j).konSetsu12) Then
                                ritsu2 = ritsu2 + CDec(BangumiInfo(i).ShussoHyoInfo(j).konSetsu12)
                                ritsuShori += 1
                            End If
                        End If
                        If BangumiInfo(i).nichime > "2" Then
                            If IsNumeric(BangumiInfo(i).ShussoHyoInfo(j).konSetsu21) Then
                                ritsu2 = ritsu2 + CDec(BangumiInfo(i).ShussoHyoInfo(j).konSetsu21)
                                ritsuShori += 1
                            End If
                            If IsNumeric(BangumiInfo(i).ShussoHyoInfo(j).konSetsu22) Then
                                ritsu2 = ritsu2 + CDec(BangumiInfo(i).ShussoHyoInfo(j).konSetsu22)
                                ritsuShori += 1
                            End If
                        End If
                        If BangumiInfo(i).nichime > "3" Then
                            If IsNumeric(BangumiInfo(i).ShussoHyoInfo(j).konSetsu31) Then
                                ritsu2 = ritsu2 + CDec(BangumiInfo(i).ShussoHyoInfo(j).konSetsu31)
                                ritsuShori += 1
                            End If
                            If IsNumeric(BangumiInfo(i).ShussoHyoInfo(j).konSetsu32) Then
                                ritsu2 = ritsu2 + CDec(BangumiInfo(i).ShussoHyoInfo(j).konSetsu32)
                                ritsuShori += 1
                            End If
                        End If
                        If BangumiInfo(i).nichime > "4" Then
                            If IsNumeric(BangumiInfo(i).ShussoHyoInfo(j).konSetsu41) Then
                                ritsu2 = ritsu2 + CDec(BangumiInfo(i).ShussoHyoInfo(j).konSetsu41)
                                ritsuShori += 1
                            End If
                            If IsNumeric(BangumiInfo(i).ShussoHyoInfo(j).konSetsu42) Then
                                ritsu2 = ritsu2 + CDec(BangumiInfo(i).ShussoHyoInfo(j).konSetsu42)
                                ritsuShori += 1
                            End If
                        End If
                        If BangumiInfo(i).nichime > "5" Then
                            If IsNumeric(BangumiInfo(i).ShussoHyoInfo(j).konSetsu51) Then
                                ritsu2 = ritsu2 + CDec(BangumiInfo(i).ShussoHyoInfo(j).konSetsu51)
                                ritsuShori += 1
                            End If
                            If IsNumeric(BangumiInfo(i).ShussoHyoInfo(j).konSetsu52) Then
                                ritsu2 = ritsu2 + CDec(BangumiInfo(i).ShussoHyoInfo(j).konSetsu52)
                                ritsuShori += 1
                            End If
                        End If
                        ' With no numeric results, for example on day 1, ritsu2 stays 0. The bonus
                        ' then becomes the full (10 − 0) × 5 = 50.
                        If ritsuShori <> 0 Then
                            ritsu2 = ritsu2 / ritsuShori
                        Else
                            ritsu2 = 0
                        End If
                        '今節着順の平均を10から引いて5倍した値を加算
                        ritsu = ritsu + (10 - ritsu2) * 5
                        BangumiInfo(i).ShussoHyoInfo(j).noryokuChiA = ritsu
                        ' Score B adds the ability index and the national win rate to score A. For
                        ' example, 119 + 55 + 6.50 = 180.50.
                        BangumiInfo(i).ShussoHyoInfo(j).noryokuChiB = ritsu + CDec(BangumiInfo(i).ShussoHyoInfo(j).noryokuShisu) + CDec(BangumiInfo(i).ShussoHyoInfo(j).zenkokuShoritsu)
                    Next

                    rj1 = ""
                    rj2 = ""
                    rj3 = ""
                    rj4 = ""
                    rj5 = ""
                    rj6 = ""
                    '能力値A順位
                    For j = 1 To 6
                        jyuni = 1
                        For k = 1 To 6
                            If k <> j Then
                                If BangumiInfo(i).ShussoHyoInfo(j).noryokuChiA < BangumiInfo(i).ShussoHyoInfo(k).noryokuChiA Then
                                    jyuni += 1
                                ElseIf BangumiInfo(i).ShussoHyoInfo(j).noryokuChiA = BangumiInfo(i).ShussoHyoInfo(k).noryokuChiA Then
                                    If k < j Then
                                        jyuni += 1
                                    End If
                                End If
                            End If
                        Next
                        BangumiInfo(i).ShussoHyoInfo(j).noryokuChiAJyuni = jyuni
                        If jyuni = 1 Then
                            rj1 = j.ToString
                        End If
                        If jyuni = 2 Then
                            rj2 = j.ToString
                        End If
                        If jyuni = 3 Then
                            rj3 = j.ToString
                        End If
                        If jyuni = 4 Then
                            rj4 = j.ToString
                        End If
                        If jyuni = 5 Then
                            rj5 = j.ToString
                        End If
                        If jyuni = 6 Then
                            rj6 = j.ToString
                        End If
                    Next
                    BangumiInfo(i).noryokuChiAJyuni = rj1 & rj2 & rj3 & rj4 & rj5 & rj6

                    rj1 = ""
                    rj2 = ""
                    rj3 = ""
                    rj4 = ""
                    rj5 = ""
                    rj6 = ""
                    '能力値B順位
                    For j = 1 To 6
                        jyuni = 1
                        For k = 1 To 6
                            If k <> j Then
                                If BangumiInfo(i).ShussoHyoInfo(j).noryokuChiB < BangumiInfo(i).ShussoHyoInfo(k).noryokuChiB Then
                                    jyuni += 1
                                ElseIf BangumiInfo(i).ShussoHyoInfo(j).noryokuChiB = BangumiInfo(i).ShussoHyoInfo(k).noryokuChiB Then
                                    If k < j Then
                                        jyuni += 1
                                    End If
                                End If
                            End If
                        Next
                        BangumiInfo(i).ShussoHyoInfo(j).noryokuChiBJyuni = jyuni
                        If jyuni = 1 Then
                            rj1 = j.ToString
                        End If
                        If jyuni = 2 Then
                            rj2 = j.ToString
                        End If
                        If jyuni = 3 Then
                            rj3 = j.ToString
                        End If
                        If jyuni = 4 Then
                            rj4 = j.ToString
                        End If
                        If jyuni = 5 Then
                            rj5 = j.ToString
                        End If
                        If jyuni = 6 Then
                            rj6 = j.ToString
                        End If
                    Next
                    BangumiInfo(i).noryokuChiBJyuni = rj1 & rj2 & rj3 & rj4 & rj5 & rj6

                    'ＳＴタイミング順位
                    For j = 1 To 6
                        jyuni = 1
                        For k = 1 To 6
                            If k <> j Then
                                ' Both boats must be numeric and non-zero before their timings are
                                ' compared. For example, 0.12 against 0.15 moves the 0.15 boat
                                ' down one place.
                                If IsNumeric(BangumiInfo(i).ShussoHyoInfo(j).starttiming) Then
                                    If CDec(BangumiInfo(i).ShussoHyoInfo(j).starttiming) <> 0 Then
                                        If IsNumeric(BangumiInfo(i).ShussoHyoInfo(k).starttiming) Then
                                            If CDec(BangumiInfo(i).ShussoHyoInfo(k).starttiming) <> 0 Then
                                                If CDec(BangumiInfo(i).ShussoHyoInfo(j).starttiming) > CDec(BangumiInfo(i).ShussoHyoInfo(k).starttiming) Then
                                                    jyuni += 1
                                                ElseIf CDec(BangumiInfo(i).ShussoHyoInfo(j).starttiming) = CDec(BangumiInfo(i).ShussoHyoInfo(k).starttiming) Then
                                                    If k < j Then
                                                        jyuni += 1
                                                    End If
                                                End If
                                            End If
                                        End If
                                    Else
                                        ' A zero timing counts as worse than every other boat's
                                        ' timing, whatever the other boat holds.
                                        jyuni += 1
                                    End If
                                Else
                                    ' A non-numeric timing is treated the same way as a zero
                                    ' timing.
                                    jyuni += 1
                                End If
                            End If
                        Next
                        BangumiInfo(i).ShussoHyoInfo(j).starttimingJyuni = jyuni
                    Next

                Next
            End Using

        Catch ex As Exception
            ' Any failure, whether a database error or a CDec or cast on an unexpected value, ends
            ' the whole load here. The connection and adapters are disposed first by their Using
            ' blocks.
            Exception_Shori(ex)
        End Try

    End Sub



End Class
