' Works out the stake for each bet on one race under one of four allocation modes, and saves the
' bets and the day's totals to SQLite. It also runs the clock display, the race-analysis dialog
' and form painting. AutoReCal fills konyuKin and haraimodoshiKin in the caller's array in place,
' using entries 1 to UBound and skipping slot 0. In Marume mode it then calls AutoGosaChosei over
' and over until a pass raises no stake. RecordKaime and RecordShushi each hold
' DBManager.semaphore for the whole database step and work inside one transaction, which is rolled
' back if any statement fails.
Option Strict Off
Option Explicit On

Imports System.Data.SQLite
Imports System.Threading
Imports ValtaLio.KCommon2

Partial Friend Class AutoForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets konyuKin and haraimodoshiKin for every bet in pAutoKaime according to
    ''' _AutoSet.autoShikinHaibun. pLostKin and pAutoRieki are used only by Marume, pSogakuKin only
    ''' by Heihou, and pRenpaiSu by AveKin and Group. Any exception goes to
    ''' AppProgramAdmin.Exception_Shori, so the array may be left partly updated.
    ''' </summary>
    Private Sub AutoReCal(ByRef pAutoKaime() As BoatRaceCom.KaimeCom.KaimeStruct, pLostKin As Long, _
                          pAutoRieki As Long, pSogakuKin As Long, pRenpaiSu As Integer)
        Try
            Dim w_ChoseimaeOdds As Decimal
            Dim w_OddsSum As Decimal
            Dim w_Bairitsu As Decimal
            Dim w_Ind As Integer
            Dim w_ToshiKin As Long
            Dim w_TenkaiKin As Long

            ' An upper bound of 0 means only the unused slot 0 exists, so there is no bet to size.
            If UBound(pAutoKaime) = 0 Then Exit Sub

            Select Case _AutoSet.autoShikinHaibun
                Case AutoShikinHaibunEnum.AveKin

                    For w_Ind = 1 To UBound(pAutoKaime)
                        ' The base amount grows with the losing streak. For example, autoAveKin
                        ' 1000, bairitsuFactAve 200 and pRenpaiSu 2 give 1000 * 2^2 = 4000. With
                        ' Option Strict Off, storing the Double result into a Long rounds it.
                        w_ToshiKin = _AutoSet.autoAveKin * ((_AutoSet.bairitsuFactAve / 100) ^ pRenpaiSu)
                        pAutoKaime(w_Ind).konyuKin = w_ToshiKin
                        ' Rounds to the nearest 100, with a remainder of 50 or more rounding up.
                        ' For example, 4250 becomes 4300 and 4249 becomes 4200.
                        If pAutoKaime(w_Ind).konyuKin Mod 100 <> 0 Then
                            If pAutoKaime(w_Ind).konyuKin Mod 100 >= 50 Then
                                pAutoKaime(w_Ind).konyuKin = Fix(pAutoKaime(w_Ind).konyuKin / 100) * 100 + 100
                            Else
                                pAutoKaime(w_Ind).konyuKin = Fix(pAutoKaime(w_Ind).konyuKin / 100) * 100
                            End If
                        End If
                        If pAutoKaime(w_Ind).haraimodoshiUnit <> 0 Then
                            ' haraimodoshiUnit is the payout per 100 staked. For example, a unit
                            ' of 350 with a stake of 400 gives 350 * 400 / 100 = 1400.
                            pAutoKaime(w_Ind).haraimodoshiKin = CInt(pAutoKaime(w_Ind).haraimodoshiUnit * (pAutoKaime(w_Ind).konyuKin) / 100)
                        Else
                            pAutoKaime(w_Ind).haraimodoshiKin = 0
                        End If
                    Next
                Case AutoShikinHaibunEnum.Marume

                    w_OddsSum = 0

                    ' Lowers every odds value by autoChoseiPer percent. For example, 10 gives a
                    ' factor of 0.9 and 0 leaves the odds unchanged.
                    w_Bairitsu = (100 - _AutoSet.autoChoseiPer) / 100
                    For w_Ind = 1 To UBound(pAutoKaime)
                        ' Odds of zero are counted as 100, and any odds below 1 are raised to 1.
                        ' This keeps each reciprocal at 1 or less and never divides by zero.
                        If pAutoKaime(w_Ind).choseimaeKonyuOdds = 0 Then
                            w_ChoseimaeOdds = 100
                        Else
                            w_ChoseimaeOdds = pAutoKaime(w_Ind).choseimaeKonyuOdds * w_Bairitsu
                        End If
                        If w_ChoseimaeOdds < 1 Then w_ChoseimaeOdds = 1
                        ' Sums the reciprocals of the adjusted odds, which is the share of the
                        ' total stake the bets need. With autoChoseiPer 0 and odds of 4 and 5, the
                        ' sum is 0.25 + 0.2 = 0.45.
                        w_OddsSum = w_OddsSum + 1 / w_ChoseimaeOdds
                    Next

                    ' Rounds the sum to two decimals through CLng. If it rounds to zero, every bet
                    ' gets a flat 100 and a payout of 0.
                    w_OddsSum = (CLng(w_OddsSum * 100)) / 100
                    If w_OddsSum = 0 Then
                        For w_Ind = 1 To UBound(pAutoKaime)
                            pAutoKaime(w_Ind).konyuKin = 100
                            pAutoKaime(w_Ind).haraimodoshiKin = 0
                        Next
                        Exit Sub
                    End If
                    ' The test passes only when the sum is below 1, which is the only case where
                    ' the bets together can return more than they cost. The total stake is
                    ' (pLostKin + pAutoRieki) / (1/sum − 1). For example, 1800 / (1/0.45 − 1) ≈
                    ' 1472.7, which is stored as 1473.
                    If (1 / w_OddsSum) - 1 > 0 Then
                        w_ToshiKin = (pLostKin + pAutoRieki) / ((1 / w_OddsSum) - 1)
                        ' A loss plus target that is zero or below yields a total of zero or less,
                        ' so every stake is set to 0.
                        If w_ToshiKin <= 0 Then
                            For w_Ind = 1 To UBound(pAutoKaime)
                                pAutoKaime(w_Ind).konyuKin = 0
                                pAutoKaime(w_Ind).haraimodoshiKin = 0
                            Next
                            Exit Sub
                        End If
                        For w_Ind = 1 To UBound(pAutoKaime)
                            ' Nonzero odds act as True here. Each bet's share of the total is its
                            ' reciprocal divided by the sum, cut down to a multiple of 100. With
                            ' the numbers above, odds 4 gives 1473 * 0.25 / 0.45 ≈ 818, so 800,
                            ' and odds 5 gives ≈ 654, so 600. A bet with zero odds gets 100
                            ' whenever the total is nonzero.
                            If pAutoKaime(w_Ind).choseimaeKonyuOdds Then
                                w_TenkaiKin = Fix(w_ToshiKin * (1 / (pAutoKaime(w_Ind).choseimaeKonyuOdds * w_Bairitsu)) / w_OddsSum / 100) * 100
                            Else
                                If w_ToshiKin Then
                                    w_TenkaiKin = 100
                                Else
                                    w_TenkaiKin = 0
                                End If
                            End If
                            pAutoKaime(w_Ind).konyuKin = w_TenkaiKin
                            If pAutoKaime(w_Ind).haraimodoshiUnit <> 0 Then
                                pAutoKaime(w_Ind).haraimodoshiKin = CInt(pAutoKaime(w_Ind).haraimodoshiUnit * w_TenkaiKin / 100)
                            Else
                                pAutoKaime(w_Ind).haraimodoshiKin = 0
                            End If
                        Next

                        Dim w_Ret As Integer
                        w_Ret = 1

                        ' Repeats top-up passes until AutoGosaChosei returns 0. With the example
                        ' stakes of 800 and 600, the passes raise them to 800/700, then 900/700,
                        ' and the third pass changes nothing.
                        Do While w_Ret
                            w_Ret = AutoGosaChosei(pAutoKaime, pLostKin, pAutoRieki)
                        Loop
                    Else
                        ' A sum of 1 or more means no split can cover the loss and target, so no
                        ' bets are placed.
                        For w_Ind = 1 To UBound(pAutoKaime)
                            pAutoKaime(w_Ind).konyuKin = 0
                            pAutoKaime(w_Ind).haraimodoshiKin = 0
                        Next
                        Exit Sub
                    End If
                ' Heihou splits the fixed amount pSogakuKin across the bets in proportion to
                ' 1/odds. It uses the raw odds with no autoChoseiPer reduction, and it ignores the
                ' losing streak.
                Case AutoShikinHaibunEnum.Heihou

                    For w_Ind = 1 To UBound(pAutoKaime)
                        w_ChoseimaeOdds = pAutoKaime(w_Ind).choseimaeKonyuOdds
                        ' Odds below 1, including 0, count as 1 in the sum.
                        If w_ChoseimaeOdds < 1 Then w_ChoseimaeOdds = 1
                        If w_ChoseimaeOdds Then
                            w_OddsSum = w_OddsSum + 1 / w_ChoseimaeOdds
                        Else
                        End If
                    Next
                    If w_OddsSum = 0 Then
                        For w_Ind = 1 To UBound(pAutoKaime)
                            pAutoKaime(w_Ind).konyuKin = 100
                            pAutoKaime(w_Ind).haraimodoshiKin = 0
                        Next
                        Exit Sub
                    End If
                    If (1 / w_OddsSum) - 1 > 0 Then
                        w_ToshiKin = pSogakuKin
                        If w_ToshiKin <= 0 Then
                            For w_Ind = 1 To UBound(pAutoKaime)
                                pAutoKaime(w_Ind).konyuKin = 0
                                pAutoKaime(w_Ind).haraimodoshiKin = 0
                            Next
                            Exit Sub
                        End If
                        For w_Ind = 1 To UBound(pAutoKaime)
                            If pAutoKaime(w_Ind).choseimaeKonyuOdds Then
                                ' For example, pSogakuKin 3000 with odds of 4 and 5 (sum 0.45)
                                ' gives 3000 * 0.25 / 0.45 ≈ 1666, so 1600, and ≈ 1333, so 1300. A
                                ' share that rounds down to 0 is raised to the minimum of 100.
                                w_TenkaiKin = Fix(w_ToshiKin * (1 / pAutoKaime(w_Ind).choseimaeKonyuOdds) / w_OddsSum / 100) * 100
                                If w_TenkaiKin = 0 Then
                                    w_TenkaiKin = 100
                                End If
                            Else
                                If w_ToshiKin Then
                                    w_TenkaiKin = 100
                                Else
                                    w_TenkaiKin = 0
                                End If
                            End If
                            pAutoKaime(w_Ind).konyuKin = w_TenkaiKin
                            If pAutoKaime(w_Ind).haraimodoshiUnit <> 0 Then
                                pAutoKaime(w_Ind).haraimodoshiKin = CInt(pAutoKaime(w_Ind).haraimodoshiUnit * w_TenkaiKin / 100)
                            Else
                                pAutoKaime(w_Ind).haraimodoshiKin = 0
                            End If
                        Next
                    Else
                        For w_Ind = 1 To UBound(pAutoKaime)
                            pAutoKaime(w_Ind).konyuKin = 0
                            pAutoKaime(w_Ind).haraimodoshiKin = 0
                        Next
                        Exit Sub
                    End If
                Case AutoShikinHaibunEnum.Group

                    ' Picks a fixed stake from the losing streak. A streak of n uses
                    ' autoAveKin(n+1), so no losses uses autoAveKin1, and a streak of 24 or more
                    ' uses autoAveKin25. A negative streak matches no case and leaves the stake at
                    ' 0.
                    Select Case pRenpaiSu + 1
                        Case 1
                            w_ToshiKin = _AutoSet.autoAveKin1
                        Case 2
                            w_ToshiKin = _AutoSet.autoAveKin2
                        Case 3
                            w_ToshiKin = _AutoSet.autoAveKin3
                        Case 4
                            w_ToshiKin = _AutoSet.autoAveKin4
                        Case 5
                            w_ToshiKin = _AutoSet.autoAveKin5
                        Case 6
                            w_ToshiKin = _AutoSet.autoAveKin6
                        Case 7
                            w_ToshiKin = _AutoSet.autoAveKin7
                        Case 8
                            w_ToshiKin = _AutoSet.autoAveKin8
                        Case 9
                            w_ToshiKin = _AutoSet.autoAveKin9
                        Case 10
                            w_ToshiKin = _AutoSet.autoAveKin10
                        Case 11
                            w_ToshiKin = _AutoSet.autoAveKin11
                        Case RETSU_SU
                            w_ToshiKin = _AutoSet.autoAveKin12
                        Case 13
                            w_ToshiKin = _AutoSet.autoAveKin13
                        Case 14
                            w_ToshiKin = _AutoSet.autoAveKin14
                        Case 15
                            w_ToshiKin = _AutoSet.autoAveKin15
                        Case 16
                            w_ToshiKin = _AutoSet.autoAveKin16
                        Case 17
                            w_ToshiKin = _AutoSet.autoAveKin17
                        Case 18
                            w_ToshiKin = _AutoSet.autoAveKin18
                        Case 19
                            w_ToshiKin = _AutoSet.autoAveKin19
                        Case 20
                            w_ToshiKin = _AutoSet.autoAveKin20
                        Case 21
                            w_ToshiKin = _AutoSet.autoAveKin21
                        Case 22
                            w_ToshiKin = _AutoSet.autoAveKin22
                        Case 23
                            w_ToshiKin = _AutoSet.autoAveKin23
                        Case 24
                            w_ToshiKin = _AutoSet.autoAveKin24
                        Case 25 To Integer.MaxValue
                            w_ToshiKin = _AutoSet.autoAveKin25
                    End Select

                    ' Every bet gets the same chosen amount. Unlike AveKin, it is not rounded to
                    ' 100 here.
                    For w_Ind = 1 To UBound(pAutoKaime)
                        pAutoKaime(w_Ind).konyuKin = w_ToshiKin
                        If pAutoKaime(w_Ind).haraimodoshiUnit <> 0 Then
                            pAutoKaime(w_Ind).haraimodoshiKin = CInt(pAutoKaime(w_Ind).haraimodoshiUnit * (pAutoKaime(w_Ind).konyuKin) / 100)
                        Else
                            pAutoKaime(w_Ind).haraimodoshiKin = 0
                        End If
                    Next
            End Select
        Catch ex As Exception
            AppProgramAdmin.Exception_Shori(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Runs one top-up pass over the Marume stakes and returns 1 if any stake was raised, otherwise
    ''' 0. Despite its name, w_OddsSum holds the total of all current stakes. That total is taken
    ''' once before the loop, so raises made within a pass only count from the next pass. Each bet's
    ''' gross return minus that total is compared with pLostKin + pAutoRieki; a bet that falls short
    ''' gains 100 and its payout is recomputed. Example: stakes of 800 and 600 at odds 4 and 5 give
    ''' a total of 1400. Then 3200 − 1400 = 1800 is not short of 1800, but 3000 − 1400 = 1600 is, so
    ''' the second stake becomes 700.
    ''' </summary>
    Private Function AutoGosaChosei(ByRef pAutoKaime() As BoatRaceCom.KaimeCom.KaimeStruct, pLostKin As Long, _
                                    pAutoRieki As Long) As Integer
        Try
            AutoGosaChosei = 0
            Dim w_Bairitsu As Decimal
            Dim w_OddsSum As Long
            Dim w_Ind As Integer
            Dim w_KonyuKin As Long

            ' Uses the same odds reduction as AutoReCal, so the returns match the odds the stakes
            ' were split on.
            w_Bairitsu = (100 - _AutoSet.autoChoseiPer) / 100

            w_OddsSum = 0
            For w_Ind = 1 To UBound(pAutoKaime)
                w_OddsSum = w_OddsSum + pAutoKaime(w_Ind).konyuKin
            Next

            For w_Ind = 1 To UBound(pAutoKaime)
                ' A bet with zero odds is treated as paying 100 times its stake, matching the odds
                ' of 100 AutoReCal used for it.
                If pAutoKaime(w_Ind).choseimaeKonyuOdds = 0 Then
                    w_KonyuKin = 100 * pAutoKaime(w_Ind).konyuKin
                Else
                    w_KonyuKin = CDec(pAutoKaime(w_Ind).choseimaeKonyuOdds * w_Bairitsu * pAutoKaime(w_Ind).konyuKin)
                End If
                If w_KonyuKin - w_OddsSum < (pAutoRieki + pLostKin) Then
                    pAutoKaime(w_Ind).konyuKin = pAutoKaime(w_Ind).konyuKin + 100
                    If pAutoKaime(w_Ind).haraimodoshiUnit <> 0 Then
                        pAutoKaime(w_Ind).haraimodoshiKin = CInt(pAutoKaime(w_Ind).haraimodoshiUnit * pAutoKaime(w_Ind).konyuKin / 100)
                    Else
                        pAutoKaime(w_Ind).haraimodoshiKin = 0
                    End If
                    AutoGosaChosei = 1
                End If
            Next
        Catch ex As Exception
            AppProgramAdmin.Exception_Shori(ex)
        End Try
    End Function
    ''' <summary>
    ''' Refreshes the status-bar clock with the current time only in Live mode.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        Try
            If _AutoSet.autoMode = AutoModeEnum.Live Then
                TimeHyouji("")
            End If
        Catch ex As Exception
            AppProgramAdmin.Exception_Shori(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Expects a 14-character yyyyMMddHHmmss string, and an empty string means the current time.
    ''' Mid cuts out characters 1–4, 5–6, 7–8, 9–10, 11–12 and 13–14 and shows them with 年/月/日 and
    ''' colons. A shorter string just gives empty pieces.
    ''' </summary>
    Private Sub TimeHyouji(ByVal pDateTime As String)
        Try
            Dim w_DateTime As String
            If pDateTime = "" Then
                w_DateTime = Format(Now, "yyyyMMddHHmmss")
            Else
                w_DateTime = pDateTime
            End If
            ToolStriplblDateTime.Text = Mid(w_DateTime, 1, 4) & "年" & Mid(w_DateTime, 5, 2) & "月" & Mid(w_DateTime, 7, 2) & "日 " & Mid(w_DateTime, 9, 2) & ":" & Mid(w_DateTime, 11, 2) & ":" & Mid(w_DateTime, 13, 2)
        Catch ex As Exception
            AppProgramAdmin.Exception_Shori(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Replaces all Kaime rows for one race with the entries of pRecKaime. The delete and the
    ''' inserts share one transaction, so a failed insert rolls back and the old rows come back.
    ''' </summary>
    Private Sub RecordKaime(ByVal pKaisaibi As String, ByVal pKaijyoNo As String, ByVal pRaceNo As String, ByRef pRecKaime() As BoatRaceCom.KaimeCom.KaimeStruct)
        Try
            Dim w_ToshiKin As Long
            Dim w_Sql As String = ""
            Dim w_Kaime As String = ""
            Dim w_Ind As Integer
            Dim w_ChoseimaeKonyuOdds As Decimal
            Dim w_KachiShiki As String = ""
            Dim w_NoId As Integer

            Try
                ' Keeps other holders of DBManager.semaphore off the database until Finally
                ' releases it.
                DBManager.semaphore.Wait()

                Dim cn As SQLiteConnection = DBManager.GetConnectDB()

                Using (cn)
                    Dim tran As SQLiteTransaction = cn.BeginTransaction()
                    Using tran
                        Try
                            Dim cm As SQLiteCommand = cn.CreateCommand()

                            Using (cm)
                                w_Sql = "DELETE from Kaime WHERE kaisaibi=@kaisaibi AND kaijyoNo=@kaijyoNo AND raceNo=@raceNo"
                                cm.CommandText = w_Sql.ToString()
                                cm.Parameters.AddWithValue("@kaisaibi", pKaisaibi)
                                cm.Parameters.AddWithValue("@kaijyoNo", pKaijyoNo)
                                cm.Parameters.AddWithValue("@raceNo", pRaceNo)
                                cm.ExecuteNonQuery()

                                Dim w_Oddsgoukei As Decimal = 0
                                Dim w_Bairitsu As Decimal = 0

                                w_Bairitsu = (100 - _AutoSet.autoChoseiPer) / 100
                                For w_Ind = 1 To UBound(pRecKaime)
                                    w_KachiShiki = pRecKaime(w_Ind).kachishiki.ToString
                                    w_Kaime = pRecKaime(w_Ind).kaime
                                    w_NoId = pRecKaime(w_Ind).noId
                                    w_ChoseimaeKonyuOdds = pRecKaime(w_Ind).choseimaeKonyuOdds
                                    w_ToshiKin = pRecKaime(w_Ind).konyuKin
                                    w_Sql = "INSERT INTO Kaime (kaisaibi,kaijyoNo,raceNo,noId,kachishiki,kaime,konyuOdds,toshikin) " & _
                                                     "VALUES(@kaisaibi,@kaijyoNo,@raceNo,@noId,@kachishiki,@kaime,@konyuOdds,@toshikin)"
                                    cm.CommandText = w_Sql.ToString()
                                    ' The command object was used for the DELETE first, so its
                                    ' parameters must be cleared before the insert parameters are
                                    ' added again.
                                    cm.Parameters.Clear()
                                    cm.Parameters.AddWithValue("@kaisaibi", pKaisaibi)
                                    cm.Parameters.AddWithValue("@kaijyoNo", pKaijyoNo)
                                    cm.Parameters.AddWithValue("@raceNo", pRaceNo)
                                    cm.Parameters.AddWithValue("@noId", w_NoId)
                                    cm.Parameters.AddWithValue("@kachishiki", w_KachiShiki)
                                    cm.Parameters.AddWithValue("@kaime", w_Kaime)
                                    ' Stores the odds before the autoChoseiPer reduction, as a
                                    ' Double, and uses konyuKin as toshikin.
                                    cm.Parameters.AddWithValue("@konyuOdds", CDbl(w_ChoseimaeKonyuOdds))
                                    cm.Parameters.AddWithValue("@toshikin", w_ToshiKin)
                                    cm.ExecuteNonQuery()
                                Next

                            End Using

                            tran.Commit()
                        Catch ex As Exception
                            ' Rethrows after the rollback, so the outer Finally releases the
                            ' semaphore and the outer handler reports the error.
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
        Catch ex As Exception
            AppProgramAdmin.Exception_Shori(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the race key for one venue and race and opens the analysis dialog on a new thread.
    ''' The thread is set to STA, which Windows Forms needs, so the dialog runs its own message loop
    ''' while this form keeps responding.
    ''' </summary>
    Private Sub RefKaime(ByVal pShoriIndex As Integer, ByVal pRaceNo As Integer)
        Try

            Dim w_RaceKey As RaceKeyStruct

            w_RaceKey.kaisaibi = _Kaisaibi
            w_RaceKey.kaijyoNo = ShoriKaijyoInfo(pShoriIndex).kaijyoNo
            w_RaceKey.raceNo = ShoriKaijyoInfo(pShoriIndex).RaceInfo(pRaceNo).raceNo

            Dim th As New System.Threading.Thread(AddressOf ShowFrmRefKaimDialog)

            th.SetApartmentState(System.Threading.ApartmentState.STA)

            th.Start(w_RaceKey)

            System.Windows.Forms.Application.DoEvents()
        Catch ex As Exception
            AppProgramAdmin.Exception_Shori(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Runs on the worker thread. ShowDialog blocks that thread until the user closes the dialog,
    ''' and then the form is disposed.
    ''' </summary>
    Private Sub ShowFrmRefKaimDialog(ByVal pRaceKey As RaceKeyStruct)
        Try
            Dim w_RaceBunsekiForm As RaceBunsekiForm
            w_RaceBunsekiForm = New RaceBunsekiForm(pRaceKey.kaisaibi, pRaceKey.kaijyoNo, pRaceKey.raceNo)
            w_RaceBunsekiForm.ShowDialog()
            w_RaceBunsekiForm.Dispose()
            w_RaceBunsekiForm = Nothing
            System.Windows.Forms.Application.DoEvents()
        Catch ex As Exception
            AppProgramAdmin.Exception_Shori(ex)
        End Try
    End Sub
    Private Sub ButtonStatus(ByVal pEnable As Boolean)
        Try
        Catch ex As Exception
            AppProgramAdmin.Exception_Shori(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Adds up stakes and payouts over every venue and every race from 1 to GetMaxRaceSu whose
    ''' status is "3", "4" or "7". It then writes the totals to the ShushiHyo row for _Kaisaibi.
    ''' </summary>
    Private Sub RecordShushi()
        Try
            Dim w_Sql As String
            Dim w_ToshiKinSum As Long = 0
            Dim w_HaraiModoshiSum As Long = 0
            Dim w_Ind As Integer
            Dim w_RaceNo As Integer

            For w_Ind = 1 To UBound(ShoriKaijyoInfo)
                For w_RaceNo = 1 To AppProgramAdmin.BoatRaceInfo.GetMaxRaceSu
                    Select Case ShoriKaijyoInfo(w_Ind).RaceInfo(w_RaceNo).status
                        Case "3", "4", "7"
                            w_ToshiKinSum = w_ToshiKinSum + ShoriKaijyoInfo(w_Ind).RaceInfo(w_RaceNo).konyuKin
                            w_HaraiModoshiSum = w_HaraiModoshiSum + ShoriKaijyoInfo(w_Ind).RaceInfo(w_RaceNo).haraimodoshiKin
                    End Select
                Next
            Next

            Try
                DBManager.semaphore.Wait()

                Dim cn As SQLiteConnection = DBManager.GetConnectDB()

                Using (cn)
                    Dim tran As SQLiteTransaction = cn.BeginTransaction()
                    Using tran

                        Try
                            w_Sql = "SELECT * from ShushiHyo WHERE kaisaibi=@kaisaibi"
                            Using adapter As New System.Data.SQLite.SQLiteDataAdapter(w_Sql.ToString, cn)
                                adapter.SelectCommand.Parameters.AddWithValue("@kaisaibi", _Kaisaibi)
                                Using ds As New DataTable
                                    adapter.Fill(ds)
                                    ' If exactly one row exists for the day, it is updated.
                                    ' Otherwise a new row is added at index 0 and inserted, with
                                    ' its kaisaibi key filled in.
                                    If ds.Rows.Count = 1 Then
                                        adapter.UpdateCommand = DBManager.GetSqlUpdateCmd(cn, DBManager.TABLE_SHUSHIHYO, DBManager.COL_SHUSHIHYO)
                                    Else
                                        adapter.InsertCommand = DBManager.GetSqlInsertCmd(cn, DBManager.TABLE_SHUSHIHYO, DBManager.COL_SHUSHIHYO)
                                        ds.Rows.Add()
                                        ds.Rows(0)("kaisaibi") = _Kaisaibi
                                    End If
                                    ds.Rows(0)("toshikin") = w_ToshiKinSum
                                    ds.Rows(0)("haraimodoshi") = w_HaraiModoshiSum
                                    ' Profit is payouts minus stakes. For example, 5000 paid back
                                    ' on 6000 staked is stored as −1000.
                                    ds.Rows(0)("rieki") = w_HaraiModoshiSum - w_ToshiKinSum
                                    ' The adapter sends an UPDATE or an INSERT depending on the
                                    ' row's state, using the command that was set above.
                                    adapter.Update(ds)
                                End Using
                            End Using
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
        Catch ex As Exception
            AppProgramAdmin.Exception_Shori(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Draws the cached bitmap at the top-left corner at its own size, and only once _bmp has been
    ''' set.
    ''' </summary>
    Private Sub frmAuto_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Try
            If _bmp Is Nothing = False Then
                e.Graphics.DrawImage(_bmp, 0, 0, _bmp.Width, _bmp.Height)
            End If
        Catch ex As Exception
            AppProgramAdmin.Exception_Shori(ex)
        End Try
    End Sub

End Class
