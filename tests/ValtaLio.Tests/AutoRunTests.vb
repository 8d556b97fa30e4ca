Imports System.Reflection
Imports Microsoft.Win32

' The automatic-betting run (AutoForm), started as the main screen's 運転開始 starts it once the
' licence and mode gates have let it through: the mode and the chosen venue and races are in the
' registry, then New AutoForm(from, to) is shown.
Public Class AutoRunTests
    Implements IDisposable

    Private Shared ReadOnly Reg As Kcommon.RegistryCom = AppProgramAdmin.RegistryCom
    Private Shared ReadOnly AutoSetKey As String = "Software\" & AppProgramAdmin.REG_COMPANY_KEY & "\" & AppProgramAdmin.REG_APP_KEY & "\" & AppProgramAdmin.REG_AUTOSET_COM_SUBKEY
    ' The test modes run on the sample's first day moved to yesterday, whose races are all over on the real clock.
    Private Shared ReadOnly Past As Date = Today.AddDays(-1)
    Private Shared ReadOnly Day As String = Format(Past, "yyyyMMdd")

    ''' <summary>What the main screen and the settings screens store before 運転開始: the mode,
    ''' one venue with its races, a custom plan buying the two favourites to win at 1,000 yen each;
    ''' and the sample days moved to day1 (and day2) loaded as the main screen loads them.</summary>
    Private Shared Sub Prepare(mode As String, kaijyo As String, races As String, day1 As String, Optional day2 As String = Nothing)
        TestEnv.Init()
        TestEnv.SampleDays(day1, day2)
        Load(day1)
        If day2 IsNot Nothing Then Load(day2)
        Registry.CurrentUser.DeleteSubKeyTree(AutoSetKey, False)
        Reg.SaveCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_COM_SUBKEY, "AutoMode", mode)
        Reg.SaveCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_COM_SUBKEY, "Kaijyo" & kaijyo, "1")
        Reg.SaveCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_COM_SUBKEY, "Kaijyo" & kaijyo & "Race", races)
        Reg.SaveCurrentUserRegistry(AppProgramAdmin.REG_MAIL_SUBKEY, "SmtpMail", "0")
        Reg.SaveCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "NinkiKaime1", "1")
        Reg.SaveCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "Kirisute5", "0")
        Reg.SaveCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoShikinHaibun", "0")
    End Sub

    Private Shared Sub Load(kaisaibi As String)
        Dim t = GetData.BangumiDL(kaisaibi)
        Assert.True(TestEnv.WaitFor(Function() t.IsCompleted))
    End Sub

    ''' <summary>Leaves the settings as they were.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Registry.CurrentUser.DeleteSubKeyTree(AutoSetKey, False)
    End Sub

    ''' <summary>A field of race r of venue k as the run holds it (r = 0: of the venue).</summary>
    Private Shared Function Race(f As AutoForm, k As Integer, r As Integer, field As String) As Object
        Dim kaijyo = CType(TestEnv.GetPrivate(f, "ShoriKaijyoInfo"), Array).GetValue(k)
        Dim info = CType(kaijyo.GetType().GetField(If(r = 0, field, "RaceInfo")).GetValue(kaijyo), Object)
        If r = 0 Then Return info
        Dim ri = CType(info, Array).GetValue(r)
        Return ri.GetType().GetField(field).GetValue(ri)
    End Function

    Private Shared Function Grid(f As AutoForm) As C1.Win.C1FlexGrid.C1FlexGrid
        Return DirectCast(f.Controls.Find("FlexGridAuto", True)(0), C1.Win.C1FlexGrid.C1FlexGrid)
    End Function

    ''' <summary>Raises a mouse event on the run window's grid over row g of venue k (1 = the
    ''' pause/resume button, n + 1 = race n), dx pixels into the cell.</summary>
    Private Shared Sub Mouse(f As AutoForm, k As Integer, g As Integer, dx As Integer, Optional handler As String = "OnMouseDown")
        Dim rc = Grid(f).GetCellRect(((k - 1) \ 12) * 18 + g, (k - 1) Mod 12)
        GetType(Control).GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Grid(f), {New MouseEventArgs(MouseButtons.Left, 1, rc.Left + dx, rc.Top + 2, 0)})
    End Sub

    Private Shared Function Shushi(kaisaibi As String) As String
        Return CStr(Scalar("SELECT CAST(toshikin AS INTEGER) || '/' || CAST(haraimodoshi AS INTEGER) || '/' || CAST(rieki AS INTEGER) FROM ShushiHyo WHERE kaisaibi=@p0", kaisaibi))
    End Function

    Private Shared Function Ended(f As AutoForm) As Boolean
        Return TestEnv.WaitFor(Function() CStr(TestEnv.GetPrivate(f, "_AutoEndFlg")) = "1", 60)
    End Function

    <Fact>
    Public Sub SingleDayTestRunPlansBuysAndSettlesHitAndMiss()
        ' 徳山 races 2 (won by the favourite, 1.50) and 3 (won by an outsider).
        Prepare("1", "18", "011000000000", Day)
        Using f As New AutoForm(Day, Day)
            f.Show()
            Assert.True(Ended(f))
            Assert.EndsWith($"テストモード（単日） （開催日：{Past:yyyy年MM月dd日}）", f.Text)
            Assert.Equal({"0", "7", "4", "0"}, {Race(f, 18, 1, "status"), Race(f, 18, 2, "status"), Race(f, 18, 3, "status"), Race(f, 18, 4, "status")})
            Assert.Equal({2000L, 1500L, 2000L, 0L}, {Race(f, 18, 2, "konyuKin"), Race(f, 18, 2, "haraimodoshiKin"), Race(f, 18, 3, "konyuKin"), Race(f, 18, 3, "haraimodoshiKin")})
            Assert.Equal("4,000 円", f.ToolStriplblTotalToshiKin.Text)
            Assert.Equal("1,500 円", f.ToolStriplblTotalHaraimodoshi.Text)
            Assert.Equal("-2,500 円", f.ToolStriplblTotalShushi.Text)
            Assert.Equal("自動運転を終了しました", f.ToolStriplblMsg.Text)
            Assert.Equal("4000/1500/-2500", Shushi(Day))
            ' The bets the plan stored for race 2: the two favourites to win, 1,000 yen each.
            Assert.Equal("1:1:1000 1:2:1000", Scalar("SELECT group_concat(kachishiki || ':' || kaime || ':' || CAST(toshikin AS INTEGER), ' ') FROM Kaime WHERE kaisaibi=@p0 AND kaijyoNo='18' AND raceNo='02'", Day))
            ' What the grid paints in the race cells: a hit red, a miss black.
            Dim g = Grid(f)
            Using bmp As New Bitmap(g.Width, g.Height)
                g.DrawToBitmap(bmp, New Rectangle(0, 0, g.Width, g.Height))
                Dim cell2 = g.GetCellRect(21, 5), cell3 = g.GetCellRect(22, 5)
                Assert.Equal(Color.Red.ToArgb(), bmp.GetPixel(cell2.Left + 30, cell2.Top + 3).ToArgb())
                Assert.Equal(Color.Black.ToArgb(), bmp.GetPixel(cell3.Left + 30, cell3.Top + 3).ToArgb())
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub PeriodTestRunMovesToTheNextDayAndEndsOnRequest()
        ' The sample's second day moved to tomorrow, after today without races.
        Dim last = Format(Past.AddDays(2), "yyyyMMdd")
        Prepare("2", "18", "100000000000", Day, last)
        Using f As New AutoForm(Day, last)
            f.Show()
            ' The first day runs on the simulated clock; the last lies ahead of the real clock,
            ' so the run waits there for its races.
            Assert.True(TestEnv.WaitFor(Function() CStr(TestEnv.GetPrivate(f, "_Kaisaibi")) = last, 60))
            Assert.EndsWith($"テストモード（期間） （開催日：{Past:yyyy年MM月dd日} ～ {Past.AddDays(2):yyyy年MM月dd日}）", f.Text)
            Assert.Equal("2000/1500/-500", Shushi(Day))
            Assert.Equal("1", Race(f, 18, 1, "status"))
            Assert.Equal("0840", Race(f, 18, 1, "denwaShimekiri"))
            ' 運転終了 asks first; No keeps the run, Yes ends it and records the day.
            Dim asked As String = Nothing
            TestEnv.AnswerMessageBox(DialogResult.No, Sub(t) asked = t)
            f.ToolStripButtonClose.PerformClick()
            Assert.Equal("運転を途中終了しますか？", asked)
            Assert.Equal("0", TestEnv.GetPrivate(f, "_GoUnloadFlg"))
            TestEnv.AnswerMessageBox(DialogResult.Yes)
            f.ToolStripButtonClose.PerformClick()
            Assert.True(TestEnv.WaitFor(Function() f.IsDisposed, 30))
            Assert.Equal("0/0/0", Shushi(last))
            Assert.Equal("0", AppProgramAdmin.AutoRunningFlg)
        End Using
    End Sub

    <Fact>
    Public Sub GridPausesAndResumesAVenueShowsRaceTipsAndOpensRaceAnalysis()
        ' 徳山 races 1 and 2; race 1 is bought on the first pass, then the venue is paused.
        Prepare("1", "18", "110000000000", Day)
        Using f As New AutoForm(Day, Day)
            f.Show()
            Assert.True(TestEnv.WaitFor(Function() CStr(Race(f, 18, 1, "status")) = "3"))
            Mouse(f, 18, 1, 10)
            Assert.Equal("1", Race(f, 18, 0, "stopFlg"))
            ' Paused: race 2 is not planned and passes its deadline; race 1 waits for its result.
            Assert.True(TestEnv.WaitFor(Function() CStr(Race(f, 18, 2, "status")) = "10"))
            Assert.Equal("3", Race(f, 18, 1, "status"))
            Mouse(f, 18, 1, 10)
            Assert.Equal("0", Race(f, 18, 0, "stopFlg"))
            Assert.True(Ended(f))
            Assert.Equal("7", Race(f, 18, 1, "status"))
            Assert.Equal(0L, Race(f, 18, 2, "konyuKin"))
            ' A finished venue can no longer be paused.
            Mouse(f, 18, 1, 10)
            Assert.Equal("0", Race(f, 18, 0, "stopFlg"))
            ' The tooltip over a race's result cell.
            Mouse(f, 18, 2, 40, "OnMouseMove")
            Assert.Equal("［的中］" & vbCr & "購入金額：2,000" & vbCr & "払戻金額：1,500" & vbCr & "収支金額：-500", f.ToolTip1.GetToolTip(Grid(f)))
            ' The race number opens the race analysis of that race.
            Mouse(f, 18, 2, 10)
            Assert.True(TestEnv.WaitFor(Function() Application.OpenForms.OfType(Of RaceBunsekiForm).Any()))
            Dim rb = Application.OpenForms.OfType(Of RaceBunsekiForm).First()
            Assert.True(TestEnv.WaitFor(Function() rb.Text <> ""))
            Assert.StartsWith($"{Past:yyyy年MM月dd日} " & AppProgramAdmin.BoatRaceInfo.GetKaijyoName("18") & " 01R", rb.Text)
            rb.Invoke(Sub() rb.Close())
            Assert.True(TestEnv.WaitFor(Function() rb.IsDisposed))
        End Using
    End Sub

    <Fact>
    Public Sub LiveRunBuysThroughTheBettingSiteAndMarksTheBets()
        ' 住之江 race 5, its deadline moved three minutes ahead of the real clock (on the sample's
        ' first day moved to that day); odds and betting windows of five minutes, so the run buys at once.
        Dim at = Now.AddMinutes(3), live = Format(at, "yyyyMMdd")
        Prepare("3", "12", "000010000000", live)
        Using cn = DBManager.GetConnectDB(), cmd = cn.CreateCommand()
            cmd.CommandText = "UPDATE RaceInfo SET denwaShimekiri='" & at.ToString("HHmm") & "' WHERE kaisaibi='" & live & "' AND kaijyoNo='12' AND raceNo='05'"
            cmd.ExecuteNonQuery()
        End Using
        Reg.SaveCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoOddsTime", "4")
        Reg.SaveCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_CUSTOM_SUBKEY, "AutoTohyoTime", "4")
        Dim login As New BoatRaceCom.BoatRaceBet.LoginInfoStruct With {.kn = "12345678", .an = "1234", .np = "pass", .tp = "vote"}
        Reg.SaveCurrentUserRegistry(AppProgramAdmin.REG_LOGIN_SUBKEY, "KanyushaNo", login.kn)
        Reg.SaveCurrentUserRegistry(AppProgramAdmin.REG_LOGIN_SUBKEY, "AnshoNo", login.an)
        Reg.SaveCurrentUserRegistry(AppProgramAdmin.REG_LOGIN_SUBKEY, "NinsyoPassword", login.np)
        Reg.SaveCurrentUserRegistry(AppProgramAdmin.REG_LOGIN_SUBKEY, "TohyoPassword", login.tp)
        Dim bet = AppProgramAdmin.BoatRaceBet
        bet.NyukinShori(AppProgramAdmin.APP_TITLE, AppProgramAdmin.APP_NAME, login, Nothing, 10)
        Dim before = bet.ZandakaShori(AppProgramAdmin.APP_TITLE, AppProgramAdmin.APP_NAME, login, Nothing).konyuKin
        Using f As New AutoForm(live, live)
            f.Show()
            Assert.True(TestEnv.WaitFor(Function() CStr(Race(f, 12, 5, "status")) = "3", 60))
            Assert.Equal(2000L, Race(f, 12, 5, "konyuKin"))
            Dim kaime = CType(Race(f, 12, 5, "kaime"), BoatRaceCom.KaimeCom.KaimeStruct())
            Assert.Equal({"1", "1"}, kaime.Skip(1).Select(Function(x) x.tohyoFlg))
            Assert.Equal(before + 2000, bet.ZandakaShori(AppProgramAdmin.APP_TITLE, AppProgramAdmin.APP_NAME, login, Nothing).konyuKin)
            Assert.EndsWith($"実践モード （開催日：{at:yyyy年MM月dd日}）", f.Text)
            TestEnv.AnswerMessageBox(DialogResult.Yes)
            f.ToolStripButtonClose.PerformClick()
            Assert.True(TestEnv.WaitFor(Function() f.IsDisposed, 30))
        End Using
    End Sub

End Class
