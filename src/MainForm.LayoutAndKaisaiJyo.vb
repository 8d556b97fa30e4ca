' Builds the main form's grid of venue and race controls and fills it from the SQLite database for
' one date. SetGamen_layout creates, places and wires controls for every venue index. Venues 1–12
' form a top row, and later venues form a second row that reuses the first row's columns.
' ReadKaisaiJyo indexes the control arrays by venue and race number, so SetGamen_layout must run
' first. For each KaisaiInfo row it activates that venue's labels and venue check box, writes
' grade and day text, and colours the races found in RaceInfo. SetRaceCheckON and
' SetAllRaceCheckOFF change selection by setting CheckState, so the wired change handlers run.
Imports BoatRaceCom
Imports System.Data.SQLite

Partial Friend Class MainForm
	Inherits System.Windows.Forms.Form

	Private Sub SetGamen_layout()
		Try
			' コントロール配列に新しい要素を格納
			ReDim lblInfo1(BoatRaceInfo.GetMaxKaijyoSu)
			ReDim lblInfo2(BoatRaceInfo.GetMaxKaijyoSu)
			ReDim chkKaijyo(BoatRaceInfo.GetMaxKaijyoSu)

			' VB array bounds are inclusive upper bounds, so each array holds GetMaxKaijyoSu+1
			' (and GetMaxRaceSu+1) slots. Index 0 is left unused because every loop starts at 1.
			ReDim lblRace(BoatRaceInfo.GetMaxKaijyoSu, BoatRaceInfo.GetMaxRaceSu)
			ReDim chkRace(BoatRaceInfo.GetMaxKaijyoSu, BoatRaceInfo.GetMaxRaceSu)

			' ResumeLayout sits in the Finally block, so layout resumes even if building a control
			' throws partway.
			Me.SuspendLayout() '描画を中断
			'*******************
			Dim kjCnt As Integer
			Dim rCnt As Integer

			Dim posAll_DispX(BoatRaceInfo.GetMaxKaijyoSu) As Integer

			Dim posLblInfo2_DispX(BoatRaceInfo.GetMaxKaijyoSu) As Integer

			Dim posTitle_DispY(BoatRaceInfo.GetMaxKaijyoSu) As Integer
			Dim posLblInfo1_DispY(BoatRaceInfo.GetMaxKaijyoSu) As Integer

			Dim posCtlChk_DispY(BoatRaceInfo.GetMaxKaijyoSu) As Integer
			Dim posLabelRace_DispY(BoatRaceInfo.GetMaxKaijyoSu, BoatRaceInfo.GetMaxRaceSu) As Integer

			Dim Y_NEXT As Integer
			Y_NEXT = OFFSET_TOP

			Dim Y_NEXT_EX As Integer
			' The second row starts below a title, two header cells and up to 12 race rows, plus
			' the group gap; 14 counts those two header cells and 12 races. Race rows past the
			' twelfth would run into the second row.
			Y_NEXT_EX = OFFSET_TOP + HEIGHT_INTERVAL + HEIGHT_TITLE_CELL + (HEIGHT_INTERVAL + HEIGHT_CELL) * 14 + HEIGHT_GROUP_INTERVAL

			Dim sKaijyoNoZero As String

			'２行配置
			For kjCnt = 1 To BoatRaceInfo.GetMaxKaijyoSu

				' Venue 13 takes venue 1's X positions, venue 14 takes venue 2's, and so on, with
				' only the Y values moved down to the second row.
				If kjCnt <= 12 Then

					' Each column is one step of WIDTH_LBL_RACE + WIDTH_CHK_RACE +
					' WIDTH_GROUP_INTERVAL + 3*WIDTH_INTERVAL, so venue 3 starts two steps to the
					' right of venue 1.
					posAll_DispX(kjCnt) = OFFSET_LEFT + WIDTH_INTERVAL + (WIDTH_LBL_RACE + WIDTH_CHK_RACE + WIDTH_GROUP_INTERVAL + (WIDTH_INTERVAL * 3)) * (kjCnt - 1)

					' The race check-box column starts right of the race-number label, separated
					' by one WIDTH_INTERVAL.
					posLblInfo2_DispX(kjCnt) = posAll_DispX(kjCnt) + WIDTH_LBL_RACE + WIDTH_INTERVAL

					posTitle_DispY(kjCnt) = Y_NEXT + HEIGHT_INTERVAL
					posLblInfo1_DispY(kjCnt) = posTitle_DispY(kjCnt) + HEIGHT_TITLE_CELL
					posCtlChk_DispY(kjCnt) = posLblInfo1_DispY(kjCnt) + HEIGHT_CELL + HEIGHT_INTERVAL

					For rCnt = 1 To BoatRaceInfo.GetMaxRaceSu
						' Race rows begin two cells below the title, leaving room for the status
						' label and the venue check box. Race r is then r-1 rows further down.
						posLabelRace_DispY(kjCnt, rCnt) = Y_NEXT + HEIGHT_INTERVAL + HEIGHT_TITLE_CELL + (HEIGHT_INTERVAL + HEIGHT_CELL) * 2 + (HEIGHT_CELL + HEIGHT_INTERVAL) * (rCnt - 1)
					Next
				Else
					posAll_DispX(kjCnt) = posAll_DispX(kjCnt - 12)
					posLblInfo2_DispX(kjCnt) = posLblInfo2_DispX(kjCnt - 12)

					posTitle_DispY(kjCnt) = Y_NEXT_EX + HEIGHT_INTERVAL
					posLblInfo1_DispY(kjCnt) = posTitle_DispY(kjCnt) + HEIGHT_TITLE_CELL
					posCtlChk_DispY(kjCnt) = posLblInfo1_DispY(kjCnt) + HEIGHT_CELL + HEIGHT_INTERVAL

					For rCnt = 1 To BoatRaceInfo.GetMaxRaceSu
						posLabelRace_DispY(kjCnt, rCnt) = Y_NEXT_EX + HEIGHT_INTERVAL + HEIGHT_TITLE_CELL + (HEIGHT_INTERVAL + HEIGHT_CELL) * 2 + (HEIGHT_CELL + HEIGHT_INTERVAL) * (rCnt - 1)
					Next
				End If
			Next

			'*******************レイアウト作成
			For kjCnt = 1 To BoatRaceInfo.GetMaxKaijyoSu

				'開催場
				'***********レース場名【タイトル】
				sKaijyoNoZero = kjCnt.ToString.PadLeft(2, "0"c)

				' The title is padded to two digits; venue 5 reads "05#:" followed by
				' GetKaijyoName("05"). Its width spans both the label column and the check-box
				' column.
				lblInfo1(kjCnt) = New System.Windows.Forms.LinkLabel()

				With lblInfo1(kjCnt)
					.Name = "lblInfo1_" & kjCnt.ToString
					.Text = sKaijyoNoZero & "#:" & BoatRaceInfo.GetKaijyoName(sKaijyoNoZero)
					.TextAlign = Drawing.ContentAlignment.MiddleCenter
					.Size = New System.Drawing.Size(WIDTH_LBL_RACE + WIDTH_INTERVAL + WIDTH_CHK_RACE, HEIGHT_TITLE_CELL)
					.Location = New System.Drawing.Point(posAll_DispX(kjCnt), posTitle_DispY(kjCnt))
					.Font = New System.Drawing.Font(FONT_FAMILY_TOP_TITLE, FONT_SIZE_TOP_TITLE, FONT_STYLE_TOP_TITLE)
				End With

				Me.Controls.Add(lblInfo1(kjCnt))

				'レース場名をクリックした場合の処理
				AddHandler lblInfo1(kjCnt).LinkClicked, AddressOf lblInfo1_LinkClicked


				'開催場
				lblInfo2(kjCnt) = New System.Windows.Forms.LinkLabel()

				With lblInfo2(kjCnt)
					.Name = "lblInfo2_" & kjCnt.ToString
					' ReadKaisaiJyo treats a status label that is still empty as a venue with no
					' KaisaiInfo row.
					.Text = ""
					.TextAlign = Drawing.ContentAlignment.MiddleCenter
					.Size = New System.Drawing.Size(WIDTH_LBL_RACE + WIDTH_INTERVAL + WIDTH_CHK_RACE, HEIGHT_CELL)
					.Location = New System.Drawing.Point(posAll_DispX(kjCnt), posLblInfo1_DispY(kjCnt))
					.Font = New System.Drawing.Font(FONT_FAMILY_TOP_TITLE, FONT_SIZE_TOP_TITLE, FONT_STYLE_TOP_TITLE)
				End With
				Me.Controls.Add(lblInfo2(kjCnt))

				'レース場名をクリックした場合の処理
				AddHandler lblInfo2(kjCnt).LinkClicked, AddressOf lblInfo2_LinkClicked


				'******チェック【全レース場】***************
				chkKaijyo(kjCnt) = New System.Windows.Forms.CheckBox

				With chkKaijyo(kjCnt)
					.Name = "chkKaijyo_" & kjCnt.ToString
					.Text = ""
					.TextAlign = Drawing.ContentAlignment.MiddleCenter
					.Size = New System.Drawing.Size(WIDTH_LBL_RACE + WIDTH_INTERVAL + WIDTH_CHK_RACE, HEIGHT_CELL)
					.Padding = New Padding(3, 0, 0, 0)
					.Location = New System.Drawing.Point(posAll_DispX(kjCnt), posCtlChk_DispY(kjCnt))
					.Font = New System.Drawing.Font(FONT_FAMILY_TOP_TITLE, FONT_SIZE_TOP_TITLE, FONT_STYLE_TOP_TITLE)
				End With

				Me.Controls.Add(chkKaijyo(kjCnt))


				'チェックボックスの変更を検知する
				AddHandler chkKaijyo(kjCnt).CheckStateChanged, AddressOf chkKaijyo_CheckStateChanged

				'レース場選択のチェック
				For rCnt = 1 To BoatRaceInfo.GetMaxRaceSu

					'**************レース番号【左】
					lblRace(kjCnt, rCnt) = New System.Windows.Forms.Label()

					With lblRace(kjCnt, rCnt)
						.Name = "lblRace_" & kjCnt.ToString & "_" & rCnt.ToString
						.Text = rCnt.ToString
						.TextAlign = Drawing.ContentAlignment.MiddleCenter
						.Size = New System.Drawing.Size(WIDTH_LBL_RACE, HEIGHT_CELL)
						.Location = New System.Drawing.Point(posAll_DispX(kjCnt), posLabelRace_DispY(kjCnt, rCnt))
						.Font = New System.Drawing.Font(FONT_FAMILY_TOP_TITLE, FONT_SIZE_TOP_TITLE, FONT_STYLE_TOP_TITLE)
					End With
					Me.Controls.Add(lblRace(kjCnt, rCnt))

					'******チェック【レース番号】***************

					'レース選択のチェック
					chkRace(kjCnt, rCnt) = New System.Windows.Forms.CheckBox

					With chkRace(kjCnt, rCnt)
						.Name = "chkRace_" & kjCnt.ToString & "_" & rCnt.ToString
						.Text = ""
						.TextAlign = Drawing.ContentAlignment.MiddleCenter
						.Size = New System.Drawing.Size(WIDTH_CHK_RACE, HEIGHT_CELL)
						.Padding = New Padding(3, 0, 0, 0)
						.Location = New System.Drawing.Point(posLblInfo2_DispX(kjCnt), posLabelRace_DispY(kjCnt, rCnt))
						.Font = New System.Drawing.Font(FONT_FAMILY_TOP_TITLE, FONT_SIZE_TOP_TITLE, FONT_STYLE_TOP_TITLE)
						' Race check boxes are created disabled.
						.Enabled = False
					End With

					Me.Controls.Add(chkRace(kjCnt, rCnt))

					'チェックボックスの変更を検知する
					AddHandler chkRace(kjCnt, rCnt).CheckStateChanged, AddressOf chkRace_CheckStateChanged

				Next

			Next kjCnt

		Catch ex As Exception
			' After an exception, the controls created so far remain on the form.
			Exception_Shori(ex)
		Finally
			Me.ResumeLayout(False) '描画を再開
		End Try
	End Sub

	''' <summary>
	''' A Nothing date is passed to both queries as an empty string.
	''' </summary>
	Private Sub ReadKaisaiJyo(ByVal pKaisaibi As String)

		Try

			InitClearChk()

			Dim sKaijyoNo As String = ""
			Dim kjCnt As Integer
			Dim rCnt As Integer
			Dim sKaisaiChuu As String = ""

			Dim raceCount As Integer
			Dim sSql As String

			'開催情報
			sSql = "SELECT * from KaisaiInfo WHERE kaisaibi=@kaisaibi ORDER BY kaijyoNo ASC"

			Using sqlConnection As SQLiteConnection = DBManager.GetConnectDB()

				Using SQLAdp As New SQLiteDataAdapter(sSql.ToString, sqlConnection),
					  dt As New DataTable

					' The date is bound as a parameter rather than concatenated into the SQL.
					SQLAdp.SelectCommand.Parameters.AddWithValue("@kaisaibi", If(pKaisaibi, ""))
					SQLAdp.Fill(dt)

					For i As Integer = 0 To dt.Rows.Count - 1

						'セットされる開催場番号
						sKaijyoNo = CStr(dt.Rows(i).Item("kaijyoNo"))

						' The venue number becomes the array index directly. A value outside
						' 1..GetMaxKaijyoSu, or a null value, throws and jumps to the Catch, so
						' the remaining rows are not applied.
						kjCnt = CInt(sKaijyoNo)

						lblInfo1(kjCnt).Enabled = True
						lblInfo1(kjCnt).LinkColor = Me.FRCOLOR_ACTIVE
						lblInfo1(kjCnt).BackColor = Me.BGCOLOR_ACTIVE

						lblInfo2(kjCnt).Enabled = True
						lblInfo2(kjCnt).LinkColor = Me.FRCOLOR_ACTIVE
						lblInfo2(kjCnt).BackColor = Me.BGCOLOR_ACTIVE


						With chkKaijyo(kjCnt)
							.Text = "挑戦"
							.Enabled = True
							.ForeColor = Me.FRCOLOR_ACTIVE_UNCHECK
							.BackColor = Me.BGCOLOR_ACTIVE_UNCHECK
						End With


						'グレードの種類
						Select Case If(IsDBNull(dt.Rows(i).Item("grade")), "", dt.Rows(i).Item("grade"))
							' Grade codes "1" to "4" give the prefixes SG:, G1:, G2: and G3:. A
							' null or any other grade gives no prefix.
							Case "1"
								sKaisaiChuu = "SG:"

							Case "2"
								sKaisaiChuu = "G1:"

							Case "3"
								sKaisaiChuu = "G2:"

							Case "4"
								sKaisaiChuu = "G3:"

							Case Else
								sKaisaiChuu = ""
						End Select


						' A null or blank nichime shows "[prefix－]". Otherwise saishubiFlg "1"
						' takes precedence and shows 最終日, and day "1" shows 初日. For example, grade
						' "2" with nichime "3" yields "[G1:3日目]".
						If IsDBNull(dt.Rows(i).Item("nichime")) = False Then
							If Trim(dt.Rows(i).Item("nichime")) <> "" Then

								If dt.Rows(i).Item("saishubiFlg") = "1" Then
									lblInfo2(kjCnt).Text = "[" & sKaisaiChuu & "最終日]"
								Else
									If Trim(dt.Rows(i).Item("nichime")) = "1" Then
										lblInfo2(kjCnt).Text = "[" & sKaisaiChuu & "初　日]"
									Else
										lblInfo2(kjCnt).Text = "[" & sKaisaiChuu & Trim(dt.Rows(i).Item("nichime")) & "日目]"
									End If
								End If

							Else
								lblInfo2(kjCnt).Text = "[" & sKaisaiChuu & "－]"
							End If
						Else
							lblInfo2(kjCnt).Text = "[" & sKaisaiChuu & "－]"
						End If


						'当該競艇場のレース取得
						sSql = "SELECT * from RaceInfo WHERE kaisaibi=@kaisaibi AND kaijyoNo=@kaijyoNo ORDER BY raceNo ASC"

						' Counts this venue's RaceInfo rows. If none are found, both venue labels
						' are turned red below.
						raceCount = 0

						Using SQLRaceAdp As New SQLiteDataAdapter(sSql.ToString, sqlConnection),
							  RaceDt As New DataTable

							SQLRaceAdp.SelectCommand.Parameters.AddWithValue("@kaisaibi", If(pKaisaibi, ""))
							SQLRaceAdp.SelectCommand.Parameters.AddWithValue("@kaijyoNo", sKaijyoNo)
							SQLRaceAdp.Fill(RaceDt)

							For j As Integer = 0 To RaceDt.Rows.Count - 1

								raceCount += 1

								' raceNo is used as the second array index, so it must lie within
								' 1..GetMaxRaceSu.
								rCnt = CInt(RaceDt.Rows(j).Item("raceNo"))

								With chkRace(kjCnt, rCnt)
									' denwaShimekiri is read as HHMM text; "1530" becomes "15:30".
									' Shorter text produces only the parts that exist.
									.Text = Mid(CStr(RaceDt.Rows(j).Item("denwaShimekiri")), 1, 2) & ":" & Mid(CStr(RaceDt.Rows(j).Item("denwaShimekiri")), 3, 2)
									.ForeColor = Me.FRCOLOR_ACTIVE_UNCHECK
									.BackColor = Me.BGCOLOR_ACTIVE_UNCHECK
								End With

								With lblRace(kjCnt, rCnt)
									.ForeColor = Me.FRCOLOR_ACTIVE
									.BackColor = Me.BGCOLOR_ACTIVE
								End With

							Next j

						End Using

						If raceCount = 0 Then

							lblInfo1(kjCnt).BackColor = System.Drawing.Color.Red
							lblInfo2(kjCnt).BackColor = System.Drawing.Color.Red

						End If

					Next i


				End Using

			End Using


			'全てOFFのものに
			'－を表示
			For kjCnt = 1 To BoatRaceInfo.GetMaxKaijyoSu
				' Venues that received no KaisaiInfo row still have empty status text and get
				' KAIJYO_CLOSE_MOJI.
				If lblInfo2(kjCnt).Text = "" Then
					lblInfo2(kjCnt).Text = KAIJYO_CLOSE_MOJI
				End If

			Next kjCnt


		Catch ex As Exception
			Exception_Shori(ex)
		End Try
	End Sub

	''' <summary>
	''' The dialog is modal, so this method waits until it closes before disposing it. DoEvents then
	''' processes pending messages, such as repaints, before returning.
	''' </summary>
	Private Sub ShowFrmMsgCom()

		Try
			Dim mForm = New InformationForm()

			mForm.ShowDialog()
			mForm.Dispose()
			mForm = Nothing

			Application.DoEvents()
		Catch ex As Exception
			Exception_Shori(ex)
		End Try
	End Sub

	''' <summary>
	''' Uses the same modal show, dispose and DoEvents pattern as ShowFrmMsgCom.
	''' </summary>
	Private Sub ShowFrmMsgPay()

		Try


			Dim mForm = New MsgTokusen1Form()

			mForm.ShowDialog()
			mForm.Dispose()
			mForm = Nothing

			Application.DoEvents()
		Catch ex As Exception
			Exception_Shori(ex)
		End Try
	End Sub

	''' <summary>
	''' Uses the same modal show, dispose and DoEvents pattern as ShowFrmMsgCom.
	''' </summary>
	Private Sub ShowFrmMsgSecret()

		Try
			Dim mForm = New MsgTokusen2Form()

			mForm.ShowDialog()
			mForm.Dispose()
			mForm = Nothing

			Application.DoEvents()
		Catch ex As Exception
			Exception_Shori(ex)
		End Try
	End Sub

	Private Sub SetAllRaceCheckOFF()

		Try
			Dim kjCnt As Integer
			For kjCnt = 1 To BoatRaceInfo.GetMaxKaijyoSu
				' Each box that actually changes state raises chkKaijyo_CheckStateChanged.
				chkKaijyo(kjCnt).CheckState = System.Windows.Forms.CheckState.Unchecked
			Next kjCnt

		Catch ex As Exception
			Exception_Shori(ex)
		End Try
	End Sub

	''' <summary>
	''' Both arguments are converted with CInt, so "03" and "7" select venue 3, race 7. If the venue
	''' was unchecked, it is checked and all its races are cleared first, leaving only the requested
	''' race selected. If the venue was already checked, the race is added to the existing
	''' selection.
	''' </summary>
	Private Sub SetRaceCheckON(ByVal pKaijyoNo As String, ByVal pRaceNo As String)

		Try

			Dim rCnt As Integer
			'チェックボックスがOFFなら
			If chkKaijyo(CInt(pKaijyoNo)).CheckState = System.Windows.Forms.CheckState.Unchecked Then

				'チェックオン
				chkKaijyo(CInt(pKaijyoNo)).CheckState = System.Windows.Forms.CheckState.Checked

				'レースのチェックOFF
				For rCnt = 1 To BoatRaceInfo.GetMaxRaceSu
					' Clearing happens after the venue box is checked, so any race changes made by
					' the venue's change handler are overridden here.
					chkRace(CInt(pKaijyoNo), rCnt).CheckState = System.Windows.Forms.CheckState.Unchecked
				Next

			End If

			'指定レースのチェックON
			chkRace(CInt(pKaijyoNo), CInt(pRaceNo)).CheckState = System.Windows.Forms.CheckState.Checked

		Catch ex As Exception
			Exception_Shori(ex)
		End Try
	End Sub
End Class
