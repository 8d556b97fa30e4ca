Imports ValtaLio.Const_GalteNor

' The main screen (MainForm) on the sample day and its settings windows.
Public Class MainFormTests

    ' The main screen opens on today: the sample's days are moved to today and tomorrow.
    Private Shared ReadOnly Today As Date = Date.Today
    ''' <summary>
    ''' Computed once when the class is first used, so every test and every SampleDays call here
    ''' share one day string.
    ''' </summary>
    Private Shared ReadOnly Day As String = Format(Today, "yyyyMMdd")

    ''' <summary>Opens the main window as AppInitForm does behind the licence check, in テストモード（単日）, and waits for its first load
    ''' (of what stored() stores first).</summary>
    Private Shared Function OpenMain(Optional stored As Action = Nothing) As MainForm
        ' Init and SampleDays reset the data, and then stored runs before the form exists, so its
        ' changes are what the first load reads.
        TestEnv.Init()
        TestEnv.SampleDays(Day)
        stored?.Invoke()
        RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_COM_SUBKEY, "AutoMode", "1")
        Dim m As New MainForm(Day)
        m.Show()
        ' The first load ends asynchronously; it counts as done once the first venue checkbox has
        ' text.
        Assert.True(TestEnv.WaitFor(Function() Kaijyo(m)(1).Text <> ""))
        Return m
    End Function

    Private Shared Function Info(m As MainForm, k As Integer) As String
        ' lblInfo2, chkKaijyo and chkRace are private arrays read by reflection and indexed by
        ' venue number from 1, as Info(m, 18) shows; chkRace takes the venue and then the race.
        Return DirectCast(TestEnv.GetPrivate(m, "lblInfo2"), LinkLabel())(k).Text
    End Function

    Private Shared Function Kaijyo(m As MainForm) As CheckBox()
        Return DirectCast(TestEnv.GetPrivate(m, "chkKaijyo"), CheckBox())
    End Function

    Private Shared Function Races(m As MainForm) As CheckBox(,)
        Return DirectCast(TestEnv.GetPrivate(m, "chkRace"), CheckBox(,))
    End Function

    ''' <summary>The checked races as "venue-race", in screen order.</summary>
    Private Shared Function Picked(m As MainForm) As List(Of String)
        Dim r = Races(m)
        ' Venue is the outer loop and race the inner one, so the list reads as the screen does,
        ' for example "12-1 12-3", with no zero padding.
        Return (From k In Enumerable.Range(1, 24) From n In Enumerable.Range(1, 12) Where r(k, n).Checked Select k & "-" & n).ToList()
    End Function

    ''' <summary>Picks a day with the date button of a single-day mode (SelectKaisaibiForm).</summary>
    Private Shared Sub PickDay(m As MainForm, d As Date)
        ' The dialog is modal and the click returns only after it closes, so the handler is
        ' registered before the click.
        TestEnv.WhenOpen(Of SelectKaisaibiForm)(
            Sub(f)
                f.oKaisaiDate.Value = d
                f.cmdOK.PerformClick()
            End Sub)
        m.ToolStripButtonDate.PerformClick()
    End Sub

    ''' <summary>お勧めコース取り with course c chosen in OsusumeRaceForm.</summary>
    Private Shared Sub Course(m As MainForm, c As Integer)
        TestEnv.WhenOpen(Of OsusumeRaceForm)(
            Sub(f)
                Dim opt = {f.optOsusumeRace1, f.optOsusumeRace2, f.optOsusumeRace3, f.optOsusumeRace4, f.optOsusumeRace5}
                ' Course numbers run from 1, and the option array runs from 0.
                opt(c - 1).Checked = True
                f.cmdOK.PerformClick()
            End Sub)
        m.cmdOsusumeCheckON.PerformClick()
    End Sub

    <Fact>
    Public Sub MainScreenShowsTheDayWithGradesDaysAndDeadlines()
        ' The day is stored with a stale grade and deadline: the deadline fetch of Shown mends them.
        Using m = OpenMain(Sub()
                               Wait(GetData.BangumiDL(Day))
                               Sql("UPDATE KaisaiInfo SET grade='0' WHERE kaijyoNo='12'")
                               Sql("UPDATE RaceInfo SET denwashimekiri='0000' WHERE kaijyoNo='02' AND raceNo='01'")
                           End Sub)
            Assert.Equal(Format(Today, "yyyy年MM月dd日"), m.ToolStripButtonDate.Text)
            ' Venue 1 has no meeting; venue 12's label carries the G3 grade prefix, while venues 2
            ' and 18 show only nichime.
            Assert.Equal({"［休場］", "[3日目]", "[G3:初　日]", "[5日目]"}, {Info(m, 1), Info(m, 2), Info(m, 12), Info(m, 18)})
            ' "―" marks a race at a venue without a meeting; 10:40 is the mended 02/01 deadline.
            Assert.Equal({"―", "10:40", "20:42"}, {Races(m)(1, 1).Text, Races(m)(2, 1).Text, Races(m)(12, 12).Text})
            Assert.Equal({False, True}, {Kaijyo(m)(1).Enabled, Kaijyo(m)(2).Enabled})
            ' A meeting stored without a grade shows no prefix, and the venues after it are still marked.
            Sql("UPDATE KaisaiInfo SET grade=NULL WHERE kaijyoNo='02'")
            ' Re-reads the stored rows without fetching again, so only the NULL grade differs.
            TestEnv.CallPrivate(m, "ReadKaisaiJyo", Day)
            Assert.Equal({"[3日目]", "[G3:初　日]"}, {Info(m, 2), Info(m, 12)})
        End Using
    End Sub

    <Fact>
    Public Sub DateButtonAndModeComboReloadTheScreen()
        ' Both ends of the period are stored as Day, so the period mode later starts from a known
        ' range.
        RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_COM_SUBKEY, "KaisaibiF", Day)
        RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_COM_SUBKEY, "KaisaibiT", Day)
        Using m = OpenMain()
            PickDay(m, Today.AddDays(1))
            ' The reload after the pick runs in the background, so the test waits for venue 18's
            ' new label before checking the others.
            Assert.True(TestEnv.WaitFor(Function() Info(m, 18) = "[最終日]"))
            Assert.Equal({"[4日目]", "[G3:2日目]"}, {Info(m, 2), Info(m, 12)})
            Assert.Equal(Format(Today.AddDays(1), "yyyy年MM月dd日"), m.ToolStripButtonDate.Text)

            ' テストモード（期間）: every venue open; the period dialog refuses a reversed range, then keeps the period.
            m.ToolStripComboBoxAutoMode.SelectedIndex = CtrlInteger.AutoMode.ManualKikanOpen
            Assert.Equal({"挑戦", "True", "False"}, {Kaijyo(m)(1).Text, CStr(Kaijyo(m)(1).Enabled), CStr(m.cmdOsusumeCheckON.Visible)})
            Dim refused As String = Nothing
            TestEnv.WhenOpen(Of SelectKaisaibiKikanForm)(
                Sub(f)
                    ' The start is moved past the stored end, so the first OK meets a reversed
                    ' range and gets the message; the second OK, with a proper range, closes the
                    ' dialog.
                    f.oKaisaiDateF.Value = Today.AddDays(1)
                    TestEnv.AnswerMessageBox(DialogResult.OK, Sub(t) refused = t)
                    f.cmdOK.PerformClick()
                    f.oKaisaiDateF.Value = Today
                    f.oKaisaiDateT.Value = Today.AddDays(1)
                    f.cmdOK.PerformClick()
                End Sub)
            m.ToolStripButtonDate.PerformClick()
            Assert.Equal("日付の大小関係が不正です。", refused)
            ' The accepted end is saved as KaisaibiT in yyyyMMdd form.
            Assert.Equal(Format(Today.AddDays(1), "yyyyMMdd"), RegistryCom.GetCurrentUserRegistry(REG_AUTOSET_COM_SUBKEY, "KaisaibiT", ""))
            Assert.Equal(Format(Today, "yyyy年MM月dd日 ～ ") & Format(Today.AddDays(1), "yyyy年MM月dd日"), m.ToolStripButtonDate.Text)
            ' A one-day period whose start keeps the time of day is taken.
            TestEnv.WhenOpen(Of SelectKaisaibiKikanForm)(
                Sub(f)
                    ' Now is later than Today, which is at midnight, so only a comparison by day
                    ' lets this range through.
                    f.oKaisaiDateF.Value = Now
                    f.oKaisaiDateT.Value = Today
                    ' Any box shown here would add " (one day)" to refused, so its unchanged text
                    ' below shows that no box appeared.
                    TestEnv.AnswerMessageBox(DialogResult.OK, Sub(t) refused = t & " (one day)")
                    f.cmdOK.PerformClick()
                    ' Cancels if OK did not close the dialog, so a refusal fails the asserts
                    ' instead of blocking the test on a modal dialog.
                    If f.DialogResult <> DialogResult.OK Then f.cmdCancel.PerformClick()
                End Sub)
            m.ToolStripButtonDate.PerformClick()
            Assert.Equal("日付の大小関係が不正です。", refused)
            Assert.Equal(Format(Today, "yyyy年MM月dd日 ～ yyyy年MM月dd日"), m.ToolStripButtonDate.Text)

            ' Back to テストモード（単日）: the chosen day again.
            m.ToolStripComboBoxAutoMode.SelectedIndex = CtrlInteger.AutoMode.ManualKaizyoAuto
            ' Single-day mode comes back on the day picked earlier, tomorrow, not on the period's
            ' start.
            Assert.True(TestEnv.WaitFor(Function() Info(m, 1) = "［休場］"))
            Assert.Equal("[最終日]", Info(m, 18))
        End Using
    End Sub

    <Fact>
    Public Sub RefetchReplacesTheStoredProgramme()
        Using m = OpenMain()
            Sql("UPDATE KaisaiInfo SET nichime='9' WHERE kaijyoNo='02'")
            ' A stored change shows on re-reading; the check button below then refetches and puts
            ' 3 back, in the background, hence the wait.
            TestEnv.CallPrivate(m, "ReadKaisaiJyo", Day)
            Assert.Equal("[9日目]", Info(m, 2))
            m.ToolStripButtonCheck.PerformClick()
            Assert.True(TestEnv.WaitFor(Function() Info(m, 2) = "[3日目]"))
        End Using
    End Sub

    <Fact>
    Public Sub ChallengeAllOnAllOffCheckAndLockRaces()
        Using m = OpenMain()
            Dim k = Kaijyo(m), r = Races(m)
            ' Race boxes stay disabled until their venue is checked.
            Assert.False(r(2, 1).Enabled)
            k(2).CheckState = CheckState.Checked
            Assert.True(Enumerable.Range(1, 12).All(Function(n) r(2, n).Checked AndAlso r(2, n).Enabled))
            ' One race is unchecked before All ON, so the 36 that follow (3 venues of 12) show
            ' that All ON checks it again.
            r(2, 3).CheckState = CheckState.Unchecked
            m.cmdAllCheckON.PerformClick()
            Assert.Equal(36, Picked(m).Count)
            ' Venue 1 has no meeting and stays unchecked.
            Assert.Equal({True, True, True, False}, {k(2).Checked, k(12).Checked, k(18).Checked, k(1).Checked})
            m.cmdAllCheckOFF.PerformClick()
            Assert.Empty(Picked(m))
            Assert.False(k(2).Checked OrElse r(2, 1).Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub RecommendedCoursesPickRacesOrSayNone()
        Using m = OpenMain()
            Dim picks As New List(Of List(Of String))
            For c = 1 To 5
                Course(m, c)
                ' picks(c - 1) holds the races that course c checked.
                picks.Add(Picked(m))
            Next
            Assert.Equal("2-1 2-2", String.Join(" ", picks(0)))
            Assert.Equal(Enumerable.Range(1, 12).Select(Function(n) "12-" & n), picks(1))
            Assert.Equal("12-1 12-3 12-6 12-10 18-1 18-3 18-6 18-7 18-8 18-9", String.Join(" ", picks(2)))
            ' Courses 4 and 5: from 09:00 on, at least 25 / 15 minutes apart.
            For Each c In {3, 4}
                ' Each pick's deadline label is parsed, so "10:40" becomes 10 h 40 min, and the
                ' times are sorted so the gaps between neighbours can be measured.
                Dim t = picks(c).Select(Function(p) TimeSpan.Parse(Races(m)(CInt(Split(p, "-")(0)), CInt(Split(p, "-")(1))).Text)).OrderBy(Function(x) x).ToList()
                Assert.True(t.Count > 1 AndAlso t(0).Hours >= 9)
                ' c = 3 is course 4 and needs 25 minutes between consecutive races; c = 4 is
                ' course 5 and needs 15.
                Assert.All(Enumerable.Range(1, t.Count - 1), Sub(i) Assert.True((t(i) - t(i - 1)).TotalMinutes >= If(c = 3, 25, 15)))
            Next
            ' Course 4 loads every race, also those whose meeting row is missing.
            Sql("DELETE FROM KaisaiInfo WHERE kaijyoNo='18'")
            Course(m, 4)
            Assert.Equal(picks(3), Picked(m))
            ' A day without races: every course says so.
            PickDay(m, Today.AddDays(2))
            Assert.True(TestEnv.WaitFor(Function() Info(m, 2) = "［休場］"))
            For c = 1 To 5
                Dim msg As String = Nothing
                TestEnv.AnswerMessageBox(DialogResult.OK, Sub(t) msg = t)
                Course(m, c)
                Assert.Equal("お勧めの該当レースはありません", msg)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub AutoSetMainFormSavesOnSetOnly()
        TestEnv.Init()
        Using f As New AutoSetMainForm
            f.Show()
            ' Changes in the main window and in the amount dialog opened from it are saved by the
            ' Set click below.
            f.cboAutoOddsTime.SelectedIndex = 3
            f.optKeiro1.Checked = True
            f.chkNinkiKaime1.Checked = True
            f.optAutoShikinHaibun3.Checked = True
            TestEnv.WhenOpen(Of Shikinhaibun3KingakuSetForm)(
                Sub(g)
                    g.cboAutoAveKin1.SelectedIndex = 4
                    g.cboAutoAveKin25.SelectedIndex = 9
                    g.cmdSet.PerformClick()
                End Sub)
            f.cmdSetShikinHaibun3.PerformClick()
            ' Set saves and closes the form, and the form is disposed, as the assert checks.
            f.cmdSet.PerformClick()
            Assert.True(f.IsDisposed)
        End Using
        Using f As New AutoSetMainForm
            f.Show()
            Assert.Equal(3, f.cboAutoOddsTime.SelectedIndex)
            Assert.True(f.optKeiro1.Checked AndAlso f.chkNinkiKaime1.Checked AndAlso f.optAutoShikinHaibun3.Checked)
            Dim amounts As Object() = Nothing
            TestEnv.WhenOpen(Of Shikinhaibun3KingakuSetForm)(
                Sub(g)
                    amounts = {g.cboAutoAveKin1.SelectedItem, g.cboAutoAveKin25.SelectedItem}
                    g.cmdClose.PerformClick()
                End Sub)
            f.cmdSetShikinHaibun3.PerformClick()
            ' The amounts chosen at indexes 4 and 9 come back as 500 and 1000.
            Assert.Equal(New Object() {500, 1000}, amounts)
            ' 閉じる: nothing saved.
            f.cboAutoOddsTime.SelectedIndex = 0
            f.optKeiro0.Checked = True
            ' Closed after two settings were changed; the next form must still show the saved
            ' ones.
            f.cmdClose.PerformClick()
        End Using
        Using f As New AutoSetMainForm
            ' Never shown, so the settings must already be loaded by the constructor.
            Assert.True(f.cboAutoOddsTime.SelectedIndex = 3 AndAlso f.optKeiro1.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub PlanChoiceShowsOnTheMainScreen()
        Using m = OpenMain()
            TestEnv.WhenOpen(Of AutoSetConfirmForm)(
                Sub(f)
                    f.optAutoSet1.Checked = True
                    f.cmdOK.PerformClick()
                End Sub)
            m.cmdAutoSet.PerformClick()
            ' The label set after the dialog and the one a new MainForm builds from the stored
            ' choice use different wording, and both are asserted as they stand.
            Assert.Equal("自動運転設定：おすすめ設定", m.lblAutoSetMsg.Text)
            Using m2 As New MainForm(Day)
                Assert.Equal("自動運転設定：お勧め設定", m2.lblAutoSetMsg.Text)
            End Using
            ' 自分で設定 opens the custom settings window, whole on the screen.
            Dim custom As Rectangle
            ' Registered first because the custom window opens from the confirm dialog's OK; both
            ' handlers must be in place before the button click, and the bounds are taken while
            ' the window is up.
            TestEnv.WhenOpen(Of AutoSetMainForm)(
                Sub(f)
                    custom = f.Bounds
                    f.cmdClose.PerformClick()
                End Sub)
            TestEnv.WhenOpen(Of AutoSetConfirmForm)(
                Sub(f)
                    f.optAutoSet0.Checked = True
                    f.cmdOK.PerformClick()
                End Sub)
            m.cmdAutoSet.PerformClick()
            Assert.False(custom.IsEmpty)
            ' The whole window, not just its corner, must lie on the primary screen; the bounds
            ' are printed if it does not.
            Assert.True(Screen.PrimaryScreen.Bounds.Contains(custom), custom.ToString())
            Assert.Equal("自動運転設定：自分で設定", m.lblAutoSetMsg.Text)
        End Using
    End Sub

    <Fact>
    Public Sub DatabaseResetEmptiesTablesAndReloadsTheDay()
        Using m = OpenMain()
            ' A row in ShushiHyo and a changed nichime give the reset something to empty and
            ' something to reload.
            Sql("INSERT INTO ShushiHyo (kaisaibi,toshiKin,haraimodoshi,rieki) VALUES ('20261201',1000,0,-1000)")
            Sql("UPDATE KaisaiInfo SET nichime='9' WHERE kaijyoNo='02'")
            TestEnv.CallPrivate(m, "ReadKaisaiJyo", Day)
            Dim seen As New List(Of String)
            TestEnv.WhenOpen(Of DataBaseMaintenanceForm)(
                Sub(f)
                    ' Yes answers the confirmation; inside that callback the OK for the completion
                    ' box is registered, so both texts land in seen in order.
                    TestEnv.AnswerMessageBox(DialogResult.Yes,
                        Sub(t)
                            seen.Add(t)
                            TestEnv.AnswerMessageBox(DialogResult.OK, AddressOf seen.Add)
                        End Sub)
                    f.cmdDbRestruct.PerformClick()
                End Sub)
            m.ToolStripButtonDataBaseMaintenance.PerformClick()
            ' The day is reloaded after the reset, back to 3日目.
            Assert.True(TestEnv.WaitFor(Function() Info(m, 2) = "[3日目]"))
            Assert.Equal({"全てのデータが削除されますが、よろしいですか？", "初期化が完了しました"}, seen)
            Assert.Equal(0L, Scalar("SELECT COUNT(*) FROM ShushiHyo"))
        End Using
    End Sub

    <Fact>
    Public Sub FormsWithResxImagesOpen()
        TestEnv.Init()
        ' Each of these forms loads images from its resources, and RaceBunsekiForm is also shown.
        Using m As New MainForm(Day), a As New AutoForm(Day, Day), r As New RaceBunsekiForm(Day, "02", "01")
            r.Show()
            Assert.True(r.Visible)
            Assert.All({m.ToolStripButtonCheck.Image, a.ToolStripButtonClose.Image, a.ToolStrip2.BackgroundImage, r.ToolStripButtonLive.Image}, Sub(i) Assert.NotNull(i))
        End Using
    End Sub

End Class
