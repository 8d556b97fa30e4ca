' Prepares and shows the state of an automatic run. ShoriStart resets the counters and the
' per-kaijyo and per-race state in ShoriKaijyoInfo, deletes the stored Kaime rows for _Kaisaibi,
' and reloads the open kaijyo and selected races from SQLite and the current-user registry. It
' then computes _DateTime and calls MeisaiAllSet, which redraws each kaijyo and its races and then
' refreshes the totals through SetTotal. SetGamen_layout_back paints the background onto _bmp, and
' on closing RecordShushi runs at most once per start, guarded by _RecShushiFlg. Errors are handed
' to Exception_Shori rather than raised to callers.
Option Explicit On

Imports ValtaLio.AppProgramAdmin
Imports BoatRaceCom.KaimeCom

Partial Friend Class AutoForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Paints the background of _bmp: a white clear, then two bands of RETSU_SU silver blocks, one
    ''' above the other, each block sized to hold a title cell and 16 cells with their gaps.
    ''' </summary>
    Private Sub SetGamen_layout_back()
        Try

            Dim g As Graphics
            g = Graphics.FromImage(_bmp)
            g.Clear(Color.White)

            Dim d As Integer
            Dim y As Integer
            Dim wx As Integer
            Dim hx As Integer

            Dim retsu As Integer
            ' Block width is the title and content widths plus three gaps, and block height is one
            ' title cell, 16 cells and 17 gaps, so each cell has a gap above it plus one at the
            ' bottom.
            wx = WIDTH_RACE_TITLE + WIDTH_RACE_NAIYO + (WIDTH_INTERVAL * 3)
            hx = HEIGHT_TITLE_CELL + (HEIGHT_CELL * 16) + (HEIGHT_INTERVAL * 17)
            y = OFFSET_TOP
            For retsu = 1 To RETSU_SU
                ' Columns step by the block width plus WIDTH_GROUP_INTERVAL, so for retsu = 2 the
                ' block starts one full stride right of OFFSET_LEFT.
                d = OFFSET_LEFT + (WIDTH_RACE_TITLE + WIDTH_RACE_NAIYO + WIDTH_GROUP_INTERVAL + (WIDTH_INTERVAL * 3)) * (retsu - 1)
                g.FillRectangle(Brushes.Silver, d, y, wx, hx)
            Next retsu
            ' The lower band starts one block height plus HEIGHT_GROUP_INTERVAL below OFFSET_TOP
            ' and reuses the same column positions.
            y = OFFSET_TOP + HEIGHT_TITLE_CELL + (HEIGHT_CELL * 16) + (HEIGHT_INTERVAL * 17) + HEIGHT_GROUP_INTERVAL
            For retsu = 1 To RETSU_SU
                d = OFFSET_LEFT + (WIDTH_RACE_TITLE + WIDTH_RACE_NAIYO + WIDTH_GROUP_INTERVAL + (WIDTH_INTERVAL * 3)) * (retsu - 1)
                g.FillRectangle(Brushes.Silver, d, y, wx, hx)
            Next retsu

            g.Dispose()

        Catch ex As Exception
            Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' ShowDialog blocks until the ShushiForm is closed, so the dispose and the reset of
    ''' _ShowFrmShushiModalDialogFlg to an empty string happen only after the user dismisses it.
    ''' </summary>
    Private Sub ShowFrmShushiModalDialog()
        Try

            Dim ShushiFrm As ShushiForm
            ShushiFrm = New ShushiForm
            ShushiFrm.TopMost = True
            ShushiFrm.ShowDialog()
            ShushiFrm.Dispose()
            ShushiFrm = Nothing
            Me._ShowFrmShushiModalDialogFlg = ""

        Catch ex As Exception
            Exception_Shori(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Resets all run state for _Kaisaibi and rebuilds it from the database and registry, then sets
    ''' the next target time. It must run before MeisaiAllSet or SetTotal can show meaningful
    ''' values.
    ''' </summary>
    Private Sub ShoriStart()

        Try

            Dim tmpStr As String
            Dim kaijyoNo As Integer
            Dim raceNo As Integer
            Dim RetDateTime As String
            Dim VersionStr As String

            Dim kaijyoNoStr As String
            Dim raceNoStr As String
            Dim raceNoInfoStr As String


            ' The progress bar is hidden and zeroed at each start.
            With ToolStripProgressBar1
                .Value = 0
                .Visible = False
            End With

            Me._ChosenCnt = 0
            Me._FuTekichuCnt = 0
            Me._TekichuCnt = 0
            Me._RenzokuFuTekichuCnt = 0
            Me._RenzokuTekichuCnt = 0

            VersionStr = BoatRaceBet.GetVersion()

            ' Mode 1 or 3 shows the single date _Kaisaibi in the title, and mode 2 shows the range
            ' _KaisaibiF to _KaisaibiT. Both are sliced with Mid as yyyyMMdd, so an eight-digit
            ' string is assumed.
            Select Case Me._AutoSet.autoMode
                Case Is = 1, 3
                    Me.Text = AppProgramAdmin.APP_TITLE & ": Version " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build & "." & My.Application.Info.Version.Revision & " BRC:" & VersionStr & " " & Me._AutoModeJp & " （開催日：" & Mid(Me._Kaisaibi, 1, 4) & "年" & Mid(Me._Kaisaibi, 5, 2) & "月" & Mid(Me._Kaisaibi, 7, 2) & "日）"
                Case Is = 2
                    Me.Text = AppProgramAdmin.APP_TITLE & ": Version " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build & "." & My.Application.Info.Version.Revision & " BRC:" & VersionStr & " " & Me._AutoModeJp & " （開催日：" & Mid(Me._KaisaibiF, 1, 4) & "年" & Mid(Me._KaisaibiF, 5, 2) & "月" & Mid(Me._KaisaibiF, 7, 2) & "日 ～ " & Mid(Me._KaisaibiT, 1, 4) & "年" & Mid(Me._KaisaibiT, 5, 2) & "月" & Mid(Me._KaisaibiT, 7, 2) & "日）"
            End Select

            ' ShoriKaijyoInfo is indexed from 1, and every kaijyo starts closed, not selected and
            ' with every race status "0". Only rows found in KaisaiInfo below reopen them.
            For kaijyoNo = 1 To BoatRaceInfo.GetMaxKaijyoSu()
                With ShoriKaijyoInfo(kaijyoNo)
                    .Initialize()
                    .kaijyoNo = kaijyoNo.ToString.PadLeft(2, "0"c)
                    .kaijyoName = BoatRaceInfo.GetKaijyoName(.kaijyoNo)
                    .nichime = 0
                    .stopFlg = "0"
                    .openFlg = "0"
                    .challlengeFlg = "0"
                    .autoEndFlg = "0"
                    .chosenCnt = 0
                    .tekichuCnt = 0
                    .fuTekichuCnt = 0
                    .renzokuTekichuCnt = 0
                    .renzokuFuTekichuCnt = 0
                    For raceNo = 1 To BoatRaceInfo.GetMaxRaceSu()
                        ShoriKaijyoInfo(kaijyoNo).RaceInfo(raceNo).status = "0"
                    Next
                End With
            Next kaijyoNo

            '終了フラグ初期化
            Me._RecShushiFlg = "0"

            '回目情報削除
            tmpStr = "DELETE from Kaime" & " WHERE kaisaibi=@kaisaibi"
            ' Kaime rows for the date are removed inside a transaction while holding
            ' DBManager.semaphore. On failure the transaction is rolled back and the error
            ' rethrown to the outer handler, and the Finally releases the semaphore in both cases.
            Try
                Call DBManager.semaphore.Wait()
                '■回目情報DB

                Using con As SQLite.SQLiteConnection = DBManager.GetConnectDB()
                    Using tr As SQLite.SQLiteTransaction = con.BeginTransaction()
                        '削除
                        Try
                            Using cmd As SQLite.SQLiteCommand = con.CreateCommand()
                                cmd.CommandText = tmpStr.ToString
                                cmd.Parameters.AddWithValue("@kaisaibi", Me._Kaisaibi)
                                cmd.ExecuteNonQuery()
                            End Using
                            tr.Commit()
                        Catch ex As Exception
                            tr.Rollback()
                            Throw ex
                        End Try
                    End Using
                End Using

            Catch ex As Exception
                Throw ex
            Finally
                Call DBManager.semaphore.Release()
            End Try

            ' Only kaijyo that have a KaisaiInfo row for _Kaisaibi become open. Their kaijyoNo
            ' column is converted to an Integer and used directly as the ShoriKaijyoInfo index.
            tmpStr = "SELECT * from KaisaiInfo" & " WHERE kaisaibi=@kaisaibi ORDER BY kaijyoNo ASC"
            Using Kan As SQLite.SQLiteConnection = DBManager.GetConnectDB(), adp As SQLite.SQLiteDataAdapter = New SQLite.SQLiteDataAdapter(tmpStr.ToString, Kan), dt As DataTable = New DataTable
                adp.SelectCommand.Parameters.AddWithValue("@kaisaibi", Me._Kaisaibi)
                adp.Fill(dt)
                For i As Integer = 0 To dt.Rows.Count - 1
                    kaijyoNoStr = dt.Rows(i).Item("kaijyoNo")
                    kaijyoNo = CType(kaijyoNoStr, Integer)

                    Dim nichimeStr As String
                    nichimeStr = dt.Rows(i).Item("nichime")

                    ' A non-numeric nichime value falls back to 0 instead of failing the
                    ' conversion.
                    If IsNumeric(nichimeStr) Then
                        ShoriKaijyoInfo(kaijyoNo).nichime = CType(nichimeStr, Integer)
                    Else
                        ShoriKaijyoInfo(kaijyoNo).nichime = 0
                    End If

                    ShoriKaijyoInfo(kaijyoNo).openFlg = "1"
                    ' A kaijyo is selected only if its registry value is "1". Otherwise it stays
                    ' open with all races at status "0" and their race data untouched.
                    If AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_COM_SUBKEY, "Kaijyo" & kaijyoNoStr, "0") = "1" Then
                        ShoriKaijyoInfo(kaijyoNo).challlengeFlg = "1"

                        ' The race mask holds one character per race, and position raceNo set to
                        ' "1" selects that race. For example, with the mask "001000000000" only
                        ' race 3 is selected.
                        raceNoInfoStr = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(AppProgramAdmin.REG_AUTOSET_COM_SUBKEY, "Kaijyo" & kaijyoNoStr & "Race", "000000000000")
                        For raceNo = 1 To BoatRaceInfo.GetMaxRaceSu()
                            raceNoStr = raceNo.ToString.PadLeft(2, "0"c)
                            tmpStr = "SELECT * from RaceInfo" & " WHERE kaisaibi=@kaisaibi AND kaijyoNo=@kaijyoNo AND raceNo=@raceNo"
                            Using adp2 As SQLite.SQLiteDataAdapter = New SQLite.SQLiteDataAdapter(tmpStr.ToString, Kan), dt2 As DataTable = New DataTable
                                adp2.SelectCommand.Parameters.AddWithValue("@kaisaibi", Me._Kaisaibi)
                                adp2.SelectCommand.Parameters.AddWithValue("@kaijyoNo", kaijyoNoStr)
                                adp2.SelectCommand.Parameters.AddWithValue("@raceNo", raceNoStr)
                                adp2.Fill(dt2)
                                ' Only an exact single RaceInfo match is used. Zero or several
                                ' rows leave the race blank with status "0".
                                If dt2.Rows.Count = 1 Then
                                    ShoriKaijyoInfo(kaijyoNo).RaceInfo(raceNo).raceNo = raceNoStr
                                    ShoriKaijyoInfo(kaijyoNo).RaceInfo(raceNo).denwaShimekiri = dt2.Rows(0).Item("denwaShimekiri")
                                    If Mid(raceNoInfoStr, raceNo, 1) = "1" Then
                                        ' A selected race whose chushiFlg is "1" or "2" gets
                                        ' status "12" instead of "1", which keeps it out of the
                                        ' time search below.
                                        If dt2.Rows(0).Item("chushiFlg") = "1" OrElse dt2.Rows(0).Item("chushiFlg") = "2" Then
                                            ShoriKaijyoInfo(kaijyoNo).RaceInfo(raceNo).status = "12"
                                        Else
                                            ShoriKaijyoInfo(kaijyoNo).RaceInfo(raceNo).status = "1"
                                        End If
                                    Else
                                        ShoriKaijyoInfo(kaijyoNo).RaceInfo(raceNo).status = "0"
                                    End If
                                Else
                                    ShoriKaijyoInfo(kaijyoNo).RaceInfo(raceNo).raceNo = ""
                                    ShoriKaijyoInfo(kaijyoNo).RaceInfo(raceNo).status = "0"
                                    ShoriKaijyoInfo(kaijyoNo).RaceInfo(raceNo).denwaShimekiri = ""
                                End If
                            End Using
                            ' Amounts, message and kaime are reset for every race of a selected
                            ' kaijyo, whether or not its RaceInfo row was found.
                            ShoriKaijyoInfo(kaijyoNo).RaceInfo(raceNo).konyuKin = 0
                            ShoriKaijyoInfo(kaijyoNo).RaceInfo(raceNo).haraimodoshiKin = 0
                            ShoriKaijyoInfo(kaijyoNo).RaceInfo(raceNo).msg = ""

                            ReDim ShoriKaijyoInfo(kaijyoNo).RaceInfo(raceNo).kaime(0)

                        Next raceNo
                    End If
                Next i
            End Using

            ' In modes 1 and 2, each kaijyo contributes the closing time of its first race with
            ' status "1" in race order, because Exit For leaves only the race loop. The smallest
            ' of these wins, and plain string comparison works because every value is a
            ' fixed-width digit string starting with the same date.
            Select Case Me._AutoSet.autoMode
                Case Is = 1, 2

                    Me._DateTime = Me.MAX_DATETIME
                    For kaijyoNo = 1 To UBound(ShoriKaijyoInfo, 1)
                        For raceNo = 1 To BoatRaceInfo.GetMaxRaceSu()
                            If ShoriKaijyoInfo(kaijyoNo).RaceInfo(raceNo).status = "1" Then
                                RetDateTime = Me._Kaisaibi & ShoriKaijyoInfo(kaijyoNo).RaceInfo(raceNo).denwaShimekiri
                                If RetDateTime < Me._DateTime Then
                                    Me._DateTime = RetDateTime
                                End If
                                Exit For
                            End If
                        Next raceNo
                    Next kaijyoNo

                    ' If no race qualifies, the target falls back to 23:59 on _Kaisaibi.
                    If Me._DateTime = Me.MAX_DATETIME Then
                        Me._DateTime = Me._Kaisaibi & "235900"
                    End If

                    Dim msDateTime As DateTime
                    ' The target is moved back by autoOddsTime + 1 minutes, and the seconds are
                    ' forced to "00". For example, a closing time of 15:30 with autoOddsTime 4
                    ' gives 15:25.
                    msDateTime = DateAdd(DateInterval.Minute, (Me._AutoSet.autoOddsTime + 1) * -1, CDate(Mid(Me._DateTime, 1, 4) & "/" & Mid(Me._DateTime, 5, 2) & "/" & Mid(Me._DateTime, 7, 2) _
         & " " & Mid(Me._DateTime, 9, 2) & ":" & Mid(Me._DateTime, 11, 2) & ":00"))
                    Me._DateTime = Format(msDateTime, "yyyyMMddHHmm") & "00"

                ' Mode 3 uses no target time, so TimeHyouji receives an empty string.
                Case Is = 3
                    Me._DateTime = ""

            End Select


            Call TimeHyouji(Me._DateTime)
            Call MeisaiAllSet()

        Catch ex As Exception
            Exception_Shori(ex)
        End Try

    End Sub

    ''' <summary>
    ''' RecordShushi runs only if it has not already run since ShoriStart reset _RecShushiFlg to
    ''' "0". Setting the flag afterwards prevents a second record if closing is triggered again.
    ''' </summary>
    Private Sub frmAuto_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Try

            If Me._RecShushiFlg <> "1" Then
                RecordShushi()
                '終了フラグ処理
                Me._RecShushiFlg = "1"
            End If

            LogCom.LogFileWrite("自動運転画面終了")

            'もしメール送信処理が失敗してたら知らせる
            If Me._MailSendErrCnt <> 0 Then
                ' When no mail ever succeeded, the message points the user to the mail settings.
                ' Otherwise it reports how many sends failed.
                If Me._MailSendOkCnt = 0 Then
                    MsgBoxTop("自動運転中にメール送信処理が失敗しています。" & Chr(13) & "メールの設定が間違っていないかお確かめください。", APP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Else
                    MsgBoxTop("自動運転中にメール送信処理が" & Me._MailSendErrCnt.ToString & "回ほど失敗しています。", APP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                End If
            End If

        Catch ex As Exception
            Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sums konyuKin and haraimodoshiKin only for races whose status is "3", "4" or "7", using Long
    ''' totals, and shows the results with thousands separators.
    ''' </summary>
    Private Sub SetTotal()
        Try
            Dim TotalKonyu As Long
            Dim TotalHaraimodoshi As Long
            Dim intKaijyo As Integer
            Dim intRace As Integer

            TotalKonyu = 0
            TotalHaraimodoshi = 0

            For intKaijyo = 1 To UBound(ShoriKaijyoInfo, 1)

                For intRace = 1 To BoatRaceInfo.GetMaxRaceSu()
                    Select Case Me.ShoriKaijyoInfo(intKaijyo).RaceInfo(intRace).status
                        Case Is = "3", "4", "7"
                            With ShoriKaijyoInfo(intKaijyo).RaceInfo(intRace)
                                TotalKonyu = TotalKonyu + .konyuKin
                                TotalHaraimodoshi = TotalHaraimodoshi + .haraimodoshiKin
                            End With
                        Case Else
                    End Select
                Next intRace
            Next intKaijyo

            Me.ToolStriplblTotalToshiKin.Text = Format(TotalKonyu, "#,0") & " 円"

            Me.ToolStriplblTotalHaraimodoshi.Text = Format(TotalHaraimodoshi, "#,0") & " 円"

            ' The net amount is refund minus purchase. Positive is shown in blue with a "+"
            ' prefix, zero in black, and negative in red, with Format supplying the minus sign.
            ' For example, 1,000 spent and 1,500 returned shows "+500 円" in blue.
            Select Case TotalHaraimodoshi - TotalKonyu
                Case Is > 0
                    Me.ToolStriplblTotalShushi.ForeColor = Color.Blue
                    Me.ToolStriplblTotalShushi.Text = "+" & Format(TotalHaraimodoshi - TotalKonyu, "#,0") & " 円"
                Case Is = 0
                    Me.ToolStriplblTotalShushi.ForeColor = Color.Black
                    Me.ToolStriplblTotalShushi.Text = Format(TotalHaraimodoshi - TotalKonyu, "#,0") & " 円"
                Case Else
                    Me.ToolStriplblTotalShushi.ForeColor = Color.Red
                    Me.ToolStriplblTotalShushi.Text = Format(TotalHaraimodoshi - TotalKonyu, "#,0") & " 円"
            End Select

        Catch ex As Exception
            Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Open kaijyo get SetOpenKaijyo and then a MeisaiSet call for each race, while the others get
    ''' SetCloseKaijyo. The totals are refreshed last so they match the redrawn rows.
    ''' </summary>
    Private Sub MeisaiAllSet()
        Try

            Dim KaijyoNo As Integer
            Dim RaceNo As Integer

            For KaijyoNo = 1 To BoatRaceInfo.GetMaxKaijyoSu()
                If Me.ShoriKaijyoInfo(KaijyoNo).openFlg = "1" Then
                    Call SetOpenKaijyo(KaijyoNo)
                    For RaceNo = 1 To BoatRaceInfo.GetMaxRaceSu()
                        Call MeisaiSet(KaijyoNo, RaceNo)
                    Next RaceNo
                Else
                    Call SetCloseKaijyo(KaijyoNo)
                End If
            Next KaijyoNo

            Call SetTotal()

        Catch ex As Exception
            Exception_Shori(ex)
        End Try
    End Sub

End Class
