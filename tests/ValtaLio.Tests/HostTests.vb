' BoatRaceCom's host classes as the program uses them, and the balance screen.
Public Class HostTests
    Implements IDisposable

    ' A day of its own for the data-folder tests: its fan handbook periods are the sample's (2610, 2604).
    Private Const LoadDay As String = "20261220"

    ''' <summary>
    ''' xUnit makes a new instance for every test and disposes it afterwards, so ResetAutoSettings
    ''' runs after each test here, including after the live run that stores its own auto settings.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ResetAutoSettings()
    End Sub

    ' Stored through the login screen, as a user does.
    Private Shared Sub Login(Optional anshoNo As String = "2222")
        ' Goes through the form rather than the registry, so the values are stored the way the
        ' form stores them, which KcommonTests shows is not as typed; an empty anshoNo is used
        ' further down to test the refusal.
        Dim f As New LoginSetForm
        f.Show()
        f.txtKanyushaNo.Text = "11111111" : f.txtAnshoNo.Text = anshoNo : f.txtNinsyoPassword.Text = "np" : f.txtTohyoPassword.Text = "tp"
        f.cmdSetei.PerformClick()
    End Sub

    <Fact>
    Public Sub DayLoadFillsTheTablesFromTheDataFolder()
        TestEnv.Init()
        TestEnv.SampleDays(LoadDay)
        ' FanTecho is emptied first, so the 126 rows per period counted at the end can only come
        ' from this load.
        Sql("DELETE FROM FanTecho")
        Using main As New MainForm(LoadDay)
            ' ConfirmData is private and is reached through TestEnv.CallPrivate; its task is
            ' waited on before the Using disposes the form.
            Wait(TestEnv.CallPrivate(main, "ConfirmData", LoadDay))
        End Using
        ' The deadlines and grades come again from GetDeadLineAsync.
        Sql("UPDATE KaisaiInfo SET grade='' WHERE kaisaibi=@p0", LoadDay)
        Sql("UPDATE RaceInfo SET denwaShimekiri='' WHERE kaisaibi=@p0", LoadDay)
        ' Both columns were just blanked, so the grades and the 1040 deadline asserted below show
        ' that this call refilled them.
        GetData.UpdateDeadLineTimeShoriStart(LoadDay)
        ' Each row joins kaijyoNo, nichime and grade with spaces, so "12 1 4" is venue 12 with
        ' nichime 1 and grade 4; the day holds only venues 02, 12 and 18.
        Assert.Equal({"02 3 0", "12 1 4", "18 5 0"}, Sql("SELECT kaijyoNo||' '||nichime||' '||grade FROM KaisaiInfo WHERE kaisaibi=@p0 ORDER BY kaijyoNo", LoadDay).Rows.Cast(Of DataRow).Select(Function(r) r(0)))
        ' The whole query gives one string: 36 races (three venues of 12), then the 02/01 deadline
        ' and raceName picked out by the CASE, which MAX returns as the only non-null value.
        Assert.Equal("36 1040 予選", Scalar("SELECT COUNT(*)||' '||MAX(CASE WHEN kaijyoNo='02' AND raceNo='01' THEN denwaShimekiri||' '||raceName END) FROM RaceInfo WHERE kaisaibi=@p0", LoadDay))
        ' 216 entries are 36 races of six boats each; the name is that of boat 1 in race 02/01.
        Assert.Equal("216 谷口　慎吾", Scalar("SELECT COUNT(*)||' '||MAX(CASE WHEN kaijyoNo='02' AND raceNo='01' AND teiban='1' THEN senshuMei END) FROM ShussoHyo WHERE kaisaibi=@p0", LoadDay))
        ' In SQLite a comparison yields 1 or 0, so SUM(kikan='2610') counts the rows of that
        ' period.
        Assert.Equal("126 126", Scalar("SELECT SUM(kikan='2610')||' '||SUM(kikan='2604') FROM FanTecho"))
    End Sub

    <Fact>
    Public Sub GetSaishinStoresTheRacesOddsResultsAndExhibition()
        TestEnv.Init()
        TestEnv.SampleDays(LoadDay)
        ' The programme is downloaded first, so RaceInfo and ShussoHyo hold the day's rows before
        ' GetSaishin writes to them.
        Wait(GetData.BangumiDL(LoadDay))
        Using f As New AutoForm(LoadDay, LoadDay)
            Wait(f.GetSaishin(0, LoadDay, "02", "01"))
            Dim race = Sql("SELECT * FROM RaceInfo WHERE kaisaibi=@p0 AND kaijyoNo='02' AND raceNo='01'", LoadDay).Rows(0)
            ' The expected values pair by position with the column names on the next line; the
            ' kekka columns hold slash-separated entries, such as 1-4:250:4 for combination 1-4
            ' paying 250.
            Assert.Equal({"1", "1042", "000180002400073001500048800973", "000180002400073001500048800973", "1:180", "1:100/2:130", "1-2:100:1/1-4:250:4/2-4:310:5", "1-2-4:920:4"},
                         {"kakuteiFlg", "oddsKonyuTime", "odds1Konyu", "odds1Saishin", "kekka1", "kekka2", "kekka5", "kekka6"}.Select(Function(c) race(c)))
            Assert.Equal("1 .20 6.93 3", Scalar("SELECT shinnyu||' '||start||' '||shukaiTime||' '||konsetsu11 FROM ShussoHyo WHERE kaisaibi=@p0 AND kaijyoNo='02' AND raceNo='01' AND teiban='1'", LoadDay))
            ' The stored results pay out: 拡連複 1-4 at 250.
            Assert.Equal(250L, DBAccess.GetOddsInfo(LoadDay, "02", "01", 5, 0)(BoatRaceInfo.GetKakuRFPos(1, 4)).haraimodoshiUnit)
            ' A race the data source does not hold: the run is told to retry.
            Dim missing = f.GetSaishin(0, LoadDay, "05", "01")
            ' Waiting on the task would rethrow its exception; polling IsCompleted instead leaves
            ' that exception to be inspected.
            TestEnv.WaitFor(Function() missing.IsCompleted)
            ' Task.Exception wraps the failure in an AggregateException; the ?. yields Nothing if
            ' the task did not fault, and IsType then fails.
            Assert.IsType(Of BoatRaceCom.BoatRaceDataRetryException)(missing.Exception?.InnerException)
        End Using
    End Sub

    <Fact>
    Public Sub BalanceScreenRefreshesDepositsSettlesAndClears()
        TestEnv.Init()
        Login()
        Using f As New NyuShukkinZandakaForm
            f.Show()
            ' Button.PerformClick only raises Click when the button can be selected, so each
            ' button's tab page is selected before the button is clicked.
            f.TabControl1.SelectedTab = f.TabPage3
            f.cmdSeisan.PerformClick()
            f.TabControl1.SelectedTab = f.TabPage2
            f.cboNmoney.SelectedIndex = 4           ' 5,000 円
            f.cmdNyukin.PerformClick()
            f.TabControl1.SelectedTab = f.TabPage1
            f.cmdZandaka.PerformClick()
            ' These are the three labels after a 5,000 円 deposit; the second shows it as 50 点.
            Assert.Equal({"5,000 円", "50 点", "5,000 円"}, {f.lblInfo4Value.Text, f.lblInfo5Value.Text, f.lblInfo6Value.Text})
            f.TabControl1.SelectedTab = f.TabPage3
            f.cmdSeisan.PerformClick()
            f.TabControl1.SelectedTab = f.TabPage1
            f.cmdZandaka.PerformClick()
            Assert.Equal("0 円", f.lblInfo4Value.Text)
            ' Settling empties lblInfo4 but leaves lblInfo1, which only cmdClear resets.
            Assert.NotEqual("0 円", f.lblInfo1Value.Text)
            f.cmdClear.PerformClick()
            Assert.Equal("0 円", f.lblInfo1Value.Text)
            ' A login without 暗証番号 is refused with a message that names it.
            Login(anshoNo:="")
            Dim shown As String = Nothing
            ' Registered before the click, so the message box the refused login raises is answered
            ' and its text kept.
            TestEnv.AnswerMessageBox(DialogResult.OK, Sub(t) shown = t)
            f.cmdZandaka.PerformClick()
            Assert.Contains("暗証番号", shown)
        End Using
    End Sub

    <Fact>
    Public Sub LiveRunBuysThePlannedBetsThroughTohyoShori()
        TestEnv.Init()
        ' Race 02/01 closes in two minutes, on the sample's first day moved to that day.
        Dim at = Now.AddMinutes(2), day = Format(at, "yyyyMMdd")
        ' The day is taken from the deadline time itself, so near midnight the race and its
        ' deadline still fall on the same date.
        TestEnv.SampleDays(day)
        Wait(GetData.BangumiDL(day))
        Sql("UPDATE RaceInfo SET denwaShimekiri=@p1 WHERE kaisaibi=@p0 AND kaijyoNo='02' AND raceNo='01'", day, Format(at, "HHmm"))
        ResetAutoSettings()
        ' Settings takes name and value pairs; Kaijyo02Race has one character per race with only
        ' the first set, so race 01 of venue 02 is the only race in the run.
        Settings(REG_AUTOSET_COM_SUBKEY, "AutoMode", "3", "Kaijyo02", "1", "Kaijyo02Race", "100000000000")
        ' 単勝 1st and 2nd favourites (boats 1 and 2), 1,000 円 each.
        Settings(REG_AUTOSET_CUSTOM_SUBKEY, "NinkiKaime1", "1", "Kirisute4", "0", "Kirisute5", "0", "AutoShikinHaibun", "0", "AutoOddsTime", "4", "AutoTohyoTime", "4")
        Login()
        ' One pass of the live run (運転開始 → AutoForm → AutoShori).
        Dim run = Function()
                      ' Each pass builds a new form through StartAuto and runs AutoShori once; the
                      ' form is returned for RaceState and disposed by the caller's Using.
                      Dim f = StartAuto(day)
                      Wait(TestEnv.CallPrivate(f, "AutoShori"))
                      Return f
                  End Function
        Using zandaka As New NyuShukkinZandakaForm
            zandaka.Show()
            zandaka.TabControl1.SelectedTab = zandaka.TabPage3
            ' Settled before the first pass, so the site reports that there is nothing to buy
            ' with.
            zandaka.cmdSeisan.PerformClick()
            ' Settled, so nothing can be bought: the race is skipped with the site's message.
            Using f = run()
                Assert.Equal("8", RaceState(f, 2, 1, "status"))
                Assert.Contains("購入残高が不足", RaceState(f, 2, 1, "msg"))
            End Using
            zandaka.TabControl1.SelectedTab = zandaka.TabPage2
            zandaka.cboNmoney.SelectedIndex = 9     ' 10,000 円
            zandaka.cmdNyukin.PerformClick()
        End Using
        Using f = run()
            Assert.Equal("3", RaceState(f, 2, 1, "status"))
            ' 2,000 is the two planned bets of 1,000 円 each.
            Assert.Equal(2000L, RaceState(f, 2, 1, "konyuKin"))
            ' Skip(1) passes over element 0 of the kaime array, leaving the two bets, each with
            ' tohyoFlg 1.
            Assert.Equal({"1 1000 1", "2 1000 1"}, DirectCast(RaceState(f, 2, 1, "kaime"), BoatRaceCom.KaimeCom.KaimeStruct()).Skip(1).Select(Function(k) $"{k.kaime} {k.konyuKin} {k.tohyoFlg}"))
            Assert.Equal({"1 1000", "2 1000"}, DBAccess.GetKaime(day, "02", "01").Skip(1).Select(Function(k) $"{k.kaime} {k.konyuKin}"))
        End Using
    End Sub

End Class
