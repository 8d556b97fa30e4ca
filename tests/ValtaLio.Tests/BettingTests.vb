Imports Microsoft.Win32
Imports Bet = BoatRaceCom.KaimeCom.KaimeStruct

' BoatRaceCom's records as DBAccess, the automatic run and the race analysis use them, and the
' bet and skip rules, on race rows the tests write for a day no sample data uses.
Public Class BettingTests
    Implements IDisposable

    ' The settings a test stored would otherwise reach later runs.
    Public Sub Dispose() Implements IDisposable.Dispose
        ResetAutoSettings()
    End Sub

    ' 3連単 odds: slot n (1-2-3 is slot 1, 6-5-4 slot 120) holds 10.0 + n / 10.
    Private Shared ReadOnly Tri As String = OddsText(Enumerable.Range(1, 120).Select(Function(n) 10D + n / 10D).ToArray())

    ''' <summary>Runs AutoGetKaime for race 01/01 under the given custom settings; the bets it stored.</summary>
    Private Shared Function ChosenBets(ParamArray custom() As String) As Bet()
        ResetAutoSettings()
        Settings(REG_AUTOSET_CUSTOM_SUBKEY, {"Kirisute4", "0", "Kirisute5", "0"}.Concat(custom).ToArray())
        Using f = StartAuto(BetDay)
            TestEnv.CallPrivate(f, "AutoGetKaime", 1, BetDay, "01", "01", 0)
        End Using
        Return DBAccess.GetKaime(BetDay, "01", "01")
    End Function

    <Fact>
    Public Sub StoredBetsTakeOddsPayoutsRefundsAndSpecialPayoutFromTheRaceRow()
        TestEnv.Init()
        WriteRace("01", "05", "kakuteiFlg", "1", "henkan", "3",
                  "odds1Konyu", OddsText(7.2D, 1.8D, 48.5D, 2.5D, 15.2D, 0D), "odds1Saishin", OddsText(7D, 2D, 40D, 3D, 15D, 0D), "hatsubaiFlg1", "1", "kekka1", "2:180",
                  "odds6Saishin", Tri, "hatsubaiFlg6", "1", "kekka6", "6-5-4:2200:120",
                  "odds3Saishin", OddsText(Enumerable.Repeat(9.9D, 30).ToArray()), "hatsubaiFlg3", "0", "kekka3", "1-2:990:1",
                  "odds4Saishin", OddsText(Enumerable.Repeat(5D, 15).ToArray()), "hatsubaiFlg4", "1", "tokubaraiFlg4", "1",
                  "odds5Saishin", OddsText(Enumerable.Repeat(2D, 15).ToArray()), "hatsubaiFlg5", "1", "fuseiritsuFlg5", "1")
        WriteBets("05", "1 2 1.8 500", "1 3 48.5 100", "6 6-5-4 21 300", "3 1-2 9.9 100", "4 2-5 5 1000", "5 1-6 2 400")
        ' kaime, latest odds, payout per 100, refund flag, payout, odds movement; by purchase odds.
        Assert.Equal({"2 2 180 0 900 ↑", "1-6 2 100 1 400 －", "2-5 5 70 0 700 －", "1-2 9.9 0 0 0 －", "6-5-4 22 2200 0 6600 ↑", "3 40 100 1 100 ↓"},
                     DBAccess.GetKaime(BetDay, "01", "05").Skip(1).Select(Function(k) $"{k.kaime} {k.odds} {k.haraimodoshiUnit} {k.henkan} {k.haraimodoshiKin} {k.oddsHendo}"))
        ' Popularity order: the favourite first, boats without odds last.
        Dim popular = DBAccess.GetOddsInfo(BetDay, "01", "05", 1, 1)
        Assert.Equal({"2", "4", "1", "5", "3", "6"}, popular.Skip(1).Select(Function(o) o.kaime))
    End Sub

    <Fact>
    Public Sub PopularityBetsBuyTheChosenRanksWithinTheOddsRange()
        TestEnv.Init()
        WriteRace("01", "01", "odds1Konyu", OddsText(7.2D, 1.8D, 48.5D, 2.5D, 15.2D, 0D))
        ' 単勝, 2nd to 4th favourite, odds 2.0 to 10.0: boats 4 (2.5) and 1 (7.2), not 5 (15.2).
        Dim bets = ChosenBets("NinkiKaime1", "1", "Funaken1", "0", "NinkiF1", "2", "NinkiT1", "4", "OddsF1", "2", "OddsT1", "10", "AutoShikinHaibun", "0")
        Assert.Equal({"4 2.5 1000", "1 7.2 1000"}, bets.Skip(1).Select(Function(k) $"{k.kaime} {k.choseimaeKonyuOdds} {k.konyuKin}"))
    End Sub

    <Fact>
    Public Sub TeibanKoteiWithBoats456BuysAllSixOrdersIncluding654()
        TestEnv.Init()
        WriteRace("01", "01", "odds6Konyu", Tri)
        Dim bets = ChosenBets("TeibanKotei3TKaime1", "1", "TeibanKotei3TKaime1TeibanFlg", "000111", "AutoShikinHaibun", "0")
        Assert.Equal({"4-5-6", "4-6-5", "5-4-6", "5-6-4", "6-4-5", "6-5-4"}, bets.Skip(1).Select(Function(k) k.kaime).OrderBy(Function(s) s))
        Assert.Equal(22D, bets.Single(Function(k) k.kaime = "6-5-4").choseimaeKonyuOdds)
    End Sub

    <Fact>
    Public Sub TargetProfitAndTotalAmountPlansStakeWhole100YenUnits()
        TestEnv.Init()
        WriteRace("01", "01", "odds6Konyu", Tri)
        For Each plan In {"1", "2"}     ' 目標利益, 総額指定
            Dim bets = ChosenBets("TeibanKotei3TKaime1", "1", "TeibanKotei3TKaime1TeibanFlg", "000111", "AutoShikinHaibun", plan)
            Assert.Equal(6, UBound(bets))
            Assert.All(bets.Skip(1), Sub(k) Assert.True(k.konyuKin > 0 AndAlso k.konyuKin Mod 100 = 0, $"plan {plan}: {k.kaime} {k.konyuKin}"))
        Next
    End Sub

    <Fact>
    Public Sub SkipRulesA1AndB1SkipOnOddsAndRankAndMarkMissingOdds()
        TestEnv.Init()
        WriteRace("01", "01", "odds3Konyu", OddsText({2.7D}.Concat(Enumerable.Repeat(50D, 29)).ToArray()))
        WriteRace("01", "02", "odds3Konyu", OddsText({3.1D}.Concat(Enumerable.Repeat(50D, 29)).ToArray()))
        WriteRace("01", "03")
        ResetAutoSettings()
        ' Skip when the 2連単 favourite pays 3.0 or less.
        Settings(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriA1", "1", "MiokuriA1_Ninki", "0", "MiokuriA1_Odds", "3.0", "MiokuriA1_Jyoken", "0")
        Using f = StartAuto(BetDay)
            For Each race In {"01", "02", "03"}
                TestEnv.CallPrivate(f, "MiokuriCheck", 1, BetDay, "01", race)
            Next
            Assert.Equal({"5 SKIP_A1", "0 ", "8 2T-ODDS"}, {1, 2, 3}.Select(Function(r) $"{RaceState(f, 1, r, "status")} {RaceState(f, 1, r, "msg")}"))
        End Using
        ' Skip unless boat 1 is 4th in popularity. Only 3-4 and 3-5 have odds: boats 3, 4, 5 lead,
        ' and of the tied boats 1, 2, 6 the lower number ranks first, so boat 1 is 4th.
        WriteRace("01", "04", "odds3Konyu", OddsText(Enumerable.Range(1, 30).Select(Function(n) If(n = 13 OrElse n = 14, 5D, 0D)).ToArray()))
        ResetAutoSettings()
        Settings(REG_AUTOSET_CUSTOM_SUBKEY, "MiokuriB1", "1", "MiokuriB1_Ninki", "3")
        Using f = StartAuto(BetDay)
            TestEnv.CallPrivate(f, "MiokuriCheck", 1, BetDay, "01", "04")
            Assert.Equal("0 ", $"{RaceState(f, 1, 4, "status")} {RaceState(f, 1, 4, "msg")}")
        End Using
    End Sub

    <Fact>
    Public Sub AnalysisSortButtonsOrderTheBetList()
        TestEnv.Init()
        WriteRace("01", "06", "denwaShimekiri", "1040", "shinnyuHoho", "1", "kakuteiFlg", "0", "odds1Saishin", OddsText(9D, 1D, 5D, 0D, 0D, 0D))
        WriteBets("06", "1 1 2 100", "1 2 3 100", "1 3 1 100")
        Using f As New RaceBunsekiForm(BetDay, "01", "06")
            f.Show()
            Dim rows = Function() DirectCast(TestEnv.GetPrivate(f, "lblKaimeKaimeNaiyo"), Label()).Skip(1).Take(3).Select(Function(l) l.Text)
            Assert.Equal({"3", "1", "2"}, rows())
            For Each sort In {"cmdKaimeKaimeSort:1 2 3", "cmdKaimeSaishinOddsSort:2 3 1", "cmdKaimeKonyuOddsSort:3 1 2"}
                DirectCast(TestEnv.GetPrivate(f, sort.Split(":"c)(0)), Button).PerformClick()
                Assert.Equal(sort.Split(":"c)(1).Split(" "c), rows())
            Next
        End Using
    End Sub

End Class

''' <summary>Helpers of BettingTests and HostTests; Sql and Scalar serve every test class.</summary>
Friend Module BettingHelpers

    Friend Const BetDay As String = "20991230"

    ''' <summary>Removes every automatic-run setting (plan, mode, venues, custom settings).</summary>
    Friend Sub ResetAutoSettings()
        Registry.CurrentUser.DeleteSubKeyTree("Software\" & REG_COMPANY_KEY & "\" & REG_APP_KEY & "\" & REG_AUTOSET_COM_SUBKEY, False)
    End Sub

    ''' <summary>Stores name, value, name, value … under subKey as the settings screens do.</summary>
    Friend Sub Settings(subKey As String, ParamArray pairs() As String)
        For i = 0 To pairs.Length - 1 Step 2
            RegistryCom.SaveCurrentUserRegistry(subKey, pairs(i), pairs(i + 1))
        Next
    End Sub

    ''' <summary>Runs a statement with the parameters @p0, @p1 …; returns what it selects.</summary>
    Friend Function Sql(text As String, ParamArray args() As Object) As DataTable
        Using cn = DBManager.GetConnectDB(), da As New SQLite.SQLiteDataAdapter(text, cn)
            For i = 0 To args.Length - 1
                da.SelectCommand.Parameters.AddWithValue("@p" & i, args(i))
            Next
            Dim dt As New DataTable
            da.Fill(dt)
            Return dt
        End Using
    End Function

    ''' <summary>The first value that Sql selects.</summary>
    Friend Function Scalar(text As String, ParamArray args() As Object) As Object
        Return Sql(text, args).Rows(0)(0)
    End Function

    ''' <summary>An odds string: one field of GetMaxOddsKeta digits per slot, odds × 10.</summary>
    Friend Function OddsText(ParamArray odds() As Decimal) As String
        Return String.Concat(odds.Select(Function(o) CInt(o * 10).ToString("00000")))
    End Function

    ''' <summary>Writes the RaceInfo row of BetDay, venue, race with the given column, value pairs.</summary>
    Friend Sub WriteRace(kaijyoNo As String, raceNo As String, ParamArray pairs() As String)
        Sql("DELETE FROM RaceInfo WHERE kaisaibi=@p0 AND kaijyoNo=@p1 AND raceNo=@p2", BetDay, kaijyoNo, raceNo)
        Dim cols = Enumerable.Range(0, pairs.Length \ 2)
        Sql($"INSERT INTO RaceInfo (kaisaibi,kaijyoNo,raceNo{String.Concat(cols.Select(Function(i) "," & pairs(2 * i)))}) VALUES (@p0,@p1,@p2{String.Concat(cols.Select(Function(i) ",@p" & (i + 3)))})",
            {BetDay, kaijyoNo, raceNo}.Concat(cols.Select(Function(i) pairs(2 * i + 1))).ToArray())
    End Sub

    ''' <summary>Stores bets of race 01/raceNo of BetDay, each "kachishiki kaime konyuOdds toshikin".</summary>
    Friend Sub WriteBets(raceNo As String, ParamArray bets() As String)
        Sql("DELETE FROM Kaime WHERE kaisaibi=@p0 AND kaijyoNo='01' AND raceNo=@p1", BetDay, raceNo)
        For i = 0 To bets.Length - 1
            Dim b = bets(i).Split(" "c)
            Sql("INSERT INTO Kaime (kaisaibi,kaijyoNo,raceNo,noId,kachishiki,kaime,konyuOdds,toshikin) VALUES (@p0,'01',@p1,@p2,@p3,@p4,@p5,@p6)",
                BetDay, raceNo, i + 1, b(0), b(1), CDbl(b(2)), CDbl(b(3)))
        Next
    End Sub

    ''' <summary>The automatic-run window as 運転開始 creates it, its day prepared by ShoriStart.</summary>
    Friend Function StartAuto(kaisaibi As String) As AutoForm
        Dim f As New AutoForm(kaisaibi, kaisaibi)
        TestEnv.CallPrivate(f, "ShoriStart")
        Return f
    End Function

    ''' <summary>A field of the run's ShoriKaijyoInfo(kaijyo).RaceInfo(race).</summary>
    Friend Function RaceState(f As AutoForm, kaijyo As Integer, race As Integer, name As String) As Object
        Dim k = DirectCast(TestEnv.GetPrivate(f, "ShoriKaijyoInfo"), Array).GetValue(kaijyo)
        Dim r = DirectCast(k.GetType().GetField("RaceInfo").GetValue(k), Array).GetValue(race)
        Return r.GetType().GetField(name).GetValue(r)
    End Function

    ''' <summary>Waits, pumping messages, for the program's task; rethrows its failure.</summary>
    Friend Sub Wait(t As Object)
        Dim task = DirectCast(t, Task)
        Assert.True(TestEnv.WaitFor(Function() task.IsCompleted, 60))
        task.GetAwaiter().GetResult()
    End Sub

End Module
