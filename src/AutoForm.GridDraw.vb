' Paints owner-drawn cells of the FlexGridAuto grid and handles mouse clicks and hovers on it.
' Each ShoriKaijyoInfo entry owns one grid column that spans a band of rows: row 1 of the band is
' a stop toggle, the next rows hold one race each, and the rows from _GridGyoTotal1 on hold
' totals. RaceDraw and TotalDraw turn an entry's status strings and amounts into text, colors and
' alignment, then pass them to CellDraw. The state-change routines only set _GridTotalFlg and
' invalidate cells, so the data must be updated first; the repaint then reads the fresh values.
Imports ValtaLio.AppProgramAdmin
Imports System.Drawing.Drawing2D
Imports C1.Win.C1FlexGrid
Partial Friend Class AutoForm
    Inherits System.Windows.Forms.Form

#Region "オリジナル"
    '============================================================
    '	定数定義
    '============================================================

    '============================================================
    '	ＷＩＮＤＯＷフォーム内部変数定義
    '============================================================

    '============================================================
    '	グリッド用変数
    '============================================================
    'レース数	

    '段行数
    '行全体の各段ごとの開始行番号（固定行合計行数）
    '１段目：取り扱い
    '２段目：合計１：締め切り迄の購入金額と払戻金額
    '３段目：合計２：自動投票中の購入金額と払戻金額
    '４段目：合計３：収支
    '表示フラグ（開催場数分）
    'フォーカス取得チェック用

    '字体

#End Region

#Region "レース描画"

    ''' <summary>
    ''' レース情報描画
    ''' </summary>
    Private Sub RaceDraw(ByVal pG As Graphics, ByVal pKIndex As Integer, ByVal pRIndex As Integer, ByVal pTitleRc As Rectangle, ByVal pNaiyoRc As Rectangle)
        ' Clickable only when RaceOsulFlg holds. That choice sets both the button image and the
        ' link mode, so the title looks the same as what a click will do.
        Dim lLink As Boolean = RaceOsulFlg(pKIndex, pRIndex)
        Dim lBtnImage As Image = Nothing
        If lLink Then
            lBtnImage = My.Resources.BUTTON_ACTIVE
        End If
        ' The title is the race index padded to two digits, so race 7 shows as "07". Link mode 1
        ' draws the text in _FontLink; link mode 2 draws it greyed through ControlPaint.
        CellDraw(pG, pTitleRc, pRIndex.ToString.PadLeft(2, "0"c), _FontCell, LINK_COLOR, BGCOLOR_RACE_TITLE, ContentAlignment.MiddleCenter, 0, lBtnImage, ContentAlignment.MiddleCenter, If(lLink, 1, 2))
        Dim lMoji As String = ""
        Dim lFrColor As Color = FRCOLOR_ACTIVE_UNCHECK
        Dim lBgColor As Color = BGCOLOR_ACTIVE_UNCHECK
        Dim lAlign As ContentAlignment = ContentAlignment.MiddleCenter
        ' MeisaiNaiyo overwrites all four ByRef values, so these initial values only make the call
        ' compile.
        MeisaiNaiyo(pKIndex, pRIndex, lMoji, lFrColor, lBgColor, lAlign)
        ' The content text starts WIDTH_INTERVAL * 3 pixels from the left edge of its rectangle.
        ' For right-aligned amounts this inset only narrows the available width.
        CellDraw(pG, pNaiyoRc, lMoji, _FontCell, lFrColor, lBgColor, lAlign, WIDTH_INTERVAL * 3, Nothing, ContentAlignment.MiddleCenter)
    End Sub

    ''' <summary>
    ''' 明細内容取得
    ''' </summary>
    Private Sub MeisaiNaiyo(ByVal pKIndex As Integer, ByVal pRIndex As Integer, ByRef pMoji As String, ByRef pFore As Color, ByRef pBack As Color, ByRef pAlign As ContentAlignment)
        ' The text and alignment are reset first, so a status with no case below ("0", or an
        ' unknown code) draws an empty, centred cell in the active-unchecked colors.
        pMoji = ""
        pAlign = ContentAlignment.MiddleCenter
        ' When openFlg is not "1" the race status is never read. Every race of that entry shows a
        ' dash in the deactive colors.
        If ShoriKaijyoInfo(pKIndex).openFlg <> "1" Then
            pMoji = "―"
            pFore = FRCOLOR_DEACTIVE
            pBack = BGCOLOR_DEACTIVE
            Exit Sub
        End If

        pFore = FRCOLOR_ACTIVE_UNCHECK
        pBack = BGCOLOR_ACTIVE_UNCHECK
        '収支金額
        Dim lShushi As Long = ShoriKaijyoInfo(pKIndex).RaceInfo(pRIndex).haraimodoshiKin - ShoriKaijyoInfo(pKIndex).RaceInfo(pRIndex).konyuKin
        Select Case ShoriKaijyoInfo(pKIndex).RaceInfo(pRIndex).status
            Case "0"
            Case "1"
                pFore = FRCOLOR_ACTIVE3_CHECK
                pBack = BGCOLOR_ACTIVE3_CHECK
                '締切予定時刻
                If ShoriKaijyoInfo(pKIndex).RaceInfo(pRIndex).msg <> "" Then
                    pMoji = "ERR-RETRY"
                Else
                    ' The first four characters of denwaShimekiri are split into two-character
                    ' halves joined by a colon, so "1530" displays as "15:30".
                    pMoji = Mid$(ShoriKaijyoInfo(pKIndex).RaceInfo(pRIndex).denwaShimekiri, 1, 2) & ":" & Mid$(ShoriKaijyoInfo(pKIndex).RaceInfo(pRIndex).denwaShimekiri, 3, 2)
                End If
            Case "2"
                pFore = Color.Black
                pBack = Color.Orange
                pAlign = ContentAlignment.MiddleRight
                ' The purchase amount is shown with a leading minus as money going out. A purchase
                ' of 500 shows "-500"; a purchase of 0 shows "-0".
                pMoji = "-" & ShoriKaijyoInfo(pKIndex).RaceInfo(pRIndex).konyuKin.ToString
            Case "3"
                pFore = Color.White
                pBack = Color.Blue
                pAlign = ContentAlignment.MiddleRight
                If ShoriKaijyoInfo(pKIndex).RaceInfo(pRIndex).msg = "" Then
                    pMoji = "-" & ShoriKaijyoInfo(pKIndex).RaceInfo(pRIndex).konyuKin.ToString
                Else
                    pMoji = "ERR-RETRY"
                End If
            Case "4"
                pFore = Color.White
                pBack = Color.Black
                pAlign = ContentAlignment.MiddleRight
                ' ShushiMoji adds "+" only to positive values. A payout of 0 against a purchase of
                ' 300 shows "-300".
                pMoji = ShushiMoji(lShushi)
            Case "5"
                pFore = Color.White
                pBack = Color.SkyBlue
                pMoji = "SKIP"
            Case "6"
                pFore = Color.Black
                pBack = Color.White
            Case "7"
                pFore = Color.White
                pBack = Color.Red
                pAlign = ContentAlignment.MiddleRight
                pMoji = ShushiMoji(lShushi)
            Case "8"
                pFore = Color.Red
                pBack = Color.Pink
                pMoji = "警告"
            Case "9"
                pFore = Color.White
                pBack = Color.Purple
                pMoji = "エラー"
            Case "10"
                pFore = Color.Gray
                pBack = Color.LightGray
                pMoji = "締切"
            Case "11"
                pFore = Color.Gray
                pBack = Color.LightGray
                pMoji = "ｷｬﾝｾﾙ"
            Case "12"
                pFore = Color.White
                pBack = Color.Gray
                pMoji = "ﾚｰｽ中止"
        End Select
    End Sub

    ''' <summary>
    ''' Formats a balance with an explicit sign. 900 gives "+900", 0 gives "0" and -200 gives
    ''' "-200", because ToString already writes the minus sign.
    ''' </summary>
    Private Function ShushiMoji(ByVal pShushi As Long) As String
        If pShushi > 0 Then
            Return "+" & pShushi.ToString
        Else
            Return pShushi.ToString
        End If
    End Function

#End Region

#Region "合計描画"
    ''' <summary>
    ''' 合計情報描画
    ''' </summary>
    Private Sub TotalDraw(ByVal pG As Graphics, ByVal pKIndex As Integer, ByVal pGyo As Integer, ByVal pTitleRc As Rectangle, ByVal pNaiyoRc As Rectangle)
        '合計表示
        Dim lFrColor As Color
        Dim lBgColor As Color
        ' Colors are chosen once, before any text, so the title cell and the content cell of a
        ' total row always share a background.
        If ShoriKaijyoInfo(pKIndex).openFlg <> "1" Then
            lFrColor = FRCOLOR_DEACTIVE
            lBgColor = BGCOLOR_DEACTIVE
        Else
            If ShoriKaijyoInfo(pKIndex).challlengeFlg = "1" Then
                lFrColor = FRCOLOR_ACTIVE4_CHECK
                lBgColor = BGCOLOR_ACTIVE4_CHECK
            Else
                lFrColor = FRCOLOR_ACTIVE_UNCHECK
                lBgColor = BGCOLOR_ACTIVE_UNCHECK
            End If
        End If
        ' The title text comes from TotalTitleMoji for this row. Link mode 0 means the plain
        ' DrawString path, so the title does not react to clicks.
        CellDraw(pG, pTitleRc, TotalTitleMoji(pGyo), _FontCell, lFrColor, lBgColor, ContentAlignment.MiddleCenter, 0, Nothing, ContentAlignment.MiddleCenter, 0)
        If ShoriKaijyoInfo(pKIndex).openFlg <> "1" Then
            CellDraw(pG, pNaiyoRc, "―", _FontCell, lFrColor, lBgColor, ContentAlignment.MiddleCenter, 0, Nothing, ContentAlignment.MiddleCenter, 0)
        Else
            Dim lMoji As String = ""
            ' While _GridTotalFlg is False the content cell draws empty. SetOpenKaijyo and
            ' SetCloseKaijyo clear the flag and SetLineTotal sets it, so totals appear only after
            ' SetLineTotal has run for this entry.
            If _GridTotalFlg(pKIndex) Then
                Dim lKonyu As Long = 0
                Dim lHarai As Long = 0
                ' The totals are computed again on every paint of each total row; nothing is
                ' cached between rows.
                LineTotal(pKIndex, lKonyu, lHarai)
                If pGyo = _GridGyoTotal1 Then
                    lMoji = lKonyu.ToString
                ElseIf pGyo = _GridGyoTotal2 Then
                    lMoji = lHarai.ToString
                Else
                    ' Any total row other than _GridGyoTotal1 and _GridGyoTotal2 shows the
                    ' balance. Its text color follows the sign: blue above zero, black at zero,
                    ' red below zero.
                    lMoji = ShushiMoji(lHarai - lKonyu)
                    If lHarai - lKonyu > 0 Then
                        lFrColor = Color.Blue
                    ElseIf lHarai - lKonyu = 0 Then
                        lFrColor = Color.Black
                    Else
                        lFrColor = Color.Red
                    End If
                End If
            End If
            CellDraw(pG, pNaiyoRc, lMoji, _FontCell, lFrColor, lBgColor, ContentAlignment.MiddleRight, 0, Nothing, ContentAlignment.MiddleCenter, 0)
        End If
    End Sub

    ''' <summary>
    ''' 各開催場状況
    ''' </summary>
    Private Sub LineTotal(ByVal pKIndex As Integer, ByRef pKonyu As Long, ByRef pHarai As Long)
        ' Both sums start at zero, so an entry with no RaceInfo array reports 0 and 0 instead of
        ' keeping the caller's values.
        pKonyu = 0
        pHarai = 0
        If ShoriKaijyoInfo(pKIndex).RaceInfo Is Nothing Then
            Exit Sub
        End If
        ' Race indices start at 1, matching the race number shown in the title. Only statuses "3",
        ' "4" and "7" count, the same statuses whose tooltips show the purchase, payout and
        ' balance lines.
        For lRIndex As Integer = 1 To _GridRaceSu
            Select Case ShoriKaijyoInfo(pKIndex).RaceInfo(lRIndex).status
            Case "3", "4", "7"
                pKonyu += ShoriKaijyoInfo(pKIndex).RaceInfo(lRIndex).konyuKin
                pHarai += ShoriKaijyoInfo(pKIndex).RaceInfo(lRIndex).haraimodoshiKin
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Decides whether a race title is clickable. RaceDraw, FlexGridAuto_MouseDown and
    ''' FlexGridAuto_MouseMove all use it, so the drawn link, the hand cursor and the click action
    ''' stay in step. Only pKIndex is range-checked here.
    ''' </summary>
    Private Function RaceOsulFlg(ByVal pKIndex As Integer, ByVal pRIndex As Integer) As Boolean
        If pKIndex < 1 OrElse pKIndex > UBound(ShoriKaijyoInfo) Then
            Return False
        End If
        If ShoriKaijyoInfo(pKIndex).RaceInfo Is Nothing Then
            Return False
        End If
        '【遊技場が通常営業中じゃない】
        If ShoriKaijyoInfo(pKIndex).openFlg <> "1" Then
            Return False
        End If
        '【レース情報区分が「チャレンジ対象外」以外じゃない】
        Return ShoriKaijyoInfo(pKIndex).RaceInfo(pRIndex).status <> "0"
    End Function

#End Region

#Region "セル描画"
    ''' <summary>
    ''' セル描画
    ''' </summary>
    Private Sub CellDraw(ByVal pG As Graphics, ByVal pRc As Rectangle, ByVal pMoji As String, _
                        ByVal pFont As Font, _
                        ByVal pFore As Color, ByVal pBack As Color, _
                        ByVal pAlign As ContentAlignment, _
                        ByVal pHidariAki As Integer, _
                        ByVal pImage As Image, ByVal pImageAlign As ContentAlignment, _
                        Optional ByVal pLinkKbn As Integer = 0)
        '背景を描画
        Using lBrush As New SolidBrush(pBack)
            pG.FillRectangle(lBrush, pRc)
        End Using

        '画像を描画
        If pImage IsNot Nothing Then
            Dim lImageRc As Rectangle = ImageBasho(pImage, pRc, pImageAlign)
            pG.DrawImage(pImage, lImageRc.X, lImageRc.Y, lImageRc.Width, lImageRc.Height)
        End If

        ' With empty text the method stops after the background and image. An empty status cell
        ' still gets its colors.
        If pMoji Is Nothing OrElse pMoji.Length = 0 Then
            Return
        End If

        ' The text rectangle keeps the cell's right edge and moves only the left edge by
        ' pHidariAki.
        Dim lRc As New RectangleF(pRc.Left + pHidariAki, pRc.Top, pRc.Width - pHidariAki, pRc.Height)
        '文字を描画
        Using lSF As New StringFormat
            lSF.Alignment = YokoAlign(pAlign)
            lSF.LineAlignment = TateAlign(pAlign)
            ' With HotkeyPrefix.Show, an ampersand in the text is not drawn and the character
            ' after it is underlined.
            lSF.HotkeyPrefix = System.Drawing.Text.HotkeyPrefix.Show

            If pLinkKbn = 0 Then
                '文字描画
                Using lBrush As New SolidBrush(pFore)
                    pG.DrawString(pMoji, pFont, lBrush, lRc, lSF)
                End Using
                Return
            Else
                '文字描画
                ' キャラクター領域のサイズをピクセル単位で計測します。
                lSF.SetMeasurableCharacterRanges(New CharacterRange() {New CharacterRange(0, pMoji.Length)})
                Dim lRegions As Region() = pG.MeasureCharacterRanges(pMoji, _FontCell, lRc, lSF)

                Dim lClip As Region = pG.Clip
                Try
                    ' Clipping to that area limits link text to the glyph box, so the button image
                    ' around it is not painted over.
                    pG.SetClip(lRegions(0), CombineMode.Intersect)

                    If pLinkKbn = 1 Then
                        Using lBrush As New SolidBrush(pFore)
                            pG.DrawString(pMoji, _FontLink, lBrush, lRc, lSF)
                        End Using
                    Else
                        ' Any link mode other than 0 and 1 draws the text greyed, using the
                        ' background color as the base so it blends into the cell.
                        ControlPaint.DrawStringDisabled(pG, pMoji, _FontCell, pBack, lRc, lSF)
                    End If

                Finally
                    ' The earlier clip is restored in Finally, so an exception while drawing
                    ' cannot leave later cells clipped to this text box. The measured regions are
                    ' disposed in the same block.
                    pG.Clip = lClip
                    lClip.Dispose()
                    For Each lRegion As Region In lRegions
                        lRegion.Dispose()
                    Next
                End Try
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Maps the horizontal part of a ContentAlignment to a StringAlignment. Left goes to Near,
    ''' right goes to Far, and every centre value goes to Center.
    ''' </summary>
    Private Function YokoAlign(ByVal pAlign As ContentAlignment) As StringAlignment
        Select Case pAlign
            Case ContentAlignment.TopLeft, ContentAlignment.MiddleLeft, ContentAlignment.BottomLeft
                Return StringAlignment.Near
            Case ContentAlignment.TopRight, ContentAlignment.MiddleRight, ContentAlignment.BottomRight
                Return StringAlignment.Far
            Case Else
                Return StringAlignment.Center
        End Select

    End Function

    ''' <summary>
    ''' Maps the vertical part in the same way. Top goes to Near, bottom goes to Far, and every
    ''' middle value goes to Center.
    ''' </summary>
    Private Function TateAlign(ByVal pAlign As ContentAlignment) As StringAlignment
        Select Case pAlign
            Case ContentAlignment.TopLeft, ContentAlignment.TopCenter, ContentAlignment.TopRight
                Return StringAlignment.Near
            Case ContentAlignment.BottomLeft, ContentAlignment.BottomCenter, ContentAlignment.BottomRight
                Return StringAlignment.Far
            Case Else
                Return StringAlignment.Center
        End Select

    End Function

    ''' <summary>
    ''' Places an image inside a cell at its natural size; the image is never scaled. The
    ''' ContentAlignment values are single bit flags, so one And against three OR-ed values tests a
    ''' whole column or row of alignments.
    ''' </summary>
    Private Function ImageBasho(ByVal pImage As Image, ByVal pRc As Rectangle, ByVal pAlign As ContentAlignment) As Rectangle
        Dim lL As Integer = pRc.Left + 2
        Dim lT As Integer = pRc.Top + 2

        Dim lInt As Integer = CInt(pAlign)
        If (lInt And (ContentAlignment.TopRight Or ContentAlignment.MiddleRight Or ContentAlignment.BottomRight)) <> 0 Then
            ' Right alignment leaves a 4-pixel gap on the right, while the left default leaves 2
            ' pixels.
            lL = pRc.Left + pRc.Width - 4 - pImage.Width
        ElseIf (lInt And (ContentAlignment.TopCenter Or ContentAlignment.MiddleCenter Or ContentAlignment.BottomCenter)) <> 0 Then
            ' Centering uses integer division. A rectangle at left 10 and width 40 with a 20-pixel
            ' image puts the image at 10 + (40 - 20) \ 2 = 20.
            lL = pRc.Left + (pRc.Width - pImage.Width) \ 2
        End If
        If (lInt And (ContentAlignment.BottomLeft Or ContentAlignment.BottomCenter Or ContentAlignment.BottomRight)) <> 0 Then
            lT = pRc.Top + pRc.Height - 4 - pImage.Height
        ElseIf (lInt And (ContentAlignment.TopLeft Or ContentAlignment.TopCenter Or ContentAlignment.TopRight)) <> 0 Then
            lT = pRc.Top + 2
        Else
            ' Middle alignments fall through to here and centre the image vertically, with the
            ' same integer rounding as the horizontal case.
            lT = pRc.Top + (pRc.Height - pImage.Height) \ 2
        End If

        Return New Rectangle(lL, lT, pImage.Width, pImage.Height)
    End Function
#End Region

#Region "再描画処理"

    ''' <summary>
    ''' 指定領域を再描画
    ''' </summary>
    Private Sub GyoInvalidate(ByVal pKIndex As Integer, ByVal pGyo As Integer)
        ' Invalidate requests may arrive before the grid exists or with an index outside
        ' ShoriKaijyoInfo. Both cases return without doing anything.
        If FlexGridAuto Is Nothing Then
            Exit Sub
        End If
        If pKIndex < 1 OrElse pKIndex > UBound(ShoriKaijyoInfo) Then
            Exit Sub
        End If
        ' GridRow turns an entry index and a row within its band into a grid row. GridCol gives
        ' the entry's column, so only that one cell is repainted.
        Dim lRow As Integer = GridRow(pKIndex, pGyo)
        Dim lCol As Integer = GridCol(pKIndex)
        FlexGridAuto.Invalidate(lRow, lCol, lRow, lCol)
    End Sub

    ''' <summary>
    ''' 指定領域を再描画
    ''' </summary>
    Private Sub KaijyoInvalidate(ByVal pKIndex As Integer)
        If FlexGridAuto Is Nothing Then
            Exit Sub
        End If
        If pKIndex < 1 OrElse pKIndex > UBound(ShoriKaijyoInfo) Then
            Exit Sub
        End If
        Dim lCol As Integer = GridCol(pKIndex)
        ' Rows 0 to _GridDanGyoSu - 1 of the band are invalidated together, so every race row and
        ' total row of the entry repaints after an open or close.
        FlexGridAuto.Invalidate(GridRow(pKIndex, 0), lCol, GridRow(pKIndex, _GridDanGyoSu - 1), lCol)
    End Sub

#End Region

#Region "状態変更"

    ''' <summary>
    ''' 開催場開催
    ''' </summary>
    Private Sub SetOpenKaijyo(ByVal pKIndex As Integer)
        Try
            ' Clearing the flag blanks the totals until SetLineTotal sets it again.
            _GridTotalFlg(pKIndex) = False
            KaijyoInvalidate(pKIndex)
        Catch Ex As Exception
            Exception_Shori(Ex)
        End Try
    End Sub

    ''' <summary>
    ''' 開催場閉鎖
    ''' </summary>
    Private Sub SetCloseKaijyo(ByVal pKIndex As Integer)
        Try
            _GridTotalFlg(pKIndex) = False
            KaijyoInvalidate(pKIndex)
        Catch Ex As Exception
            Exception_Shori(Ex)
        End Try
    End Sub


    '<Summary>
    '明細更新
    '</Summary>
    Private Sub MeisaiSet(ByVal pKIndex As Integer, ByVal pRIndex As Integer)
        Try
            ' A race occupies band row race index + 1 (race 3 is band row 4). This is the same
            ' mapping FlexGridAuto_MouseDown and FlexGridAuto_MouseMove reverse with lDanGyo - 2 +
            ' 1.
            GyoInvalidate(pKIndex, 2 + pRIndex - 1)
        Catch Ex As Exception
            Exception_Shori(Ex)
        End Try
    End Sub

    '<Summary>
    '合計更新
    '</Summary>
    Private Sub SetLineTotal(ByVal pShoriIndex As Integer)
        Try
            ' The flag must be set before the invalidations, because TotalDraw reads it when the
            ' repaint happens.
            _GridTotalFlg(pShoriIndex) = True
            GyoInvalidate(pShoriIndex, _GridGyoTotal1)
            GyoInvalidate(pShoriIndex, _GridGyoTotal2)
            GyoInvalidate(pShoriIndex, _GridGyoTotal3)
        Catch Ex As Exception
            Exception_Shori(Ex)
        End Try
    End Sub

    '<Summary>
    '停止ボタン点灯
    '</Summary>
    Private Sub SetStopButton(ByVal pKaijyoNum As Integer)
        Try
            ' Band row 1 is the stop-toggle row, the same row FlexGridAuto_MouseDown flips.
            GyoInvalidate(pKaijyoNum, 1)
        Catch Ex As Exception
            Exception_Shori(Ex)
        End Try
    End Sub

    Private Sub FlexGridAuto_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Try
            If e.Button <> Windows.Forms.MouseButtons.Left Then
                Exit Sub
            End If
            ' KaijyoOf returns 0 when the hit cell belongs to no entry, and that ends the handler.
            Dim lHTI As C1.Win.C1FlexGrid.HitTestInfo = FlexGridAuto.HitTest(e.X, e.Y)
            '開催場
            Dim lKaijyoNum As Integer = KaijyoOf(lHTI.Row, lHTI.Column)
            If lKaijyoNum = 0 Then
                Exit Sub
            End If
            '段行数
            Dim lDanGyo As Integer = GyoInDan(lHTI.Row)
            If lDanGyo = 1 Then
                '停止中でなければ起動不可
                If Not StopOsulFlg(lKaijyoNum) Then
                    Exit Sub
                End If
                ' stopFlg toggles: any value other than "1" becomes "1", and "1" becomes "0". Only
                ' that one cell is then repainted.
                If ShoriKaijyoInfo(lKaijyoNum).stopFlg <> "1" Then
                    ShoriKaijyoInfo(lKaijyoNum).stopFlg = "1"
                Else
                    ShoriKaijyoInfo(lKaijyoNum).stopFlg = "0"
                End If
                GyoInvalidate(lKaijyoNum, 1)
            ElseIf lDanGyo >= 2 AndAlso lDanGyo < _GridGyoTotal1 Then
                'レース情報
                If Not TitleBubunFlg(lHTI.Row, lHTI.Column, e.X) Then
                    Exit Sub
                End If
                '電話スタートレースNo
                Dim lRIndex As Integer = lDanGyo - 2 + 1
                If Not RaceOsulFlg(lKaijyoNum, lRIndex) Then
                    Exit Sub
                End If
                ' RefKaime is reached only for clickable titles, with the same test that drew the
                ' title as a link.
                RefKaime(lKaijyoNum, lRIndex)
            End If
        Catch Ex As Exception
            Exception_Shori(Ex)
        End Try
    End Sub

    ''' <summary>
    ''' The stop toggle is allowed only when the entry has races, openFlg is "1", challlengeFlg is
    ''' "1" and autoEndFlg is not "1".
    ''' </summary>
    Private Function StopOsulFlg(ByVal pKIndex As Integer) As Boolean
        If ShoriKaijyoInfo(pKIndex).RaceInfo Is Nothing Then
            Return False
        End If
        '【遊技場が通常営業中じゃない】
        If ShoriKaijyoInfo(pKIndex).openFlg <> "1" Then
            Return False
        End If
        '【電話スタートしていない】
        If ShoriKaijyoInfo(pKIndex).challlengeFlg <> "1" Then
            Return False
        End If
        '自動終了チェックの場合、停止不可とする。
        If ShoriKaijyoInfo(pKIndex).autoEndFlg = "1" Then
            Return False
        End If
        Return True
    End Function

    Private Function TitleBubunFlg(ByVal pRow As Integer, ByVal pCol As Integer, ByVal pX As Integer) As Boolean
        Dim lRc As Rectangle = FlexGridAuto.GetCellRect(pRow, pCol)
        'レースタイトル範囲外
        Dim lSa As Integer = pX - lRc.Left
        ' The title area starts WIDTH_INTERVAL pixels into the cell and is WIDTH_RACE_TITLE pixels
        ' wide. The upper bound is exclusive.
        Return lSa >= WIDTH_INTERVAL AndAlso lSa < WIDTH_INTERVAL + WIDTH_RACE_TITLE
    End Function

    Private Sub FlexGridAuto_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Try
            Dim lHTI As C1.Win.C1FlexGrid.HitTestInfo = FlexGridAuto.HitTest(e.X, e.Y)
            '開催場
            Dim lKaijyoNum As Integer = KaijyoOf(lHTI.Row, lHTI.Column)
            '段行数
            Dim lDanGyo As Integer = GyoInDan(lHTI.Row)
            Dim lPointerFlg As Boolean = False
            Dim lTipKaijyoNum As String = ""

            If lKaijyoNum <> 0 Then
                If lDanGyo = 1 Then
                    '停止中ならトリガー可能
                    lPointerFlg = StopOsulFlg(lKaijyoNum)
                ElseIf lDanGyo >= 2 AndAlso lDanGyo < _GridGyoTotal1 Then
                    'レース情報
                    '電話スタートレースNo
                    Dim lRIndex As Integer = lDanGyo - 2 + 1

                    If TitleBubunFlg(lHTI.Row, lHTI.Column, e.X) Then
                        'レースタイトル
                        lPointerFlg = RaceOsulFlg(lKaijyoNum, lRIndex)
                    Else
                        ' Over the content part of a race row, the tooltip text comes from
                        ' MeisaiTip and the cursor stays default.
                        lTipKaijyoNum = MeisaiTip(lKaijyoNum, lRIndex)
                    End If
                End If
            End If
            If lPointerFlg Then
                FlexGridAuto.Cursor = Cursors.Hand
            Else
                FlexGridAuto.Cursor = Cursors.Default
            End If
            '前回と違う場所にいたらTipを変更する。
            If lHTI.Row <> _GridTipRow OrElse lHTI.Column <> _GridTipCol Then
                _GridTipRow = lHTI.Row
                _GridTipCol = lHTI.Column
                ToolTip1.SetToolTip(FlexGridAuto, lTipKaijyoNum)
            End If
        Catch

        End Try
    End Sub

    Private Sub FlexGridAuto_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' Resetting to -1 makes the next move over the grid count as a new cell, so the
            ' tooltip is set again on re-entry.
            _GridTipRow = -1
            _GridTipCol = -1
            ToolTip1.SetToolTip(FlexGridAuto, "")
        Catch

        End Try
    End Sub

    Private Function MeisaiTip(ByVal pKIndex As Integer, ByVal pRIndex As Integer) As String
        ' Tooltips exist only for entries that have races and have openFlg "1". Otherwise an empty
        ' string means no tooltip.
        If ShoriKaijyoInfo(pKIndex).RaceInfo Is Nothing Then
            Return ""
        End If
        '【遊技場が通常営業中じゃない】
        If ShoriKaijyoInfo(pKIndex).openFlg <> "1" Then
            Return ""
        End If

        Dim lKonyu As Long = ShoriKaijyoInfo(pKIndex).RaceInfo(pRIndex).konyuKin
        Dim lHarai As Long = ShoriKaijyoInfo(pKIndex).RaceInfo(pRIndex).haraimodoshiKin
        Dim lMsg As String = ShoriKaijyoInfo(pKIndex).RaceInfo(pRIndex).msg
        ' Amounts use the "#,0" format, which adds thousands separators (12345 becomes "12,345")
        ' and keeps a minus sign for a negative balance. vbCr starts each new line.
        Dim lKingakuStr As String = vbCr & _
                            "購入金額：" & Format(lKonyu, "#,0") & vbCr & _
                            "払戻金額：" & Format(lHarai, "#,0") & vbCr & _
                            "収支金額：" & Format(lHarai - lKonyu, "#,0")

        Select Case ShoriKaijyoInfo(pKIndex).RaceInfo(pRIndex).status
            Case "1"
                ' A status "1" race without a message falls through to the final empty return, so
                ' no tooltip appears.
                If lMsg <> "" Then
                Return "［オッズ取得待ち］" & vbCr & _
                        "ERR-RETRY：" & lMsg
                End If
            Case "2"
                Return "［投票待ち］" & vbCr & _
                        "購入金額：" & Format(lKonyu, "#,0")
            Case "3"
                If lMsg = "" Then
                    Return "［投票結果待ち］" & lKingakuStr
                Else
                    Return "［投票結果待ち］" & lKingakuStr & vbCr & _
                        "ERR-RETRY" & vbCr & _
                        lMsg
                End If
            Case "4"
                Return "［不的中］" & lKingakuStr

            Case "5"
                Return "SKIP：" & lMsg
            Case "7"
                Return "［的中］" & lKingakuStr
            Case "8"
                Return "警告：" & lMsg
            Case "9"
                Return "ERR：" & lMsg
        End Select
        ' Statuses with no case here ("0", "6", "10", "11", "12", or unknown codes) get no
        ' tooltip.
        Return ""
    End Function

    '<Summary>
    '処理情報
    '</Summary>
    Private Structure KaijyoInfoStruct
        ''' <summary>
        ''' All flags are strings that the code compares with "1". Any other value, including
        ''' Nothing, counts as off.
        ''' </summary>
        Dim openFlg As String
        Dim challlengeFlg As String
        Dim stopFlg As String
        Dim autoEndFlg As String
        Dim kaijyoNo As String
        Dim kaijyoName As String
        Dim nichime As Integer
        ''' <summary>
        ''' RaceInfo is Nothing until Initialize runs. That is why several methods above check for
        ''' Nothing before indexing it.
        ''' </summary>
        <VBFixedArray(12)> Dim RaceInfo() As RaceInfoStruct
        Dim chosenCnt As Integer
        Dim tekichuCnt As Integer
        Dim fuTekichuCnt As Integer
        Dim renzokuTekichuCnt As Integer
        Dim renzokuFuTekichuCnt As Integer
        Public Sub Initialize()
            ' ReDim sizes the array from BoatRaceInfo.GetMaxRaceSu, so indices run from 0 to that
            ' value regardless of the attribute's 12. Calling it again discards any race data
            ' already held.
            ReDim RaceInfo(BoatRaceInfo.GetMaxRaceSu)
        End Sub
    End Structure

#End Region

End Class
