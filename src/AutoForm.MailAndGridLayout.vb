' Sends result mails, and lays out and paints the owner-drawn venue grid for the automatic-run
' form. SendMail totals purchase and payout amounts over every venue's races and mails a summary,
' counting the send outcome asynchronously. GetMailKekkaMoji reads one race's result lines from
' SQLite for mail text. Toolbar handlers open sub-forms on their own STA threads, guarded by
' string flags that the dialog thread clears on close. SetGamen_layout must run before painting,
' since it sets the row counts that GyoTakasa, GyoInDan, KaijyoOf, CellRects and the draw routines
' read, then creates the grid and wires OwnerDrawCell to those routines.
Imports System.Data.SQLite
Imports Kcommon

Partial Class AutoForm
    Inherits System.Windows.Forms.Form

#Region "★定数定義"
    '画面色定数
#Region "色 定数"
    '色 定数
#End Region

#Region "外観 定数"

    '外観寸法定数

#End Region

    '自動運転開催場所セル(状況)のメッセージ定数

#End Region

#Region "メンバー変数"
#End Region

#Region "Controlの生成"

#End Region


    ''' <summary>
    ''' Totals money over all venues and races, then mails pComment followed by the totals. The send
    ''' is not awaited: the continuation runs after the task ends and bumps _MailSendOkCnt or
    ''' _MailSendErrCnt, so the counters may change after this method has returned.
    ''' </summary>
    Private Sub SendMail(pSubject As String, pComment As String)
        Try


            Dim vKaijyoKaisu As Integer
            Dim vRaceKaisu As Integer
            Dim vSyutokukinGokei As Long = 0
            Dim vHaraimodoshiGokei As Long = 0


            '全体の状況を集計する。
            For vKaijyoKaisu = 1 To UBound(ShoriKaijyoInfo)
                ' Venue indexes start at 1, so slot 0 of ShoriKaijyoInfo is never summed; each
                ' venue is scanned for the same GetMaxRaceSu race count.
                For vRaceKaisu = 1 To BoatRaceInfo.GetMaxRaceSu()
                    Select Case ShoriKaijyoInfo(vKaijyoKaisu).RaceInfo(vRaceKaisu).status
                        ' Only races whose status is "3", "4" or "7" count toward the totals;
                        ' every other status is skipped.
                        Case "3", "4", "7"
                            vSyutokukinGokei += ShoriKaijyoInfo(vKaijyoKaisu).RaceInfo(vRaceKaisu).konyuKin
                            vHaraimodoshiGokei += ShoriKaijyoInfo(vKaijyoKaisu).RaceInfo(vRaceKaisu).haraimodoshiKin
                        Case Else

                    End Select
                Next
            Next

            'メール送信

            Dim cMail As New MailCom

            ' Balance is payout minus purchase, e.g. 3000 bought and 4500 paid back shows 1500; a
            ' loss shows as a negative number. Lines are joined with vbCr only.
            Dim vBody As String = pComment & vbCr &
                            "------------------" & vbCr &
                            "全体の状況" & vbCr &
                            "投資金額合計：" & vSyutokukinGokei.ToString & "円" & vbCr &
                            "払戻金額合計：" & vHaraimodoshiGokei.ToString & "円" & vbCr &
                            "収支金額合計：" & (vHaraimodoshiGokei - vSyutokukinGokei).ToString & "円" & vbCr &
                            "------------------"

            Call cMail.SmtpSend(_AutoSet.smtpServer, _AutoSet.smtpPortNo, _AutoSet.smtpServerAccount, _AutoSet.smtpServerPassword, _AutoSet.mailAddressFrom, _AutoSet.mailAddressTo, pSubject, vBody, "").ContinueWith(Sub(tk)

                                                                                                                                                                                                 ' A faulted task carries a non-null Exception.
                                                                                                                                                                                                 ' Interlocked keeps the counters correct when
                                                                                                                                                                                                 ' continuations run on pool threads at the same
                                                                                                                                                                                                 ' time.
                                                                                                                                                                                                 If tk.Exception Is Nothing Then
                                                                                                                                                                                                     Threading.Interlocked.Increment(_MailSendOkCnt)
                                                                                                                                                                                                 Else

                                                                                                                                                                                                     Threading.Interlocked.Increment(_MailSendErrCnt)


                                                                                                                                                                                                 End If

                                                                                                                                                                                             End Sub)

        Catch ex As Exception
            ' Reached only when building or starting the send throws synchronously, not when the
            ' send itself fails later inside the task.
            _MailSendErrCnt += 1
        End Try
    End Sub

    ''' <summary>
    ''' Returns the seven result lines of one race from the RaceInfo table, headed by a separator
    ''' and a heading, or an empty string when no single matching row exists or the query fails.
    ''' Every "=" in the text is turned into "-" before returning.
    ''' </summary>
    Private Function GetMailKekkaMoji(pKaisaibi As String, pKaijyoNo As String, pRaceNo As String) As String
        Dim vRtn As String
        Dim vMailKekka As String = ""

        Try

            Dim vSQL As String

            vSQL = "SELECT * from RaceInfo WHERE kaisaibi=@kaisaibi AND kaijyoNo=@kaijyoNo AND raceNo=@raceNo"

            ' The Using block disposes connection, adapter and table even when the fill throws.
            Using vConnectSQLite As SQLiteConnection = DBManager.GetConnectDB,
                    vDAForRaceInfo As New SQLiteDataAdapter(vSQL.ToString, vConnectSQLite),
                    vDTForRaceInfo As New DataTable

                ' Nothing arguments are bound as empty strings instead of nulls.
                vDAForRaceInfo.SelectCommand.Parameters.AddWithValue("@kaisaibi", If(pKaisaibi, ""))
                vDAForRaceInfo.SelectCommand.Parameters.AddWithValue("@kaijyoNo", If(pKaijyoNo, ""))
                vDAForRaceInfo.SelectCommand.Parameters.AddWithValue("@raceNo", If(pRaceNo, ""))

                vDAForRaceInfo.Fill(vDTForRaceInfo)

                ' Zero rows and duplicate rows are both treated as no result, leaving vMailKekka
                ' empty.
                If vDTForRaceInfo.Rows.Count = 1 Then

                    vMailKekka = "------------------"
                    vMailKekka += vbCr & "［レース結果］"

                    ' Each kekka column is trimmed and placed on its own line after a vbCr.
                    vMailKekka += vbCr & Trim(vDTForRaceInfo.Rows(0)("kekka1"))
                    vMailKekka += vbCr & Trim(vDTForRaceInfo.Rows(0)("kekka2"))
                    vMailKekka += vbCr & Trim(vDTForRaceInfo.Rows(0)("kekka3"))
                    vMailKekka += vbCr & Trim(vDTForRaceInfo.Rows(0)("kekka4"))
                    vMailKekka += vbCr & Trim(vDTForRaceInfo.Rows(0)("kekka5"))
                    vMailKekka += vbCr & Trim(vDTForRaceInfo.Rows(0)("kekka6"))
                    vMailKekka += vbCr & Trim(vDTForRaceInfo.Rows(0)("kekka7"))

                End If
            End Using
        Catch ex As Exception
            Call Exception_Shori(ex)
        Finally
            ' Runs after an exception as well, so the caller gets whatever text was built so far,
            ' with "=" replaced by "-".
            vRtn = Replace(vMailKekka, "=", "-")
        End Try
        Return vRtn

    End Function

#Region "ToolStripButton押下時"
    ''' <summary>
    ''' 入出金残高照会
    ''' </summary>
    Private Sub ToolStripButtonNyuShukkinZandaka_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonNyuShukkinZandaka.Click
        Try

            ' When maintenance mode is on and today's date, as a yyyyMMdd string, is on or after
            ' the start date, the feature is blocked. Fixed-width digits make the string
            ' comparison follow date order.
            If Enabled_PracticeMentenanceFlg = 1 Then
                If Now.ToString("yyyyMMdd") >= Enabled_PracticeMentenanceDateFrom Then
                    MsgBoxTop(Enabled_PracticeMentenanceMessage, APP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    Return
                End If
            End If

            ' The flag stays "1" while the dialog is open, so repeated clicks return here instead
            ' of opening a second window; the dialog thread clears it.
            If _ShowFrmNyuShukkinZandakaModalDialogFlg = "1" Then
                Return
            Else
                _ShowFrmNyuShukkinZandakaModalDialogFlg = "1"
            End If

            ' The dialog runs on its own thread with its own message loop, so the main form keeps
            ' repainting and running; WinForms requires that thread to be STA.
            Dim vThread As New System.Threading.Thread(AddressOf ShowFrmNyuShukkinZandakaModalDialog)
            vThread.SetApartmentState(System.Threading.ApartmentState.STA)
            vThread.Start()
            ' Lets pending messages on the UI thread be processed right after the thread starts.
            Application.DoEvents()

        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' 入出金残高照会をモーダル表示する。
    ''' </summary>
    Private Sub ShowFrmNyuShukkinZandakaModalDialog()
        Try
            ' TopMost keeps the dialog in front; no owner form is passed to ShowDialog.
            Dim vSelForm As New NyuShukkinZandakaForm
            vSelForm.TopMost = True 'サブフォームをTOPMOST
            ' ShowDialog blocks this worker thread until the dialog closes, so the flag reset
            ' below happens only after closing.
            vSelForm.ShowDialog() '裏にＴｏｐ画面が隠れて表示された。
            ' After disposal the guard flag is reset, which lets the toolbar button open a new
            ' dialog.
            vSelForm.Dispose()
            vSelForm = Nothing

            '画面が閉じた時
            _ShowFrmNyuShukkinZandakaModalDialogFlg = ""
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' 自動入金予約
    ''' </summary>
    Private Sub ToolStripButtonNyukinYoyaku_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonNyukinYoyaku.Click
        ' Same maintenance check and single-instance guard as the balance inquiry, using
        ' _ShowFrmAutoNyukinModalDialogFlg.
        Try

            '2018/7/17 Enabled_PracticeMentenanceDateFromで判定する樣に変更
            If Enabled_PracticeMentenanceFlg = 1 Then
                If Now.ToString("yyyyMMdd") >= Enabled_PracticeMentenanceDateFrom Then
                    MsgBoxTop(Enabled_PracticeMentenanceMessage, APP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    Return
                End If
            End If

            If _ShowFrmAutoNyukinModalDialogFlg = "1" Then
                Return
            Else
                _ShowFrmAutoNyukinModalDialogFlg = "1"
            End If

            Dim vThread As New System.Threading.Thread(AddressOf ShowFrmNyukinModalDialog)
            vThread.SetApartmentState(System.Threading.ApartmentState.STA)
            vThread.Start()
            Application.DoEvents()

        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' 入金予約をモーダル表示する。
    ''' </summary>
    Private Sub ShowFrmNyukinModalDialog()
        Try
            ' Same pattern as the balance dialog: blocks this thread until closed, then clears
            ' _ShowFrmAutoNyukinModalDialogFlg.
            Dim vSelForm As New NyukinAutoSetForm
            vSelForm.TopMost = True 'サブフォームをTOPMOST
            vSelForm.ShowDialog() '裏にＴｏｐ画面が隠れて表示された。
            vSelForm.Dispose()
            vSelForm = Nothing

            '画面が閉じた時
            _ShowFrmAutoNyukinModalDialogFlg = ""
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' 収支画面を表示します。
    ''' </summary>
    Private Sub ToolStripButtonShushi_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonShushi.Click
        ' Unlike the two handlers above, there is no maintenance check here, only the
        ' single-instance guard.
        Try

            If _ShowFrmShushiModalDialogFlg = "1" Then
                Return
            Else
                _ShowFrmShushiModalDialogFlg = "1"
            End If

            Dim vThread As New System.Threading.Thread(AddressOf ShowFrmShushiModalDialog)
            vThread.SetApartmentState(System.Threading.ApartmentState.STA)
            vThread.Start()
            Application.DoEvents()

        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' 終了確認
    ''' </summary>
    Private Sub ToolStripButtonClose_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonClose.Click
        Try
            ' When automatic running has already ended the form closes at once; otherwise the user
            ' must confirm stopping mid-run.
            If _AutoEndFlg = "1" Then
                Me.Close()
            Else
                If MsgBoxTop("運転を途中終了しますか？", APP_TITLE, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.No Then
                    Exit Sub
                Else
                    ' DoEvents repaints the status text first. The form is not closed here; only
                    ' _GoUnloadFlg is raised to "1".
                    ToolStriplblMsg.Text = "終了中です。しばらくお待ちください。"
                    Application.DoEvents()
                    _GoUnloadFlg = "1"
                End If
            End If

        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' エラーメール報告
    ''' </summary>
    ''' <param name="pErrMoji"></param>
    ''' <remarks></remarks>
    Private Sub SendMailErr99(pErrMoji As String)
        ' Sends an error report using the fixed MAIL_ constants rather than the _AutoSet settings.
        ' The send result is never observed; the catch only sees exceptions thrown while starting
        ' the send, and shows them in a message box.
        Try
            Dim vToAddress As String = MAIL_ADD_TO
            Dim vFromAddress As String = MAIL_ADD_FROM
            Dim vSmtpServer As String = MAIL_SMTP_SERVER
            Dim vSmtpServerAccout As String = MAIL_SMTP_SERVER_ACCOUNT_ID
            Dim vSmtpServerPassword As String = MAIL_SMTP_SERVER_ACCOUNT_PWD
            Dim vSmtpServerPortNo As Integer = MAIL_SMTP_SERVER_PORT_NO
            Dim cMail As New MailCom
            Call cMail.SmtpSend(vSmtpServer, vSmtpServerPortNo, vSmtpServerAccout, vSmtpServerPassword, vFromAddress, vToAddress, "エラー報告(ERR99)", pErrMoji, "")

        Catch ex As Exception
            Call MsgBoxTop("例外が発生しました。" & vbCr & ex.Message, APP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub frmAuto_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub
#Region "FlexGridAuto aaasa"


    ''' <summary>
    ''' Returns the pixel height for a row position within one tier, as given by GyoInDan. The
    ''' operation row (1) has no leading gap, so it sits directly under the title. The last total
    ''' row also gets a trailing gap that closes the block. Negative positions are the spacer row
    ''' between tiers.
    ''' </summary>
    Private Function GyoTakasa(pGyo As Integer) As Integer
        If pGyo < 0 Then
            Return HEIGHT_GROUP_INTERVAL
        ElseIf pGyo = 0 Then
            Return HEIGHT_INTERVAL + HEIGHT_TITLE_CELL
        ElseIf pGyo = 1 Then
            Return HEIGHT_CELL
        ElseIf pGyo = _GridGyoTotal3 Then
            Return HEIGHT_INTERVAL + HEIGHT_TITLE_CELL + HEIGHT_INTERVAL
        ElseIf pGyo = _GridGyoTotal1 OrElse pGyo = _GridGyoTotal2 Then
            Return HEIGHT_INTERVAL + HEIGHT_TITLE_CELL
        Else
            Return HEIGHT_INTERVAL + HEIGHT_CELL
        End If
    End Function

    ''' <summary>
    ''' Converts a grid row to a position within its tier. Each tier has _GridDanGyoSu rows, and one
    ''' spacer row separates the two tiers. With 12 races _GridDanGyoSu is 17: rows 0–16 map to
    ''' themselves, row 17 returns -1, and row 20 returns 2.
    ''' </summary>
    Private Function GyoInDan(pRow As Integer) As Integer
        If pRow < 0 Then
            Return -1
        ElseIf pRow < _GridDanGyoSu Then
            ' 1段目
            Return pRow
        ElseIf pRow = _GridDanGyoSu Then
            ' 間隔部分
            Return -1
        Else
            ' 2段目
            Return pRow - _GridDanGyoSu - 1
        End If
    End Function

    ''' <summary>
    ''' Maps a grid cell to a 1-based venue index, filling tier 0 left to right, then tier 1.
    ''' Returns 0 for the spacer row, for a column outside 0..RETSU_SU-1, or for an index beyond
    ''' ShoriKaijyoInfo. With RETSU_SU = 12, row 20 column 3 is in tier 1 and gives 1*12+3+1 = 16.
    ''' </summary>
    Private Function KaijyoOf(pRow As Integer, pCol As Integer) As Integer '開催場所のインデックス
        If GyoInDan(pRow) < 0 Then
            Return 0
        ElseIf pCol < 0 OrElse RETSU_SU <= pCol Then
            Return 0
        Else
            Dim vDanNo As Integer

            If pRow < _GridDanGyoSu Then
                vDanNo = 0
            Else
                vDanNo = 1
            End If

            Dim vKaiSoKIdx As Integer = vDanNo * RETSU_SU + pCol + 1
            If vKaiSoKIdx > UBound(ShoriKaijyoInfo) Then
                Return 0
            End If
            Return vKaiSoKIdx
        End If
    End Function

    ''' <summary>
    ''' Inverse of KaijyoOf for rows: the venue's tier times (_GridDanGyoSu + 1), plus the position
    ''' in the tier. With RETSU_SU = 12 and 17 rows per tier, venue 16 at position 2 is in tier 1,
    ''' giving 1*18+2 = 20.
    ''' </summary>
    Private Function GridRow(pKIndex As Integer, pGyo As Integer) As Integer
        Dim vGyoUnit As Integer = (pKIndex - 1) \ RETSU_SU
        Return vGyoUnit * (_GridDanGyoSu + 1) + pGyo
    End Function

    ''' <summary>
    ''' Column of a 1-based venue index; venue 16 with RETSU_SU = 12 lands in column 3.
    ''' </summary>
    Private Function GridCol(pKIndex As Integer) As Integer
        Return (pKIndex - 1) Mod RETSU_SU
    End Function

    ''' <summary>
    ''' Splits a cell into title, content and full-width rectangles. The vertical offset mirrors
    ''' GyoTakasa: row 1 starts at the cell top, other rows skip HEIGHT_INTERVAL first, and title
    ''' and total rows use the title height. The full rectangle spans title, gap and content, so it
    ''' ends at the content's right edge.
    ''' </summary>
    Private Sub CellRects(pRc As Rectangle, pGyo As Integer, ByRef pTitleRc As Rectangle, ByRef pNaiyoRc As Rectangle, ByRef pZentaiRc As Rectangle)
        Dim vTop As Integer
        Dim vHeight As Integer

        If pGyo = 1 Then
            vTop = pRc.Top
            vHeight = HEIGHT_CELL
        ElseIf pGyo = 0 OrElse pGyo >= _GridGyoTotal1 Then
            vTop = pRc.Top + HEIGHT_INTERVAL
            vHeight = HEIGHT_TITLE_CELL
        Else
            vTop = pRc.Top + HEIGHT_INTERVAL
            vHeight = HEIGHT_CELL
        End If

        pTitleRc = New Rectangle(pRc.Left + WIDTH_INTERVAL, vTop, WIDTH_RACE_TITLE, vHeight)
        pNaiyoRc = New Rectangle(pRc.Left + WIDTH_INTERVAL + WIDTH_RACE_TITLE + WIDTH_INTERVAL, vTop, WIDTH_RACE_NAIYO, vHeight)
        pZentaiRc = New Rectangle(pRc.Left + WIDTH_INTERVAL, vTop, WIDTH_RACE_TITLE + WIDTH_INTERVAL + WIDTH_RACE_NAIYO, vHeight)
    End Sub

    ''' <summary>
    ''' Builds the venue grid at runtime. It must run before painting, since it sets the row counts
    ''' the mapping and drawing helpers use. Layout stays suspended until the Finally block, even if
    ''' setup throws.
    ''' </summary>
    Private Sub SetGamen_layout()
        Try

            Me.SuspendLayout()

            _GridRaceSu = BoatRaceInfo.GetMaxRaceSu
            ' Each tier has a title row, an operation row, one row per race and three total rows.
            ' E.g. 12 races give 17 rows, with totals at positions 14, 15 and 16.
            _GridDanGyoSu = 2 + _GridRaceSu + 3
            _GridGyoTotal1 = 2 + _GridRaceSu
            _GridGyoTotal2 = _GridGyoTotal1 + 1
            _GridGyoTotal3 = _GridGyoTotal1 + 2
            ' ReDim to GetMaxKaijyoSu gives indexes 0..GetMaxKaijyoSu, one per venue plus slot 0.
            ReDim _GridTotalFlg(BoatRaceInfo.GetMaxKaijyoSu())

            _FontCell = New Font(FONT_FAMILY_TOP_TITLE, FONT_SIZE_TOP_TITLE, FONT_STYLE_TOP_TITLE)
            _FontLink = New Font(_FontCell, _FontCell.Style Or FontStyle.Underline)

            ' One venue column holds a left gap, title, gap, content, right gap, and the group gap
            ' that stays unframed between columns.
            Dim vClRaceCol As Integer = WIDTH_INTERVAL + WIDTH_RACE_TITLE + WIDTH_INTERVAL + WIDTH_RACE_NAIYO + WIDTH_INTERVAL + WIDTH_GROUP_INTERVAL
            Dim vClRacePageW As Integer = vClRaceCol * RETSU_SU

            ' Height of one tier, summed with the same heights that are applied to each row below.
            Dim vClRaceRow As Integer = 0
            Dim vGNo As Integer
            For vGNo = 0 To _GridDanGyoSu - 1
                vClRaceRow += GyoTakasa(vGNo)
            Next
            FlexGridAuto = New C1.Win.C1FlexGrid.C1FlexGrid
            With FlexGridAuto
                .Name = "FlexGridAuto"
                .Cols.Count = RETSU_SU
                ' Two tiers plus one spacer row between them.
                .Rows.Count = _GridDanGyoSu * 2 + 1
                ' 表示をオーナードローする
                ' タイトル行と列がない
                .Cols.Fixed = 0
                .Rows.Fixed = 0
                ' 最小サイズを定義する
                .Rows.MinSize = HEIGHT_GROUP_INTERVAL
                .Cols.MinSize = WIDTH_INTERVAL
                ' マウスで選択可能だがキー操作は不可
                .AllowEditing = False
                ' ユーザ操作
                .AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
                .AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
                .AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
                .AllowMerging = C1.Win.C1FlexGrid.AllowMergingEnum.None
                ' 描画
                .SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Cell
                .HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
                ' カーソル非表示
                .ShowCursor = False
                ' 最終列の自動拡張を不可(ガタガタしない) 
                .ExtendLastCol = False
                ' 描画方法
                .DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
                ' スクロールバー等の表示方法
                .BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
                .ScrollBars = ScrollBars.None
                .TabStop = False

                .BackColor = Color.White
                .Styles(C1.Win.C1FlexGrid.CellStyleEnum.Normal).Border.Style = C1.Win.C1FlexGrid.BorderStyleEnum.None

                .Styles(C1.Win.C1FlexGrid.CellStyleEnum.EmptyArea).BackColor = Color.White

                ' サイズ
                .Location = New Point(OFFSET_LEFT, OFFSET_TOP)
                ' The size covers both tiers and the spacer exactly; scroll bars are off, so
                ' anything larger would not be reachable.
                .Size = New Size(vClRacePageW, (vClRaceRow * 2) + HEIGHT_GROUP_INTERVAL)

            End With
            Dim vCol As Integer
            For vCol = 0 To RETSU_SU - 1
                FlexGridAuto.Cols(vCol).Width = vClRaceCol
            Next
            Dim i As Integer
            For i = 0 To FlexGridAuto.Rows.Count - 1
                ' GyoInDan maps the spacer row to -1, which GyoTakasa turns into
                ' HEIGHT_GROUP_INTERVAL, so these heights add up to the size set above.
                FlexGridAuto.Rows(i).Height = GyoTakasa(GyoInDan(i))
            Next

            ' The grid is created in code, so handlers are attached here with AddHandler rather
            ' than Handles.
            AddHandler FlexGridAuto.OwnerDrawCell, AddressOf Me.FlexGridAuto_OwnerDrawCell
            AddHandler FlexGridAuto.MouseDown, AddressOf FlexGridAuto_MouseDown
            AddHandler FlexGridAuto.MouseMove, AddressOf FlexGridAuto_MouseMove
            AddHandler FlexGridAuto.MouseLeave, AddressOf FlexGridAuto_MouseLeave
            Me.Controls.Add(FlexGridAuto)
            FlexGridAuto.BringToFront()

        Catch ex As Exception
            Call Exception_Shori(ex)

        Finally
            Me.ResumeLayout(False)
        End Try
    End Sub

    ''' <summary>
    ''' Paints each cell completely in place of the grid's own drawing. Spacer rows get only the
    ''' background. Venue cells get a frame, then content chosen by row position: name, status,
    ''' races or totals. Cells past the last venue keep only the frame.
    ''' </summary>
    Private Sub FlexGridAuto_OwnerDrawCell(sender As Object, e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs)

        Try
            'e.Handled変数をTrueに設定することで、描画をカスタマイズすることが出来る。
            e.Handled = True

            '行／列のインデックスを計算する
            If e.Measuring Then
                ' 描画中ではなく描画範囲の測定中である
                Return
            End If
            Dim g As Graphics = e.Graphics
            Dim rc As Rectangle = e.Bounds
            Dim vGyoInDan As Integer = GyoInDan(e.Row)

            ' 背景表示
            g.FillRectangle(_BrushHaikei, rc)

            If vGyoInDan < 0 Then
                Return
            Else
                ' The frame stops WIDTH_GROUP_INTERVAL short of the right edge, so the background
                ' shows through as the gap between venue columns.
                g.FillRectangle(_BrushWaku, rc.Left, rc.Top, rc.Width - WIDTH_GROUP_INTERVAL, rc.Height)
            End If

            Dim vShoriKIndex As Integer
            vShoriKIndex = KaijyoOf(e.Row, e.Col)

            If vShoriKIndex = 0 Then Exit Sub
            Dim vTitleRc As Rectangle
            Dim vNaiyoRc As Rectangle
            Dim vZentaiRc As Rectangle
            CellRects(rc, vGyoInDan, vTitleRc, vNaiyoRc, vZentaiRc)

            ' A venue without race data is drawn with placeholders by ShokiDraw.
            If ShoriKaijyoInfo(vShoriKIndex).RaceInfo Is Nothing Then
                Call ShokiDraw(g, vGyoInDan, vShoriKIndex, vTitleRc, vNaiyoRc, vZentaiRc)
                Return
            End If

            If vGyoInDan = 0 Then
                Call Info1Draw(g, vShoriKIndex, vZentaiRc)
            ElseIf vGyoInDan = 1 Then
                Call Info2Draw(g, vShoriKIndex, vZentaiRc)
            ElseIf vGyoInDan >= _GridGyoTotal1 Then
                Call TotalDraw(g, vShoriKIndex, vGyoInDan, vTitleRc, vNaiyoRc)

            Else
                ' Row position 2 is race 1, so the race number is the position minus 1.
                Call RaceDraw(g, vShoriKIndex, vGyoInDan - 2 + 1, vTitleRc, vNaiyoRc)


            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Draws a venue block before race data exists: the name in row 0, an empty operation row, race
    ''' numbers with empty content, and total labels with empty amounts. The venue code is the index
    ''' padded to two digits, e.g. 5 gives "05".
    ''' </summary>
    Private Sub ShokiDraw(pG As Graphics, pGyo As Integer, pKIndex As Integer, pTitleRc As Rectangle, pNaiyoRc As Rectangle, pZentaiRc As Rectangle)
        Dim vKaijyoCode As String = pKIndex.ToString.PadLeft(2, "0")

        If pGyo = 0 Then
            '開催場所
            Call CellDraw(pG, pZentaiRc, vKaijyoCode & "#:" & BoatRaceInfo.GetKaijyoName(vKaijyoCode), _FontCell, ForeColor, BackColor, ContentAlignment.MiddleCenter, 0, Nothing, ContentAlignment.MiddleCenter, 0)
        ElseIf pGyo = 1 Then
            '操作（アイコン）
            Call CellDraw(pG, pZentaiRc, "", _FontCell, ForeColor, BackColor, ContentAlignment.MiddleCenter, 0, Nothing, ContentAlignment.MiddleCenter, 0)
        ElseIf pGyo >= _GridGyoTotal1 Then
            ' 購金
            Call CellDraw(pG, pTitleRc, TotalTitleMoji(pGyo), _FontCell, ForeColor, BackColor, ContentAlignment.MiddleCenter, 0, Nothing, ContentAlignment.MiddleCenter, 0)
            Call CellDraw(pG, pNaiyoRc, "", _FontCell, ForeColor, BackColor, ContentAlignment.MiddleRight, 0, Nothing, ContentAlignment.MiddleCenter, 0)
        Else
            'レース
            ' Group4セルの背景色とフォント色
            Call CellDraw(pG, pTitleRc, (pGyo - 2 + 1).ToString.PadLeft(2, "0"), _FontCell, LINK_COLOR, BGCOLOR_RACE_TITLE, ContentAlignment.MiddleCenter, 0, Nothing, ContentAlignment.MiddleCenter, 1)
            Call CellDraw(pG, pNaiyoRc, "", _FontCell, ForeColor, BackColor, ContentAlignment.MiddleCenter, WIDTH_INTERVAL * 3, Nothing, ContentAlignment.MiddleCenter, 0)

        End If
    End Sub

    ''' <summary>
    ''' Label for a total row: purchase for the first, payout for the second, and balance for any
    ''' other row, which covers the third.
    ''' </summary>
    Private Function TotalTitleMoji(pGyo As Integer) As String

        If pGyo = _GridGyoTotal1 Then
            Return "購"
        ElseIf pGyo = _GridGyoTotal2 Then
            Return "払"
        Else
            Return "収"
        End If

    End Function

    ''' <summary>
    ''' Draws the venue name row, coloured by state: open and challenging, open but not challenging,
    ''' or not open. A flag counts as set only when it is exactly "1".
    ''' </summary>
    Private Sub Info1Draw(pG As Graphics, pKIndex As Integer, pRc As Rectangle)
        Dim vKaijyoCode As String = pKIndex.ToString.PadLeft(2, "0")
        Dim vKaijyoMei As String = vKaijyoCode & "#:" & BoatRaceInfo.GetKaijyoName(vKaijyoCode)
        Dim vFrColor As Color
        Dim vBgColor As Color

        If ShoriKaijyoInfo(pKIndex).openFlg = "1" Then
            '開催場所
            If ShoriKaijyoInfo(pKIndex).challlengeFlg = "1" Then
                vFrColor = FRCOLOR_ACTIVE1_CHECK
                vBgColor = BGCOLOR_ACTIVE1_CHECK
            Else
                vFrColor = FRCOLOR_ACTIVE_UNCHECK
                vBgColor = BGCOLOR_ACTIVE_UNCHECK
            End If
        Else
            '開催なし
            vFrColor = FRCOLOR_DEACTIVE
            vBgColor = BGCOLOR_DEACTIVE
        End If

        Call CellDraw(pG, pRc, vKaijyoMei, _FontCell, vFrColor, vBgColor, ContentAlignment.MiddleCenter, 0, Nothing, ContentAlignment.MiddleCenter, 0)
    End Sub

    ''' <summary>
    ''' Picks one state for the operation row, checked in priority order: not open, not challenging,
    ''' auto-run ended, stopped, then running. So a closed venue shows the closed text even if its
    ''' other flags are set. Stopped shows a restart icon and text; running shows a stop icon and
    ''' text.
    ''' </summary>
    Private Sub Info2Draw(pG As Graphics, pKIndex As Integer, pRc As Rectangle)
        '操作（アイコン）
        If ShoriKaijyoInfo(pKIndex).openFlg <> "1" Then
            ' Groupセルの背景色とフォント色
            Call CellDraw(pG, pRc, KAIJYO_CLOSE_MOJI, _FontCell, FRCOLOR_DEACTIVE, BGCOLOR_DEACTIVE, ContentAlignment.MiddleCenter, 0, Nothing, ContentAlignment.MiddleCenter, 2)
        ElseIf ShoriKaijyoInfo(pKIndex).challlengeFlg <> "1" Then
            ' Groupセルの背景色とフォント色
            Call CellDraw(pG, pRc, NO_CHALLENGE_MOJI, _FontCell, FRCOLOR_ACTIVE_UNCHECK, BGCOLOR_ACTIVE_UNCHECK, ContentAlignment.MiddleCenter, 0, Nothing, ContentAlignment.MiddleCenter, 2)
        ElseIf ShoriKaijyoInfo(pKIndex).autoEndFlg = "1" Then
            Call CellDraw(pG, pRc, "", _FontCell, ForeColor, BackColor, ContentAlignment.MiddleCenter, 0, My.Resources.AUTO_END, ContentAlignment.MiddleCenter, 0)
        ElseIf ShoriKaijyoInfo(pKIndex).stopFlg = "1" Then
            Call CellDraw(pG, pRc, AUTO_RESTART_MOJI, _FontCell, FR_COLOR_AUTO_RESTART, BG_COLOR_AUTO_RESTART, ContentAlignment.MiddleRight, 0, My.Resources.AUTO_RESTART, ContentAlignment.MiddleLeft, 1)
        Else
            Call CellDraw(pG, pRc, AUTO_STOP_MOJI, _FontCell, FR_COLOR_AUTO_STOP, BG_COLOR_AUTO_STOP, ContentAlignment.MiddleRight, 0, My.Resources.AUTO_STOP, ContentAlignment.MiddleLeft, 1)
        End If
    End Sub

#End Region
End Class
