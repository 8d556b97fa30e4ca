' Shows a scrollable income-and-expense table read from the SQLite table ShushiHyo, with per-row
' delete buttons and grand totals. On load, SetGamen_layout_shushi builds a fixed grid of 20 rows
' of runtime labels and buttons, and SetGamen_layout_total positions the designer total labels.
' ReadShushiHyo then loads all records into the 1-based _Shushi array and sizes the scroll bar,
' and SetShushiHyo copies the visible window and the totals into the controls. Delete and clear
' write to the database under DBManager.semaphore inside a transaction, then rerun ReadShushiHyo
' and SetShushiHyo. frmShushi_Paint draws silver rectangles whose edges show through the 1-pixel
' gaps between cells as grid lines.
Imports System.Text

Friend Class ShushiForm
    '---------------------------------------------------------------------------------------
    ' Form       : frmShushi
    ' Description: 収支表
    '---------------------------------------------------------------------------------------

    '****************************************************************************************
    '*                                                                                      *
    '*                             P R I V A T E   領   域                                  *
    '*                                                                                      *
    '****************************************************************************************

    '====================================================================
    '  PRIVATE定数宣言
    '====================================================================

    '収支表レイアウト定数
    Private BGCOLOR_HYO_TITLE As Color = System.Drawing.Color.RoyalBlue
    ''' <summary>
    ''' Header cells (five column titles, the delete title and the three total titles) use the
    ''' royal-blue background with white text; data cells get the white background.
    ''' </summary>
    Private FRCOLOR_HYO_TITLE As Color = System.Drawing.Color.White
    Private BGCOLOR_HYO_NAIYO As Color = Color.White
    Private FRCOLOR_HYO_NAIYO As Color = Color.Black

    ''' <summary>
    ''' All sizes are in pixels. The grid starts at (13,13) and every cell is inset by the 1-pixel
    ''' intervals, so the silver backdrop painted underneath appears as lines between cells.
    ''' </summary>
    Private OFFSET_TOP As Integer = 13
    Private OFFSET_LEFT As Integer = 13
    Private HEIGHT_TITLE_CELL As Integer = 25
    Private HEIGHT_CELL As Integer = 17
    Private HEIGHT_INTERVAL As Integer = 1
    Private WIDTH_INTERVAL As Integer = 1

    ''' <summary>
    ''' Column widths from left to right: No, date, delete button, then three amount columns.
    ''' SetGamen_layout_shushi adds them up for each column's left edge, and
    ''' SetGamen_layout_shushi_Back adds them up for the backdrop width: 540 plus 7 gaps gives 547.
    ''' </summary>
    Private WIDTH_NAIYO1 As Integer = 50
    Private WIDTH_NAIYO2 As Integer = 110
    Private WIDTH_CMD_DEL As Integer = 35
    Private WIDTH_NAIYO3 As Integer = 115
    Private WIDTH_NAIYO4 As Integer = 115
    Private WIDTH_NAIYO5 As Integer = 115

    ''' <summary>
    ''' Number of visible rows. The grid never has more row controls than this, so longer data is
    ''' paged through VScrollShushi, and this value is also the scroll bar's LargeChange.
    ''' </summary>
    Private CNT_SHUSHIHYO_ROW As Integer = 20

    ''' <summary>
    ''' Each header and cell gets its own Font object built from these three values.
    ''' </summary>
    Private FONT_FAMILY As String = "ＭＳ ゴシック"
    Private FONT_SIZE As Single = 9.0F
    Private FONT_STYLE As FontStyle = FontStyle.Regular

    '収支表見出しコントロール
    Dim lblNaiyo1Title As Label
    ''' <summary>
    ''' These header labels are created in code, not by the designer, and are added to Me.Controls
    ''' by SetGamen_layout_shushi.
    ''' </summary>
    Dim lblNaiyo2Title As Label
    Dim lblNaiyo3Title As Label
    Dim lblNaiyo4Title As Label
    Dim lblNaiyo5Title As Label
    Dim lblDelTitle As Label

    ''' <summary>
    ''' Each array has CNT_SHUSHIHYO_ROW+1 slots. Slot 0 is unused, and slot r is visible row r (1
    ''' to 20), not a data record; SetShushiHyo maps row r to record VScrollShushi.Value + r.
    ''' </summary>
    Dim lblNaiyo1() As Label
    Dim lblNaiyo2() As Label
    Dim lblNaiyo3() As Label
    Dim lblNaiyo4() As Label
    Dim lblNaiyo5() As Label
    ''' <summary>
    ''' All buttons share cmdDel_Click, which identifies the clicked row by comparing the sender
    ''' against this array.
    ''' </summary>
    Dim cmdDel() As Button


    '収支表合計レイアウト定数
    Private TOTAL_OFFSET_TOP As Integer = 420
    ''' <summary>
    ''' Origin of the totals block. With the defaults, the grid backdrop ends at y 400, so this
    ''' block sits 20 pixels below it.
    ''' </summary>
    Private TOTAL_OFFSET_LEFT As Integer = 350
    '収支金額表レイアウト定数
    Private HEIGHT_TOTAL_CELL As Integer = 20
    Private HEIGHT_TOTAL_INTERVAL As Integer = 1
    Private WIDTH_TOTAL_TITLE As Integer = 100
    Private WIDTH_TOTAL_VALUE As Integer = 120
    Private WIDTH_TOTAL_INTERVAL As Integer = 1

    '収支表
    Private Structure ShushiStruct
        ''' <summary>
        ''' One ShushiHyo record. ReadShushiHyo fills konyuKin from column toshiKin, haraimodoshiKin
        ''' from haraimodoshi and shushiKin from rieki. kaisaibi is shown by slicing its characters
        ''' 1-4, 5-6 and 7-8.
        ''' </summary>
        Dim kaisaibi As String
        Dim konyuKin As Long
        Dim haraimodoshiKin As Long
        Dim shushiKin As Long
    End Structure
    ''' <summary>
    ''' The array is 1-based and slot 0 is never filled, so UBound(_Shushi) equals the record count,
    ''' and ReDim _Shushi(0) means no records.
    ''' </summary>
    Private _Shushi() As ShushiStruct

    '****************************************************************************************
    '*                                                                                      *
    '*                             P R I V A T E   関 数                                    *
    '*                                                                                      *
    '****************************************************************************************


    '---------------------------------------------------------------------------------------
    ' Procedure : cmdClear_Click
    ' DateTime  : 2007/03/12 17:39
    ' Purpose   : クリアボタン押下処理
    '---------------------------------------------------------------------------------------
    '
    Private Sub cmdClear_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdClear.Click
        ' Order matters: wipe the table, reload (which leaves _Shushi empty and clamps the scroll
        ' position to 0), then redraw so every row is blanked and every delete button is disabled.
        Try
            Call DeleteShushiAll()
            ReDim _Shushi(0)
            Call ReadShushiHyo()
            Call SetShushiHyo()
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    '---------------------------------------------------------------------------------------
    ' Procedure : cmdClose_Click
    ' DateTime  : 2007/03/12 17:39
    ' Purpose   : 閉じるボタン押下処理
    '---------------------------------------------------------------------------------------
    '
    Private Sub cmdClose_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    '---------------------------------------------------------------------------------------
    ' Procedure : DeleteShushiAll
    ' DateTime  : 2007/03/16 00:00
    ' Purpose   : 収支データを全て削除する
    '---------------------------------------------------------------------------------------
    '
    Private Sub DeleteShushiAll()

        ' The semaphore is taken before opening the connection and released in the Finally block,
        ' so it is returned even when the delete or the commit fails.
        Try
            Dim sql As String = "DELETE FROM ShushiHyo"

            Try
                DBManager.semaphore.Wait()

                Using conne As SQLite.SQLiteConnection = DBManager.GetConnectDB()
                    Using tran As SQLite.SQLiteTransaction = conne.BeginTransaction()
                        Try
                            Using command As SQLite.SQLiteCommand = conne.CreateCommand

                                command.CommandText = sql.ToString()
                                command.ExecuteNonQuery()
                            End Using

                            ' Commit runs only if ExecuteNonQuery succeeded. Any exception rolls
                            ' back and is rethrown, so the caller's handler sees it and the table
                            ' is left unchanged.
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
            Throw
        End Try
    End Sub

    '---------------------------------------------------------------------------------------
    ' Procedure : SetShushiHyo
    ' DateTime  : 2007/03/16 00:00
    ' Purpose   : 収支データを収支表にセットする
    '---------------------------------------------------------------------------------------
    '
    Private Sub SetShushiHyo()

        Try
            ' The scroll bar's Value is the number of records skipped above the first visible row.
            Dim scrollIndex As Integer = VScrollShushi.Value
            Dim index As Integer

            Dim konyuKinTotal As Long = 0
            Dim haraimodoshiKinTotal As Long = 0
            Dim shushiKinTotal As Long = 0

            Dim i As Integer

            ' Each visible row i shows record scrollIndex + i. For example, with Value 5, rows 1
            ' to 20 show records 6 to 25.
            For i = 1 To CNT_SHUSHIHYO_ROW

                index = scrollIndex + i

                ' Rows past the last record are blanked, and their delete button is disabled so a
                ' click cannot reach cmdDel_Click with an index that has no record.
                If index <= UBound(_Shushi) Then
                    lblNaiyo1(i).Text = (index).ToString
                    ' Splits kaisaibi into three slash-separated groups, e.g. "ABCDEFGH" becomes
                    ' "ABCD/EF/GH". Mid returns shorter text for a short value instead of failing.
                    lblNaiyo2(i).Text = Mid(_Shushi(index).kaisaibi, 1, 4) & "/" & Mid(_Shushi(index).kaisaibi, 5, 2) & "/" & Mid(_Shushi(index).kaisaibi, 7, 2)
                    Me.cmdDel(i).Text = "×"
                    Me.cmdDel(i).Enabled = True
                    ' "#,##0" adds thousands separators and always shows at least one digit, e.g.
                    ' 1234567 becomes "1,234,567" and 0 becomes "0".
                    lblNaiyo3(i).Text = Format(_Shushi(index).konyuKin, "#,##0")
                    lblNaiyo4(i).Text = Format(_Shushi(index).haraimodoshiKin, "#,##0")
                    lblNaiyo5(i).Text = Format(_Shushi(index).shushiKin, "#,##0")

                Else
                    lblNaiyo1(i).Text = ""
                    lblNaiyo2(i).Text = ""
                    Me.cmdDel(i).Text = ""
                    Me.cmdDel(i).Enabled = False
                    lblNaiyo3(i).Text = ""
                    lblNaiyo4(i).Text = ""
                    lblNaiyo5(i).Text = ""
                End If

            Next

            ' Totals cover every loaded record, not only the 20 visible ones, so scrolling does
            ' not change them.
            For i = 1 To UBound(_Shushi)
                konyuKinTotal = konyuKinTotal + _Shushi(i).konyuKin
                haraimodoshiKinTotal = haraimodoshiKinTotal + _Shushi(i).haraimodoshiKin
                shushiKinTotal = shushiKinTotal + _Shushi(i).shushiKin

            Next

            ' Format with "#,0" also produces separators, e.g. -12500 becomes "-12,500 円".
            lblTotalToshikin.Text = Format(konyuKinTotal, "#,0") & " 円"
            lblTotalHaraimodoshi.Text = Format(haraimodoshiKinTotal, "#,0") & " 円"
            lblShushi.Text = Format(shushiKinTotal, "#,0") & " 円"

        Catch ex As Exception
            Throw
        End Try
    End Sub

    '---------------------------------------------------------------------------------------
    ' Procedure : ReadShushiHyo
    ' DateTime  : 2007/03/16 00:00
    ' Purpose   : 収支データを読み込む
    '---------------------------------------------------------------------------------------
    '
    Private Sub ReadShushiHyo()

        Try
            ' Resetting first means that if the query fails, _Shushi is left empty rather than
            ' holding the previous records.
            ReDim _Shushi(0)
            Dim sql As String = "SELECT * from ShushiHyo ORDER BY kaisaibi ASC"

            Using conne As SQLite.SQLiteConnection = DBManager.GetConnectDB()
                Using adapter As New SQLite.SQLiteDataAdapter(sql.ToString(), conne)

                    Using dataTable As New DataTable()
                        ' The query sorts by kaisaibi ascending, so the displayed numbers 1, 2, 3…
                        ' follow that order and are renumbered after every reload.
                        adapter.Fill(dataTable)

                        ' Allocates count+1 slots so that data row i can go into slot i+1, keeping
                        ' slot 0 empty. An empty table gives _Shushi(0).
                        ReDim _Shushi(dataTable.Rows.Count)

                        Dim i As Integer
                        For i = 0 To dataTable.Rows.Count - 1
                            ' A NULL in any of these four columns makes CStr or CLng throw, and
                            ' the exception propagates to the calling handler.
                            _Shushi(i + 1).kaisaibi = CStr(dataTable.Rows(i)("kaisaibi"))
                            _Shushi(i + 1).konyuKin = CLng(dataTable.Rows(i)("toshiKin"))
                            _Shushi(i + 1).haraimodoshiKin = CLng(dataTable.Rows(i)("haraimodoshi"))
                            _Shushi(i + 1).shushiKin = CLng(dataTable.Rows(i)("rieki"))
                        Next
                    End Using
                End Using
            End Using

            ' Maximum is count-1 with the smallest value 0. For example, 25 records give Maximum
            ' 24.
            If UBound(_Shushi) - 1 > 0 Then
                VScrollShushi.Maximum = UBound(_Shushi) - 1
            Else
                VScrollShushi.Maximum = 0
            End If

            VScrollShushi.SmallChange = 1
            ' A WinForms scroll bar can reach only Maximum - LargeChange + 1 through user input.
            ' With 25 records that is 24 - 20 + 1 = 5, which shows records 6 to 25 as the last
            ' page.
            VScrollShushi.LargeChange = CNT_SHUSHIHYO_ROW


            ' The bar is shown only when there are more records than rows, e.g. 21 or more.
            If UBound(_Shushi) > CNT_SHUSHIHYO_ROW Then
                VScrollShushi.Visible = True
            Else
                VScrollShushi.Visible = False
            End If

            ' Pulls the position back after rows are removed. For example, at Value 5 with 25
            ' records, deleting down to 22 clamps Value to 2, so the last page is still full
            ' instead of having empty rows at the bottom.
            If VScrollShushi.Value > Math.Max(0, UBound(_Shushi) - CNT_SHUSHIHYO_ROW) Then
                VScrollShushi.Value = Math.Max(0, UBound(_Shushi) - CNT_SHUSHIHYO_ROW)
            End If

        Catch ex As Exception
            Throw
        End Try
    End Sub

    '---------------------------------------------------------------------------------------
    ' Procedure : VScrollShushi_Scroll
    ' DateTime  : 2007/03/16 00:00
    ' Purpose   : 収支表スクロールイベント
    '---------------------------------------------------------------------------------------
    '
    Private Sub VScrollShushi_Scroll(ByVal eventSender As Object, ByVal eventArgs As ScrollEventArgs) Handles VScrollShushi.Scroll
        Try
            ' Value is assigned from NewValue before redrawing because SetShushiHyo reads
            ' VScrollShushi.Value, and within this event Value may still hold the previous
            ' position.
            VScrollShushi.Value = eventArgs.NewValue
            Call SetShushiHyo()
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    '---------------------------------------------------------------------------------------
    ' Procedure : frmShushi_Paint
    ' DateTime  : 2007/03/14 10:13
    ' Purpose   : 描画イベント
    '---------------------------------------------------------------------------------------
    '
    Private Sub frmShushi_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' Only the silver backdrops are painted here. The labels are child controls drawn over
        ' them, and the 1-pixel gaps between them expose the silver as grid lines.
        Try

            '収支表背景描画
            Call SetGamen_layout_shushi_Back(e)

            '収支表合計背景描画
            Call SetGamen_layout_total_Back(e)

        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    '---------------------------------------------------------------------------------------
    ' Procedure : SetGamen_layout_shushi
    ' DateTime  : 2007/03/12 17:39
    ' Purpose   : 収支表コントロールを生成する
    '---------------------------------------------------------------------------------------
    '
    Private Sub SetGamen_layout_shushi()
        Try

            ' Layout is suspended while about 130 controls are added and resumed in the Finally
            ' block, even if creation fails partway through.
            Me.SuspendLayout()

            ' Sizes each array to CNT_SHUSHIHYO_ROW+1 so that the loop below can use indexes 1 to
            ' CNT_SHUSHIHYO_ROW directly.
            ReDim lblNaiyo1(CNT_SHUSHIHYO_ROW)
            ReDim lblNaiyo2(CNT_SHUSHIHYO_ROW)
            ReDim cmdDel(CNT_SHUSHIHYO_ROW)
            ReDim lblNaiyo3(CNT_SHUSHIHYO_ROW)
            ReDim lblNaiyo4(CNT_SHUSHIHYO_ROW)
            ReDim lblNaiyo5(CNT_SHUSHIHYO_ROW)

            '見出しの配置座標
            Dim leftTitle1 As Integer = OFFSET_TOP + HEIGHT_INTERVAL
            ' leftTitle1 is the header row's top coordinate (14). leftTitle2 to leftTitle7 are the
            ' column left edges 14, 65, 176, 212, 328 and 444, and leftTitle8 (560) is just past
            ' the last column, where the scroll bar goes.
            Dim leftTitle2 As Integer = OFFSET_LEFT + WIDTH_INTERVAL
            Dim leftTitle3 As Integer = leftTitle2 + WIDTH_NAIYO1 + WIDTH_INTERVAL
            Dim leftTitle4 As Integer = leftTitle3 + WIDTH_NAIYO2 + WIDTH_INTERVAL
            Dim leftTitle5 As Integer = leftTitle4 + WIDTH_CMD_DEL + WIDTH_INTERVAL
            Dim leftTitle6 As Integer = leftTitle5 + WIDTH_NAIYO3 + WIDTH_INTERVAL
            Dim leftTitle7 As Integer = leftTitle6 + WIDTH_NAIYO4 + WIDTH_INTERVAL
            Dim leftTitle8 As Integer = leftTitle7 + WIDTH_NAIYO5 + WIDTH_INTERVAL

            '見出し１生成　「No」
            lblNaiyo1Title = New Label
            ' Each header label is sized to its column width and to the 25-pixel title height, and
            ' is placed on the shared header top.
            lblNaiyo1Title.Name = "lblNaiyo1Title"
            lblNaiyo1Title.Text = "No"
            lblNaiyo1Title.TextAlign = ContentAlignment.MiddleCenter
            lblNaiyo1Title.Size = New Size(WIDTH_NAIYO1, HEIGHT_TITLE_CELL)
            lblNaiyo1Title.Location = New Point(leftTitle2, leftTitle1)
            lblNaiyo1Title.ForeColor = FRCOLOR_HYO_TITLE
            lblNaiyo1Title.BackColor = BGCOLOR_HYO_TITLE
            lblNaiyo1Title.Font = New Font(FONT_FAMILY, FONT_SIZE, FONT_STYLE)

            Me.Controls.Add(lblNaiyo1Title)

            '見出し２生成　「日付」
            lblNaiyo2Title = New Label
            lblNaiyo2Title.Name = "lblNaiyo2Title"
            lblNaiyo2Title.Text = "日付"
            lblNaiyo2Title.TextAlign = ContentAlignment.MiddleCenter
            lblNaiyo2Title.Size = New Size(WIDTH_NAIYO2, HEIGHT_TITLE_CELL)
            lblNaiyo2Title.Location = New Point(leftTitle3, leftTitle1)
            lblNaiyo2Title.ForeColor = FRCOLOR_HYO_TITLE
            lblNaiyo2Title.BackColor = BGCOLOR_HYO_TITLE
            lblNaiyo2Title.Font = New Font(FONT_FAMILY, FONT_SIZE, FONT_STYLE)

            Me.Controls.Add(lblNaiyo2Title)

            '見出し削生成　「削除」
            lblDelTitle = New Label
            lblDelTitle.Name = "lblDelTitle"
            ' The delete column header sits above the cmdDel buttons and uses the narrower
            ' 35-pixel width.
            lblDelTitle.Text = "削"
            lblDelTitle.TextAlign = ContentAlignment.MiddleCenter
            lblDelTitle.Size = New Size(WIDTH_CMD_DEL, HEIGHT_TITLE_CELL)
            lblDelTitle.Location = New Point(leftTitle4, leftTitle1)
            lblDelTitle.ForeColor = FRCOLOR_HYO_TITLE
            lblDelTitle.BackColor = BGCOLOR_HYO_TITLE
            lblDelTitle.Font = New Font(FONT_FAMILY, FONT_SIZE, FONT_STYLE)

            Me.Controls.Add(lblDelTitle)

            '見出し３生成　「購入」
            lblNaiyo3Title = New Label
            lblNaiyo3Title.Name = "lblNaiyo3Title"
            lblNaiyo3Title.Text = "購入"
            lblNaiyo3Title.TextAlign = ContentAlignment.MiddleCenter
            lblNaiyo3Title.Size = New Size(WIDTH_NAIYO3, HEIGHT_TITLE_CELL)
            lblNaiyo3Title.Location = New Point(leftTitle5, leftTitle1)
            lblNaiyo3Title.ForeColor = FRCOLOR_HYO_TITLE
            lblNaiyo3Title.BackColor = BGCOLOR_HYO_TITLE
            lblNaiyo3Title.Font = New Font(FONT_FAMILY, FONT_SIZE, FONT_STYLE)

            Me.Controls.Add(lblNaiyo3Title)

            '見出し４生成　「払戻」
            lblNaiyo4Title = New Label
            lblNaiyo4Title.Name = "lblNaiyo4Title"
            lblNaiyo4Title.Text = "払戻"
            lblNaiyo4Title.TextAlign = ContentAlignment.MiddleCenter
            lblNaiyo4Title.Size = New Size(WIDTH_NAIYO4, HEIGHT_TITLE_CELL)
            lblNaiyo4Title.Location = New Point(leftTitle6, leftTitle1)
            lblNaiyo4Title.ForeColor = FRCOLOR_HYO_TITLE
            lblNaiyo4Title.BackColor = BGCOLOR_HYO_TITLE
            lblNaiyo4Title.Font = New Font(FONT_FAMILY, FONT_SIZE, FONT_STYLE)

            Me.Controls.Add(lblNaiyo4Title)

            '見出し5生成　「収支」
            lblNaiyo5Title = New Label
            lblNaiyo5Title.Name = "lblNaiyo5Title"
            lblNaiyo5Title.Text = "収支"
            lblNaiyo5Title.TextAlign = ContentAlignment.MiddleCenter
            lblNaiyo5Title.Size = New Size(WIDTH_NAIYO5, HEIGHT_TITLE_CELL)
            lblNaiyo5Title.Location = New Point(leftTitle7, leftTitle1)
            lblNaiyo5Title.ForeColor = FRCOLOR_HYO_TITLE
            lblNaiyo5Title.BackColor = BGCOLOR_HYO_TITLE
            lblNaiyo5Title.Font = New Font(FONT_FAMILY, FONT_SIZE, FONT_STYLE)

            Me.Controls.Add(lblNaiyo5Title)

            Dim row As Integer
            ' Row r's top is 13+1+25+1 + 18*(r-1), so row 1 is at 40, row 20 is at 382 and the
            ' last row ends at 399.
            For row = 1 To CNT_SHUSHIHYO_ROW

                Dim OffsetTop = OFFSET_TOP + HEIGHT_INTERVAL + HEIGHT_TITLE_CELL + HEIGHT_INTERVAL + _
                                (HEIGHT_CELL + HEIGHT_INTERVAL) * (row - 1)

                '内容１生成 「No」
                lblNaiyo1(row) = New Label
                lblNaiyo1(row).Name = "lblNaiyo1_" & row.ToString
                lblNaiyo1(row).Text = ""
                lblNaiyo1(row).TextAlign = ContentAlignment.MiddleCenter
                lblNaiyo1(row).Size = New Size(WIDTH_NAIYO1, HEIGHT_CELL)
                lblNaiyo1(row).Location = New Point(leftTitle2, OffsetTop)
                lblNaiyo1(row).BackColor = BGCOLOR_HYO_NAIYO
                lblNaiyo1(row).Font = New Font(FONT_FAMILY, FONT_SIZE, FONT_STYLE)

                Me.Controls.Add(lblNaiyo1(row))

                '内容2生成 「日付」
                lblNaiyo2(row) = New Label
                lblNaiyo2(row).Name = "lblNaiyo2_" & row.ToString
                lblNaiyo2(row).Text = ""
                lblNaiyo2(row).TextAlign = ContentAlignment.MiddleCenter
                lblNaiyo2(row).Size = New Size(WIDTH_NAIYO2, HEIGHT_CELL)
                lblNaiyo2(row).Location = New Point(leftTitle3, OffsetTop)
                lblNaiyo2(row).BackColor = BGCOLOR_HYO_NAIYO
                lblNaiyo2(row).Font = New Font(FONT_FAMILY, FONT_SIZE, FONT_STYLE)

                Me.Controls.Add(lblNaiyo2(row))

                '削除コマンドボタン生成
                cmdDel(row) = New Button
                cmdDel(row).Name = "cmdDel_" & row.ToString
                cmdDel(row).Text = ""
                cmdDel(row).TextAlign = ContentAlignment.MiddleCenter
                cmdDel(row).Size = New Size(WIDTH_CMD_DEL, HEIGHT_CELL)
                cmdDel(row).Location = New Point(leftTitle4, OffsetTop)
                ' Buttons keep the system look instead of the white cell background. Their "×"
                ' caption and enabled state are set later by SetShushiHyo.
                cmdDel(row).UseVisualStyleBackColor = True
                cmdDel(row).Font = New Font(FONT_FAMILY, FONT_SIZE, FONT_STYLE)

                Me.Controls.Add(cmdDel(row))

                ' Handlers are attached here and not in the designer because the buttons exist
                ' only at runtime. Every button routes to the same method.
                AddHandler cmdDel(row).Click, AddressOf cmdDel_Click


                '内容3生成 「購入」
                lblNaiyo3(row) = New Label
                lblNaiyo3(row).Name = "lblNaiyo3_" & row.ToString
                lblNaiyo3(row).Text = ""
                ' Amount columns are right-aligned so that the formatted numbers line up on their
                ' last digit.
                lblNaiyo3(row).TextAlign = ContentAlignment.MiddleRight
                lblNaiyo3(row).Size = New Size(WIDTH_NAIYO3, HEIGHT_CELL)
                lblNaiyo3(row).Location = New Point(leftTitle5, OffsetTop)
                lblNaiyo3(row).BackColor = BGCOLOR_HYO_NAIYO
                lblNaiyo3(row).Font = New Font(FONT_FAMILY, FONT_SIZE, FONT_STYLE)

                Me.Controls.Add(lblNaiyo3(row))

                '内容4生成 「払戻」
                lblNaiyo4(row) = New Label
                lblNaiyo4(row).Name = "lblNaiyo4_" & row.ToString
                lblNaiyo4(row).Text = ""
                lblNaiyo4(row).TextAlign = ContentAlignment.MiddleRight
                lblNaiyo4(row).Size = New Size(WIDTH_NAIYO4, HEIGHT_CELL)
                lblNaiyo4(row).Location = New Point(leftTitle6, OffsetTop)
                lblNaiyo4(row).BackColor = BGCOLOR_HYO_NAIYO
                lblNaiyo4(row).Font = New Font(FONT_FAMILY, FONT_SIZE, FONT_STYLE)

                Me.Controls.Add(lblNaiyo4(row))

                '内容5生成 「収支」
                lblNaiyo5(row) = New Label
                lblNaiyo5(row).Name = "lblNaiyo5_" & row.ToString
                lblNaiyo5(row).Text = ""
                lblNaiyo5(row).TextAlign = ContentAlignment.MiddleRight
                lblNaiyo5(row).Size = New Size(WIDTH_NAIYO5, HEIGHT_CELL)
                lblNaiyo5(row).Location = New Point(leftTitle7, OffsetTop)
                lblNaiyo5(row).BackColor = BGCOLOR_HYO_NAIYO
                lblNaiyo5(row).Font = New Font(FONT_FAMILY, FONT_SIZE, FONT_STYLE)

                Me.Controls.Add(lblNaiyo5(row))

            Next

            '縦スクロールバー配置
            VScrollShushi.Top = OFFSET_TOP + HEIGHT_INTERVAL + HEIGHT_TITLE_CELL
            ' The bar starts at y 39, just under the top border, and is (17+1)*20+1 = 361 high, so
            ' it ends at y 400, flush with the grid backdrop.
            VScrollShushi.Left = leftTitle8
            VScrollShushi.Width = 20
            VScrollShushi.Height = (HEIGHT_CELL + HEIGHT_INTERVAL) * CNT_SHUSHIHYO_ROW + HEIGHT_INTERVAL


            '収支表合計見出し１　「投資金額合計」
            With lblTotalToshikinTitle
                ' The totals title labels come from the designer; only their colors are set here,
                ' and their positions are set in SetGamen_layout_total.
                .ForeColor = FRCOLOR_HYO_TITLE
                .BackColor = BGCOLOR_HYO_TITLE
            End With

            '収支表合計見出し2　「払戻金額合計」
            With lblTotalHaraimodoshiTitle
                .ForeColor = FRCOLOR_HYO_TITLE
                .BackColor = BGCOLOR_HYO_TITLE
            End With

            '収支表合計見出し3　「収支金額合計」
            With lblShushiTitle
                .ForeColor = FRCOLOR_HYO_TITLE
                .BackColor = BGCOLOR_HYO_TITLE
            End With

        Catch ex As Exception
            ' Errors are handed to Exception_Shori instead of being rethrown, so frmShushi_Load
            ' still goes on to load and show the data.
            Call Exception_Shori(ex)
        Finally
            ' ResumeLayout(False) re-enables layout without forcing an immediate pass, because
            ' every control already has an explicit position.
            Me.ResumeLayout(False)
        End Try
    End Sub

    '---------------------------------------------------------------------------------------
    ' Procedure : DeleteShushi
    ' DateTime  : 2007/03/16 00:00
    ' Purpose   : 収支データを削除する
    '---------------------------------------------------------------------------------------
    '
    Private Sub DeleteShushi(ByVal pDelDataIndex As Integer)

        Try

            Dim sql As New StringBuilder("")
            Dim i As Integer
            Dim j As Integer
            Dim tmpShushi() As ShushiStruct
            Dim shushiCnt As Integer
            Dim kensu As Integer

            ' kensu is the record count before the delete, and it drives both the size of the
            ' compacted copy and the one-record branch.
            kensu = UBound(_Shushi)

            Try
                ' This is the same semaphore and transaction pattern as DeleteShushiAll, so the
                ' database change and its rollback happen under the lock.
                DBManager.semaphore.Wait()

                Using conne As SQLite.SQLiteConnection = DBManager.GetConnectDB()
                    Using tran As SQLite.SQLiteTransaction = conne.BeginTransaction()
                        Try
                            Using command As SQLite.SQLiteCommand = conne.CreateCommand

                                ' With more than one record, the other records are copied into
                                ' tmpShushi while the matching record's kaisaibi is deleted. With
                                ' exactly one record, that record is deleted and the array is
                                ' emptied.
                                If kensu <> 1 Then
                                    ReDim tmpShushi(kensu - 1)
                                    shushiCnt = 0

                                    ' For example, with kensu 3 and pDelDataIndex 2,
                                    ' tmpShushi(1)=_Shushi(1) and tmpShushi(2)=_Shushi(3), and the
                                    ' DELETE runs once for record 2.
                                    For i = 1 To UBound(_Shushi)
                                        If i <> pDelDataIndex Then
                                            shushiCnt = shushiCnt + 1
                                            tmpShushi(shushiCnt) = _Shushi(i)
                                        Else
                                            sql.Clear()
                                            sql.Append("DELETE FROM ShushiHyo WHERE kaisaibi=@kaisaibi")

                                            command.CommandText = sql.ToString()
                                            command.Parameters.Clear()
                                            ' The date is bound as a parameter. The statement
                                            ' removes every row whose kaisaibi equals this value.
                                            command.Parameters.AddWithValue("@kaisaibi", _Shushi(i).kaisaibi)
                                            command.ExecuteNonQuery()
                                        End If
                                    Next

                                    ' Resizes _Shushi to the new count and copies the compacted
                                    ' records back, keeping slot 0 empty.
                                    ReDim _Shushi(kensu - 1)
                                    For j = 1 To kensu - 1
                                        _Shushi(j) = tmpShushi(j)
                                    Next
                                Else

                                    sql.Clear()
                                    sql.Append("DELETE FROM ShushiHyo WHERE kaisaibi=@kaisaibi")

                                    command.CommandText = sql.ToString()
                                    command.Parameters.Clear()
                                    command.Parameters.AddWithValue("@kaisaibi", _Shushi(1).kaisaibi)
                                    command.ExecuteNonQuery()

                                    ReDim _Shushi(0)
                                End If
                            End Using

                            ' Commit happens only after the statement and the in-memory compaction
                            ' have both succeeded; any exception rolls back the DELETE.
                            tran.Commit()
                        Catch ex As Exception
                            tran.Rollback()
                            Throw ex
                        End Try
                    End Using
                End Using

            Catch ex As Exception
                Throw
            Finally
                DBManager.semaphore.Release()
            End Try

            ' Reloads from the table after the semaphore is released, so the grid, scroll range
            ' and totals match the committed state, replacing the compacted in-memory copy.
            ReadShushiHyo()
            SetShushiHyo()

        Catch ex As Exception
            Throw
        End Try
    End Sub

    '---------------------------------------------------------------------------------------
    ' Procedure : cmdDel_Click
    ' DateTime  : 2007/03/12 17:39
    ' Purpose   : 削除ボタン押下処理
    '---------------------------------------------------------------------------------------
    '
    Private Sub cmdDel_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs)
        Try
            ' row stays -1 unless the sender matches one of the row buttons.
            Dim row As Integer = -1
            Dim i As Integer
            Dim index As Integer
            Dim scrollIndex As Integer

            ' The search starts at 1 because slot 0 of cmdDel is never created.
            For i = 1 To cmdDel.Length - 1
                If cmdDel(i).Equals(eventSender) Then
                    row = i
                    Exit For
                End If
            Next

            scrollIndex = VScrollShushi.Value
            ' Converts the visible row to a record index. For example, with the bar at 5, the
            ' button in row 3 deletes record 8.
            index = scrollIndex + row

            ' Buttons on blank rows are disabled by SetShushiHyo, so normally only rows that show
            ' a record reach this point.
            If index >= 1 Then
                DeleteShushi(index)
            End If

        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    '****************************************************************************************
    '*                                                                                      *
    '*        イベント                                                                       *
    '*                                                                                      *
    '*                                                                                      *
    '****************************************************************************************

    Private Sub frmShushi_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Order matters: the row controls must exist before SetShushiHyo indexes them, and
        ' ReadShushiHyo must allocate _Shushi before SetShushiHyo calls UBound on it.
        Try
            Me.Icon = My.Resources.Resources.SoftIcon
            Me.BackgroundImage = My.Resources.Resources.FormBack

            '収支表初期化
            Call SetGamen_layout_shushi()

            '収支表合計初期化
            Call SetGamen_layout_total()

            'データ読み込み
            Call ReadShushiHyo()

            '収支表データをコントロールにセットする
            Call SetShushiHyo()
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    '---------------------------------------------------------------------------------------
    ' Procedure : SetGamen_layout_total
    ' DateTime  : 2007/03/14 11:04
    ' Purpose   : 収支金額表コントロールを配置する
    '---------------------------------------------------------------------------------------
    '
    Private Sub SetGamen_layout_total()

        Try

            ' Titles start at x 351, and values start 1 pixel after the 100-pixel title, at x 452,
            ' ending at 572.
            Dim leftTitle As Integer = TOTAL_OFFSET_LEFT + WIDTH_TOTAL_INTERVAL
            Dim leftCell As Integer = leftTitle + WIDTH_TOTAL_TITLE + WIDTH_TOTAL_INTERVAL


            '見出し合計投資金額のレイアウト設定
            With lblTotalToshikinTitle
                .Height = HEIGHT_TOTAL_CELL
                .Width = WIDTH_TOTAL_TITLE
                ' Each row's top is 420 + n*21 + 1 for n = 0, 1, 2, which gives 421, 442 and 463.
                ' The last row ends at 483.
                .Top = TOTAL_OFFSET_TOP + HEIGHT_TOTAL_INTERVAL
                .Left = leftTitle
            End With

            '見出し合計払戻金額のレイアウト設定
            With lblTotalHaraimodoshiTitle
                .Height = HEIGHT_TOTAL_CELL
                .Width = WIDTH_TOTAL_TITLE
                .Top = TOTAL_OFFSET_TOP + HEIGHT_TOTAL_CELL + HEIGHT_TOTAL_INTERVAL * 2
                .Left = leftTitle
            End With

            '見出し合計収支金額のレイアウト設定
            With lblShushiTitle
                .Height = HEIGHT_TOTAL_CELL
                .Width = WIDTH_TOTAL_TITLE
                .Top = TOTAL_OFFSET_TOP + HEIGHT_TOTAL_CELL * 2 + HEIGHT_TOTAL_INTERVAL * 3
                .Left = leftTitle
            End With

            '合計投資金額表のレイアウト設定
            With lblTotalToshikin
                .Height = HEIGHT_TOTAL_CELL
                .Width = WIDTH_TOTAL_VALUE
                .Top = TOTAL_OFFSET_TOP + HEIGHT_TOTAL_INTERVAL
                .Left = leftCell
            End With

            '合計払戻金額表のレイアウト設定
            With lblTotalHaraimodoshi
                .Height = HEIGHT_TOTAL_CELL
                .Width = WIDTH_TOTAL_VALUE
                .Top = TOTAL_OFFSET_TOP + HEIGHT_TOTAL_CELL + HEIGHT_TOTAL_INTERVAL * 2
                .Left = leftCell
            End With


            '合計収支金額表のレイアウト設定
            With lblShushi
                .Height = HEIGHT_TOTAL_CELL
                .Width = WIDTH_TOTAL_VALUE
                .Top = TOTAL_OFFSET_TOP + HEIGHT_TOTAL_CELL * 2 + HEIGHT_TOTAL_INTERVAL * 3
                .Left = leftCell
            End With

        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try

    End Sub

    '---------------------------------------------------------------------------------------
    ' Procedure : SetGamen_layout_shushi_Back
    ' DateTime  : 2007/03/14 11:04
    ' Purpose   : 収支表背景を描画する
    '---------------------------------------------------------------------------------------
    '
    Private Sub SetGamen_layout_shushi_Back(ByVal e As System.Windows.Forms.PaintEventArgs)
        Try
            ' Width is the six columns plus seven 1-pixel gaps (547), and height is the title plus
            ' 20 rows plus 22 gaps (387). The rectangle spans x 13-560 and y 13-400, which leaves
            ' a 1-pixel silver border around the cells.
            Dim width As Integer = WIDTH_NAIYO1 + WIDTH_NAIYO2 + WIDTH_CMD_DEL + WIDTH_NAIYO3 + WIDTH_NAIYO4 + WIDTH_NAIYO5 + (WIDTH_INTERVAL * 7)
            Dim height As Integer = HEIGHT_TITLE_CELL + (HEIGHT_CELL * CNT_SHUSHIHYO_ROW) + (HEIGHT_INTERVAL * (CNT_SHUSHIHYO_ROW + 2))
            e.Graphics.FillRectangle(Brushes.Silver, OFFSET_LEFT, OFFSET_TOP, width, height)
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    '---------------------------------------------------------------------------------------
    ' Procedure : SetGamen_layout_total_Back
    ' DateTime  : 2007/03/14 11:04
    ' Purpose   : 収支金額表背景を描画する
    '---------------------------------------------------------------------------------------
    '
    Private Sub SetGamen_layout_total_Back(ByVal e As System.Windows.Forms.PaintEventArgs)
        Try
            ' Width is 100 + 120 + 3 gaps = 223, and height is 3*21 + 1 = 64. The rectangle spans
            ' x 350-573 and y 420-484, framing the six total labels with 1-pixel borders.
            Dim width As Integer = WIDTH_TOTAL_TITLE + WIDTH_TOTAL_VALUE + (WIDTH_TOTAL_INTERVAL * 3)
            Dim height As Integer = (HEIGHT_TOTAL_CELL + HEIGHT_TOTAL_INTERVAL) * 3 + HEIGHT_TOTAL_INTERVAL
            e.Graphics.FillRectangle(Brushes.Silver, TOTAL_OFFSET_LEFT, TOTAL_OFFSET_TOP, width, height)
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

End Class
