Imports AppProgramAdmin
Imports Kcommon.TypeChangeCom

''' <summary>
''' Reads one race's odds and placed bets from the local SQLite database. It builds 1-based arrays
''' that carry payout units, refund flags and odds movement.
''' </summary>
Module DBAccess
    ''' <summary>
    ''' オッズデータをデータベースから取得する
    ''' </summary>
    ''' <param name="pKaisaibi">開催日</param>
    ''' <param name="pKaijyoNo">開催場所番号</param>
    ''' <param name="pRaceNo">レース番号</param>
    ''' <returns>取得オッズ情報</returns>
    Public Function GetOddsInfo(ByVal pKaisaibi As String, ByVal pKaijyoNo As String, ByVal pRaceNo As String, ByVal pKachisiki As Integer, ByVal pSort As Integer) As BoatRaceCom.OddsCom.OddsStruct()
        ' Result arrays are 1-based and index 0 is never filled. A missing race row, a bet type
        ' with no odds, or a pKachisiki outside 1 to 7 all return this single unused element, so
        ' UBound = 0 means no data. pSort = 1 asks for descending order; any other value keeps
        ' slot order.
        Dim wOddsInfo() As BoatRaceCom.OddsCom.OddsStruct = {}
        ' The empty literal above has no elements, so its UBound would be -1. Resizing to one
        ' element gives callers a fixed no-data shape of UBound = 0 and keeps index 0 free for the
        ' 1-based layout.
        ReDim wOddsInfo(0)

        ' The Try covers the race query, the parsing of the chosen bet type and the sort. A
        ' failure in any of these steps goes to the single handler at the end of the function.
        Try
            ' wKekka1 to wKekka7 each hold the result string for one bet type, numbered as in
            ' pKachisiki. Each is a slash-separated list of entries of the form combination:payout
            ' unit, and only the matching case below parses it.
            Dim wKekka1 As String = ""
            Dim wKekka2 As String = ""
            Dim wKekka3 As String = ""
            Dim wKekka4 As String = ""
            Dim wKekka5 As String = ""
            Dim wKekka6 As String = ""
            Dim wKekka7 As String = ""
            ' wKekkaBuff receives the slash-separated entries of one result string. wKekkabuff2
            ' then receives one entry split at the colon, with the combination at index 0 and the
            ' payout unit at index 1.
            Dim wKekkaBuff() As String
            Dim wKekkabuff2() As String
            ' wOdds1 to wOdds7 take the oddsNSaishin columns. Each is a run of fixed-width fields,
            ' one per combination, that is read by slot number into the odds member.
            Dim wOdds1 As String = ""
            Dim wOdds2 As String = ""
            Dim wOdds3 As String = ""
            Dim wOdds4 As String = ""
            Dim wOdds5 As String = ""
            Dim wOdds6 As String = ""
            Dim wOdds7 As String = ""
            ' wKonyuOdds1 to wKonyuOdds7 take the oddsNKonyu columns and use the same fixed-width
            ' layout, but they fill the konyuOdds member. A bet type is built when either of its
            ' two strings is non-empty.
            Dim wKonyuOdds1 As String = ""
            Dim wKonyuOdds2 As String = ""
            Dim wKonyuOdds3 As String = ""
            Dim wKonyuOdds4 As String = ""
            Dim wKonyuOdds5 As String = ""
            Dim wKonyuOdds6 As String = ""
            Dim wKonyuOdds7 As String = ""
            ' wKonyuOdds and wOdds are scratch buffers that every loop reuses. Each holds only the
            ' field cut out for the combination being built.
            Dim wKonyuOdds As String = ""
            Dim wOdds As String = ""
            ' i is the combination loop counter. It is later reused to count and copy the filled
            ' slots, so its value carries no meaning from one phase to the next.
            Dim i As Integer = 0
            ' wIcnt holds the slot number of the current combination. It selects both the local
            ' array entry and the field offset in the odds strings.
            Dim wIcnt As Integer = 0
            ' wPos is the 1-based character position that Mid uses to cut one field out of the
            ' odds strings.
            Dim wPos As Integer = 0
            ' wKakuteiFlg comes from the kakuteiFlg column. Payout data is attached only when it
            ' equals 1, and it stays 0 when the race row is missing.
            Dim wKakuteiFlg As Integer = 0
            ' The hatsubai flags default to "0", so a missing race row skips the payout block.
            ' They are compared as text, so only the exact string "1" counts as set.
            Dim wHatsubaiFlg1 As String = "0"
            Dim wHatsubaiFlg2 As String = "0"
            Dim wHatsubaiFlg3 As String = "0"
            Dim wHatsubaiFlg4 As String = "0"
            Dim wHatsubaiFlg5 As String = "0"
            Dim wHatsubaiFlg6 As String = "0"
            Dim wHatsubaiFlg7 As String = "0"
            ' A fuseiritsu flag of "1" selects the branch that refunds every combination of its
            ' bet type. Like the other flags, these default to "0".
            Dim wFuseiritsuFlg1 As String = "0"
            Dim wFuseiritsuFlg2 As String = "0"
            Dim wFuseiritsuFlg3 As String = "0"
            Dim wFuseiritsuFlg4 As String = "0"
            Dim wFuseiritsuFlg5 As String = "0"
            Dim wFuseiritsuFlg6 As String = "0"
            Dim wFuseiritsuFlg7 As String = "0"
            ' The tokubarai flags select the branch that gives every combination the special
            ' payout unit. Each is checked only after the matching fuseiritsu flag.
            Dim wTokubaraiFlg1 As String = "0"
            Dim wTokubaraiFlg2 As String = "0"
            Dim wTokubaraiFlg3 As String = "0"
            Dim wTokubaraiFlg4 As String = "0"
            Dim wTokubaraiFlg5 As String = "0"
            Dim wTokubaraiFlg6 As String = "0"
            Dim wTokubaraiFlg7 As String = "0"
            ' wHenkan holds the returned boats for the whole race, and every bet type reads it. A
            ' value that is blank after trimming means no boat was returned.
            Dim wHenkan As String = ""

            'レースデータ取得
            Dim sql As String = "SELECT * from RaceInfo WHERE kaisaibi=@kaisaibi AND kaijyoNo=@kaijyoNo AND raceNo=@raceNo"
            ' The Using block disposes the connection when it ends, so each call takes its own
            ' connection from GetConnectDB.
            Using connection As SQLite.SQLiteConnection = DBManager.GetConnectDB()
                ' The three key values are bound as parameters of the adapter's select command
                ' rather than written into the SQL text. They are passed as the strings the caller
                ' supplied.
                Using cmd As New SQLite.SQLiteDataAdapter(sql.ToString, connection)
                    cmd.SelectCommand.Parameters.AddWithValue("@kaisaibi", pKaisaibi)
                    cmd.SelectCommand.Parameters.AddWithValue("@kaijyoNo", pKaijyoNo)
                    cmd.SelectCommand.Parameters.AddWithValue("@raceNo", pRaceNo)
                    ' The DataTable is disposed at the end of its Using block, so every value
                    ' needed later is copied into local variables before the block ends.
                    Using db As New DataTable
                        ' Fill copies all matching RaceInfo rows into db. Everything below reads
                        ' this in-memory copy rather than the connection.
                        cmd.Fill(db)
                        ' Values are taken only when exactly one race row matches. With no row or
                        ' with duplicates, every string stays empty and no bet type passes its
                        ' check below.
                        If db.Rows.Count = 1 Then
                            ' The kekka, odds and flag columns are numbered 1 to 7 in step with
                            ' pKachisiki. Every column named here must exist in RaceInfo, because
                            ' DataRow.Item throws for an unknown column name.
                            wKekka1 = DBNull2Str(db.Rows(0).Item("kekka1"))
                            wKekka2 = DBNull2Str(db.Rows(0).Item("kekka2"))
                            wKekka3 = DBNull2Str(db.Rows(0).Item("kekka3"))
                            wKekka4 = DBNull2Str(db.Rows(0).Item("kekka4"))
                            wKekka5 = DBNull2Str(db.Rows(0).Item("kekka5"))
                            wKekka6 = DBNull2Str(db.Rows(0).Item("kekka6"))
                            wKekka7 = DBNull2Str(db.Rows(0).Item("kekka7"))
                            ' Unlike the text flags, kakuteiFlg is read through DBNull2Int and
                            ' compared with the integer 1.
                            wKakuteiFlg = DBNull2Int(db.Rows(0).Item("kakuteiFlg"))
                            ' Columns ending in Konyu fill the konyuOdds members and columns
                            ' ending in Saishin fill the odds members, one pair per bet type.
                            wKonyuOdds1 = DBNull2Str(db.Rows(0).Item("odds1Konyu"))
                            wKonyuOdds2 = DBNull2Str(db.Rows(0).Item("odds2Konyu"))
                            wKonyuOdds3 = DBNull2Str(db.Rows(0).Item("odds3Konyu"))
                            wKonyuOdds4 = DBNull2Str(db.Rows(0).Item("odds4Konyu"))
                            wKonyuOdds5 = DBNull2Str(db.Rows(0).Item("odds5Konyu"))
                            wKonyuOdds6 = DBNull2Str(db.Rows(0).Item("odds6Konyu"))
                            wKonyuOdds7 = DBNull2Str(db.Rows(0).Item("odds7Konyu"))
                            wOdds1 = DBNull2Str(db.Rows(0).Item("odds1Saishin"))
                            wOdds2 = DBNull2Str(db.Rows(0).Item("odds2Saishin"))
                            wOdds3 = DBNull2Str(db.Rows(0).Item("odds3Saishin"))
                            wOdds4 = DBNull2Str(db.Rows(0).Item("odds4Saishin"))
                            wOdds5 = DBNull2Str(db.Rows(0).Item("odds5Saishin"))
                            wOdds6 = DBNull2Str(db.Rows(0).Item("odds6Saishin"))
                            wOdds7 = DBNull2Str(db.Rows(0).Item("odds7Saishin"))
                            ' The seven hatsubai flags are kept as text, and the payout blocks
                            ' compare them with "1".
                            wHatsubaiFlg1 = DBNull2Str(db.Rows(0).Item("hatsubaiFlg1"))
                            wHatsubaiFlg2 = DBNull2Str(db.Rows(0).Item("hatsubaiFlg2"))
                            wHatsubaiFlg3 = DBNull2Str(db.Rows(0).Item("hatsubaiFlg3"))
                            wHatsubaiFlg4 = DBNull2Str(db.Rows(0).Item("hatsubaiFlg4"))
                            wHatsubaiFlg5 = DBNull2Str(db.Rows(0).Item("hatsubaiFlg5"))
                            wHatsubaiFlg6 = DBNull2Str(db.Rows(0).Item("hatsubaiFlg6"))
                            wHatsubaiFlg7 = DBNull2Str(db.Rows(0).Item("hatsubaiFlg7"))
                            wFuseiritsuFlg1 = DBNull2Str(db.Rows(0).Item("fuseiritsuFlg1"))
                            wFuseiritsuFlg2 = DBNull2Str(db.Rows(0).Item("fuseiritsuFlg2"))
                            wFuseiritsuFlg3 = DBNull2Str(db.Rows(0).Item("fuseiritsuFlg3"))
                            wFuseiritsuFlg4 = DBNull2Str(db.Rows(0).Item("fuseiritsuFlg4"))
                            wFuseiritsuFlg5 = DBNull2Str(db.Rows(0).Item("fuseiritsuFlg5"))
                            wFuseiritsuFlg6 = DBNull2Str(db.Rows(0).Item("fuseiritsuFlg6"))
                            wFuseiritsuFlg7 = DBNull2Str(db.Rows(0).Item("fuseiritsuFlg7"))
                            wTokubaraiFlg1 = DBNull2Str(db.Rows(0).Item("tokubaraiFlg1"))
                            wTokubaraiFlg2 = DBNull2Str(db.Rows(0).Item("tokubaraiFlg2"))
                            wTokubaraiFlg3 = DBNull2Str(db.Rows(0).Item("tokubaraiFlg3"))
                            wTokubaraiFlg4 = DBNull2Str(db.Rows(0).Item("tokubaraiFlg4"))
                            wTokubaraiFlg5 = DBNull2Str(db.Rows(0).Item("tokubaraiFlg5"))
                            wTokubaraiFlg6 = DBNull2Str(db.Rows(0).Item("tokubaraiFlg6"))
                            wTokubaraiFlg7 = DBNull2Str(db.Rows(0).Item("tokubaraiFlg7"))
                            ' henkan is read once and then applied to whichever bet type is built
                            ' below.
                            wHenkan = DBNull2Str(db.Rows(0).Item("henkan"))
                        End If
                    End Using
                End Using
            End Using

            'オッズ解析
            wOdds = ""
            ' Both slice buffers start empty before the chosen case cuts its fields.
            wKonyuOdds = ""

            ' Only one case runs per call. Each case builds a local array with room for every
            ' combination of its bet type, attaches payout data, and then copies the filled slots
            ' into wOddsInfo.
            Select Case pKachisiki
                ' Bet type 1 has one combination per boat, and the boat number also serves as the
                ' slot number.
                Case 1
                    '単勝
                    If wKonyuOdds1 <> "" OrElse wOdds1 <> "" Then
                        ' Index 0 is unused and slots 1 to 6 hold one entry per boat. This sizing
                        ' assumes GetMaxKyosoSu returns at most 6.
                        Dim wOddsInfoTan(6) As BoatRaceCom.OddsCom.OddsStruct
                        'オッズをセット
                        Dim wMaxKyosoSu As Integer
                        ' GetMaxKyosoSu is read once to bound the loop. If it returned fewer than
                        ' 6, the higher slots would stay unfilled and be dropped during
                        ' compaction.
                        wMaxKyosoSu = BoatRaceInfo.GetMaxKyosoSu()
                        For i = 1 To wMaxKyosoSu
                            ' For this bet type the slot number is simply the boat number.
                            wIcnt = i
                            ' Each combination owns a fixed-width field of GetMaxOddsKeta
                            ' characters in the odds strings. With a width of 4, slot 3 would
                            ' start at character 9. Past the end of the string, Mid returns an
                            ' empty string, which IsNumeric rejects, so those odds stay at their
                            ' default.
                            wPos = (wIcnt - 1) * BoatRaceInfo.GetMaxOddsKeta() + 1
                            ' The konyuOdds string and the odds string are cut at the same offset,
                            ' so their fields for one combination must line up.
                            wKonyuOdds = Mid(wKonyuOdds1, wPos, BoatRaceInfo.GetMaxOddsKeta())
                            wOdds = Mid(wOdds1, wPos, BoatRaceInfo.GetMaxOddsKeta())
                            With wOddsInfoTan(wIcnt)
                                ' Setting kaime marks the slot as filled. The compaction below
                                ' keeps only slots whose kaime is non-empty.
                                .kaime = i.ToString
                                ' Stored odds carry one implied decimal place, so a field reading
                                ' 0123 becomes 12.3. A field that is not numeric leaves the value
                                ' at its default.
                                If IsNumeric(wKonyuOdds) Then .konyuOdds = CDec(wKonyuOdds) / 10
                                ' The division is done in Decimal after CDec, so a field of 0007
                                ' gives exactly 0.7, with no binary rounding.
                                If IsNumeric(wOdds) Then .odds = CDec(wOdds) / 10
                                ' Each slot starts with no payout and both flags at "0". The
                                ' payout block overwrites these only when the race is confirmed
                                ' and the bet type's sold flag is "1".
                                .haraimodoshiUnit = 0
                                .henkan = "0"
                                .tokubarai = "0"
                            End With
                        Next

                        '的中していたら払戻金付加
                        If wKakuteiFlg = 1 AndAlso wHatsubaiFlg1 = "1" Then
                            ' Only one of three outcomes applies, checked in this order. A
                            ' cancelled pool refunds every combination at 100 per 100 staked. A
                            ' special payout gives every combination 70 per 100. Otherwise
                            ' returned-boat refunds are set first and the listed results after
                            ' them.
                            If wFuseiritsuFlg1 = "1" Then
                                'オッズ不成立
                                For i = 1 To UBound(wOddsInfoTan)
                                    ' The refund loop runs to UBound rather than to the boat
                                    ' count, so it also marks slots that were never filled. Those
                                    ' slots still have an empty kaime and are dropped during
                                    ' compaction.
                                    With wOddsInfoTan(i)
                                        ' A unit of 100 with henkan "1" returns exactly the stake
                                        ' for every combination.
                                        .haraimodoshiUnit = 100
                                        .henkan = "1"
                                        .tokubarai = "0"
                                    End With
                                Next
                            ElseIf wTokubaraiFlg1 = "1" Then
                                '特払い
                                For i = 1 To UBound(wOddsInfoTan)
                                    ' The special payout also covers every slot up to UBound.
                                    ' tokubarai "1" lets callers tell this unit of 70 apart from a
                                    ' listed payout.
                                    With wOddsInfoTan(i)
                                        .haraimodoshiUnit = 70
                                        .henkan = "0"
                                        .tokubarai = "1"
                                    End With
                                Next
                            Else
                                ' Refunds for returned boats are written before the results are
                                ' applied. A combination that appears in the result string
                                ' therefore gets its listed payout even if it contains a returned
                                ' boat.
                                If wHenkan.Trim <> "" Then
                                    '返還艇あり
                                    For i = 1 To UBound(wOddsInfoTan)
                                        ' Here kaime is the single boat digit, so the search
                                        ' checks that one boat against the returned-boat string.
                                        With wOddsInfoTan(i)
                                            ' Boat numbers are single digits, so a plain substring
                                            ' search finds the boat anywhere in the returned-boat
                                            ' string, whatever its separators.
                                            If InStr(wHenkan, wOddsInfoTan(i).kaime, CompareMethod.Text) <> 0 Then
                                                ' A returned boat gets a unit of 100 and henkan "1".
                                                ' These are the same marks as a cancelled pool, but
                                                ' they apply only to that boat's own combination.
                                                .haraimodoshiUnit = 100
                                                .henkan = "1"
                                                .tokubarai = "0"
                                            End If
                                        End With
                                    Next
                                End If
                                '払戻金セット
                                wKekkaBuff = Split(wKekka1, "/")
                                ' Split returns a 0-based array, so the entries are walked from
                                ' index 0. For example, "3:450/" yields "3:450", which sets slot 3
                                ' to 450, and an empty entry that is skipped.
                                For i = 0 To UBound(wKekkaBuff)
                                    ' Only indexes 0 and 1 of the colon split are read, so any
                                    ' text after a second colon is ignored.
                                    wKekkabuff2 = Split(wKekkaBuff(i), ":")
                                    ' Entries without a colon are skipped. An empty result string,
                                    ' which Split turns into one empty entry, or a trailing slash
                                    ' therefore adds no payout.
                                    If UBound(wKekkabuff2) >= 1 Then
                                        '馬番
                                        If IsNumeric(wKekkabuff2(0)) Then
                                            ' A boat number outside 1 to 6 indexes past the array
                                            ' and throws. The handler below then returns the empty
                                            ' single-element result, because wOddsInfo has not
                                            ' been replaced yet.
                                            wIcnt = CInt(wKekkabuff2(0))
                                            ' Several entries may name different boats, and each
                                            ' one sets its own slot. If a boat is repeated, the
                                            ' unit from its last entry wins.
                                            With wOddsInfoTan(wIcnt)
                                                ' The text after the colon is passed through str2Int
                                                ' and becomes this slot's haraimodoshiUnit.
                                                .haraimodoshiUnit = str2Int(wKekkabuff2(1))
                                                ' Clearing henkan and tokubarai stops the slot from
                                                ' showing as a refund once a listed payout applies.
                                                .henkan = "0"
                                                .tokubarai = "0"
                                            End With
                                        End If
                                    End If
                                Next
                            End If
                        End If

                        ' The compaction keeps the original slot order. While every slot 1..N was
                        ' filled, the result index still equals the slot number, and GetKaime
                        ' relies on this to find combinations by position. An empty slot would
                        ' shift every later entry down by one.
                        i = 0
                        For wIcnt = 1 To UBound(wOddsInfoTan)
                            ' An empty kaime means the generation loop never reached this slot.
                            If wOddsInfoTan(wIcnt).kaime <> "" Then
                                i = i + 1
                            End If
                        Next

                        ' The i entries go to indexes 1 to i, and index 0 stays unused.
                        ReDim wOddsInfo(i)

                        ' i restarts at 0 so that the copy writes to indexes 1 through the count
                        ' found above.
                        i = 0
                        For wIcnt = 1 To UBound(wOddsInfoTan)
                            If wOddsInfoTan(wIcnt).kaime <> "" Then
                                i = i + 1
                                ' Each filled slot is copied to the next free index, so wOddsInfo
                                ' has no gaps.
                                wOddsInfo(i) = wOddsInfoTan(wIcnt)
                            End If
                        Next
                    End If
                ' Bet type 2 repeats the single-boat logic of bet type 1 on the columns numbered
                ' 2.
                Case 2
                    '複勝
                    If wKonyuOdds2 <> "" OrElse wOdds2 <> "" Then
                        ' Slots 1 to 6 again hold one boat each, so the boat number and the slot
                        ' number coincide.
                        Dim wOddsInfoFuku(6) As BoatRaceCom.OddsCom.OddsStruct
                        'オッズをセット
                        Dim wMaxKyosoSu As Integer
                        wMaxKyosoSu = BoatRaceInfo.GetMaxKyosoSu()
                        For i = 1 To wMaxKyosoSu
                            wIcnt = i
                            wPos = (wIcnt - 1) * BoatRaceInfo.GetMaxOddsKeta() + 1
                            wKonyuOdds = Mid(wKonyuOdds2, wPos, BoatRaceInfo.GetMaxOddsKeta())
                            wOdds = Mid(wOdds2, wPos, BoatRaceInfo.GetMaxOddsKeta())
                            With wOddsInfoFuku(wIcnt)
                                .kaime = i.ToString
                                If IsNumeric(wKonyuOdds) Then .konyuOdds = CDec(wKonyuOdds) / 10
                                If IsNumeric(wOdds) Then .odds = CDec(wOdds) / 10
                                .haraimodoshiUnit = 0
                                .henkan = "0"
                                .tokubarai = "0"
                            End With
                        Next

                        '的中していたら払戻金付加
                        If wKakuteiFlg = 1 AndAlso wHatsubaiFlg2 = "1" Then
                            ' The three payout outcomes keep the same priority as in bet type 1:
                            ' cancelled pool first, then special payout, then returned boats and
                            ' listed results.
                            If wFuseiritsuFlg2 = "1" Then
                                'オッズ不成立
                                For i = 1 To UBound(wOddsInfoFuku)
                                    With wOddsInfoFuku(i)
                                        .haraimodoshiUnit = 100
                                        .henkan = "1"
                                        .tokubarai = "0"
                                    End With
                                Next
                            ElseIf wTokubaraiFlg2 = "1" Then
                                '特払い
                                For i = 1 To UBound(wOddsInfoFuku)
                                    With wOddsInfoFuku(i)
                                        .haraimodoshiUnit = 70
                                        .henkan = "0"
                                        .tokubarai = "1"
                                    End With
                                Next
                            Else
                                If wHenkan.Trim <> "" Then
                                    '返還艇あり
                                    For i = 1 To UBound(wOddsInfoFuku)
                                        With wOddsInfoFuku(i)
                                            ' As in bet type 1, the single boat digit in kaime is
                                            ' searched for in the returned-boat string.
                                            If InStr(wHenkan, wOddsInfoFuku(i).kaime, CompareMethod.Text) <> 0 Then
                                                .haraimodoshiUnit = 100
                                                .henkan = "1"
                                                .tokubarai = "0"
                                            End If
                                        End With
                                    Next
                                End If
                                '払戻金セット
                                wKekkaBuff = Split(wKekka2, "/")
                                ' Each entry is handled on its own. For example, "1:120/3:200"
                                ' gives slot 1 a unit of 120 and slot 3 a unit of 200.
                                For i = 0 To UBound(wKekkaBuff)
                                    wKekkabuff2 = Split(wKekkaBuff(i), ":")
                                    If UBound(wKekkabuff2) >= 1 Then
                                        '馬番
                                        If IsNumeric(wKekkabuff2(0)) Then
                                            ' The part before the colon must be wholly numeric, so
                                            ' an entry such as "1-2:300" fails IsNumeric and is
                                            ' skipped.
                                            wIcnt = CInt(wKekkabuff2(0))
                                            With wOddsInfoFuku(wIcnt)
                                                .haraimodoshiUnit = str2Int(wKekkabuff2(1))
                                                .henkan = "0"
                                                .tokubarai = "0"
                                            End With
                                        End If
                                    End If
                                Next
                            End If
                        End If

                        ' Counting and copying follow the same two-pass compaction as bet type 1.
                        i = 0
                        For wIcnt = 1 To UBound(wOddsInfoFuku)
                            If wOddsInfoFuku(wIcnt).kaime <> "" Then
                                i = i + 1
                            End If
                        Next

                        ReDim wOddsInfo(i)

                        i = 0
                        For wIcnt = 1 To UBound(wOddsInfoFuku)
                            If wOddsInfoFuku(wIcnt).kaime <> "" Then
                                i = i + 1
                                wOddsInfo(i) = wOddsInfoFuku(wIcnt)
                            End If
                        Next
                    End If
                ' Bet type 3 pairs a first boat with a different second boat. Its slot comes from
                ' Get2RTPos instead of from the boat number.
                Case 3
                    '2車単
                    If wKonyuOdds3 <> "" OrElse wOdds3 <> "" Then
                        ' Six boats give 6 × 5 = 30 ordered pairs, held at indexes 1 to 30.
                        ' Get2RTPos must return values in that range.
                        Dim wOddsInfo2RT(30) As BoatRaceCom.OddsCom.OddsStruct

                        'オッズをセット
                        Dim wMaxKyosoSu As Integer
                        ' wMaxKyosoSu2 is fetched again on each outer pass and bounds the second
                        ' boat.
                        Dim wMaxKyosoSu2 As Integer
                        Dim j As Integer
                        wMaxKyosoSu = BoatRaceInfo.GetMaxKyosoSu()
                        For i = 1 To wMaxKyosoSu
                            wMaxKyosoSu2 = BoatRaceInfo.GetMaxKyosoSu()
                            ' j runs over every boat, and the i <> j test drops the six cases in
                            ' which both positions name the same boat.
                            For j = 1 To wMaxKyosoSu2
                                ' i <> j excludes the same boat finishing both first and second.
                                If i <> j Then
                                    ' Get2RTPos gives the slot for the ordered pair. Both (1,2)
                                    ' and (2,1) are generated, so they must receive different
                                    ' slots.
                                    wIcnt = BoatRaceInfo.Get2RTPos(i, j)
                                    ' The slot number selects both the array entry and the field
                                    ' of the odds string. The odds strings must therefore be laid
                                    ' out in the same slot order that Get2RTPos uses.
                                    wPos = (wIcnt - 1) * BoatRaceInfo.GetMaxOddsKeta() + 1
                                    ' The field for slot wIcnt starts at (wIcnt - 1) times
                                    ' GetMaxOddsKeta, plus one, so one slot number addresses both
                                    ' strings.
                                    wKonyuOdds = Mid(wKonyuOdds3, wPos, BoatRaceInfo.GetMaxOddsKeta())
                                    wOdds = Mid(wOdds3, wPos, BoatRaceInfo.GetMaxOddsKeta())
                                    With wOddsInfo2RT(wIcnt)
                                        ' Boats are single digits, so the first boat always sits
                                        ' at character 1 of kaime and the second at character 3.
                                        .kaime = i.ToString & "-" & j.ToString
                                        If IsNumeric(wKonyuOdds) Then .konyuOdds = CDec(wKonyuOdds) / 10
                                        If IsNumeric(wOdds) Then .odds = CDec(wOdds) / 10
                                        .haraimodoshiUnit = 0
                                        .henkan = "0"
                                        .tokubarai = "0"
                                    End With
                                End If
                            Next
                        Next

                        '的中していたら払戻金付加
                        If wKakuteiFlg = 1 AndAlso wHatsubaiFlg3 = "1" Then
                            ' The payout priority matches bet types 1 and 2; only the slot lookup
                            ' differs.
                            If wFuseiritsuFlg3 = "1" Then
                                'オッズ不成立
                                For i = 1 To UBound(wOddsInfo2RT)
                                    With wOddsInfo2RT(i)
                                        .haraimodoshiUnit = 100
                                        .henkan = "1"
                                        .tokubarai = "0"
                                    End With
                                Next
                            ElseIf wTokubaraiFlg3 = "1" Then
                                '特払い
                                For i = 1 To UBound(wOddsInfo2RT)
                                    With wOddsInfo2RT(i)
                                        .haraimodoshiUnit = 70
                                        .henkan = "0"
                                        .tokubarai = "1"
                                    End With
                                Next
                            Else
                                If wHenkan.Trim <> "" Then
                                    '返還艇あり
                                    For i = 1 To UBound(wOddsInfo2RT)
                                        With wOddsInfo2RT(i)
                                            ' In "i-j" the boats sit at characters 1 and 3. A
                                            ' combination is refunded if either of its boats was
                                            ' returned.
                                            If InStr(wHenkan, Mid(wOddsInfo2RT(i).kaime, 1, 1), CompareMethod.Text) <> 0 _
                                            OrElse InStr(wHenkan, Mid(wOddsInfo2RT(i).kaime, 3, 1), CompareMethod.Text) <> 0 Then
                                                ' A returned boat in either position refunds the
                                                ' pair, and a listed result later in the block can
                                                ' still overwrite that refund.
                                                .haraimodoshiUnit = 100
                                                .henkan = "1"
                                                .tokubarai = "0"
                                            End If
                                        End With
                                    Next
                                End If
                                '払戻金セット
                                wKekkaBuff = Split(wKekka3, "/")
                                ' Entries are split at "/" and then at ":", as for the single-boat
                                ' types.
                                For i = 0 To UBound(wKekkaBuff)
                                    wKekkabuff2 = Split(wKekkaBuff(i), ":")
                                    If UBound(wKekkabuff2) >= 1 Then
                                        '馬番
                                        If IsNumeric(Mid(wKekkabuff2(0), 1, 1)) AndAlso _
                                            IsNumeric(Mid(wKekkabuff2(0), 3, 1)) Then
                                            ' Only characters 1 and 3 of the combination are read,
                                            ' so the separator between them is not checked. For
                                            ' example, "2-5:1230" resolves Get2RTPos(2, 5) and
                                            ' sets that slot's unit to 1230.
                                            wIcnt = BoatRaceInfo.Get2RTPos(CInt(Mid(wKekkabuff2(0), 1, 1)), CInt(Mid(wKekkabuff2(0), 3, 1)))
                                            ' The pair is read in the order written in the result,
                                            ' which is the same first-then-second order used when
                                            ' kaime was generated.
                                            With wOddsInfo2RT(wIcnt)
                                                .haraimodoshiUnit = str2Int(wKekkabuff2(1))
                                                .henkan = "0"
                                                .tokubarai = "0"
                                            End With
                                        End If
                                    End If
                                Next
                            End If
                        End If

                        ' This is the same two-pass compaction, here over 30 slots.
                        i = 0
                        For wIcnt = 1 To UBound(wOddsInfo2RT)
                            If wOddsInfo2RT(wIcnt).kaime <> "" Then
                                i = i + 1
                            End If
                        Next

                        ReDim wOddsInfo(i)

                        i = 0
                        For wIcnt = 1 To UBound(wOddsInfo2RT)
                            If wOddsInfo2RT(wIcnt).kaime <> "" Then
                                i = i + 1
                                wOddsInfo(i) = wOddsInfo2RT(wIcnt)
                            End If
                        Next
                    End If
                ' Bet type 4 lists each unordered pair once, with the smaller boat first, and
                ' places it in a slot given by Get2RFPos.
                Case 4
                    '2車複
                    If wKonyuOdds4 <> "" OrElse wOdds4 <> "" Then
                        ' Six boats give 6 × 5 / 2 = 15 unordered pairs, held at indexes 1 to 15.
                        Dim wOddsInfo2RF(15) As BoatRaceCom.OddsCom.OddsStruct

                        'オッズをセット
                        Dim wMaxKyosoSu As Integer
                        Dim wMaxKyosoSu2 As Integer
                        Dim j As Integer
                        wMaxKyosoSu = BoatRaceInfo.GetMaxKyosoSu()
                        ' The inner loop starts at i + 1, so the last outer pass runs no inner
                        ' iterations.
                        For i = 1 To wMaxKyosoSu
                            wMaxKyosoSu2 = BoatRaceInfo.GetMaxKyosoSu()
                            ' Starting j at i + 1 lists each pair once with the smaller boat
                            ' first, so a kaime reads 2-5, never 5-2.
                            For j = i + 1 To wMaxKyosoSu2
                                ' Because of where the inner loop starts, every pair that reaches
                                ' this test already has i < j.
                                If i < j Then
                                    ' Get2RFPos must give each ascending pair its own slot from 1
                                    ' to 15. If two pairs shared a slot, the later one would
                                    ' overwrite the earlier one and the result would be shorter.
                                    wIcnt = BoatRaceInfo.Get2RFPos(i, j)
                                    wPos = (wIcnt - 1) * BoatRaceInfo.GetMaxOddsKeta() + 1
                                    wKonyuOdds = Mid(wKonyuOdds4, wPos, BoatRaceInfo.GetMaxOddsKeta())
                                    wOdds = Mid(wOdds4, wPos, BoatRaceInfo.GetMaxOddsKeta())
                                    With wOddsInfo2RF(wIcnt)
                                        ' kaime lists the smaller boat first, so character 1 holds
                                        ' the lower boat and character 3 the higher.
                                        .kaime = i.ToString & "-" & j.ToString
                                        If IsNumeric(wKonyuOdds) Then .konyuOdds = CDec(wKonyuOdds) / 10
                                        If IsNumeric(wOdds) Then .odds = CDec(wOdds) / 10
                                        .haraimodoshiUnit = 0
                                        .henkan = "0"
                                        .tokubarai = "0"
                                    End With
                                End If
                            Next
                        Next

                        '的中していたら払戻金付加
                        If wKakuteiFlg = 1 AndAlso wHatsubaiFlg4 = "1" Then
                            ' The payout priority is the same as for the other bet types that
                            ' require the sold flag.
                            If wFuseiritsuFlg4 = "1" Then
                                'オッズ不成立
                                For i = 1 To UBound(wOddsInfo2RF)
                                    With wOddsInfo2RF(i)
                                        .haraimodoshiUnit = 100
                                        .henkan = "1"
                                        .tokubarai = "0"
                                    End With
                                Next
                            ElseIf wTokubaraiFlg4 = "1" Then
                                '特払い
                                For i = 1 To UBound(wOddsInfo2RF)
                                    With wOddsInfo2RF(i)
                                        .haraimodoshiUnit = 70
                                        .henkan = "0"
                                        .tokubarai = "1"
                                    End With
                                Next
                            Else
                                If wHenkan.Trim <> "" Then
                                    '返還艇あり
                                    For i = 1 To UBound(wOddsInfo2RF)
                                        With wOddsInfo2RF(i)
                                            ' The pair is refunded if either of its boats was
                                            ' returned.
                                            If InStr(wHenkan, Mid(wOddsInfo2RF(i).kaime, 1, 1), CompareMethod.Text) <> 0 _
                                            OrElse InStr(wHenkan, Mid(wOddsInfo2RF(i).kaime, 3, 1), CompareMethod.Text) <> 0 Then
                                                .haraimodoshiUnit = 100
                                                .henkan = "1"
                                                .tokubarai = "0"
                                            End If
                                        End With
                                    Next
                                End If
                                '払戻金セット
                                wKekkaBuff = Split(wKekka4, "/")
                                For i = 0 To UBound(wKekkaBuff)
                                    wKekkabuff2 = Split(wKekkaBuff(i), ":")
                                    If UBound(wKekkabuff2) >= 1 Then
                                        '馬番
                                        If IsNumeric(Mid(wKekkabuff2(0), 1, 1)) AndAlso _
                                            IsNumeric(Mid(wKekkabuff2(0), 3, 1)) Then
                                            ' The two boats are passed in the order written in the
                                            ' result entry. The generation loop filled slots only
                                            ' for ascending pairs, so an entry written high to low
                                            ' depends on Get2RFPos mapping it to the same slot.
                                            wIcnt = BoatRaceInfo.Get2RFPos(CInt(Mid(wKekkabuff2(0), 1, 1)), CInt(Mid(wKekkabuff2(0), 3, 1)))
                                            With wOddsInfo2RF(wIcnt)
                                                .haraimodoshiUnit = str2Int(wKekkabuff2(1))
                                                .henkan = "0"
                                                .tokubarai = "0"
                                            End With
                                        End If
                                    End If
                                Next
                            End If
                        End If

                        ' This is the same two-pass compaction, here over 15 slots.
                        i = 0
                        For wIcnt = 1 To UBound(wOddsInfo2RF)
                            If wOddsInfo2RF(wIcnt).kaime <> "" Then
                                i = i + 1
                            End If
                        Next

                        ReDim wOddsInfo(i)

                        i = 0
                        For wIcnt = 1 To UBound(wOddsInfo2RF)
                            If wOddsInfo2RF(wIcnt).kaime <> "" Then
                                i = i + 1
                                wOddsInfo(i) = wOddsInfo2RF(wIcnt)
                            End If
                        Next
                    End If
                ' Bet type 5 builds the same ascending pairs as bet type 4, but it reads the
                ' columns numbered 5 and places the pairs with GetKakuRFPos.
                Case 5
                    '拡連
                    If wKonyuOdds5 <> "" OrElse wOdds5 <> "" Then
                        ' This uses the same 15-pair layout as the unordered two-boat type, but
                        ' addressed through GetKakuRFPos.
                        Dim wOddsInfoKR(15) As BoatRaceCom.OddsCom.OddsStruct

                        'オッズをセット
                        Dim wMaxKyosoSu As Integer
                        Dim wMaxKyosoSu2 As Integer
                        Dim j As Integer
                        wMaxKyosoSu = BoatRaceInfo.GetMaxKyosoSu()
                        For i = 1 To wMaxKyosoSu
                            wMaxKyosoSu2 = BoatRaceInfo.GetMaxKyosoSu()
                            For j = i + 1 To wMaxKyosoSu2
                                If i < j Then
                                    ' GetKakuRFPos must likewise keep every ascending pair inside
                                    ' indexes 1 to 15, with no two pairs sharing a slot.
                                    wIcnt = BoatRaceInfo.GetKakuRFPos(i, j)
                                    wPos = (wIcnt - 1) * BoatRaceInfo.GetMaxOddsKeta() + 1
                                    wKonyuOdds = Mid(wKonyuOdds5, wPos, BoatRaceInfo.GetMaxOddsKeta())
                                    wOdds = Mid(wOdds5, wPos, BoatRaceInfo.GetMaxOddsKeta())
                                    With wOddsInfoKR(wIcnt)
                                        .kaime = i.ToString & "-" & j.ToString
                                        If IsNumeric(wKonyuOdds) Then .konyuOdds = CDec(wKonyuOdds) / 10
                                        If IsNumeric(wOdds) Then .odds = CDec(wOdds) / 10
                                        .haraimodoshiUnit = 0
                                        .henkan = "0"
                                        .tokubarai = "0"
                                    End With
                                End If
                            Next
                        Next

                        '的中していたら払戻金付加
                        If wKakuteiFlg = 1 Then
                            ' For this bet type the sold flag gates only the cancelled-pool
                            ' branch. The special-payout and result branches run whenever the race
                            ' is confirmed, unlike types 1 to 4 and 6.
                            If wFuseiritsuFlg5 = "1" AndAlso wHatsubaiFlg5 = "1" Then
                                'オッズ不成立
                                For i = 1 To UBound(wOddsInfoKR)
                                    ' This branch runs only when fuseiritsuFlg5 and hatsubaiFlg5
                                    ' are both "1".
                                    With wOddsInfoKR(i)
                                        .haraimodoshiUnit = 100
                                        .henkan = "1"
                                        .tokubarai = "0"
                                    End With
                                Next
                            ElseIf wTokubaraiFlg5 = "1" Then
                                '特払い
                                For i = 1 To UBound(wOddsInfoKR)
                                    ' This branch runs whenever the race is confirmed and
                                    ' tokubaraiFlg5 is "1", even if hatsubaiFlg5 is not "1".
                                    With wOddsInfoKR(i)
                                        .haraimodoshiUnit = 70
                                        .henkan = "0"
                                        .tokubarai = "1"
                                    End With
                                Next
                            Else
                                ' With neither of those branches taken, returned boats and listed
                                ' results are applied as in bet type 4.
                                If wHenkan.Trim <> "" Then
                                    '返還艇あり
                                    For i = 1 To UBound(wOddsInfoKR)
                                        With wOddsInfoKR(i)
                                            If InStr(wHenkan, Mid(wOddsInfoKR(i).kaime, 1, 1), CompareMethod.Text) <> 0 _
                                            OrElse InStr(wHenkan, Mid(wOddsInfoKR(i).kaime, 3, 1), CompareMethod.Text) <> 0 Then
                                                .haraimodoshiUnit = 100
                                                .henkan = "1"
                                                .tokubarai = "0"
                                            End If
                                        End With
                                    Next
                                End If
                                '払戻金セット
                                wKekkaBuff = Split(wKekka5, "/")
                                For i = 0 To UBound(wKekkaBuff)
                                    wKekkabuff2 = Split(wKekkaBuff(i), ":")
                                    If UBound(wKekkabuff2) >= 1 Then
                                        '馬番
                                        If IsNumeric(Mid(wKekkabuff2(0), 1, 1)) AndAlso _
                                            IsNumeric(Mid(wKekkabuff2(0), 3, 1)) Then
                                            ' As in bet type 4, characters 1 and 3 of the entry
                                            ' name the two boats, passed in the order written.
                                            wIcnt = BoatRaceInfo.GetKakuRFPos(CInt(Mid(wKekkabuff2(0), 1, 1)), CInt(Mid(wKekkabuff2(0), 3, 1)))
                                            With wOddsInfoKR(wIcnt)
                                                .haraimodoshiUnit = str2Int(wKekkabuff2(1))
                                                .henkan = "0"
                                                .tokubarai = "0"
                                            End With
                                        End If
                                    End If
                                Next
                            End If
                        End If

                        ' This is the same two-pass compaction over the 15 pair slots.
                        i = 0
                        For wIcnt = 1 To UBound(wOddsInfoKR)
                            If wOddsInfoKR(wIcnt).kaime <> "" Then
                                i = i + 1
                            End If
                        Next

                        ReDim wOddsInfo(i)

                        i = 0
                        For wIcnt = 1 To UBound(wOddsInfoKR)
                            If wOddsInfoKR(wIcnt).kaime <> "" Then
                                i = i + 1
                                wOddsInfo(i) = wOddsInfoKR(wIcnt)
                            End If
                        Next
                    End If
                ' Bet type 6 orders three distinct boats, and Get3RTPos gives each ordering its
                ' slot.
                Case 6
                    '3連単
                    If wKonyuOdds6 <> "" OrElse wOdds6 <> "" Then
                        ' Six boats give 6 × 5 × 4 = 120 ordered triples, held at indexes 1 to
                        ' 120.
                        Dim wOddsInfo3RT(120) As BoatRaceCom.OddsCom.OddsStruct

                        'オッズをセット
                        Dim wMaxKyosoSu As Integer
                        Dim wMaxKyosoSu2 As Integer
                        Dim wMaxKyosoSu3 As Integer
                        Dim j As Integer
                        Dim k As Integer
                        wMaxKyosoSu = BoatRaceInfo.GetMaxKyosoSu()
                        For i = 1 To wMaxKyosoSu
                            wMaxKyosoSu2 = BoatRaceInfo.GetMaxKyosoSu()
                            For j = 1 To wMaxKyosoSu2
                                ' Testing i <> j before the third loop skips the whole k loop for
                                ' the six pairs that repeat a boat.
                                If i <> j Then
                                    ' The bound for the third boat is fetched again for each valid
                                    ' pair.
                                    wMaxKyosoSu3 = BoatRaceInfo.GetMaxKyosoSu()
                                    For k = 1 To wMaxKyosoSu3
                                        ' The three boats must be distinct. Every ordering of the
                                        ' same three boats is a separate combination.
                                        If i <> k AndAlso j <> k Then
                                            ' Get3RTPos must give each of the 120 ordered triples
                                            ' its own slot. If two triples shared a slot, the
                                            ' later one would overwrite the earlier one and the
                                            ' result would be shorter.
                                            wIcnt = BoatRaceInfo.Get3RTPos(i, j, k)
                                            wPos = (wIcnt - 1) * BoatRaceInfo.GetMaxOddsKeta() + 1
                                            wKonyuOdds = Mid(wKonyuOdds6, wPos, BoatRaceInfo.GetMaxOddsKeta())
                                            wOdds = Mid(wOdds6, wPos, BoatRaceInfo.GetMaxOddsKeta())
                                            With wOddsInfo3RT(wIcnt)
                                                ' The three single-digit boats land at characters 1,
                                                ' 3 and 5 of kaime.
                                                .kaime = i.ToString & "-" & j.ToString & "-" & k.ToString
                                                If IsNumeric(wKonyuOdds) Then .konyuOdds = CDec(wKonyuOdds) / 10
                                                If IsNumeric(wOdds) Then .odds = CDec(wOdds) / 10
                                                .haraimodoshiUnit = 0
                                                .henkan = "0"
                                                .tokubarai = "0"
                                            End With
                                        End If
                                    Next
                                End If
                            Next
                        Next

                        '的中していたら払戻金付加
                        If wKakuteiFlg = 1 AndAlso wHatsubaiFlg6 = "1" Then
                            ' Bet type 6 requires both the confirmed flag and the sold flag, and
                            ' then applies the cancelled pool, the special payout, or returned
                            ' boats with listed results.
                            If wFuseiritsuFlg6 = "1" Then
                                'オッズ不成立
                                For i = 1 To UBound(wOddsInfo3RT)
                                    With wOddsInfo3RT(i)
                                        .haraimodoshiUnit = 100
                                        .henkan = "1"
                                        .tokubarai = "0"
                                    End With
                                Next
                            ElseIf wTokubaraiFlg6 = "1" Then
                                '特払い
                                For i = 1 To UBound(wOddsInfo3RT)
                                    With wOddsInfo3RT(i)
                                        .haraimodoshiUnit = 70
                                        .henkan = "0"
                                        .tokubarai = "1"
                                    End With
                                Next
                            Else
                                If wHenkan.Trim <> "" Then
                                    '返還艇あり
                                    For i = 1 To UBound(wOddsInfo3RT)
                                        With wOddsInfo3RT(i)
                                            ' Characters 1, 3 and 5 of "i-j-k" hold the three
                                            ' boats. Any one returned boat refunds the whole
                                            ' combination.
                                            If InStr(wHenkan, Mid(wOddsInfo3RT(i).kaime, 1, 1), CompareMethod.Text) <> 0 _
                                            OrElse InStr(wHenkan, Mid(wOddsInfo3RT(i).kaime, 3, 1), CompareMethod.Text) <> 0 _
                                            OrElse InStr(wHenkan, Mid(wOddsInfo3RT(i).kaime, 5, 1), CompareMethod.Text) <> 0 Then
                                                .haraimodoshiUnit = 100
                                                .henkan = "1"
                                                .tokubarai = "0"
                                            End If
                                        End With
                                    Next
                                End If
                                '払戻金セット
                                wKekkaBuff = Split(wKekka6, "/")
                                For i = 0 To UBound(wKekkaBuff)
                                    wKekkabuff2 = Split(wKekkaBuff(i), ":")
                                    If UBound(wKekkabuff2) >= 1 Then
                                        '馬番
                                        If IsNumeric(Mid(wKekkabuff2(0), 1, 1)) AndAlso _
                                            IsNumeric(Mid(wKekkabuff2(0), 3, 1)) AndAlso _
                                            IsNumeric(Mid(wKekkabuff2(0), 5, 1)) Then
                                            ' All three digits must be numeric. For example,
                                            ' "1-4-2:5430" resolves Get3RTPos(1, 4, 2) and gives
                                            ' that slot a unit of 5430.
                                            wIcnt = BoatRaceInfo.Get3RTPos(CInt(Mid(wKekkabuff2(0), 1, 1)), CInt(Mid(wKekkabuff2(0), 3, 1)), CInt(Mid(wKekkabuff2(0), 5, 1)))
                                            With wOddsInfo3RT(wIcnt)
                                                .haraimodoshiUnit = str2Int(wKekkabuff2(1))
                                                .henkan = "0"
                                                .tokubarai = "0"
                                            End With
                                        End If
                                    End If
                                Next
                            End If
                        End If

                        ' This is the same two-pass compaction, here over 120 slots.
                        i = 0
                        For wIcnt = 1 To UBound(wOddsInfo3RT)
                            If wOddsInfo3RT(wIcnt).kaime <> "" Then
                                i = i + 1
                            End If
                        Next

                        ReDim wOddsInfo(i)

                        i = 0
                        For wIcnt = 1 To UBound(wOddsInfo3RT)
                            If wOddsInfo3RT(wIcnt).kaime <> "" Then
                                i = i + 1
                                wOddsInfo(i) = wOddsInfo3RT(wIcnt)
                            End If
                        Next
                    End If
                ' Bet type 7 lists each set of three boats once, and Get3RFPos gives each set its
                ' slot.
                Case 7
                    '3連複
                    If wKonyuOdds7 <> "" OrElse wOdds7 <> "" Then
                        ' There are 120 / 6 = 20 unordered triples, held at indexes 1 to 20.
                        Dim wOddsInfo3RF(20) As BoatRaceCom.OddsCom.OddsStruct

                        'オッズをセット
                        Dim wMaxKyosoSu As Integer
                        Dim wMaxKyosoSu2 As Integer
                        Dim wMaxKyosoSu3 As Integer
                        Dim j As Integer
                        Dim k As Integer
                        wMaxKyosoSu = BoatRaceInfo.GetMaxKyosoSu()
                        For i = 1 To wMaxKyosoSu
                            wMaxKyosoSu2 = BoatRaceInfo.GetMaxKyosoSu()
                            For j = 1 To wMaxKyosoSu2
                                ' Requiring i < j < k lists each set of three boats once, in
                                ' ascending order, for example 1-3-6.
                                If i < j Then
                                    ' The bound for the third boat is read only for pairs with i <
                                    ' j.
                                    wMaxKyosoSu3 = BoatRaceInfo.GetMaxKyosoSu()
                                    For k = 1 To wMaxKyosoSu3
                                        ' k must be greater than j, so for i = 1 and j = 2 the
                                        ' loop yields 1-2-3 through 1-2-6.
                                        If j < k Then
                                            ' Get3RFPos must place the 20 ascending triples in
                                            ' indexes 1 to 20, one per slot.
                                            wIcnt = BoatRaceInfo.Get3RFPos(i, j, k)
                                            wPos = (wIcnt - 1) * BoatRaceInfo.GetMaxOddsKeta() + 1
                                            wKonyuOdds = Mid(wKonyuOdds7, wPos, BoatRaceInfo.GetMaxOddsKeta())
                                            wOdds = Mid(wOdds7, wPos, BoatRaceInfo.GetMaxOddsKeta())
                                            With wOddsInfo3RF(wIcnt)
                                                ' kaime holds the triple in ascending order, with
                                                ' the boats at characters 1, 3 and 5.
                                                .kaime = i.ToString & "-" & j.ToString & "-" & k.ToString
                                                If IsNumeric(wKonyuOdds) Then .konyuOdds = CDec(wKonyuOdds) / 10
                                                If IsNumeric(wOdds) Then .odds = CDec(wOdds) / 10
                                                .haraimodoshiUnit = 0
                                                .henkan = "0"
                                                .tokubarai = "0"
                                            End With
                                        End If
                                    Next
                                End If
                            Next
                        Next

                        '的中していたら払戻金付加
                        If wKakuteiFlg = 1 Then
                            ' As with bet type 5, the sold flag gates only the cancelled-pool
                            ' branch. Special payout and results apply whenever kakuteiFlg is 1.
                            If wFuseiritsuFlg7 = "1" AndAlso wHatsubaiFlg7 = "1" Then
                                'オッズ不成立
                                For i = 1 To UBound(wOddsInfo3RF)
                                    ' As in bet type 5, the cancelled-pool refund requires
                                    ' fuseiritsuFlg7 and hatsubaiFlg7 to both be "1".
                                    With wOddsInfo3RF(i)
                                        .haraimodoshiUnit = 100
                                        .henkan = "1"
                                        .tokubarai = "0"
                                    End With
                                Next
                            ElseIf wTokubaraiFlg7 = "1" Then
                                '特払い
                                For i = 1 To UBound(wOddsInfo3RF)
                                    With wOddsInfo3RF(i)
                                        .haraimodoshiUnit = 70
                                        .henkan = "0"
                                        .tokubarai = "1"
                                    End With
                                Next
                            Else
                                If wHenkan.Trim <> "" Then
                                    '返還艇あり
                                    For i = 1 To UBound(wOddsInfo3RF)
                                        With wOddsInfo3RF(i)
                                            If InStr(wHenkan, Mid(wOddsInfo3RF(i).kaime, 1, 1), CompareMethod.Text) <> 0 _
                                            OrElse InStr(wHenkan, Mid(wOddsInfo3RF(i).kaime, 3, 1), CompareMethod.Text) <> 0 _
                                            OrElse InStr(wHenkan, Mid(wOddsInfo3RF(i).kaime, 5, 1), CompareMethod.Text) <> 0 Then
                                                .haraimodoshiUnit = 100
                                                .henkan = "1"
                                                .tokubarai = "0"
                                            End If
                                        End With
                                    Next
                                End If
                                '払戻金セット
                                wKekkaBuff = Split(wKekka7, "/")
                                For i = 0 To UBound(wKekkaBuff)
                                    wKekkabuff2 = Split(wKekkaBuff(i), ":")
                                    If UBound(wKekkabuff2) >= 1 Then
                                        '馬番
                                        If IsNumeric(Mid(wKekkabuff2(0), 1, 1)) AndAlso _
                                            IsNumeric(Mid(wKekkabuff2(0), 3, 1)) AndAlso _
                                            IsNumeric(Mid(wKekkabuff2(0), 5, 1)) Then
                                            ' The three boats are passed in the order written in
                                            ' the result entry. The generation loop filled only
                                            ' ascending triples.
                                            wIcnt = BoatRaceInfo.Get3RFPos(CInt(Mid(wKekkabuff2(0), 1, 1)), CInt(Mid(wKekkabuff2(0), 3, 1)), CInt(Mid(wKekkabuff2(0), 5, 1)))
                                            With wOddsInfo3RF(wIcnt)
                                                .haraimodoshiUnit = str2Int(wKekkabuff2(1))
                                                .henkan = "0"
                                                .tokubarai = "0"
                                            End With
                                        End If
                                    End If
                                Next
                            End If
                        End If

                        ' This is the same two-pass compaction over the 20 triple slots.
                        i = 0
                        For wIcnt = 1 To UBound(wOddsInfo3RF)
                            If wOddsInfo3RF(wIcnt).kaime <> "" Then
                                i = i + 1
                            End If
                        Next

                        ReDim wOddsInfo(i)

                        i = 0
                        For wIcnt = 1 To UBound(wOddsInfo3RF)
                            If wOddsInfo3RF(wIcnt).kaime <> "" Then
                                i = i + 1
                                wOddsInfo(i) = wOddsInfo3RF(wIcnt)
                            End If
                        Next
                    End If
            End Select

            'ソート指定が降順なら降順に並び替える
            If pSort = 1 Then '1が降順
                ' UBound is converted to Boolean here. Zero means only the unused index 0 exists,
                ' so an empty result is not sorted. Sorting breaks the slot-number indexing, so
                ' callers that look entries up by position must pass pSort = 0.
                If UBound(wOddsInfo) Then wOddsInfo = AppProgramAdmin.OddsCom.GetSortOdds(2, wOddsInfo)
            End If

        Catch ex As Exception
            ' Exceptions are logged and swallowed. wOddsInfo is replaced only after a bet type's
            ' list is complete. A failure while parsing therefore returns the single-element empty
            ' result, and a failure in the sort returns the unsorted list.
            Exception_Shori(ex)
        End Try

        ' The caller receives either the one-element no-data array or the compacted list, sorted
        ' if requested, with entries starting at index 1.
        Return wOddsInfo
    End Function

    ''' <summary>
    ''' 買い目情報をデータベースから取得する
    ''' </summary>
    ''' <param name="pKaisaibi">開催日</param>
    ''' <param name="pKaijyoNo">開催場所番号</param>
    ''' <param name="pRaceNo">レース番号</param>
    ''' <returns>買い目情報</returns>
    Public Function GetKaime(ByVal pKaisaibi As String, ByVal pKaijyoNo As String, ByVal pRaceNo As String) As BoatRaceCom.KaimeCom.KaimeStruct()
        ' Returns one entry per stored bet of the race at indexes 1 to n, in the SQL order:
        ' purchase odds, then bet type, then combination. Index 0 is unused, and an empty table
        ' leaves only that element. Each entry takes its current odds, payout unit and refund flag
        ' from the matching GetOddsInfo slot.
        Dim wRes() As BoatRaceCom.KaimeCom.KaimeStruct = {}
        ' As in GetOddsInfo, a single element makes UBound = 0 mean that no bets were read.
        ReDim wRes(0)

        ' OverflowException is caught before the general handler, so it gets its own recovery and
        ' is not passed to Exception_Shori.
        Try
            ' There is one array per bet type, each indexed by slot number exactly as GetOddsInfo
            ' built it.
            Dim wOdds1() As BoatRaceCom.OddsCom.OddsStruct
            Dim wOdds2() As BoatRaceCom.OddsCom.OddsStruct
            Dim wOdds3() As BoatRaceCom.OddsCom.OddsStruct
            Dim wOdds4() As BoatRaceCom.OddsCom.OddsStruct
            Dim wOdds5() As BoatRaceCom.OddsCom.OddsStruct
            Dim wOdds6() As BoatRaceCom.OddsCom.OddsStruct
            Dim wOdds7() As BoatRaceCom.OddsCom.OddsStruct

            ' Sort mode 0 keeps each array in slot order. The lookups below index these arrays by
            ' the same slot numbers that Get2RTPos and the other position helpers return. A sorted
            ' array would make every odds and payout lookup read the wrong combination.
            wOdds1 = GetOddsInfo(pKaisaibi, pKaijyoNo, pRaceNo, 1, 0) '0は降順でなく昇順
            ' Each call is independent. A bet type with no odds yields a one-element array.
            wOdds2 = GetOddsInfo(pKaisaibi, pKaijyoNo, pRaceNo, 2, 0)
            wOdds3 = GetOddsInfo(pKaisaibi, pKaijyoNo, pRaceNo, 3, 0)
            wOdds4 = GetOddsInfo(pKaisaibi, pKaijyoNo, pRaceNo, 4, 0)
            wOdds5 = GetOddsInfo(pKaisaibi, pKaijyoNo, pRaceNo, 5, 0)
            wOdds6 = GetOddsInfo(pKaisaibi, pKaijyoNo, pRaceNo, 6, 0)
            ' Each call reopens the database and reads the same race row again, so seven race
            ' queries run before the bets are read.
            wOdds7 = GetOddsInfo(pKaisaibi, pKaijyoNo, pRaceNo, 7, 0)

            Dim sql As String

            ' The query reads every stored bet for the race identified by the three parameters.
            sql = "SELECT * FROM Kaime"
            sql = sql & " WHERE Kaime.kaisaibi=@kaisaibi"
            sql = sql & " AND Kaime.kaijyoNo=@kaijyoNo"
            sql = sql & " AND Kaime.raceNo=@raceNo"
            ' Sorting by konyuOdds first groups bets by the odds stored with them; bet type and
            ' then combination break ties.
            sql = sql & " ORDER BY Kaime.konyuOdds ASC,Kaime.kachishiki ASC,Kaime.kaime ASC"

            ' Resetting here leaves only index 0 if the query throws before the array is sized.
            ReDim wRes(0)
            ' wIcnt holds the slot number used to read the bet type's odds array.
            Dim wIcnt As Integer
            ' wIcnt2 is the output index. It starts at 0 so that the first row goes to index 1.
            Dim wIcnt2 As Integer = 0
            ' This takes another connection from GetConnectDB, after the seven that were opened
            ' and disposed inside GetOddsInfo.
            Using connection As SQLite.SQLiteConnection = DBManager.GetConnectDB()
                Using cmd As New SQLite.SQLiteDataAdapter(sql.ToString, connection)
                    cmd.SelectCommand.Parameters.AddWithValue("@kaisaibi", pKaisaibi)
                    cmd.SelectCommand.Parameters.AddWithValue("@kaijyoNo", pKaijyoNo)
                    cmd.SelectCommand.Parameters.AddWithValue("@raceNo", pRaceNo)
                    Using db As New DataTable
                        ' Fill copies all of the race's bets into db before any row is processed.
                        cmd.Fill(db)

                        ' The array has one slot per row plus the unused index 0. wIcnt2 runs one
                        ' ahead of the row index.
                        ReDim wRes(db.Rows.Count)

                        ' Rows are read in the SQL order, so wRes keeps that order.
                        For i As Integer = 0 To db.Rows.Count - 1
                            ' Incrementing before use places row i at index i + 1.
                            wIcnt2 = wIcnt2 + 1
                            With wRes(wIcnt2)
                                ' noId is stored with its surrounding spaces trimmed.
                                .noId = Trim(db.Rows(i).Item("noId"))
                                ' kachishiki is taken directly from the row, and the Select Case
                                ' below reads the same column again.
                                .kachishiki = db.Rows(i).Item("kachishiki")
                                ' GetKachishikiMoji turns the bet type number into the label
                                ' stored in kachishikiMoji.
                                .kachishikiMoji = BoatRaceInfo.GetKachishikiMoji(.kachishiki)
                                ' kaime is trimmed so that its boat digits sit at characters 1, 3
                                ' and 5, where the position helpers read them.
                                .kaime = Trim(db.Rows(i).Item("kaime"))
                                ' A missing purchase odds is taken as 0, so any positive current
                                ' odds shows as risen.
                                If IsDBNull(db.Rows(i).Item("konyuOdds")) = False Then
                                    ' The stored odds go into choseimaeKonyuOdds, which is
                                    ' compared with the current odds at the end of the row.
                                    wRes(wIcnt2).choseimaeKonyuOdds = db.Rows(i).Item("konyuOdds")
                                Else
                                    wRes(wIcnt2).choseimaeKonyuOdds = 0
                                End If
                                ' A bet type outside 1 to 7 matches no case. It keeps zero odds,
                                ' zero payout and an unset refund flag.
                                Select Case db.Rows(i).Item("kachishiki")
                                    ' The case labels are text, so the bet type value is matched
                                    ' against the strings "1" to "7".
                                    Case "1"
                                        ' For single-boat types the boat number is the slot
                                        ' number, so bet "4" reads wOdds1(4).
                                        wIcnt = CInt(wRes(wIcnt2).kaime)
                                        ' Only odds, haraimodoshiUnit and henkan are copied. The
                                        ' konyuOdds and tokubarai that GetOddsInfo filled are not
                                        ' carried over.
                                        wRes(wIcnt2).odds = wOdds1(wIcnt).odds
                                        wRes(wIcnt2).haraimodoshiUnit = wOdds1(wIcnt).haraimodoshiUnit
                                        wRes(wIcnt2).henkan = wOdds1(wIcnt).henkan
                                    ' Bet type 2 uses the same direct boat-to-slot lookup as bet
                                    ' type 1.
                                    Case "2"
                                        wIcnt = CInt(wRes(wIcnt2).kaime)
                                        wRes(wIcnt2).odds = wOdds2(wIcnt).odds
                                        wRes(wIcnt2).haraimodoshiUnit = wOdds2(wIcnt).haraimodoshiUnit
                                        wRes(wIcnt2).henkan = wOdds2(wIcnt).henkan
                                    ' Bet type 3 resolves the ordered pair through Get2RTPos, the
                                    ' same helper that placed the entries of wOdds3.
                                    Case "3"
                                        ' Bet strings use the same "a-b" and "a-b-c" digit
                                        ' positions as the result strings, so the position helpers
                                        ' map them to the slot GetOddsInfo filled. If a bet type
                                        ' has no odds, its array holds only index 0 and this
                                        ' lookup throws. The exception ends the loop, and the rows
                                        ' filled so far are returned with later rows left empty.
                                        wIcnt = BoatRaceInfo.Get2RTPos(CInt(Mid(wRes(wIcnt2).kaime, 1, 1)), CInt(Mid(wRes(wIcnt2).kaime, 3, 1)))
                                        wRes(wIcnt2).odds = wOdds3(wIcnt).odds
                                        wRes(wIcnt2).haraimodoshiUnit = wOdds3(wIcnt).haraimodoshiUnit
                                        wRes(wIcnt2).henkan = wOdds3(wIcnt).henkan
                                    Case "4"
                                        ' Bet type 4 passes the two digits in the order stored in
                                        ' the bet, as GetOddsInfo does for results.
                                        wIcnt = BoatRaceInfo.Get2RFPos(CInt(Mid(wRes(wIcnt2).kaime, 1, 1)), CInt(Mid(wRes(wIcnt2).kaime, 3, 1)))
                                        wRes(wIcnt2).odds = wOdds4(wIcnt).odds
                                        wRes(wIcnt2).haraimodoshiUnit = wOdds4(wIcnt).haraimodoshiUnit
                                        wRes(wIcnt2).henkan = wOdds4(wIcnt).henkan
                                    Case "5"
                                        ' Bet type 5 uses GetKakuRFPos, which matches how wOdds5
                                        ' was slotted.
                                        wIcnt = BoatRaceInfo.GetKakuRFPos(CInt(Mid(wRes(wIcnt2).kaime, 1, 1)), CInt(Mid(wRes(wIcnt2).kaime, 3, 1)))
                                        wRes(wIcnt2).odds = wOdds5(wIcnt).odds
                                        wRes(wIcnt2).haraimodoshiUnit = wOdds5(wIcnt).haraimodoshiUnit
                                        wRes(wIcnt2).henkan = wOdds5(wIcnt).henkan
                                    Case "6"
                                        ' For bet type 6, a bet of "1-4-2" resolves Get3RTPos(1,
                                        ' 4, 2) and reads that slot of wOdds6.
                                        wIcnt = BoatRaceInfo.Get3RTPos(CInt(Mid(wRes(wIcnt2).kaime, 1, 1)), CInt(Mid(wRes(wIcnt2).kaime, 3, 1)), CInt(Mid(wRes(wIcnt2).kaime, 5, 1)))
                                        wRes(wIcnt2).odds = wOdds6(wIcnt).odds
                                        wRes(wIcnt2).haraimodoshiUnit = wOdds6(wIcnt).haraimodoshiUnit
                                        wRes(wIcnt2).henkan = wOdds6(wIcnt).henkan
                                    Case "7"
                                        ' Bet type 7 reads three digits through Get3RFPos to index
                                        ' wOdds7.
                                        wIcnt = BoatRaceInfo.Get3RFPos(CInt(Mid(wRes(wIcnt2).kaime, 1, 1)), CInt(Mid(wRes(wIcnt2).kaime, 3, 1)), CInt(Mid(wRes(wIcnt2).kaime, 5, 1)))
                                        wRes(wIcnt2).odds = wOdds7(wIcnt).odds
                                        wRes(wIcnt2).haraimodoshiUnit = wOdds7(wIcnt).haraimodoshiUnit
                                        wRes(wIcnt2).henkan = wOdds7(wIcnt).henkan
                                End Select
                                ' A null stake counts as 0, which gives a zero payout.
                                If IsDBNull(db.Rows(i).Item("toshiKin")) = False Then
                                    ' The toshiKin column fills konyuKin, which is the stake used
                                    ' in the payout below.
                                    .konyuKin = db.Rows(i).Item("toshiKin")
                                Else
                                    .konyuKin = 0
                                End If
                                ' haraimodoshiUnit is the payout per 100 staked. A unit of 450 on
                                ' a stake of 300 gives 1350, a refund unit of 100 returns the
                                ' stake exactly, and the special-payout unit of 70 on 1000 gives
                                ' 700.
                                .haraimodoshiKin = .haraimodoshiUnit * .konyuKin / 100
                                'オッズ比較
                                If wRes(wIcnt2).choseimaeKonyuOdds = wRes(wIcnt2).odds Then
                                    ' When the stored odds equal the current odds a dash is shown,
                                    ' for example 12.3 against 12.3.
                                    wRes(wIcnt2).oddsHendo = "－"
                                ElseIf wRes(wIcnt2).choseimaeKonyuOdds < wRes(wIcnt2).odds Then
                                    ' When the current odds are higher than the stored odds an up
                                    ' arrow is shown, for example 12.3 stored and 15.0 now.
                                    wRes(wIcnt2).oddsHendo = "↑"
                                Else
                                    ' The only remaining case, current odds lower than stored,
                                    ' shows a down arrow.
                                    wRes(wIcnt2).oddsHendo = "↓"
                                End If
                            End With
                        Next
                    End Using
                End Using
            End Using
        Catch ex As OverflowException

            ' On overflow, the money fields of every row are zeroed. The bet, odds and movement
            ' fields already set are kept.
            For i As Integer = 1 To UBound(wRes)
                ' Every row from 1 to UBound is cleared, including rows the loop had not yet
                ' reached.
                With wRes(i)
                    .konyuKin = 0
                    .haraimodoshiKin = 0
                    ' shushi, haraimodoshiYotei, kaishuritsuYotei and zentaiShushiYotei are not
                    ' set anywhere else in this function. They are zeroed here together with the
                    ' stake and the payout.
                    .shushi = 0
                    .haraimodoshiYotei = 0
                    .kaishuritsuYotei = 0
                    .zentaiShushiYotei = 0
                End With
            Next
        Catch ex As Exception
            ' Other exceptions are logged, and the partly filled array is returned.
            Exception_Shori(ex)
        End Try
        ' The caller receives the bets from index 1, or only index 0 when no bets were read.
        Return wRes
    End Function

End Module
