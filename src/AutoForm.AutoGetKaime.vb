Imports System.Data.SQLite

Partial Friend Class AutoForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the bet list for one race from the registry settings and the stored odds tables, then
    ''' converts, filters, sorts and trims it, and sizes the stakes. It writes the totals and the
    ''' bets into ShoriKaijyoInfo(pIndex).RaceInfo(raceNo) and stores the bets through RecordKaime.
    ''' pIndex selects the venue in ShoriKaijyoInfo. pRenpaiSu is used only by the geometric stake
    ''' mode and by AutoReCal.
    ''' </summary>
    Private Sub AutoGetKaime(ByVal pIndex As Integer, ByVal pKaisaibi As String, ByVal pKaijyoNo As String, ByVal pRaceNo As String, ByVal pRenpaiSu As Integer)

        Dim strSql As String
        Dim raceNoInt As Integer
        Dim poolKeiro As Integer
        ' kaime is 1-based throughout, and slot 0 is never a bet. UBound(kaime) = 0 therefore
        ' means no bets, and every loop starts at 1.
        Dim kaime() As BoatRaceCom.KaimeCom.KaimeStruct
        Dim setKaime As BoatRaceCom.KaimeCom.KaimeStruct
        Dim kaimeWork() As BoatRaceCom.KaimeCom.KaimeStruct
        ' konyuKin holds the sum of the final stakes, which is written to the race info.
        Dim konyuKin As Long
        ' aveKaishuritsu is reused. It is first the running sum of inverse odds in the return-rate
        ' trim, and later the sum for the plain average return rate.
        Dim aveKaishuritsu As Decimal
        Dim kaishuritsu As Long
        Dim minTansho As Decimal
        Dim fromNinki As Integer
        Dim toNinki As Integer
        Dim fromOdds As Decimal
        Dim toOdds As Decimal
        Dim funaKengen As String
        Dim i As Integer
        Dim oddsInfo_teiban1() As BoatRaceCom.OddsCom.OddsStruct
        Dim oddsInfo_teiban2() As BoatRaceCom.OddsCom.OddsStruct
        Dim oddsInfo_teiban3() As BoatRaceCom.OddsCom.OddsStruct
        Dim oddsInfo_teiban4() As BoatRaceCom.OddsCom.OddsStruct
        Dim oddsInfo_teiban5() As BoatRaceCom.OddsCom.OddsStruct
        Dim oddsInfo_teiban6() As BoatRaceCom.OddsCom.OddsStruct
        Dim oddsInfo_teiban7() As BoatRaceCom.OddsCom.OddsStruct
        Dim oddsInfo_teiban1Popular() As BoatRaceCom.OddsCom.OddsStruct
        Dim oddsInfo_teiban2Popular() As BoatRaceCom.OddsCom.OddsStruct
        Dim oddsInfo_teiban3Popular() As BoatRaceCom.OddsCom.OddsStruct
        Dim oddsInfo_teiban4Popular() As BoatRaceCom.OddsCom.OddsStruct
        Dim oddsInfo_teiban5Popular() As BoatRaceCom.OddsCom.OddsStruct
        Dim oddsInfo_teiban6Popular() As BoatRaceCom.OddsCom.OddsStruct
        Dim oddsInfo_teiban7Popular() As BoatRaceCom.OddsCom.OddsStruct
        Dim oddsInfoSyosai() As BoatRaceCom.OddsCom.OddsStruct
        Dim kachishikiMojiSyosai As String
        Dim j As Integer
        Dim n As Integer
        ' maxN is the last used index of kaime while bets are appended. Each method reloads it
        ' from UBound(kaime) before adding.
        Dim maxN As Integer
        ' minTanshoSyosai is not an odds value here. It is reused near the end as the payout
        ' factor (100 - autoChoseiPer) / 100.
        Dim minTanshoSyosai As Decimal
        Dim tenSu As Integer
        Dim cnt As Integer
        Dim aveKaishuritsuSyosai As Decimal
        ' reccnt is reused. It is a boat number in the nagashi settings and a race index in the
        ' loss loops.
        Dim reccnt As Integer
        Dim sortMax As Integer
        Dim maxRaceSu As Integer
        Dim funaKengenTeiban As String
        Dim teiban1 As Integer
        Dim teiban2 As Integer
        Dim teiban3 As Integer
        Dim sonkinAve As Long
        Dim riekiKin As Long
        Dim shikinHaibunGoukei As Long
        ' sonkinFrom holds a denwaShimekiri value and is compared as a string.
        Dim sonkinFrom As String
        Dim totalHonsenSonkinAve As Long
        Dim totalYosoSonkinAve As Long
        Dim teiban3f1 As Integer
        Dim teiban3f2 As Integer
        Dim teiban3f3 As Integer
        Dim teiban2f1 As Integer
        Dim teiban2f2 As Integer


        Try

            ' pRaceNo is converted implicitly, so a non-numeric value throws and ends the method
            ' in the outer Catch.
            raceNoInt = pRaceNo

            '********
            '***買い目計算# 
            '********

            ReDim kaime(0)
            ' Any bets stored earlier for this race are deleted before recalculation. This runs in
            ' its own transaction, so if a later step fails, the race keeps no stored bets.
            strSql = "DELETE from Kaime WHERE kaisaibi=@kaisaibi AND kaijyoNo=@kaijyoNo AND raceNo=@raceNo"
            ' The inner Try exists only so the semaphore is released in Finally on every path,
            ' including when the delete fails.
            Try
                ' Every Wait on the shared semaphore must be matched by the Release in Finally, or
                ' later database work in the program blocks.
                DBManager.semaphore.Wait()
                ' Each call opens its own connection and transaction, and the Using blocks dispose
                ' them before the semaphore is released.
                Using conn As SQLiteConnection = DBManager.GetConnectDB()
                    Using tran As SQLiteTransaction = conn.BeginTransaction()
                        Try
                            Using cmd As SQLiteCommand = conn.CreateCommand()
                                cmd.CommandText = strSql.ToString
                                cmd.Parameters.AddWithValue("@kaisaibi", pKaisaibi)
                                cmd.Parameters.AddWithValue("@kaijyoNo", pKaijyoNo)
                                cmd.Parameters.AddWithValue("@raceNo", pRaceNo)
                                cmd.ExecuteNonQuery()
                            End Using
                            tran.Commit()
                        Catch ex As Exception
                            ' Rollback undoes the delete before the error goes up to the outer
                            ' Catch, so the stored bets remain as they were.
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

            '***オッズ情報取得（順位→払戻１倍あたりの払戻し金額→オッズの大きいほう順）# 
            'オッズ情報作成
            oddsInfo_teiban1 = DBAccess.GetOddsInfo(pKaisaibi, pKaijyoNo, pRaceNo, 1, 0)
            oddsInfo_teiban2 = DBAccess.GetOddsInfo(pKaisaibi, pKaijyoNo, pRaceNo, 2, 0)
            oddsInfo_teiban3 = DBAccess.GetOddsInfo(pKaisaibi, pKaijyoNo, pRaceNo, 3, 0)
            oddsInfo_teiban4 = DBAccess.GetOddsInfo(pKaisaibi, pKaijyoNo, pRaceNo, 4, 0)
            oddsInfo_teiban5 = DBAccess.GetOddsInfo(pKaisaibi, pKaijyoNo, pRaceNo, 5, 0)
            oddsInfo_teiban6 = DBAccess.GetOddsInfo(pKaisaibi, pKaijyoNo, pRaceNo, 6, 0)
            oddsInfo_teiban7 = DBAccess.GetOddsInfo(pKaisaibi, pKaijyoNo, pRaceNo, 7, 0)
            '***オッズ情報取得（払戻１倍あたりの払戻し金額が小さい順番）# 
            oddsInfo_teiban1Popular = DBAccess.GetOddsInfo(pKaisaibi, pKaijyoNo, pRaceNo, 1, 1)
            oddsInfo_teiban2Popular = DBAccess.GetOddsInfo(pKaisaibi, pKaijyoNo, pRaceNo, 2, 1)
            oddsInfo_teiban3Popular = DBAccess.GetOddsInfo(pKaisaibi, pKaijyoNo, pRaceNo, 3, 1)
            oddsInfo_teiban4Popular = DBAccess.GetOddsInfo(pKaisaibi, pKaijyoNo, pRaceNo, 4, 1)
            oddsInfo_teiban5Popular = DBAccess.GetOddsInfo(pKaisaibi, pKaijyoNo, pRaceNo, 5, 1)
            oddsInfo_teiban6Popular = DBAccess.GetOddsInfo(pKaisaibi, pKaijyoNo, pRaceNo, 6, 1)
            oddsInfo_teiban7Popular = DBAccess.GetOddsInfo(pKaisaibi, pKaijyoNo, pRaceNo, 7, 1)
            ' Up to four independent setting groups, with registry suffixes 1 to 4, each add their
            ' own bets to the same list.
            For poolKeiro = 1 To 4
                '***人気で買い目
                If RegistryCom.GetCurrentUserRegistry(_AutoSetSubKey, "NinkiKaime" & poolKeiro, REG_INI_KAIME_NINKI_KAIME) = "1" Then
                    ' These registry values are converted implicitly. A non-numeric setting throws
                    ' here and ends the whole calculation in the outer Catch.
                    fromNinki = RegistryCom.GetCurrentUserRegistry(_AutoSetSubKey, "NinkiF" & poolKeiro, REG_INI_KAIME_NINKI_KAIME_NINKI_FROM)
                    toNinki = RegistryCom.GetCurrentUserRegistry(_AutoSetSubKey, "NinkiT" & poolKeiro, REG_INI_KAIME_NINKI_KAIME_NINKI_TO)
                    fromOdds = RegistryCom.GetCurrentUserRegistry(_AutoSetSubKey, "OddsF" & poolKeiro, REG_INI_KAIME_NINKI_KAIME_ODDS_FROM)
                    toOdds = RegistryCom.GetCurrentUserRegistry(_AutoSetSubKey, "OddsT" & poolKeiro, REG_INI_KAIME_NINKI_KAIME_ODDS_TO)
                    funaKengen = RegistryCom.GetCurrentUserRegistry(_AutoSetSubKey, "Funaken" & poolKeiro, REG_INI_KAIME_NINKI_KAIME_FUNAKEN)

                    ' Settings "0" to "6" pick tables 1 to 7. The bet type stored on each bet is
                    ' the table number as a string, one higher than the setting.
                    Select Case funaKengen
                        Case "0"
                            ' Clone gives this pool its own array, so nothing done to
                            ' oddsInfoSyosai reaches the cached table.
                            oddsInfoSyosai = CType(oddsInfo_teiban1Popular.Clone, BoatRaceCom.OddsCom.OddsStruct())
                            kachishikiMojiSyosai = "1"
                        Case "1"
                            oddsInfoSyosai = CType(oddsInfo_teiban2Popular.Clone, BoatRaceCom.OddsCom.OddsStruct())
                            kachishikiMojiSyosai = "2"
                        Case "2"
                            oddsInfoSyosai = CType(oddsInfo_teiban3Popular.Clone, BoatRaceCom.OddsCom.OddsStruct())
                            kachishikiMojiSyosai = "3"
                        Case "3"
                            oddsInfoSyosai = CType(oddsInfo_teiban4Popular.Clone, BoatRaceCom.OddsCom.OddsStruct())
                            kachishikiMojiSyosai = "4"
                        Case "4"
                            oddsInfoSyosai = CType(oddsInfo_teiban5Popular.Clone, BoatRaceCom.OddsCom.OddsStruct())
                            kachishikiMojiSyosai = "5"
                        Case "5"
                            oddsInfoSyosai = CType(oddsInfo_teiban6Popular.Clone, BoatRaceCom.OddsCom.OddsStruct())
                            kachishikiMojiSyosai = "6"
                        Case "6"
                            oddsInfoSyosai = CType(oddsInfo_teiban7Popular.Clone, BoatRaceCom.OddsCom.OddsStruct())
                            kachishikiMojiSyosai = "7"
                        Case Else
                            kachishikiMojiSyosai = ""
                            ' An unrecognized bet-type setting leaves the whole pool loop, so
                            ' later pools are skipped as well.
                            Exit For
                    End Select

                    ' Starting from the current count makes new bets follow those from earlier
                    ' pools and methods instead of overwriting them.
                    maxN = UBound(kaime)

                    For n = 1 To UBound(oddsInfoSyosai)

                        ' The Popular tables are ordered by smallest payout per unit, so index n
                        ' is the popularity rank. Both the rank and odds bounds are inclusive.
                        If fromNinki <= n AndAlso n <= toNinki Then
                            ' A row with an empty bet string is skipped, but the loop goes on to
                            ' the next rank.
                            If oddsInfoSyosai(n).kaime <> "" Then
                                ' Example: with ranks 1 to 3 and odds 2.0 to 10.0, a rank-2 bet at
                                ' 10.0 is added, and a rank-4 bet or one at 10.1 is not.
                                If oddsInfoSyosai(n).konyuOdds >= fromOdds AndAlso oddsInfoSyosai(n).konyuOdds <= toOdds Then
                                    maxN += 1
                                    ' The first bet replaces the placeholder array with ReDim
                                    ' kaime(1). Later bets grow it with Preserve, so bets from
                                    ' every pool and method accumulate. Nothing merges duplicates,
                                    ' so the same combination can appear more than once.
                                    If maxN = 1 Then
                                        ReDim kaime(1)
                                    Else
                                        ReDim Preserve kaime(maxN)
                                    End If
                                    With kaime(maxN)
                                        .kachishiki = kachishikiMojiSyosai
                                        .kachishikiMoji = BoatRaceInfo.GetKachishikiMoji(.kachishiki)
                                        .kaime = oddsInfoSyosai(n).kaime
                                        .choseimaeKonyuOdds = oddsInfoSyosai(n).konyuOdds
                                        .odds = oddsInfoSyosai(n).odds
                                        ' Each new bet starts with no odds change, a payout per
                                        ' unit of 0 and no conversion mark. The stake fields are
                                        ' not set here.
                                        .oddsHendo = "－"
                                        .haraimodoshiUnit = 0
                                        .henkan = ""
                                    End With
                                End If
                            End If
                        End If
                    Next n
                End If
            Next poolKeiro

            For poolKeiro = 1 To 4
                '＜＜オッズボーダーで買い目＞＞
                If RegistryCom.GetCurrentUserRegistry(_AutoSetSubKey, "OddsBorderKaime" & poolKeiro, REG_INI_KAIME_ODDS_BORDER_KAIME) = "1" Then
                    ' minTansho is the lowest purchase odds a bet may have to be added by this
                    ' pool.
                    minTansho = RegistryCom.GetCurrentUserRegistry(_AutoSetSubKey, "OddsBorderOdds" & poolKeiro, REG_INI_KAIME_ODDS_BORDER_KAIME_ODDS)
                    tenSu = RegistryCom.GetCurrentUserRegistry(_AutoSetSubKey, "OddsBorderTensu" & poolKeiro, REG_INI_KAIME_ODDS_BORDER_KAIME_TENSU)
                    funaKengen = RegistryCom.GetCurrentUserRegistry(_AutoSetSubKey, "OddsBorderFunaken" & poolKeiro, REG_INI_KAIME_ODDS_BORDER_KAIME_FUNAKEN)

                    Select Case funaKengen
                        Case "0"
                            oddsInfoSyosai = CType(oddsInfo_teiban1Popular.Clone, BoatRaceCom.OddsCom.OddsStruct())
                            kachishikiMojiSyosai = "1"
                        Case "1"
                            oddsInfoSyosai = CType(oddsInfo_teiban2Popular.Clone, BoatRaceCom.OddsCom.OddsStruct())
                            kachishikiMojiSyosai = "2"
                        Case "2"
                            oddsInfoSyosai = CType(oddsInfo_teiban3Popular.Clone, BoatRaceCom.OddsCom.OddsStruct())
                            kachishikiMojiSyosai = "3"
                        Case "3"
                            oddsInfoSyosai = CType(oddsInfo_teiban4Popular.Clone, BoatRaceCom.OddsCom.OddsStruct())
                            kachishikiMojiSyosai = "4"
                        Case "4"
                            oddsInfoSyosai = CType(oddsInfo_teiban5Popular.Clone, BoatRaceCom.OddsCom.OddsStruct())
                            kachishikiMojiSyosai = "5"
                        Case "5"
                            oddsInfoSyosai = CType(oddsInfo_teiban6Popular.Clone, BoatRaceCom.OddsCom.OddsStruct())
                            kachishikiMojiSyosai = "6"
                        Case "6"
                            oddsInfoSyosai = CType(oddsInfo_teiban7Popular.Clone, BoatRaceCom.OddsCom.OddsStruct())
                            kachishikiMojiSyosai = "7"
                        Case Else
                            ' As in the popularity pools, an unknown setting here also skips the
                            ' remaining border pools.
                            Exit For
                    End Select

                    maxN = UBound(kaime)
                    ' cnt is reset for each pool, so each pool's tenSu cap is counted separately.
                    cnt = 0
                    For n = 1 To UBound(oddsInfoSyosai)
                        If oddsInfoSyosai(n).kaime <> "" Then
                            ' Rows are visited in popularity order and the bound is inclusive.
                            ' Example: with tenSu 3 and minTansho 5.0, the three most popular bets
                            ' with odds of 5.0 or more are added.
                            If oddsInfoSyosai(n).konyuOdds >= minTansho Then
                                maxN += 1
                                If maxN = 1 Then
                                    ReDim kaime(1)
                                Else
                                    ReDim Preserve kaime(maxN)
                                End If
                                With kaime(maxN)
                                    .kachishiki = kachishikiMojiSyosai
                                    .kachishikiMoji = BoatRaceInfo.GetKachishikiMoji(.kachishiki)
                                    .kaime = oddsInfoSyosai(n).kaime
                                    .choseimaeKonyuOdds = oddsInfoSyosai(n).konyuOdds
                                    .odds = oddsInfoSyosai(n).odds
                                    .oddsHendo = "－"
                                    .haraimodoshiUnit = 0
                                    .henkan = ""
                                End With

                                ' tenSu caps how many bets this pool adds. The check runs after an
                                ' add, so a tenSu of 0 or less still adds one bet.
                                cnt = cnt + 1
                                If cnt >= tenSu Then
                                    Exit For
                                End If
                            End If
                        End If
                    Next n
                End If
            Next poolKeiro
            '＜＜ながし（3連単）で買い目＞＞
            If RegistryCom.GetCurrentUserRegistry(_AutoSetSubKey, "Nagashi3TKaime1", REG_INI_KAIME_NAGASHI_3T_KAIME) = "1" Then
                ' The stored boat setting is 0-based, and +1 turns it into a boat number from 1 to
                ' 6.
                reccnt = CInt(RegistryCom.GetCurrentUserRegistry(_AutoSetSubKey, "Nagashi3TTeiban1", REG_INI_KAIME_NAGASHI_3T_TEIBAN)) + 1

                ' This uses the 3T table in its stored order, not the Popular one, and applies no
                ' odds filter. Every row whose first-place boat matches is added.
                oddsInfoSyosai = CType(oddsInfo_teiban6.Clone, BoatRaceCom.OddsCom.OddsStruct())

                maxN = UBound(kaime)
                For n = 1 To UBound(oddsInfoSyosai)
                    ' Bet strings have the form "a-b-c", so characters 1, 3 and 5 are the boats in
                    ' first, second and third place. CDbl throws on an empty string, so every row
                    ' of the 3T table must hold a bet here.
                    If CDbl(Mid(oddsInfoSyosai(n).kaime, 1, 1)) = reccnt Then
                        maxN += 1
                        If maxN = 1 Then
                            ReDim kaime(1)
                        Else
                            ReDim Preserve kaime(maxN)
                        End If
                        With kaime(maxN)
                            .kachishiki = 6
                            .kachishikiMoji = BoatRaceInfo.GetKachishikiMoji(.kachishiki)
                            .kaime = oddsInfoSyosai(n).kaime
                            .choseimaeKonyuOdds = oddsInfoSyosai(n).konyuOdds
                            .odds = oddsInfoSyosai(n).odds
                            .oddsHendo = "－"
                            .haraimodoshiUnit = 0
                            .henkan = ""
                        End With
                    End If
                Next n
            End If

            ' The second and third settings repeat the first with the boat fixed in second or
            ' third place. They are checked separately, so with two of them on, a bet that
            ' satisfies both is added twice.
            If RegistryCom.GetCurrentUserRegistry(_AutoSetSubKey, "Nagashi3TKaime2", REG_INI_KAIME_NAGASHI_3T_KAIME) = "1" Then
                reccnt = CInt(RegistryCom.GetCurrentUserRegistry(_AutoSetSubKey, "Nagashi3TTeiban2", REG_INI_KAIME_NAGASHI_3T_TEIBAN)) + 1

                oddsInfoSyosai = CType(oddsInfo_teiban6.Clone, BoatRaceCom.OddsCom.OddsStruct())

                maxN = UBound(kaime)
                For n = 1 To UBound(oddsInfoSyosai)
                    ' Character 3 is the second-place boat.
                    If CDbl(Mid(oddsInfoSyosai(n).kaime, 3, 1)) = reccnt Then
                        maxN += 1
                        If maxN = 1 Then
                            ReDim kaime(1)
                        Else
                            ReDim Preserve kaime(maxN)
                        End If
                        With kaime(maxN)
                            .kachishiki = 6
                            .kachishikiMoji = BoatRaceInfo.GetKachishikiMoji(.kachishiki)
                            .kaime = oddsInfoSyosai(n).kaime
                            .choseimaeKonyuOdds = oddsInfoSyosai(n).konyuOdds
                            .odds = oddsInfoSyosai(n).odds
                            .oddsHendo = "－"
                            .haraimodoshiUnit = 0
                            .henkan = ""
                        End With
                    End If
                Next n
            End If

            If RegistryCom.GetCurrentUserRegistry(_AutoSetSubKey, "Nagashi3TKaime3", REG_INI_KAIME_NAGASHI_3T_KAIME) = "1" Then
                reccnt = CInt(RegistryCom.GetCurrentUserRegistry(_AutoSetSubKey, "Nagashi3TTeiban3", REG_INI_KAIME_NAGASHI_3T_TEIBAN)) + 1

                oddsInfoSyosai = CType(oddsInfo_teiban6.Clone, BoatRaceCom.OddsCom.OddsStruct())

                maxN = UBound(kaime)
                For n = 1 To UBound(oddsInfoSyosai)
                    ' Character 5 is the third-place boat.
                    If CDbl(Mid(oddsInfoSyosai(n).kaime, 5, 1)) = reccnt Then
                        maxN += 1
                        If maxN = 1 Then
                            ReDim kaime(1)
                        Else
                            ReDim Preserve kaime(maxN)
                        End If

                        With kaime(maxN)
                            .kachishiki = 6
                            .kachishikiMoji = BoatRaceInfo.GetKachishikiMoji(.kachishiki)
                            .kaime = oddsInfoSyosai(n).kaime
                            .choseimaeKonyuOdds = oddsInfoSyosai(n).konyuOdds
                            .odds = oddsInfoSyosai(n).odds
                            .oddsHendo = "－"
                            .haraimodoshiUnit = 0
                            .henkan = ""
                        End With
                    End If
                Next n
            End If

            '＜＜ながし（2連単）で買い目＞＞
            If RegistryCom.GetCurrentUserRegistry(_AutoSetSubKey, "Nagashi2TKaime1", REG_INI_KAIME_NAGASHI_2T_KAIME) = "1" Then
                reccnt = CInt(RegistryCom.GetCurrentUserRegistry(_AutoSetSubKey, "Nagashi2TTeiban1", REG_INI_KAIME_NAGASHI_2T_TEIBAN)) + 1

                ' The 2T table holds strings of the form "a-b", so character 1 is the first-place
                ' boat here. The second setting reads character 3, the second-place boat.
                oddsInfoSyosai = CType(oddsInfo_teiban3.Clone, BoatRaceCom.OddsCom.OddsStruct())

                maxN = UBound(kaime)
                For n = 1 To UBound(oddsInfoSyosai)
                    If CDbl(Mid(oddsInfoSyosai(n).kaime, 1, 1)) = reccnt Then
                        maxN += 1
                        If maxN = 1 Then
                            ReDim kaime(1)
                        Else
                            ReDim Preserve kaime(maxN)
                        End If
                        With kaime(maxN)
                            .kachishiki = 3
                            .kachishikiMoji = BoatRaceInfo.GetKachishikiMoji(.kachishiki)
                            .kaime = oddsInfoSyosai(n).kaime
                            .choseimaeKonyuOdds = oddsInfoSyosai(n).konyuOdds
                            .odds = oddsInfoSyosai(n).odds
                            .oddsHendo = "－"
                            .haraimodoshiUnit = 0
                            .henkan = ""
                        End With
                    End If
                Next n
            End If

            If RegistryCom.GetCurrentUserRegistry(_AutoSetSubKey, "Nagashi2TKaime2", REG_INI_KAIME_NAGASHI_2T_KAIME) = "1" Then
                reccnt = CInt(RegistryCom.GetCurrentUserRegistry(_AutoSetSubKey, "Nagashi2TTeiban2", REG_INI_KAIME_NAGASHI_2T_TEIBAN)) + 1

                oddsInfoSyosai = CType(oddsInfo_teiban3.Clone, BoatRaceCom.OddsCom.OddsStruct())

                maxN = UBound(kaime)
                For n = 1 To UBound(oddsInfoSyosai)
                    ' Character 3 is the second-place boat of a 2T bet. As with the 3T flows, an
                    ' empty bet string in the table makes CDbl throw.
                    If CDbl(Mid(oddsInfoSyosai(n).kaime, 3, 1)) = reccnt Then
                        maxN += 1
                        If maxN = 1 Then
                            ReDim kaime(1)
                        Else
                            ReDim Preserve kaime(maxN)
                        End If
                        With kaime(maxN)
                            .kachishiki = 3
                            .kachishikiMoji = BoatRaceInfo.GetKachishikiMoji(.kachishiki)
                            .kaime = oddsInfoSyosai(n).kaime
                            .choseimaeKonyuOdds = oddsInfoSyosai(n).konyuOdds
                            .odds = oddsInfoSyosai(n).odds
                            .oddsHendo = "－"
                            .haraimodoshiUnit = 0
                            .henkan = ""
                        End With
                    End If
                Next n
            End If

            '＜＜艇番固定で買い目作成（3連単→3連単）＞＞
            If RegistryCom.GetCurrentUserRegistry(_AutoSetSubKey, "TeibanKotei3TKaime1", REG_INI_KAIME_TEIBANKOTEI_3T_KAIME) = "1" Then
                ' Character k of this six-character flag string marks boat k. The triple loop
                ' takes every ordered triple of distinct marked boats; for example "110100" gives
                ' the six orders of boats 1, 2 and 4. The default "000000" adds nothing.
                funaKengenTeiban = RegistryCom.GetCurrentUserRegistry(_AutoSetSubKey, "TeibanKotei3TKaime1TeibanFlg", "000000")

                ' The 3T table is read here by position from Get3RTPos, not by matching bet
                ' strings.
                oddsInfoSyosai = CType(oddsInfo_teiban6.Clone, BoatRaceCom.OddsCom.OddsStruct())

                maxN = UBound(kaime)

                For teiban1 = 1 To 6
                    If Mid(funaKengenTeiban, teiban1, 1) = "1" Then
                        For teiban2 = 1 To 6
                            If teiban1 <> teiban2 Then
                                If Mid(funaKengenTeiban, teiban2, 1) = "1" Then
                                    For teiban3 = 1 To 6
                                        If teiban1 <> teiban3 AndAlso teiban2 <> teiban3 Then
                                            If Mid(funaKengenTeiban, teiban3, 1) = "1" Then
                                                ' n is reused as the table position, so the loop
                                                ' variable of the earlier flows is not needed here.
                                                n = BoatRaceInfo.Get3RTPos(teiban1, teiban2, teiban3)
                                                ' Positions past the table's upper bound are not
                                                ' used.
                                                If n <= UBound(oddsInfoSyosai) Then
                                                    maxN += 1
                                                    If maxN = 1 Then
                                                        ReDim kaime(1)
                                                    Else
                                                        ReDim Preserve kaime(maxN)
                                                    End If
                                                    With kaime(maxN)
                                                        .kachishiki = 6
                                                        .kachishikiMoji = BoatRaceInfo.GetKachishikiMoji(.kachishiki)
                                                        .kaime = oddsInfoSyosai(n).kaime
                                                        .choseimaeKonyuOdds = oddsInfoSyosai(n).konyuOdds
                                                        .odds = oddsInfoSyosai(n).odds
                                                        .oddsHendo = "－"
                                                        .haraimodoshiUnit = 0
                                                        .henkan = ""
                                                    End With
                                                End If
                                            End If
                                        End If
                                    Next teiban3
                                End If
                            End If
                        Next teiban2
                    End If
                Next teiban1
            End If

            '＜＜変換＞＞2連複→2連単
            Dim teiban2f1_1 As String
            Dim teiban2f1_2 As String
            ' Each 2F bet (kachishiki 4) is replaced by both orders, so "1=3" becomes "1-3" and
            ' "3-1". Their odds come from the 2T table. All other bets are copied unchanged and in
            ' order. Slot 0 of the work array stays unused, matching kaime.
            If RegistryCom.GetCurrentUserRegistry(_AutoSetSubKey, "Change2FTo2T", REG_INI_KAIME_CHANGE_2F_TO_2T) = "1" Then
                ' The work array is declared inside the If, so each run starts from a single
                ' unused slot 0.
                Dim kaimeWork_2ft3(0) As BoatRaceCom.KaimeCom.KaimeStruct
                Dim cnt_2ft3 As Integer
                cnt_2ft3 = 0

                maxN = UBound(kaime)
                For n = 1 To maxN
                    If kaime(n).kachishiki = 4 Then
                        For i = 1 To 2
                            cnt_2ft3 = cnt_2ft3 + 1
                            ReDim Preserve kaimeWork_2ft3(cnt_2ft3)
                            Select Case i
                                Case 1
                                    teiban2f1_1 = Mid(kaime(n).kaime, 1, 1)
                                    teiban2f1_2 = Mid(kaime(n).kaime, 3, 1)
                                Case 2
                                    teiban2f1_1 = Mid(kaime(n).kaime, 3, 1)
                                    teiban2f1_2 = Mid(kaime(n).kaime, 1, 1)
                                Case Else
                                    Exit For
                            End Select

                            ' CInt throws if the bet string does not hold a digit at character 1
                            ' or 3, which ends the calculation in the outer Catch.
                            teiban2f1 = CInt(teiban2f1_1)
                            teiban2f2 = CInt(teiban2f1_2)
                            ' j is a position in the 2T table, so the bet's price comes from
                            ' oddsInfo_teiban3 at that position.
                            j = BoatRaceInfo.Get2RTPos(teiban2f1, teiban2f2)
                            With kaimeWork_2ft3(cnt_2ft3)
                                .kachishiki = 3
                                .kachishikiMoji = BoatRaceInfo.GetKachishikiMoji(.kachishiki)
                                .kaime = teiban2f1_1 & "-" & teiban2f1_2
                                .choseimaeKonyuOdds = oddsInfo_teiban3(j).konyuOdds
                                .odds = oddsInfo_teiban3(j).odds
                                .oddsHendo = "－"
                                ' haraimodoshiUnit is not assigned here. Slots added by ReDim
                                ' Preserve hold default values, so it stays 0.
                                .henkan = ""
                            End With
                        Next i
                    Else
                        cnt_2ft3 = cnt_2ft3 + 1
                        ReDim Preserve kaimeWork_2ft3(cnt_2ft3)
                        kaimeWork_2ft3(cnt_2ft3) = kaime(n)
                    End If
                Next n
                ' ReDim without Preserve clears kaime before the work array is copied back. With
                ' no bets at all, both arrays stay at the single slot 0.
                ReDim kaime(UBound(kaimeWork_2ft3))
                For n = 1 To UBound(kaimeWork_2ft3)
                    kaime(n) = kaimeWork_2ft3(n)
                Next n
            End If

            '＜＜変換＞＞3連複→3連単、2連単→3連単
            Dim teiban3f1_1 As String
            Dim teiban3f1_2 As String
            Dim teiban3f1_3 As String
            ' 3F to 3T runs before 2T to 3T, and 2F to 2T runs before both. With 2F to 2T and 2T
            ' to 3T both on, one 2F bet becomes 2 x 4 = 8 3T bets.
            If RegistryCom.GetCurrentUserRegistry(_AutoSetSubKey, "Change3FTo3T", REG_INI_KAIME_CHANGE_3F_TO_3T) = "1" _
            Or RegistryCom.GetCurrentUserRegistry(_AutoSetSubKey, "Change2TTo3T", REG_INI_KAIME_CHANGE_2T_TO_3T) = "1" Then
                ' Each conversion checks its own flag again, so either one can run alone inside
                ' the combined condition.
                If RegistryCom.GetCurrentUserRegistry(_AutoSetSubKey, "Change3FTo3T", REG_INI_KAIME_CHANGE_3F_TO_3T) = "1" Then
                    Dim kaimeWork_3rf3t(0) As BoatRaceCom.KaimeCom.KaimeStruct
                    Dim cnt_3rf3t As Integer
                    cnt_3rf3t = 0

                    maxN = UBound(kaime)
                    For n = 1 To maxN
                        ' Each 3F bet (kachishiki 7) is replaced by all six orders of its three
                        ' boats, priced from the 3T table. The six cases must stay distinct, or a
                        ' permutation is lost and another is duplicated.
                        If kaime(n).kachishiki = 7 Then
                            ' Example: "1=2=4" becomes 1-2-4, 1-4-2, 2-1-4, 2-4-1, 4-1-2 and
                            ' 4-2-1, each priced from its own 3T row.
                            For i = 1 To 6
                                cnt_3rf3t = cnt_3rf3t + 1
                                ReDim Preserve kaimeWork_3rf3t(cnt_3rf3t)
                                Select Case i
                                    Case 1
                                        teiban3f1_1 = Mid(kaime(n).kaime, 1, 1)
                                        teiban3f1_2 = Mid(kaime(n).kaime, 3, 1)
                                        teiban3f1_3 = Mid(kaime(n).kaime, 5, 1)
                                    Case 2
                                        teiban3f1_1 = Mid(kaime(n).kaime, 1, 1)
                                        teiban3f1_2 = Mid(kaime(n).kaime, 5, 1)
                                        teiban3f1_3 = Mid(kaime(n).kaime, 3, 1)
                                    Case 3
                                        teiban3f1_1 = Mid(kaime(n).kaime, 3, 1)
                                        teiban3f1_2 = Mid(kaime(n).kaime, 1, 1)
                                        teiban3f1_3 = Mid(kaime(n).kaime, 5, 1)
                                    Case 4
                                        teiban3f1_1 = Mid(kaime(n).kaime, 3, 1)
                                        teiban3f1_2 = Mid(kaime(n).kaime, 5, 1)
                                        teiban3f1_3 = Mid(kaime(n).kaime, 1, 1)
                                    Case 5
                                        teiban3f1_1 = Mid(kaime(n).kaime, 5, 1)
                                        teiban3f1_2 = Mid(kaime(n).kaime, 1, 1)
                                        teiban3f1_3 = Mid(kaime(n).kaime, 3, 1)
                                    Case 6
                                        teiban3f1_1 = Mid(kaime(n).kaime, 5, 1)
                                        teiban3f1_2 = Mid(kaime(n).kaime, 3, 1)
                                        teiban3f1_3 = Mid(kaime(n).kaime, 1, 1)
                                    Case Else
                                        Exit For
                                End Select

                                teiban3f1 = CInt(teiban3f1_1)
                                teiban3f2 = CInt(teiban3f1_2)
                                teiban3f3 = CInt(teiban3f1_3)
                                ' j indexes oddsInfo_teiban6, the 3T table in stored order, so the
                                ' bet string and the price match.
                                j = BoatRaceInfo.Get3RTPos(teiban3f1, teiban3f2, teiban3f3)
                                With kaimeWork_3rf3t(cnt_3rf3t)
                                    .kachishiki = 6
                                    .kachishikiMoji = BoatRaceInfo.GetKachishikiMoji(.kachishiki)
                                    .kaime = teiban3f1_1 & "-" & teiban3f1_2 & "-" & teiban3f1_3
                                    .choseimaeKonyuOdds = oddsInfo_teiban6(j).konyuOdds
                                    .odds = oddsInfo_teiban6(j).odds
                                    .oddsHendo = "－"
                                    .henkan = ""
                                End With
                            Next i
                        Else
                            cnt_3rf3t = cnt_3rf3t + 1
                            ReDim Preserve kaimeWork_3rf3t(cnt_3rf3t)
                            kaimeWork_3rf3t(cnt_3rf3t) = kaime(n)
                        End If
                    Next n
                    ReDim kaime(UBound(kaimeWork_3rf3t))
                    For n = 1 To UBound(kaimeWork_3rf3t)
                        kaime(n) = kaimeWork_3rf3t(n)
                    Next n
                End If

                ' This runs on the output of the 3F step, which produces only 3T bets, so those
                ' bets are not expanded again.
                If RegistryCom.GetCurrentUserRegistry(_AutoSetSubKey, "Change2TTo3T", REG_INI_KAIME_CHANGE_2T_TO_3T) = "1" Then
                    Dim kaimeWork_2t3t(0) As BoatRaceCom.KaimeCom.KaimeStruct
                    Dim cnt_2t3t As Integer
                    cnt_2t3t = 0

                    maxN = UBound(kaime)
                    For n = 1 To maxN
                        ' Each 2T bet (kachishiki 3) becomes four 3T bets, one for each boat from
                        ' 1 to 6 not already in the first two places. Example: "2-5" gives 2-5-1,
                        ' 2-5-3, 2-5-4 and 2-5-6.
                        If kaime(n).kachishiki = 3 Then
                            ' A 2T bet string has the form "a-b", so characters 1 and 3 are the
                            ' first and second boats.
                            teiban3f1_1 = Mid(kaime(n).kaime, 1, 1)
                            teiban3f1_2 = Mid(kaime(n).kaime, 3, 1)
                            teiban3f1 = CInt(teiban3f1_1)
                            teiban3f2 = CInt(teiban3f1_2)

                            For i = 1 To 6
                                ' i is the third-place boat. Skipping the two boats already placed
                                ' leaves four values.
                                If i <> teiban3f1 AndAlso i <> teiban3f2 Then
                                    cnt_2t3t = cnt_2t3t + 1
                                    ReDim Preserve kaimeWork_2t3t(cnt_2t3t)
                                    teiban3f3 = i
                                    teiban3f1_3 = teiban3f3.ToString
                                    j = BoatRaceInfo.Get3RTPos(teiban3f1, teiban3f2, teiban3f3)
                                    With kaimeWork_2t3t(cnt_2t3t)
                                        .kachishiki = 6
                                        .kachishikiMoji = BoatRaceInfo.GetKachishikiMoji(.kachishiki)
                                        .kaime = teiban3f1_1 & "-" & teiban3f1_2 & "-" & teiban3f1_3
                                        .choseimaeKonyuOdds = oddsInfo_teiban6(j).konyuOdds
                                        .odds = oddsInfo_teiban6(j).odds
                                        .oddsHendo = "－"
                                        .henkan = ""
                                    End With
                                End If
                            Next i
                        Else
                            cnt_2t3t = cnt_2t3t + 1
                            ReDim Preserve kaimeWork_2t3t(cnt_2t3t)
                            kaimeWork_2t3t(cnt_2t3t) = kaime(n)
                        End If
                    Next n
                    ReDim kaime(UBound(kaimeWork_2t3t))
                    For n = 1 To UBound(kaimeWork_2t3t)
                        kaime(n) = kaimeWork_2t3t(n)
                    Next n
                End If
            End If

            '***オッズ無しは削除# 
            cnt = 0
            ' The first pass only detects whether any zero-odds bet exists. The list is rebuilt
            ' only when one does.
            For n = 1 To UBound(kaime)
                ' A 0 here comes from the table row the bet was priced from, including the rows
                ' used by the conversions above.
                If kaime(n).choseimaeKonyuOdds = 0 Then
                    cnt = cnt + 1
                    Exit For
                End If
            Next n
            If cnt <> 0 Then
                ' The rebuild keeps the nonzero bets in their current order.
                ReDim kaimeWork(0)
                cnt = 0
                For n = 1 To UBound(kaime)
                    If kaime(n).choseimaeKonyuOdds <> 0 Then
                        cnt = cnt + 1
                        ReDim Preserve kaimeWork(cnt)
                        kaimeWork(cnt) = kaime(n)
                    End If
                Next n
                ' If every bet had zero odds, kaime goes back to the single unused slot, which
                ' means no bets.
                If cnt = 0 Then
                    ReDim kaime(0)
                Else
                    ReDim kaime(UBound(kaimeWork))
                    For n = 1 To UBound(kaimeWork)
                        kaime(n) = kaimeWork(n)
                    Next n
                End If
            End If

            '***買い目の切り捨て  1:オッズボーダー# 
            If _AutoSet.kirisute1 = "1" Then
                ReDim kaimeWork(0)
                cnt = 0
                For n = 1 To UBound(kaime)
                    ' Only bets with odds strictly above oddsKirisute1 are kept, so a bet equal to
                    ' the border is dropped.
                    If kaime(n).choseimaeKonyuOdds > _AutoSet.oddsKirisute1 Then
                        cnt = cnt + 1
                        ReDim Preserve kaimeWork(cnt)
                        kaimeWork(cnt) = kaime(n)
                    End If
                Next n
                If cnt = 0 Then
                    ReDim kaime(0)
                Else
                    ReDim kaime(UBound(kaimeWork))
                    For n = 1 To UBound(kaimeWork)
                        kaime(n) = kaimeWork(n)
                    Next n
                End If
            End If

            If _AutoSet.kirisute2 = "1" Then
                ReDim kaimeWork(0)
                cnt = 0
                For n = 1 To UBound(kaime)
                    ' Only bets with odds strictly below oddsKirisute2 are kept.
                    If kaime(n).choseimaeKonyuOdds < _AutoSet.oddsKirisute2 Then
                        cnt = cnt + 1
                        ReDim Preserve kaimeWork(cnt)
                        kaimeWork(cnt) = kaime(n)
                    End If
                Next n
                If cnt = 0 Then
                    ReDim kaime(0)
                Else
                    ReDim kaime(UBound(kaimeWork))
                    For n = 1 To UBound(kaimeWork)
                        kaime(n) = kaimeWork(n)
                    Next n
                End If
            End If

            If _AutoSet.kirisute3 = "1" Then
                ReDim kaimeWork(0)
                cnt = 0
                For n = 1 To UBound(kaime)
                    ' This drops bets whose odds fall inside the inclusive range from
                    ' oddsKirisute3_F to oddsKirisute3_T and keeps the rest.
                    If kaime(n).choseimaeKonyuOdds >= _AutoSet.oddsKirisute3_F AndAlso kaime(n).choseimaeKonyuOdds <= _AutoSet.oddsKirisute3_T Then
                    Else
                        cnt = cnt + 1
                        ReDim Preserve kaimeWork(cnt)
                        kaimeWork(cnt) = kaime(n)
                    End If
                Next n
                If cnt = 0 Then
                    ReDim kaime(0)
                Else
                    ReDim kaime(UBound(kaimeWork))
                    For n = 1 To UBound(kaimeWork)
                        kaime(n) = kaimeWork(n)
                    Next n
                End If
            End If

            '＜＜オッズの低い順番に並び替え＞＞
            For teiban1 = 1 To UBound(kaime)
                ' Each pass moves the largest remaining value to the end, so the compared range
                ' shrinks by one each time.
                sortMax = UBound(kaime) - teiban1
                For teiban2 = 1 To sortMax
                    If kaime(teiban2).choseimaeKonyuOdds = 0 AndAlso _
                       kaime(teiban2 + 1).choseimaeKonyuOdds = 0 Then

                    ElseIf kaime(teiban2).choseimaeKonyuOdds = 0 Then
                        setKaime = kaime(teiban2)
                        kaime(teiban2) = kaime(teiban2 + 1)
                        kaime(teiban2 + 1) = setKaime
                    ElseIf kaime(teiban2 + 1).choseimaeKonyuOdds = 0 Then

                    Else
                        If kaime(teiban2).choseimaeKonyuOdds > kaime(teiban2 + 1).choseimaeKonyuOdds Then
                            setKaime = kaime(teiban2)
                            kaime(teiban2) = kaime(teiban2 + 1)
                            kaime(teiban2 + 1) = setKaime
                        End If
                    End If
                Next teiban2
            Next teiban1

            '***買い目の切り捨て  4:高々# 
            If _AutoSet.kirisute4 = 1 Then
                ' The trim runs only when the list is longer than the limit. A limit equal to or
                ' above the count leaves the list unchanged.
                If UBound(kaime) > _AutoSet.kirisute4Tensu Then

                    ' The work array holds exactly kirisute4Tensu bets in slots 1 to the limit.
                    ReDim kaimeWork(_AutoSet.kirisute4Tensu)

                    ' The list is sorted ascending, so jyunban 0 keeps the highest-odds tail and
                    ' any other value keeps the lowest-odds head. Example: 10 bets with a limit of
                    ' 3 and jyunban 0 keeps positions 8 to 10.
                    If _AutoSet.kirisute4Jyunban = 0 Then

                        cnt = 0
                        For n = UBound(kaime) - _AutoSet.kirisute4Tensu + 1 To UBound(kaime)
                            cnt = cnt + 1
                            kaimeWork(cnt) = kaime(n)
                        Next n
                    Else

                        For n = 1 To _AutoSet.kirisute4Tensu
                            kaimeWork(n) = kaime(n)
                        Next n
                    End If

                    ' ReDim clears kaime, and the kept bets are then copied back into slots 1 to
                    ' the limit.
                    ReDim kaime(_AutoSet.kirisute4Tensu)

                    For n = 1 To UBound(kaimeWork)
                        kaime(n) = kaimeWork(n)
                    Next n
                End If
            End If

            If _AutoSet.kirisute5 = 1 Then '５：回収率
                ' Bets are dropped one at a time until the adjusted return rate reaches
                ' kirisute5KaishuRitsu. Each pass recomputes the rate from scratch. The loop ends
                ' when the target is met or the list is empty. A single bet that still misses the
                ' target is removed too, because UBound(kaime) > 1 fails and the list is cleared.
                Do
                    aveKaishuritsu = 0
                    ' hi is recomputed on each pass, but it depends only on autoChoseiPer, so it
                    ' is the same every time.
                    Dim hi As Decimal

                    ' Example: autoChoseiPer 20 gives hi = 0.8. For odds 5 and 10 the sum is 1/4 +
                    ' 1/8 = 0.375, so the rate is trunc(100 / 0.375) = 266. An adjusted odds below
                    ' 1 counts as 1, so it adds a full unit to the sum.
                    hi = CDec((100 - _AutoSet.autoChoseiPer) / 100)
                    For n = 1 To UBound(kaime)
                        If kaime(n).choseimaeKonyuOdds * hi < 1 Then
                            aveKaishuritsu += 1
                        Else
                            aveKaishuritsu += 1 / (kaime(n).choseimaeKonyuOdds * hi)
                        End If
                    Next n
                    If aveKaishuritsu <> 0 Then
                        ' Math.Truncate drops the fraction, so 266.67 becomes 266 before the
                        ' comparison.
                        kaishuritsu = CLng(Math.Truncate(1 / aveKaishuritsu * 100))
                    Else
                        kaishuritsu = 0
                    End If

                    cnt = 0
                    ' The target counts as met when the rate equals it.
                    If _AutoSet.kirisute5KaishuRitsu > kaishuritsu Then
                        If UBound(kaime) > 1 Then

                            ' The list is sorted by ascending odds at this point. Jyunban 0 drops
                            ' the first, lowest-odds bet; any other value drops the last,
                            ' highest-odds one.
                            If _AutoSet.kirisute5Jyunban = 0 Then

                                ' Both branches build a work array one shorter than kaime. They
                                ' differ only in which end is left out.
                                ReDim kaimeWork(UBound(kaime) - 1)
                                For n = 2 To UBound(kaime)
                                    cnt = cnt + 1
                                    kaimeWork(cnt) = kaime(n)
                                Next n
                            Else

                                ReDim kaimeWork(UBound(kaime) - 1)
                                For n = 1 To UBound(kaime) - 1
                                    cnt = cnt + 1
                                    kaimeWork(cnt) = kaime(n)
                                Next n
                            End If

                            If cnt = 0 Then
                                ReDim kaime(0)
                                Exit Do
                            Else
                                ReDim kaime(UBound(kaimeWork))
                                For n = 1 To UBound(kaimeWork)
                                    kaime(n) = kaimeWork(n)
                                Next n
                            End If
                        Else
                            ReDim kaime(0)
                            Exit Do
                        End If
                    Else
                        Exit Do
                    End If
                Loop
            End If

            '***損金の計算# 
            Select Case _AutoSet.autoSonkinRegion
                ' Only races with status "4" or "7" count toward the loss, taken as stake minus
                ' payout. Keiro 0 uses this venue only; keiro 1 sums every venue.
                Case 1      '損金の累計

                    sonkinAve = 0
                    If _AutoSet.keiro = 0 Then


                        ' The loop covers every race from 1 to GetMaxRaceSu, including the race
                        ' being calculated, and counts it if its status is "4" or "7".
                        maxRaceSu = BoatRaceInfo.GetMaxRaceSu
                        For reccnt = 1 To maxRaceSu
                            If ShoriKaijyoInfo(pIndex).RaceInfo(reccnt).status = "4" OrElse _
                        ShoriKaijyoInfo(pIndex).RaceInfo(reccnt).status = "7" Then
                                sonkinAve += ShoriKaijyoInfo(pIndex).RaceInfo(reccnt).konyuKin - ShoriKaijyoInfo(pIndex).RaceInfo(reccnt).haraimodoshiKin
                            End If
                        Next reccnt
                    ElseIf _AutoSet.keiro = 1 Then
                        ' The venue loop starts at 1, so slot 0 of ShoriKaijyoInfo is not counted.
                        For i = 1 To UBound(ShoriKaijyoInfo)

                            maxRaceSu = BoatRaceInfo.GetMaxRaceSu
                            For reccnt = 1 To maxRaceSu
                                If ShoriKaijyoInfo(i).RaceInfo(reccnt).status = "4" OrElse _
                                    ShoriKaijyoInfo(i).RaceInfo(reccnt).status = "7" Then
                                    sonkinAve += ShoriKaijyoInfo(i).RaceInfo(reccnt).konyuKin - ShoriKaijyoInfo(i).RaceInfo(reccnt).haraimodoshiKin
                                End If
                            Next reccnt
                        Next i
                    End If
                    ' A net profit is treated as no loss to recover.
                    If sonkinAve < 0 Then
                        sonkinAve = 0
                    End If
                Case 2      '損金の累計と直近分の大きいほう

                    ' For the larger-of-two mode, the total and the recent loss are summed
                    ' separately before being compared.
                    totalHonsenSonkinAve = 0
                    totalYosoSonkinAve = 0

                    If _AutoSet.keiro = 0 Then


                        maxRaceSu = BoatRaceInfo.GetMaxRaceSu
                        For reccnt = 1 To maxRaceSu
                            If ShoriKaijyoInfo(pIndex).RaceInfo(reccnt).status = "4" OrElse _
                                ShoriKaijyoInfo(pIndex).RaceInfo(reccnt).status = "7" Then
                                totalHonsenSonkinAve += ShoriKaijyoInfo(pIndex).RaceInfo(reccnt).konyuKin - ShoriKaijyoInfo(pIndex).RaceInfo(reccnt).haraimodoshiKin
                            End If
                        Next reccnt
                        ' For one venue, the recent loss covers status "4" races counted backwards
                        ' from the previous race, stopping at the nearest status "7" race. For
                        ' race 1 the loop does not run, so the recent loss stays 0.
                        For reccnt = raceNoInt - 1 To 1 Step -1
                            If ShoriKaijyoInfo(pIndex).RaceInfo(reccnt).status = "7" Then
                                Exit For
                            End If
                            If ShoriKaijyoInfo(pIndex).RaceInfo(reccnt).status = "4" Then
                                totalYosoSonkinAve += ShoriKaijyoInfo(pIndex).RaceInfo(reccnt).konyuKin - ShoriKaijyoInfo(pIndex).RaceInfo(reccnt).haraimodoshiKin
                            End If
                        Next reccnt
                    ElseIf _AutoSet.keiro = 1 Then
                        For i = 1 To UBound(ShoriKaijyoInfo)

                            maxRaceSu = BoatRaceInfo.GetMaxRaceSu
                            For reccnt = 1 To maxRaceSu
                                If ShoriKaijyoInfo(i).RaceInfo(reccnt).status = "4" OrElse _
                                    ShoriKaijyoInfo(i).RaceInfo(reccnt).status = "7" Then
                                    totalHonsenSonkinAve += ShoriKaijyoInfo(i).RaceInfo(reccnt).konyuKin - ShoriKaijyoInfo(i).RaceInfo(reccnt).haraimodoshiKin
                                End If
                            Next reccnt
                        Next i

                        ' Across all venues, the recent-loss boundary is the latest denwaShimekiri
                        ' of any status "7" race. The values are compared as strings, so they must
                        ' share one fixed-width format. The "0000" start means that with no status
                        ' "7" race, every status "4" race counts.
                        sonkinFrom = "0000"
                        For i = 1 To UBound(ShoriKaijyoInfo)

                            maxRaceSu = BoatRaceInfo.GetMaxRaceSu
                            For reccnt = 1 To maxRaceSu
                                If ShoriKaijyoInfo(i).RaceInfo(reccnt).status = "7" Then
                                    ' The greater string wins, so the latest closing time among
                                    ' all status "7" races becomes the boundary.
                                    If ShoriKaijyoInfo(i).RaceInfo(reccnt).denwaShimekiri > sonkinFrom Then
                                        sonkinFrom = ShoriKaijyoInfo(i).RaceInfo(reccnt).denwaShimekiri
                                    End If
                                End If
                            Next reccnt
                        Next i
                        For i = 1 To UBound(ShoriKaijyoInfo)

                            maxRaceSu = BoatRaceInfo.GetMaxRaceSu
                            For reccnt = 1 To maxRaceSu
                                If ShoriKaijyoInfo(i).RaceInfo(reccnt).status = "4" Then
                                    ' Only status "4" races that close strictly after the boundary
                                    ' count. A race with the same closing time as the boundary is
                                    ' left out.
                                    If ShoriKaijyoInfo(i).RaceInfo(reccnt).denwaShimekiri > sonkinFrom Then
                                        totalYosoSonkinAve += ShoriKaijyoInfo(i).RaceInfo(reccnt).konyuKin - ShoriKaijyoInfo(i).RaceInfo(reccnt).haraimodoshiKin
                                    End If
                                End If
                            Next reccnt
                        Next i
                    End If

                    If totalHonsenSonkinAve < 0 Then
                        totalHonsenSonkinAve = 0
                    End If

                    If totalYosoSonkinAve < 0 Then
                        totalYosoSonkinAve = 0
                    End If

                    ' The larger of the total loss and the recent loss becomes the amount to
                    ' recover. Both are floored at 0 first, so a net profit on one side never
                    ' cancels a loss on the other.
                    If totalHonsenSonkinAve > totalYosoSonkinAve Then
                        sonkinAve = totalHonsenSonkinAve
                    Else
                        sonkinAve = totalYosoSonkinAve
                    End If

            End Select

            Select Case _AutoSet.autoShikinHaibun
                ' Modes 0 and 3 pass no loss, profit or total to AutoReCal.
                Case 0
                    riekiKin = 0
                    sonkinAve = 0
                    shikinHaibunGoukei = 0

                Case 1
                    ' The target profit comes straight from the setting.
                    riekiKin = _AutoSet.autoRieki
                    ' Only the given percentage of the loss is recovered. Example: a loss of 5000
                    ' with sonkiFact 50 gives 2500.
                    sonkinAve = sonkinAve * _AutoSet.sonkiFact / 100
                    shikinHaibunGoukei = 0

                Case 2
                    riekiKin = 0
                    sonkinAve = 0
                    ' The total stake grows geometrically with the losing streak. Example:
                    ' shokaiSogaku 1000 with bairitsuFact 200 and 3 straight losses gives 1000 x
                    ' 2^3 = 8000.
                    shikinHaibunGoukei = _AutoSet.shokaiSogaku * (_AutoSet.bairitsuFact / 100) ^ pRenpaiSu

                Case 3
                    riekiKin = 0
                    sonkinAve = 0
                    shikinHaibunGoukei = 0

            End Select

            '＜＜購入額・払戻金額の計算＞＞
            If UBound(kaime) = 0 Then
                With ShoriKaijyoInfo(pIndex).RaceInfo(raceNoInt)
                    .konyuKin = 0
                    .haraimodoshiKin = 0
                End With
            Else
                ' The loss to recover, the target profit and the total are passed in together.
                ' Each mode above leaves the unused values at 0.
                Call AutoReCal(kaime, sonkinAve, riekiKin, shikinHaibunGoukei, pRenpaiSu)
            End If

            For n = 1 To UBound(kaime)
                ' haraimodoshiUnit is a payout per 100 of stake, so capping the stake also means
                ' recomputing the payout from the capped amount.
                If kaime(n).konyuKin > BoatRaceBet.GetMaxBetKingaku Then
                    With kaime(n)
                        .konyuKin = BoatRaceBet.GetMaxBetKingaku
                        .haraimodoshiKin = kaime(n).haraimodoshiUnit * kaime(n).konyuKin / 100
                    End With
                End If

                ' Bets are renumbered 1 to n only after all filtering, so noId matches each bet's
                ' final position.
                kaime(n).noId = n
            Next n

            '購入金額(合計)
            konyuKin = 0
            ' The total is taken after the cap, so it is the sum of the stakes actually used.
            For n = 1 To UBound(kaime)
                konyuKin = konyuKin + kaime(n).konyuKin
            Next n
            ' This total is written to the shared race info before the averages are computed and
            ' the bets are stored. If a later step throws, the total remains.
            ShoriKaijyoInfo(pIndex).RaceInfo(raceNoInt).konyuKin = konyuKin

            '*** 2. 平均回収率   （各買い目の回収率（オッズx1.0)の単純平均
            '*** 3. 調整平均回収率（各買い目の調整回収率（オッズ x 設定した払戻率)の単純平均）

            '平均回収率、調整平均回収率
            minTanshoSyosai = (100 - _AutoSet.autoChoseiPer) / 100
            aveKaishuritsu = 0
            aveKaishuritsuSyosai = 0
            For n = 1 To UBound(kaime)
                '平均回収率
                If kaime(n).choseimaeKonyuOdds < 1 Then
                    aveKaishuritsu = aveKaishuritsu + 1
                Else
                    aveKaishuritsu = aveKaishuritsu + 1 / kaime(n).choseimaeKonyuOdds
                End If
                '調整平均回収率
                If kaime(n).choseimaeKonyuOdds * minTanshoSyosai < 1 Then
                    aveKaishuritsuSyosai = aveKaishuritsuSyosai + 1
                Else
                    aveKaishuritsuSyosai = aveKaishuritsuSyosai + 1 / (kaime(n).choseimaeKonyuOdds * minTanshoSyosai)
                End If
            Next n
            '平均回収率
            If aveKaishuritsu <> 0 Then
                ' Example: odds of 2 and 4 give a sum of 0.5 + 0.25 = 0.75, and trunc(100 / 0.75)
                ' = 133.
                ShoriKaijyoInfo(pIndex).RaceInfo(raceNoInt).aveKaishuritsu = CLng(Math.Truncate(1 / aveKaishuritsu * 100))
            Else
                ShoriKaijyoInfo(pIndex).RaceInfo(raceNoInt).aveKaishuritsu = 0
            End If

            '調整平均回収率
            If aveKaishuritsuSyosai <> 0 Then
                ShoriKaijyoInfo(pIndex).RaceInfo(raceNoInt).choseiAveKaishuritsu = CInt(Math.Truncate(1 / aveKaishuritsuSyosai * 100))
            Else
                ' With no bets, both sums stay 0, and both averages are stored as 0.
                ShoriKaijyoInfo(pIndex).RaceInfo(raceNoInt).choseiAveKaishuritsu = 0
            End If

            If UBound(kaime) >= 1 Then
                ReDim ShoriKaijyoInfo(pIndex).RaceInfo(raceNoInt).kaime(UBound(kaime))
                ' Array assignment shares the instance, so the race info and RecordKaime refer to
                ' the same bet array.
                ShoriKaijyoInfo(pIndex).RaceInfo(raceNoInt).kaime = kaime
            Else
                ' A single slot 0 marks a race with no bets, matching the rule used for kaime.
                ReDim ShoriKaijyoInfo(pIndex).RaceInfo(raceNoInt).kaime(0)
            End If

            '買い目をDBに反映

            Call RecordKaime(pKaisaibi, pKaijyoNo, pRaceNo, kaime)

        Catch ex As Exception
            ' Any failure ends the whole calculation here. Steps that already ran, including the
            ' delete and any totals written, stay in effect.
            Call Exception_Shori(ex)
        End Try

    End Sub

End Class
