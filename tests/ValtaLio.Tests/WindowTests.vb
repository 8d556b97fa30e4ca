' Race analysis, deposit reservation, profit/loss sheet, and the main window's official site and
' venue links, log folder and exit.
Public Class WindowTests

    ''' <summary>
    ''' Puts first on PATH an "xdg-open" (the desktop's opener the program hands pages and folders
    ''' to) that writes its arguments to opened.txt in the returned folder.
    ''' </summary>
    Friend Shared Function Opener() As String
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "opener-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(dir)
        IO.File.WriteAllText(dir & "/xdg-open", "#!/bin/sh" & vbLf & "echo ""$*"" >> " & dir & "/opened.txt" & vbLf)
        Process.Start("chmod", "+x " & dir & "/xdg-open").WaitForExit()
        Environment.SetEnvironmentVariable("PATH", dir & ":" & Environment.GetEnvironmentVariable("PATH"))
        Return dir
    End Function

    ''' <summary>Waits for n openings and returns what was opened.</summary>
    Friend Shared Function Opened(dir As String, n As Integer) As String()
        Dim lines As String() = {}
        TestEnv.WaitFor(Function()
                            If IO.File.Exists(dir & "/opened.txt") Then lines = IO.File.ReadAllLines(dir & "/opened.txt")
                            Return lines.Length >= n
                        End Function, 10)
        Return lines
    End Function

    ''' <summary>Inserts one row through the program's own insert command for the table.</summary>
    Private Shared Sub AddRow(table As String, cols As String(,), ParamArray values As Object())
        Using cn = DBManager.GetConnectDB(), cmd = DBManager.GetSqlInsertCmd(cn, table, cols)
            For i = 0 To values.Length - 1
                cmd.Parameters(i).Value = values(i)
            Next
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>The sample data's row of a race of 2026-12-14, alone in RaceInfo, with no bets.</summary>
    Private Shared Sub SampleRace(kaijyoNo As String, raceNo As String)
        Dim line = IO.File.ReadAllLines(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", "RaceInfo.dat"),
                                        Text.Encoding.GetEncoding(932)).First(Function(l) l.StartsWith("20261214$|" & kaijyoNo & "$|" & raceNo & "$|"))
        For Each table In {"RaceInfo", "Kaime"}
            Sql("DELETE FROM " & table & " WHERE kaisaibi='20261214' AND kaijyoNo='" & kaijyoNo & "' AND raceNo='" & raceNo & "'")
        Next
        AddRow(DBManager.TABLE_RACEINFO, DBManager.COL_RACEINFO, Split(line, "$|"))
    End Sub

    Private Shared Function Texts(f As Object, field As String) As String()
        Return DirectCast(TestEnv.GetPrivate(f, field), Control()).Skip(1).Select(Function(c) c.Text).ToArray()
    End Function

    ' 戸田 5R of 2026-12-14 (decided, boat 4 returned) with a refunded 単勝, a missed and a hit
    ' 3連単; then 住之江 5R, not decided and without bets, opens on the bet type picked before.
    <Fact>
    Public Sub RaceAnalysisShowsBetsOddsResultsAndOpensPages()
        TestEnv.Init()
        SampleRace("02", "05")
        SampleRace("12", "05")
        AddRow(DBManager.TABLE_KAIME, DBManager.COL_KAIME, "20261214", "02", "05", 1, "1", "4", 3.0, 100, "0")
        AddRow(DBManager.TABLE_KAIME, DBManager.COL_KAIME, "20261214", "02", "05", 2, "6", "1-2-3", 50.0, 200, "0")
        AddRow(DBManager.TABLE_KAIME, DBManager.COL_KAIME, "20261214", "02", "05", 3, "6", "1-5-6", 1800.0, 100, "0")
        Dim dir = Opener()
        RegistryCom.SaveCurrentUserRegistry(REG_LIVE1_URL, "02", "http://live.boatdata.example/kyotei/live/02/")
        RegistryCom.SaveCurrentUserRegistry(REG_ODDS_HYO_SUBKEY, "Kachishiki", "6")

        Using f As New RaceBunsekiForm("20261214", "02", "05")
            f.Show()
            Assert.Equal("2026年12月14日 戸田 05R 進入自由", f.Text)
            Assert.Equal("［締　切］12:41", f.ToolStripLblMsg1.Text)
            ' Bets by purchase odds; the refund and the hit are paid, the miss is not.
            Assert.Equal({"4", "1-2-3", "1-5-6", ""}, Texts(f, "lblKaimeKaimeNaiyo").Take(4))
            Assert.Equal({"100", "", "224,630"}, Texts(f, "lblKaimeHaraimodoshiNaiyo").Take(3))
            Dim colours = DirectCast(TestEnv.GetPrivate(f, "lblKaimeKaimeNaiyo"), Label()).Skip(1).Take(3).Select(Function(l) l.ForeColor)
            Assert.Equal({Color.Blue, Color.Black, Color.Red}, colours)
            Assert.Equal({"3 点", "283 ％", "400 円", "224,730 円", "+224,330 円"},
                         {f.ToolStriplblTensu.Text, f.ToolStriplblKaishuRitsu.Text, f.ToolStriplblTotalToshiKin.Text,
                          f.ToolStriplblTotalHaraimodoshi.Text, f.ToolStriplblTotalShushi.Text})
            Dim kekka = f.lstvwKekka.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToList()
            Assert.Contains("　1-5-6 (224,630円)(76)", kekka)
            Assert.Equal("　4号艇", kekka.Last())

            ' Odds of the remembered type (3連単, 120 combinations); 単勝 is picked.
            Assert.True(f.optOdds6.Checked)
            Assert.Equal(119, f.VScrollOdds.Maximum)
            f.optOdds1.Checked = True
            Assert.Equal({"1", "2", "3", "4", "5", "6", ""}, Texts(f, "lblOddsKaimeNaiyo").Take(7))
            Assert.Equal({"420", "", "", "100"}, Texts(f, "lblOddsHaraimodoshiUnitNaiyo").Take(4))

            ' Official pages of this race, and the venue's live broadcast.
            f.ToolStripButtonShussoHyo.PerformClick()
            f.ToolStripButtonOddsHyo.PerformClick()
            f.ToolStripButtonKekkaHyo.PerformClick()
            f.ToolStripButtonLive.PerformClick()
            Dim pages = Opened(dir, 4)
            For Each page In {"racelist", "odds3t", "raceresult"}
                Assert.Contains("https://www.boatrace.jp/owpc/pc/race/" & page & "?rno=5&jcd=02&hd=20261214", pages)
            Next
            Assert.Contains("http://live.boatdata.example/kyotei/live/02/", pages)

            f.ToolStripButtonClose.PerformClick()
            Assert.True(f.IsDisposed)
        End Using

        Using f As New RaceBunsekiForm("20261214", "12", "05")
            f.Show()
            Assert.Equal({"0 点", "0 ％", "0 円"}, {f.ToolStriplblTensu.Text, f.ToolStriplblKaishuRitsu.Text, f.ToolStriplblTotalShushi.Text})
            Assert.Equal("", Texts(f, "lblKaimeKaimeNaiyo")(0))
            Assert.Equal("　未確定", f.lstvwKekka.Items(1).Text)
            Assert.True(f.optOdds1.Checked)
            Assert.Equal({"1", "2", "3", "4", "5", "6", ""}, Texts(f, "lblOddsKaimeNaiyo").Take(7))
            Assert.Equal("", Texts(f, "lblOddsHaraimodoshiUnitNaiyo")(0))
        End Using
    End Sub

    ' A reservation for the next minute deposits 3,000 yen through the betting stand-in and
    ' closes; a time in the current minute has passed; another reservation is cancelled (No keeps
    ' it, Yes closes it) and deposits nothing.
    <Fact>
    Public Sub DepositReservationDepositsAtTimeAndCancelAsks()
        TestEnv.Init()
        Dim login As New BoatRaceCom.BoatRaceBet.LoginInfoStruct With {.kn = "1", .an = "2", .np = "3", .tp = "4"}
        RegistryCom.SaveCurrentUserRegistry(REG_LOGIN_SUBKEY, "KanyushaNo", login.kn)
        RegistryCom.SaveCurrentUserRegistry(REG_LOGIN_SUBKEY, "AnshoNo", login.an)
        RegistryCom.SaveCurrentUserRegistry(REG_LOGIN_SUBKEY, "NinsyoPassword", login.np)
        RegistryCom.SaveCurrentUserRegistry(REG_LOGIN_SUBKEY, "TohyoPassword", login.tp)
        Dim balance = Function() BoatRaceBet.ZandakaShori(APP_TITLE, APP_NAME, login, Nothing).konyuGendoKin
        Dim before = balance()

        For Each minutes In {1, 0, 120}
            Dim at As Date
            Dim told As String = Nothing
            TestEnv.WhenOpen(Of NyukinAutoSetForm)(
                Sub(s)
                    at = Now.AddMinutes(minutes)
                    s.oDate.Value = at.Date
                    s.NumericUpDownHH.Value = at.Hour
                    s.NumericUpDownMM.Value = at.Minute
                    s.cboNmoney.SelectedIndex = 2
                    If minutes = 0 Then TestEnv.AnswerMessageBox(DialogResult.OK, Sub(t) told = t)
                    s.cmdOK.PerformClick()
                    If minutes = 0 Then s.cmdCancel.PerformClick()
                End Sub)
            Dim stuck = False
            Using s As New NyukinAutoSetForm, guard As New Timer With {.Interval = 15000, .Enabled = True}
                AddHandler guard.Tick, Sub()
                                           guard.Stop()
                                           stuck = True
                                           s.Dispose()
                                       End Sub
                s.ShowDialog()
            End Using
            Assert.False(stuck, "the reservation dialog stays open")
            If minutes = 0 Then
                Assert.Equal("指定の入金予約の日時は過ぎています。", told)
                Continue For
            End If
            Dim waiting As NyukinAutoForm = Nothing
            Assert.True(TestEnv.WaitFor(Function()
                                            waiting = Application.OpenForms.OfType(Of NyukinAutoForm).FirstOrDefault()
                                            Return waiting IsNot Nothing AndAlso waiting.lblYoyakuMsg.Text.EndsWith("円")
                                        End Function))
            Assert.Equal(at.ToString("yyyy年MM月dd日 HH時mm分") & " 3,000円", waiting.lblYoyakuMsg.Text)
            If minutes = 1 Then
                Assert.True(TestEnv.WaitFor(Function() waiting.IsDisposed, 75))
            Else
                Dim asked As New List(Of String)
                TestEnv.AnswerMessageBox(DialogResult.No, AddressOf asked.Add)
                waiting.BeginInvoke(New MethodInvoker(Sub() waiting.cmdCancel.PerformClick()))
                Assert.True(TestEnv.WaitFor(Function() asked.Count = 1))
                Assert.False(waiting.IsDisposed)
                TestEnv.AnswerMessageBox(DialogResult.Yes, AddressOf asked.Add)
                waiting.BeginInvoke(New MethodInvoker(Sub() waiting.cmdCancel.PerformClick()))
                Assert.True(TestEnv.WaitFor(Function() waiting.IsDisposed))
                Assert.Equal({"入金予約をキャンセルしますか？", "入金予約をキャンセルしますか？"}, asked)
            End If
            Assert.Equal(before + 3000, balance())
        Next
        Assert.Equal("2", RegistryCom.GetCurrentUserRegistry(REG_AUTO_NYUKIN_SUBKEY, "NmoneyIndex", ""))
    End Sub

    ' Three days in ShushiHyo as the run writes a new day; × deletes the middle one, クリア the
    ' rest; then deleting at the end of a longer sheet.
    <Fact>
    Public Sub ProfitLossSheetShowsDeletesAndClears()
        TestEnv.Init()
        Sql("DELETE FROM ShushiHyo")
        AddRow(DBManager.TABLE_SHUSHIHYO, DBManager.COL_SHUSHIHYO, "20261214", 5000, 3200, -1800)
        AddRow(DBManager.TABLE_SHUSHIHYO, DBManager.COL_SHUSHIHYO, "20261215", 1000, 2500, 1500)
        AddRow(DBManager.TABLE_SHUSHIHYO, DBManager.COL_SHUSHIHYO, "20261216", 2000, 0, -2000)
        Using f As New ShushiForm
            f.Show()
            Assert.Equal({"2026/12/14", "2026/12/15", "2026/12/16", ""}, Texts(f, "lblNaiyo2").Take(4))
            Assert.Equal({"-1,800", "1,500", "-2,000"}, Texts(f, "lblNaiyo5").Take(3))
            Assert.Equal({"8,000 円", "5,700 円", "-2,300 円"}, {f.lblTotalToshikin.Text, f.lblTotalHaraimodoshi.Text, f.lblShushi.Text})
            DirectCast(TestEnv.GetPrivate(f, "cmdDel"), Button())(2).PerformClick()
            Assert.Equal({"2026/12/14", "2026/12/16", ""}, Texts(f, "lblNaiyo2").Take(3))
            Assert.Equal("7,000 円", f.lblTotalToshikin.Text)
            f.cmdClear.PerformClick()
            Assert.Equal("", Texts(f, "lblNaiyo2")(0))
            Assert.False(DirectCast(TestEnv.GetPrivate(f, "cmdDel"), Button())(1).Enabled)
            Assert.Equal("0 円", f.lblShushi.Text)
        End Using
        Using f As New ShushiForm
            f.Show()
            Assert.Equal("", Texts(f, "lblNaiyo2")(0))
        End Using
        ' 22 days, the sheet scrolled to the end: deleting the last two leaves 20, all on one page.
        For d = 1 To 22
            AddRow(DBManager.TABLE_SHUSHIHYO, DBManager.COL_SHUSHIHYO, "202701" & d.ToString("00"), 100, 0, -100)
        Next
        Using f As New ShushiForm
            f.Show()
            f.VScrollShushi.Value = 2
            DirectCast(TestEnv.GetPrivate(f, "cmdDel"), Button())(20).PerformClick()
            DirectCast(TestEnv.GetPrivate(f, "cmdDel"), Button())(20).PerformClick()
            Assert.Equal({"2027/01/01", "2027/01/20"}, {Texts(f, "lblNaiyo2")(0), Texts(f, "lblNaiyo2")(19)})
            Assert.False(f.VScrollShushi.Visible)
        End Using
    End Sub

    ' The venue-name link of 住之江 opens the home page stored for venue 12; オフィシャルサイト
    ' opens the official site.
    <Fact>
    Public Sub VenueLinkAndOfficialSiteOpenTheirPages()
        TestEnv.Init()
        Dim dir = Opener()
        RegistryCom.SaveCurrentUserRegistry(REG_HP_URL, "12", "https://www.boatrace.jp/owpc/pc/data/stadium?jcd=12")
        Using mf As New MainForm("20261214")
            Dim link = DirectCast(TestEnv.GetPrivate(mf, "lblInfo1"), LinkLabel())(12)
            TestEnv.CallPrivate(link, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(link.Links(0)))
            mf.ToolStripButtonOfficialHp.PerformClick()
            Dim pages = Opened(dir, 2)
            Assert.Contains("https://www.boatrace.jp/owpc/pc/data/stadium?jcd=12", pages)
            Assert.Contains("http://www.boatrace.jp", pages)
        End Using
    End Sub

    ' ログ on the tool bar's menu opens the log folder.
    <Fact>
    Public Sub LogMenuOpensLogFolder()
        TestEnv.Init()
        Dim dir = Opener()
        LogCom.LogFileWrite("WindowTests")
        Using mf As New MainForm("20261214")
            Assert.Same(mf.ContextMenuStrip1, mf.ToolStrip1.ContextMenuStrip)
            mf.ToolStripMenuItem1.PerformClick()
            Assert.Equal({LogCom.GetLogDirPath()}, Opened(dir, 1))
        End Using
    End Sub

    ' 終了 closes the main window once its day is loaded.
    <Fact>
    Public Sub ExitClosesMainWindow()
        TestEnv.Init()
        Dim mf As New MainForm("20261214")
        mf.Show()
        Assert.True(TestEnv.WaitFor(Function() DirectCast(TestEnv.GetPrivate(mf, "chkKaijyo"), CheckBox())(1).Text <> ""))
        mf.ToolStripButtonClose.PerformClick()
        Assert.True(TestEnv.WaitFor(Function() mf.IsDisposed))
    End Sub

End Class
