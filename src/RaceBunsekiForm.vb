' Shows one race, picked by _Kaisaibi, _KaijyoNo and _RaceNo, in a window with two scrollable
' label tables and a result list. The constructor builds every header and cell label in code. It
' then reads the RaceInfo row from SQLite into the status labels, list view and title, loads the
' _Kaime records, and restores the saved option button, whose CheckedChanged handler loads _Odds.
' Neither table creates a label per record: a fixed pool of label rows is repainted from the
' array, starting at the scrollbar's Value. Scrolling, sorting and switching options therefore
' change only the offset, the array order or the array, and then call SetKaime or OddsSet again.
' Both arrays are read from index 1 to UBound, and every handler sends exceptions to
' Exception_Shori.
Imports AppProgramAdmin
Imports BoatRaceCom

''' <summary>
''' The tab pages, scrollbars, seven option buttons, status-strip labels and list view come from
''' InitializeComponent and are only placed and filled here. Every header and cell label, and the
''' six sort buttons, are created at run time by the two layout methods, so those methods must run
''' before any repaint method touches the label arrays.
''' </summary>
Friend Class RaceBunsekiForm
    ''' <summary>
    ''' Pixel values for the odds tab. Each column's Left is the previous column's Left plus its
    ''' width plus WIDTH_ODDS_INTERVAL, and VScrollOdds.Left adds up the same widths. A changed
    ''' width therefore moves every column to its right and the scrollbar together.
    ''' </summary>
    Private OFFSET_ODDS_TOP As Integer = 5                 ' オッズ表とオフセット
    Private OFFSET_ODDS_LEFT As Integer = 2                ' オッズ表とオフセット
    Private HEIGHT_ODDS_TITLE_CELL As Integer = 25         ' レース名タイトル高さ
    Private HEIGHT_ODDS_CELL As Integer = 17               ' オッズセル高さ
    Private HEIGHT_ODDS_INTERVAL As Integer = 1            ' オッズ上下間隔
    Private WIDTH_ODDS_INTERVAL As Integer = 1             ' オッズセル左右間隔
    Private WIDTH_ODDS_SELECT As Integer = 70              ' 賭式幅
    Private WIDTH_ODDS_NO As Integer = 30                  ' No幅
    Private WIDTH_ODDS_KAIME As Integer = 60               ' 買目幅
    Private WIDTH_ODDS_KONYU_ODDS As Integer = 70          ' 計算オッズ
    Private WIDTH_ODDS_ODDS_HENDO As Integer = 17          ' 変動幅
    Private WIDTH_ODDS_SAISHIN_ODDS As Integer = 70        ' 最新オッズ
    Private WIDTH_ODDS_HARAI_UNIT As Integer = 70          ' 払戻単価
    Private WIDTH_ODDS_SCROLL As Integer = 20             ' スクロール幅
    ''' <summary>
    ''' Sets how many label rows OddsSet repaints, the scrollbar's LargeChange, and the height of
    ''' lblOddsKekka. The seven option buttons cover the first 14 rows, two rows each, so the value
    ''' must stay above 14 for lblOddsKekka to have a positive height.
    ''' </summary>
    Private CNT_ODDS_ROW As Integer = 30                   ' 行数
    ''' <summary>
    ''' Pixel values for the second tab, combined the same way as the odds values: Left = previous
    ''' Left + interval + previous width, and the scrollbar Left adds all nine widths and ten
    ''' intervals.
    ''' </summary>
    Private OFFSET_KAIME_TOP As Integer = 5                ' オッズ表とオフセット
    Private OFFSET_KAIME_LEFT As Integer = 2               ' オッズ表とオフセット
    Private HEIGHT_KAIME_TITLE_CELL As Integer = 25        ' レース名タイトル高さ
    Private HEIGHT_KAIME_CELL As Integer = 17              ' オッズセル高さ
    Private HEIGHT_KAIME_INTERVAL As Integer = 1           ' オッズ上下間隔
    Private WIDTH_KAIME_NO As Integer = 30                 ' No幅
    Private WIDTH_KAIME_KACHISHIKI As Integer = 55         ' 賭式幅
    Private WIDTH_KAIME_KAIME As Integer = 60              ' 買目幅
    Private WIDTH_KAIME_KONYU_ODDS As Integer = 70         ' 計算オッズ
    Private WIDTH_KAIME_ODDS_HENDO As Integer = 17         ' 変動幅
    Private WIDTH_KAIME_SAISHIN_ODDS As Integer = 70       ' 最新オッズ
    Private WIDTH_KAIME_KONYUKIN As Integer = 70           ' 購入金
    Private WIDTH_KAIME_HARAI_UNIT As Integer = 70         ' 払戻単価
    Private WIDTH_KAIME_HARAI As Integer = 80              ' 払戻金
    Private WIDTH_KAIME_INTERVAL As Integer = 1            ' オッズセル左右間隔
    ''' <summary>
    ''' Number of label rows created per column in SetGamen_layout_Kaime and repainted by SetKaime;
    ''' it also becomes VScrollKaime.LargeChange, so one page click moves exactly one screenful.
    ''' </summary>
    Private CNT_KAIME_ROW As Integer = 30                  ' 行数
    Private FONT_FAMILY_KAIME_TITLE As String = "MS UI Gothic"                         ' フォントファミリー
    Private FONT_SIZE_KAIME_TITLE As Single = 9                                        ' フォントサイズ
    Private FONT_STYLE_KAIME_TITLE As FontStyle = FontStyle.Regular                    'フォントスタイル
    Private FONT_FAMILY_KAIME_NAIYO As String = "MS UI Gothic"                         ' フォントファミリー
    Private FONT_SIZE_KAIME_NAIYO As Single = 9                                        ' フォントサイズ
    Private FONT_STYLE_KAIME_NAIYO As FontStyle = FontStyle.Regular                    'フォントスタイル

    ''' <summary>
    ''' Title colors go on header labels once; the NAIYO background is reapplied to every cell on
    ''' each repaint, while the foreground is chosen per row in SetKaime.
    ''' </summary>
    Private BGCOLOR_KAIME_TITLE As Color = Color.RoyalBlue
    Private FRCOLOR_KAIME_TITLE As Color = Color.White
    Private BGCOLOR_KAIME_NAIYO As Color = Color.LemonChiffon
    Private FRCOLOR_KAIME_NAIYO As Color = Color.Black

    ''' <summary>
    ''' Header controls for the second tab. The three buttons are created at run time and wired with
    ''' AddHandler because they are not declared WithEvents, so a Handles clause cannot reach them.
    ''' </summary>
    Private lblKaimeNoTitle As Label
    Private lblKaimeKachishikiTitle As Label
    Private cmdKaimeKaimeSort As Button
    Private cmdKaimeKonyuOddsSort As Button
    Private cmdKaimeSaishinOddsSort As Button
    Private lblKaimeOddsHendoTitle As Label
    Private lblKaimeHaraimodoshiUnitTitle As Label
    Private lblKaimeKonyuKinTitle As Label
    Private lblKaimeHaraimodoshiTitle As Label

    ''' <summary>
    ''' One array per column, each sized 0 to CNT_KAIME_ROW. Only indexes 1 to CNT_KAIME_ROW hold
    ''' labels; index 0 stays Nothing. Element i of every array sits on the same screen row i.
    ''' </summary>
    Private lblKaimeNoNaiyo() As Label
    Private lblKaimeKachishikiNaiyo() As Label
    Private lblKaimeKaimeNaiyo() As Label
    Private lblKaimeKonyuOddsNaiyo() As Label
    Private lblKaimeSaishinOddsNaiyo() As Label
    Private lblKaimeOddsHendoNaiyo() As Label
    Private lblKaimeHaraimodoshiUnitNaiyo() As Label
    Private lblKaimeKonyuKinNaiyo() As Label
    Private lblKaimeHaraimodoshiNaiyo() As Label

    ''' <summary>
    ''' Filled by the checked option button's handler and reordered in place by the three odds sort
    ''' buttons. Elements 1 to UBound are displayed; element 0 is never shown or sorted.
    ''' </summary>
    Private _Odds() As OddsCom.OddsStruct
    ''' <summary>
    ''' Loaded once in the constructor and replaced by the array each GetSortKaime call returns.
    ''' Like _Odds, it is read from index 1, so UBound(_Kaime) equals the number of displayed
    ''' records and an upper bound of 0 means none.
    ''' </summary>
    Private _Kaime() As BoatRaceCom.KaimeCom.KaimeStruct
    ''' <summary>
    ''' The three keys passed unchanged to the SQL query, every DBAccess call and every toolbar
    ''' action; they are set once in the constructor and never changed.
    ''' </summary>
    Private _Kaisaibi As String
    Private _KaijyoNo As String
    Private _RaceNo As String

    Private FONT_FAMILY_ODDS_TITLE As String = "MS UI Gothic"                         ' フォントファミリー
    Private FONT_SIZE_ODDS_TITLE As Single = 9                                        ' フォントサイズ
    Private FONT_STYLE_ODDS_TITLE As FontStyle = FontStyle.Regular                    'フォントスタイル
    Private FONT_FAMILY_ODDS_NAIYO As String = "MS UI Gothic"                         ' フォントファミリー
    Private FONT_SIZE_ODDS_NAIYO As Single = 9                                        ' フォントサイズ
    Private FONT_STYLE_ODDS_NAIYO As FontStyle = FontStyle.Regular                    'フォントスタイル

    Private BGCOLOR_ODDS_TITLE As Color = Color.RoyalBlue
    Private FRCOLOR_ODDS_TITLE As Color = Color.White
    Private BGCOLOR_ODDS_NAIYO As Color = Color.LemonChiffon
    Private FRCOLOR_ODDS_NAIYO As Color = Color.Black

    ''' <summary>
    ''' Header controls for the odds tab. lblOddsKekka is the block under the option buttons, sized
    ''' to fill the remaining rows.
    ''' </summary>
    Private lblOddsSelectTitle As Label
    Private lblOddsKekka As Label
    Private lblOddsNoTitle As Label
    Private cmdOddsKaimeSort As Button
    Private cmdOddsKonyuOddsSort As Button
    Private cmdOddsSaishinOddsSort As Button
    Private lblOddsOddsHendoTitle As Label
    Private lblOddsHaraimodoshiUnitTitle As Label

    ''' <summary>
    ''' Sized 0 to CNT_ODDS_ROW; index 0 unused, as with the second tab's arrays.
    ''' </summary>
    Private lblOddsNoNaiyo() As Label
    Private lblOddsKaimeNaiyo() As Label
    Private lblOddsKonyuOddsNaiyo() As Label
    Private lblOddsSaishinOddsNaiyo() As Label
    Private lblOddsOddsHendoNaiyo() As Label
    Private lblOddsHaraimodoshiUnitNaiyo() As Label

    ''' <summary>
    ''' The order of the steps matters. Labels must exist before SetKaime, ReadRaceInfo fills the
    ''' list view before the records load, and the option-button restore comes last because it
    ''' triggers the odds load into already built labels.
    ''' </summary>
    Public Sub New(pKaisaibi As String, pKaijyoNo As String, pRaceNo As String)

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        Try

            _Kaisaibi = pKaisaibi
            _KaijyoNo = pKaijyoNo
            _RaceNo = pRaceNo

            ' Double-buffered user painting keeps the many small labels from flickering when all
            ' rows are rewritten on each scroll step.
            SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
            SetStyle(ControlStyles.AllPaintingInWmPaint, True)
            SetStyle(ControlStyles.UserPaint, True)

            Me.Icon = My.Resources.SoftIcon

            ' Both layouts create the label arrays that SetKaime and OddsSet index; calling either
            ' repaint method first would hit Nothing elements.
            Call SetGamen_layout_Kaime()
            Call SetGamen_layout_Odds()

            ' レース情報を取得する
            Call ReadRaceInfo()

            ' Records come back as an array used from index 1; SetKaime and SetTotal both rely on
            ' UBound(_Kaime) being the record count.
            _Kaime = DBAccess.GetKaime(_Kaisaibi, _KaijyoNo, _RaceNo)

            ' SetKaime sets the scrollbar range and paints the first page at the scrollbar's
            ' current Value; SetTotal recomputes the status-strip figures from the whole array,
            ' not just the visible page.
            Call SetKaime()
            Call SetTotal()

            ' Setting Checked raises CheckedChanged when the value changes, and that handler loads
            ' _Odds, paints it and writes the same value back to the registry. A stored value
            ' outside "1" to "7" matches no Case, so no option button is set here and the odds
            ' table stays empty.
            Select Case RegistryCom.GetCurrentUserRegistry(REG_ODDS_HYO_SUBKEY, "Kachishiki", "6")
                Case "1"
                    optOdds1.Checked = True
                Case "2"
                    optOdds2.Checked = True
                Case "3"
                    optOdds3.Checked = True
                Case "4"
                    optOdds4.Checked = True
                Case "5"
                    optOdds5.Checked = True
                Case "6"
                    optOdds6.Checked = True
                Case "7"
                    optOdds7.Checked = True
            End Select

        Catch ex As Exception
            ' Any failure in construction is handed to Exception_Shori and the constructor returns
            ' normally, so the form can open with only the steps completed before the error.
            Call Exception_Shori(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Repaints the visible page of the second tab. Screen row i shows record VScrollKaime.Value +
    ''' i. Rows past the last record are blanked, and every row gets its text, arrow image,
    ''' foreground and background set, so nothing is left over from the previous page.
    ''' </summary>
    Private Sub SetKaime()

        Try

            Dim i As Integer
            Dim IDX As Integer

            ' With no records the range is collapsed to 0. Otherwise Maximum is UBound - 1, the
            ' largest offset added to row 1; for example 45 records give a Maximum of 44.
            If UBound(_Kaime) = 0 Then
                VScrollKaime.Maximum = 0
            Else
                VScrollKaime.Maximum = UBound(_Kaime) - 1
            End If

            ' Repaints all rows every time, including blank ones, because a scroll or sort can
            ' shrink how many records fall on the page.
            For i = 1 To CNT_KAIME_ROW

                ' The offset is 0-based and i is 1-based, so Value 5 shows record 6 on row 1 and
                ' record 35 on row 30; the first column shows this record number, not a stored
                ' field.
                IDX = VScrollKaime.Value + i

                ' Records past UBound go to the Else branch, which clears the row instead of
                ' reading past the array.
                If IDX <= UBound(_Kaime) Then
                    lblKaimeNoNaiyo(i).Text = IDX.ToString
                    lblKaimeKachishikiNaiyo(i).Text = _Kaime(IDX).kachishikiMoji
                    lblKaimeKaimeNaiyo(i).Text = _Kaime(IDX).kaime
                    lblKaimeKonyuOddsNaiyo(i).Text = Format(_Kaime(IDX).choseimaeKonyuOdds, "0.0")
                    ' Compares choseimaeKonyuOdds with odds: for 12.3 against 15.0 the UP image is
                    ' shown, for 15.0 against 12.3 the DOWN image, and equal values show a "-"
                    ' with no image. Text is cleared whenever an image is set so the two never
                    ' overlap.
                    If _Kaime(IDX).choseimaeKonyuOdds < _Kaime(IDX).odds Then
                        lblKaimeOddsHendoNaiyo(i).Text = ""
                        lblKaimeOddsHendoNaiyo(i).BackgroundImage = My.Resources.UP
                    ElseIf _Kaime(IDX).choseimaeKonyuOdds > _Kaime(IDX).odds Then
                        lblKaimeOddsHendoNaiyo(i).Text = ""
                        lblKaimeOddsHendoNaiyo(i).BackgroundImage = My.Resources.DOWN
                    Else
                        lblKaimeOddsHendoNaiyo(i).Text = "-"
                        lblKaimeOddsHendoNaiyo(i).BackgroundImage = Nothing
                    End If
                    lblKaimeSaishinOddsNaiyo(i).Text = Format(_Kaime(IDX).odds, "0.0")
                    ' "#,0" always prints at least a digit, so a zero konyuKin shows "0". "#,#"
                    ' has no required digit, so a zero haraimodoshiUnit or haraimodoshiKin formats
                    ' to an empty cell.
                    lblKaimeKonyuKinNaiyo(i).Text = Format(_Kaime(IDX).konyuKin, "#,0")
                    lblKaimeHaraimodoshiUnitNaiyo(i).Text = Format(_Kaime(IDX).haraimodoshiUnit, "#,#")
                    lblKaimeHaraimodoshiNaiyo(i).Text = Format(_Kaime(IDX).haraimodoshiKin, "#,#")

                    ' Row color rule, checked in this order: haraimodoshiUnit of 0 gives black;
                    ' otherwise a henkan of "0" gives red; any other henkan gives blue. The
                    ' background is the same in all three cases.
                    If _Kaime(IDX).haraimodoshiUnit = 0 Then

                        lblKaimeNoNaiyo(i).ForeColor = Color.Black
                        lblKaimeKachishikiNaiyo(i).ForeColor = Color.Black
                        lblKaimeKaimeNaiyo(i).ForeColor = Color.Black
                        lblKaimeKonyuOddsNaiyo(i).ForeColor = Color.Black
                        lblKaimeOddsHendoNaiyo(i).ForeColor = Color.Black
                        lblKaimeSaishinOddsNaiyo(i).ForeColor = Color.Black
                        lblKaimeKonyuKinNaiyo(i).ForeColor = Color.Black
                        lblKaimeHaraimodoshiUnitNaiyo(i).ForeColor = Color.Black
                        lblKaimeHaraimodoshiNaiyo(i).ForeColor = Color.Black

                        lblKaimeNoNaiyo(i).BackColor = BGCOLOR_KAIME_NAIYO
                        lblKaimeKachishikiNaiyo(i).BackColor = BGCOLOR_KAIME_NAIYO
                        lblKaimeKaimeNaiyo(i).BackColor = BGCOLOR_KAIME_NAIYO
                        lblKaimeKonyuOddsNaiyo(i).BackColor = BGCOLOR_KAIME_NAIYO
                        lblKaimeSaishinOddsNaiyo(i).BackColor = BGCOLOR_KAIME_NAIYO
                        lblKaimeOddsHendoNaiyo(i).BackColor = BGCOLOR_KAIME_NAIYO
                        lblKaimeKonyuKinNaiyo(i).BackColor = BGCOLOR_KAIME_NAIYO
                        lblKaimeHaraimodoshiUnitNaiyo(i).BackColor = BGCOLOR_KAIME_NAIYO
                        lblKaimeHaraimodoshiNaiyo(i).BackColor = BGCOLOR_KAIME_NAIYO

                    ElseIf _Kaime(IDX).henkan = "0" Then

                        ' Reached only when haraimodoshiUnit is non-zero and henkan equals the
                        ' string "0"; all nine cells on the row turn red.
                        lblKaimeNoNaiyo(i).ForeColor = Color.Red
                        lblKaimeKachishikiNaiyo(i).ForeColor = Color.Red
                        lblKaimeKaimeNaiyo(i).ForeColor = Color.Red
                        lblKaimeKonyuOddsNaiyo(i).ForeColor = Color.Red
                        lblKaimeOddsHendoNaiyo(i).ForeColor = Color.Red
                        lblKaimeSaishinOddsNaiyo(i).ForeColor = Color.Red
                        lblKaimeKonyuKinNaiyo(i).ForeColor = Color.Red
                        lblKaimeHaraimodoshiUnitNaiyo(i).ForeColor = Color.Red
                        lblKaimeHaraimodoshiNaiyo(i).ForeColor = Color.Red

                        lblKaimeNoNaiyo(i).BackColor = BGCOLOR_KAIME_NAIYO
                        lblKaimeKachishikiNaiyo(i).BackColor = BGCOLOR_KAIME_NAIYO
                        lblKaimeKaimeNaiyo(i).BackColor = BGCOLOR_KAIME_NAIYO
                        lblKaimeKonyuOddsNaiyo(i).BackColor = BGCOLOR_KAIME_NAIYO
                        lblKaimeSaishinOddsNaiyo(i).BackColor = BGCOLOR_KAIME_NAIYO
                        lblKaimeOddsHendoNaiyo(i).BackColor = BGCOLOR_KAIME_NAIYO
                        lblKaimeKonyuKinNaiyo(i).BackColor = BGCOLOR_KAIME_NAIYO
                        lblKaimeHaraimodoshiUnitNaiyo(i).BackColor = BGCOLOR_KAIME_NAIYO
                        lblKaimeHaraimodoshiNaiyo(i).BackColor = BGCOLOR_KAIME_NAIYO

                    Else
                        ' Non-zero haraimodoshiUnit with henkan other than "0" turns the whole row
                        ' blue.
                        lblKaimeNoNaiyo(i).ForeColor = Color.Blue
                        lblKaimeKachishikiNaiyo(i).ForeColor = Color.Blue
                        lblKaimeKaimeNaiyo(i).ForeColor = Color.Blue
                        lblKaimeKonyuOddsNaiyo(i).ForeColor = Color.Blue
                        lblKaimeOddsHendoNaiyo(i).ForeColor = Color.Blue
                        lblKaimeSaishinOddsNaiyo(i).ForeColor = Color.Blue
                        lblKaimeKonyuKinNaiyo(i).ForeColor = Color.Blue
                        lblKaimeHaraimodoshiUnitNaiyo(i).ForeColor = Color.Blue
                        lblKaimeHaraimodoshiNaiyo(i).ForeColor = Color.Blue

                        lblKaimeNoNaiyo(i).BackColor = BGCOLOR_KAIME_NAIYO
                        lblKaimeKachishikiNaiyo(i).BackColor = BGCOLOR_KAIME_NAIYO
                        lblKaimeKaimeNaiyo(i).BackColor = BGCOLOR_KAIME_NAIYO
                        lblKaimeKonyuOddsNaiyo(i).BackColor = BGCOLOR_KAIME_NAIYO
                        lblKaimeSaishinOddsNaiyo(i).BackColor = BGCOLOR_KAIME_NAIYO
                        lblKaimeOddsHendoNaiyo(i).BackColor = BGCOLOR_KAIME_NAIYO
                        lblKaimeKonyuKinNaiyo(i).BackColor = BGCOLOR_KAIME_NAIYO
                        lblKaimeHaraimodoshiUnitNaiyo(i).BackColor = BGCOLOR_KAIME_NAIYO
                        lblKaimeHaraimodoshiNaiyo(i).BackColor = BGCOLOR_KAIME_NAIYO
                    End If
                Else
                    ' Blank rows also drop the arrow image and reset to black, otherwise a row
                    ' that held a red or blue record before scrolling would keep its color and
                    ' image.
                    lblKaimeNoNaiyo(i).Text = ""
                    lblKaimeKachishikiNaiyo(i).Text = ""
                    lblKaimeKaimeNaiyo(i).Text = ""
                    lblKaimeKonyuOddsNaiyo(i).Text = ""
                    lblKaimeSaishinOddsNaiyo(i).Text = ""
                    lblKaimeOddsHendoNaiyo(i).Text = ""
                    lblKaimeOddsHendoNaiyo(i).BackgroundImage = Nothing
                    lblKaimeKonyuKinNaiyo(i).Text = ""
                    lblKaimeHaraimodoshiUnitNaiyo(i).Text = ""
                    lblKaimeHaraimodoshiNaiyo(i).Text = ""

                    lblKaimeNoNaiyo(i).ForeColor = Color.Black
                    lblKaimeKachishikiNaiyo(i).ForeColor = Color.Black
                    lblKaimeKaimeNaiyo(i).ForeColor = Color.Black
                    lblKaimeKonyuOddsNaiyo(i).ForeColor = Color.Black
                    lblKaimeOddsHendoNaiyo(i).ForeColor = Color.Black
                    lblKaimeSaishinOddsNaiyo(i).ForeColor = Color.Black
                    lblKaimeKonyuKinNaiyo(i).ForeColor = Color.Black
                    lblKaimeHaraimodoshiUnitNaiyo(i).ForeColor = Color.Black
                    lblKaimeHaraimodoshiNaiyo(i).ForeColor = Color.Black

                    lblKaimeNoNaiyo(i).BackColor = BGCOLOR_KAIME_NAIYO
                    lblKaimeKachishikiNaiyo(i).BackColor = BGCOLOR_KAIME_NAIYO
                    lblKaimeKaimeNaiyo(i).BackColor = BGCOLOR_KAIME_NAIYO
                    lblKaimeKonyuOddsNaiyo(i).BackColor = BGCOLOR_KAIME_NAIYO
                    lblKaimeSaishinOddsNaiyo(i).BackColor = BGCOLOR_KAIME_NAIYO
                    lblKaimeOddsHendoNaiyo(i).BackColor = BGCOLOR_KAIME_NAIYO
                    lblKaimeKonyuKinNaiyo(i).BackColor = BGCOLOR_KAIME_NAIYO
                    lblKaimeHaraimodoshiUnitNaiyo(i).BackColor = BGCOLOR_KAIME_NAIYO
                    lblKaimeHaraimodoshiNaiyo(i).BackColor = BGCOLOR_KAIME_NAIYO

                End If

            Next

        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes the status-strip summary over every record: count, a percentage from the inverse
    ''' of choseimaeKonyuOdds, total konyuKin, total haraimodoshiKin and their difference. It does
    ''' not depend on the scroll position or sort order.
    ''' </summary>
    Private Sub SetTotal()

        Try

            Dim Kaishuritsu As Decimal
            Dim i As Integer
            Dim TotalKonyuKin As Long
            Dim TotalHaraimodoshiKin As Long
            Dim TotalShushi As Long

            ' UBound doubles as the record count because element 0 is not used; no records shows
            ' "0 点".
            ToolStriplblTensu.Text = UBound(_Kaime) & " 点"

            Kaishuritsu = 0

            ' Adds 1/choseimaeKonyuOdds per record. Zero values are skipped so the division cannot
            ' fail, and values below 1 add exactly 1 so a single tiny value cannot dominate the
            ' sum.
            For i = 1 To UBound(_Kaime)
                If _Kaime(i).choseimaeKonyuOdds <> 0 Then
                    If _Kaime(i).choseimaeKonyuOdds < 1 Then
                        Kaishuritsu = Kaishuritsu + 1
                    Else
                        Kaishuritsu = Kaishuritsu + (1 / _Kaime(i).choseimaeKonyuOdds)
                    End If
                Else
                End If

            Next

            ' The sum is inverted and scaled: records at 2.0 and 4.0 add 0.5 + 0.25 = 0.75, and 1
            ' / 0.75 * 100 rounds to "133 ％". If every record was skipped the sum is 0 and "0 ％"
            ' is shown instead of dividing by zero.
            If Kaishuritsu <> 0 Then
                ToolStriplblKaishuRitsu.Text = Format(1 / Kaishuritsu * 100, "0") & " ％"
            Else
                ToolStriplblKaishuRitsu.Text = "0" & " ％"
            End If

            TotalHaraimodoshiKin = 0
            TotalKonyuKin = 0

            ' Both totals are Long sums over indexes 1 to UBound; the non-zero test only skips
            ' adding zeros, so the total is the same as a plain sum.
            For i = 1 To UBound(_Kaime)
                TotalKonyuKin = TotalKonyuKin + _Kaime(i).konyuKin
                If _Kaime(i).haraimodoshiKin <> 0 Then
                    TotalHaraimodoshiKin = TotalHaraimodoshiKin + _Kaime(i).haraimodoshiKin
                End If
            Next

            ToolStriplblTotalToshiKin.Text = Format(TotalKonyuKin, "#,0") & " 円"
            ToolStriplblTotalHaraimodoshi.Text = Format(TotalHaraimodoshiKin, "#,0") & " 円"

            ' Positive results get a "+" and blue, zero stays black, and negative results turn
            ' red; the minus sign comes from Format. For example 3000 paid out against 2000 spent
            ' shows "+1,000 円".
            TotalShushi = TotalHaraimodoshiKin - TotalKonyuKin
            If TotalShushi > 0 Then
                ToolStriplblTotalShushi.ForeColor = Color.Blue
                ToolStriplblTotalShushi.Text = "+" & Format(TotalShushi, "#,0") & " 円"
            ElseIf TotalShushi = 0 Then
                ToolStriplblTotalShushi.ForeColor = Color.Black
                ToolStriplblTotalShushi.Text = Format(TotalShushi, "#,0") & " 円"
            Else
                ToolStriplblTotalShushi.ForeColor = Color.Red
                ToolStriplblTotalShushi.Text = Format(TotalShushi, "#,0") & " 円"
            End If

        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Value is assigned from NewValue before repainting because SetKaime reads VScrollKaime.Value,
    ''' and the event is raised before the scrollbar stores the new position itself.
    ''' </summary>
    Private Sub VScrollKaime_Scroll(eventSender As Object, eventArgs As ScrollEventArgs) Handles VScrollKaime.Scroll
        Try
            VScrollKaime.Value = eventArgs.NewValue
            Call SetKaime()
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Reads the single RaceInfo row for the three keys. It fills the four status labels and builds
    ''' one text line per slot 1 to 8 in Name_Hatsubai, then always rebuilds the list view from
    ''' those slots and sets the window title, even when no row was found.
    ''' </summary>
    Private Sub ReadRaceInfo()

        Try

            Dim sql As String
            Dim Args() As String
            ' Slots 1 to 7 match the values passed to GetKachishikiMoji; slot 8 holds the henkan
            ' line. Slot 0 is never used. All eight are set to empty so the concatenation below
            ' starts from "".
            Dim Name_Hatsubai(0 To 8) As String
            Dim sFuse As String
            Dim sHatsubai() As String
            Dim idx As Integer

            sFuse = ""

            Name_Hatsubai(1) = ""
            Name_Hatsubai(2) = ""
            Name_Hatsubai(3) = ""
            Name_Hatsubai(4) = ""
            Name_Hatsubai(5) = ""
            Name_Hatsubai(6) = ""
            Name_Hatsubai(7) = ""
            Name_Hatsubai(8) = ""

            ' Cleared first so a missing row leaves the status strip blank rather than showing
            ' stale text.
            ToolStripLblMsg1.Text = ""
            ToolStripLblMsg2.Text = ""
            ToolStripLblMsg3.Text = ""
            ToolStripLblMsg4.Text = ""

            ' Parameters are bound below instead of concatenated, so key values containing quotes
            ' cannot change the statement.
            sql = "SELECT * from RaceInfo WHERE kaisaibi=@kaisaibi AND kaijyoNo=@kaijyoNo AND raceNo=@raceNo"

            ' The Using blocks dispose the connection, adapter and table even when an exception
            ' jumps to the Catch below.
            Using DBConnection As SQLite.SQLiteConnection = DBManager.GetConnectDB
                Using DBAdapter As SQLite.SQLiteDataAdapter = New SQLite.SQLiteDataAdapter(sql.ToString, DBConnection)
                    DBAdapter.SelectCommand.Parameters.AddWithValue("@kaisaibi", _Kaisaibi)
                    DBAdapter.SelectCommand.Parameters.AddWithValue("@kaijyoNo", _KaijyoNo)
                    DBAdapter.SelectCommand.Parameters.AddWithValue("@raceNo", _RaceNo)
                    Using DBTmpTable As DataTable = New DataTable
                        Call DBAdapter.Fill(DBTmpTable)

                        ' Zero or several matching rows skip all filling; the list view still gets
                        ' its headers, with empty slot lines, and sFuse stays empty in the title.
                        If DBTmpTable.Rows.Count = 1 Then

                            ' Reads the first two and next two characters of denwashimekiri and
                            ' joins them with a colon, so a four-character value like "HHMM" is
                            ' shown as "HH:MM".
                            ToolStripLblMsg1.Text = "［締　切］" & Mid(DBTmpTable.Rows(0).Item("denwashimekiri"), 1, 2) & ":" & Mid(DBTmpTable.Rows(0).Item("denwashimekiri"), 3, 2)

                            ' Only "0" and "1" set sFuse; any other value leaves it empty, and the
                            ' title ends with a trailing space.
                            Select Case DBTmpTable.Rows(0).Item("shinnyuHoho")
                                Case "0"
                                    sFuse = "進入自由"
                                Case "1"
                                    sFuse = "進入固定"
                            End Select

                            ' DBNull and "0000" both show just the label prefix with no time; the
                            ' string comparison is done only after the DBNull test, because
                            ' comparing DBNull with a string would throw.
                            If IsDBNull(DBTmpTable.Rows(0).Item("shussoTime")) = False Then
                                If DBTmpTable.Rows(0).Item("shussoTime") <> "0000" Then
                                    ToolStripLblMsg2.Text = "［出走予定］" & Mid(DBTmpTable.Rows(0).Item("shussoTime"), 1, 2) & ":" & Mid(DBTmpTable.Rows(0).Item("shussoTime"), 3, 2)
                                Else
                                    ToolStripLblMsg2.Text = "［出走予定］"
                                End If
                            Else
                                ToolStripLblMsg2.Text = "［出走予定］"
                            End If

                            ' Same DBNull / "0000" handling as the time above, applied to
                            ' oddsKonyuTime.
                            If IsDBNull(DBTmpTable.Rows(0).Item("oddsKonyuTime")) = False Then
                                If DBTmpTable.Rows(0).Item("oddsKonyuTime") <> "0000" Then
                                    ToolStripLblMsg3.Text = "［計算オッズ］" & Mid(DBTmpTable.Rows(0).Item("oddsKonyuTime"), 1, 2) & ":" & Mid(DBTmpTable.Rows(0).Item("oddsKonyuTime"), 3, 2)
                                Else
                                    ToolStripLblMsg3.Text = "［計算オッズ］"
                                End If
                            Else
                                ToolStripLblMsg3.Text = "［計算オッズ］"
                            End If

                            ' Same handling again for oddsSaishinTime.
                            If IsDBNull(DBTmpTable.Rows(0).Item("oddsSaishinTime")) = False Then
                                If DBTmpTable.Rows(0).Item("oddsSaishinTime") <> "0000" Then
                                    ToolStripLblMsg4.Text = "［最新オッズ］" & Mid(DBTmpTable.Rows(0).Item("oddsSaishinTime"), 1, 2) & ":" & Mid(DBTmpTable.Rows(0).Item("oddsSaishinTime"), 3, 2)
                                Else
                                    ToolStripLblMsg4.Text = "［最新オッズ］"
                                End If
                            Else
                                ToolStripLblMsg4.Text = "［最新オッズ］"
                            End If

                            ' When kakuteiFlg is "1", each slot 1 to 7 gets exactly one outcome;
                            ' any other value marks slots 1 to 7 with the same fixed text and
                            ' leaves slot 8 empty.
                            If DBTmpTable.Rows(0).Item("kakuteiFlg") = "1" Then
                                For i As Integer = 1 To 7
                                    ' Flags are tested in a fixed order, hatsubaiFlg, then
                                    ' fuseiritsuFlg, then tokubaraiFlg; the first that applies
                                    ' decides the slot's text and the kekka column is read only
                                    ' when none does.
                                    If DBTmpTable.Rows(0).Item("hatsubaiFlg" & i.ToString) <> "1" Then
                                        Name_Hatsubai(i) = "　発売なし"
                                    Else
                                        If DBTmpTable.Rows(0).Item("fuseiritsuFlg" & i.ToString) = "1" Then
                                            Name_Hatsubai(i) = "　不成立"
                                        Else
                                            If DBTmpTable.Rows(0).Item("tokubaraiFlg" & i.ToString) = "1" Then
                                                Name_Hatsubai(i) = "　特払70円"
                                            Else
                                                Args = Split(Trim(DBTmpTable.Rows(0).Item("kekka" & i.ToString)), "/", -1, CompareMethod.Text)
                                                For j As Integer = 0 To UBound(Args)
                                                    sHatsubai = Split(Trim(Args(j)), ":", -1, CompareMethod.Text)
                                                    ' An entry whose first part is "-" adds nothing. A
                                                    ' non-numeric second part makes CLng throw, which
                                                    ' leaves the method through the Catch before the
                                                    ' list view and title are built.
                                                    If sHatsubai(0) <> "-" Then
                                                        If UBound(sHatsubai) >= 2 Then
                                                            Name_Hatsubai(i) = Name_Hatsubai(i) & "　" & sHatsubai(0) & " (" & Format(CLng(sHatsubai(1)), "#,0") & "円)" & "(" & sHatsubai(2) & ")"
                                                        ElseIf UBound(sHatsubai) >= 1 Then
                                                            Name_Hatsubai(i) = Name_Hatsubai(i) & "　" & sHatsubai(0) & " (" & Format(CLng(sHatsubai(1)), "#,0") & "円)"
                                                        Else
                                                            Name_Hatsubai(i) = Name_Hatsubai(i) & "　" & sHatsubai(0)
                                                        End If
                                                    End If
                                                Next
                                            End If
                                        End If
                                    End If
                                Next
                                If Trim(DBTmpTable.Rows(0).Item("henkan")) = "-" Then
                                    Name_Hatsubai(8) = "　" & Trim(DBTmpTable.Rows(0).Item("henkan"))
                                Else
                                    For i As Integer = 1 To Len(Trim(DBTmpTable.Rows(0).Item("henkan")))
                                        Name_Hatsubai(8) = Name_Hatsubai(8) & "　" & Mid(Trim(DBTmpTable.Rows(0).Item("henkan")), i, 1) & "号艇"
                                    Next
                                End If
                            Else
                                ' Not confirmed: slots 1 to 7 get the same fixed text, and slot 8
                                ' keeps its empty value.
                                For i As Integer = 1 To 7
                                    Name_Hatsubai(i) = "　未確定"
                                Next
                            End If

                        End If

                    End Using
                End Using
            End Using

            ' Columns are cleared as well as items so repeated calls never add a second column;
            ' the single column is 1000 pixels wide so long slot lines are not cut off.
            lstvwKekka.Items.Clear()
            lstvwKekka.Columns.Clear()
            lstvwKekka.Columns.Add("結果", 1000, HorizontalAlignment.Left)

            ' Each slot adds three items: a bracketed header from GetKachishikiMoji, the slot
            ' text, and an empty spacer line. With the final pair this gives 7 × 3 + 2 = 23 items.
            ' ReDim before each item gives every ListViewItem its own one-element array.
            idx = 1
            ReDim Args(0)
            Args(0) = "[" & AppProgramAdmin.BoatRaceInfo.GetKachishikiMoji(idx) & "]"
            lstvwKekka.Items.Add(New ListViewItem(Args))
            ReDim Args(0)
            Args(0) = Name_Hatsubai(idx)
            lstvwKekka.Items.Add(New ListViewItem(Args))
            ReDim Args(0)
            Args(0) = ""
            lstvwKekka.Items.Add(New ListViewItem(Args))

            idx = 2
            ReDim Args(0)
            Args(0) = "[" & AppProgramAdmin.BoatRaceInfo.GetKachishikiMoji(idx) & "]"
            lstvwKekka.Items.Add(New ListViewItem(Args))
            ReDim Args(0)
            Args(0) = Name_Hatsubai(idx)
            lstvwKekka.Items.Add(New ListViewItem(Args))
            ReDim Args(0)
            Args(0) = ""
            lstvwKekka.Items.Add(New ListViewItem(Args))

            idx = 3
            ReDim Args(0)
            Args(0) = "[" & AppProgramAdmin.BoatRaceInfo.GetKachishikiMoji(idx) & "]"
            lstvwKekka.Items.Add(New ListViewItem(Args))
            ReDim Args(0)
            Args(0) = Name_Hatsubai(idx)
            lstvwKekka.Items.Add(New ListViewItem(Args))
            ReDim Args(0)
            Args(0) = ""
            lstvwKekka.Items.Add(New ListViewItem(Args))

            idx = 4
            ReDim Args(0)
            Args(0) = "[" & AppProgramAdmin.BoatRaceInfo.GetKachishikiMoji(idx) & "]"
            lstvwKekka.Items.Add(New ListViewItem(Args))
            ReDim Args(0)
            Args(0) = Name_Hatsubai(idx)
            lstvwKekka.Items.Add(New ListViewItem(Args))
            ReDim Args(0)
            Args(0) = ""
            lstvwKekka.Items.Add(New ListViewItem(Args))

            idx = 5
            ReDim Args(0)
            Args(0) = "[" & AppProgramAdmin.BoatRaceInfo.GetKachishikiMoji(idx) & "]"
            lstvwKekka.Items.Add(New ListViewItem(Args))
            ReDim Args(0)
            Args(0) = Name_Hatsubai(idx)
            lstvwKekka.Items.Add(New ListViewItem(Args))
            ReDim Args(0)
            Args(0) = ""
            lstvwKekka.Items.Add(New ListViewItem(Args))


            idx = 6
            ReDim Args(0)
            Args(0) = "[" & AppProgramAdmin.BoatRaceInfo.GetKachishikiMoji(idx) & "]"
            lstvwKekka.Items.Add(New ListViewItem(Args))
            ReDim Args(0)
            Args(0) = Name_Hatsubai(idx)
            lstvwKekka.Items.Add(New ListViewItem(Args))
            ReDim Args(0)
            Args(0) = ""
            lstvwKekka.Items.Add(New ListViewItem(Args))

            idx = 7
            ReDim Args(0)
            Args(0) = "[" & AppProgramAdmin.BoatRaceInfo.GetKachishikiMoji(idx) & "]"
            lstvwKekka.Items.Add(New ListViewItem(Args))
            ReDim Args(0)
            Args(0) = Name_Hatsubai(idx)
            lstvwKekka.Items.Add(New ListViewItem(Args))
            ReDim Args(0)
            Args(0) = ""
            lstvwKekka.Items.Add(New ListViewItem(Args))

            ' The last block has only a header and its text, with no trailing spacer.
            ReDim Args(0)
            Args(0) = "[返　還]"
            lstvwKekka.Items.Add(New ListViewItem(Args))
            ReDim Args(0)
            Args(0) = Name_Hatsubai(8)
            lstvwKekka.Items.Add(New ListViewItem(Args))

            ' _Kaisaibi is cut at characters 1 to 4, 5 to 6 and 7 to 8 for the year, month and day
            ' parts, so it must be at least eight characters for the title to be complete.
            Me.Text = Mid(_Kaisaibi, 1, 4) & "年" & Mid(_Kaisaibi, 5, 2) & "月" & Mid(_Kaisaibi, 7, 2) & "日 " & AppProgramAdmin.BoatRaceInfo.GetKaijyoName(_KaijyoNo) & " " & _RaceNo & "R " & sFuse

        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Creates the header row and CNT_KAIME_ROW rows of nine cell labels for the second tab, placed
    ''' with the KAIME constants, and sizes VScrollKaime to cover the header plus all rows.
    ''' </summary>
    Private Sub SetGamen_layout_Kaime()

        Try

            Dim i As Integer
            Dim Top As Integer
            Dim Left_Ticket_No As Integer
            Dim Left_Ticket_Kachishiki As Integer
            Dim Left_Ticket_Kaime As Integer
            Dim Left_Ticket_ChoseimaeKonyuOdds As Integer
            Dim Left_Ticket_ZenKaimeKonyuOdds As Integer
            Dim Left_Ticket_Odds_Hendo As Integer
            Dim Left_Ticket_HaraimodoshiTanka As Integer
            Dim Left_Ticket_KonyuKin As Integer
            Dim Left_Ticket_Haraimodoshi As Integer

            ' Layout is suspended while several hundred controls are added and resumed in Finally,
            ' so it is restored even if a step throws.
            Me.SuspendLayout()

            ' With the current constants the columns start at 3, 34, 90, 151, 222, 293, 311, 382
            ' and 453 and end at 533. The ZenKaime position holds the latest-odds column and
            ' Odds_Hendo comes after it, so the on-screen order differs from the field declaration
            ' order.
            Left_Ticket_No = OFFSET_KAIME_LEFT + WIDTH_KAIME_INTERVAL
            Left_Ticket_Kachishiki = Left_Ticket_No + WIDTH_KAIME_INTERVAL + WIDTH_KAIME_NO
            Left_Ticket_Kaime = Left_Ticket_Kachishiki + WIDTH_KAIME_INTERVAL + WIDTH_KAIME_KACHISHIKI
            Left_Ticket_ChoseimaeKonyuOdds = Left_Ticket_Kaime + WIDTH_KAIME_INTERVAL + WIDTH_KAIME_KAIME
            Left_Ticket_ZenKaimeKonyuOdds = Left_Ticket_ChoseimaeKonyuOdds + WIDTH_KAIME_INTERVAL + WIDTH_KAIME_KONYU_ODDS
            Left_Ticket_Odds_Hendo = Left_Ticket_ZenKaimeKonyuOdds + WIDTH_KAIME_INTERVAL + WIDTH_KAIME_SAISHIN_ODDS
            Left_Ticket_HaraimodoshiTanka = Left_Ticket_Odds_Hendo + WIDTH_KAIME_INTERVAL + WIDTH_KAIME_ODDS_HENDO
            Left_Ticket_KonyuKin = Left_Ticket_HaraimodoshiTanka + WIDTH_KAIME_INTERVAL + WIDTH_KAIME_HARAI_UNIT
            Left_Ticket_Haraimodoshi = Left_Ticket_KonyuKin + WIDTH_KAIME_INTERVAL + WIDTH_KAIME_KONYUKIN

            ' The header row starts at 5 + 1 = 6.
            Top = OFFSET_KAIME_TOP + HEIGHT_KAIME_INTERVAL

            lblKaimeNoTitle = New Label()
            lblKaimeNoTitle.Name = "lblKaimeNoTitle"
            lblKaimeNoTitle.Text = "No"
            lblKaimeNoTitle.TextAlign = ContentAlignment.MiddleCenter
            lblKaimeNoTitle.Size = New Size(WIDTH_KAIME_NO, HEIGHT_KAIME_TITLE_CELL)
            lblKaimeNoTitle.Location = New Point(Left_Ticket_No, Top) ' で指定(横、縦)
            lblKaimeNoTitle.ForeColor = FRCOLOR_KAIME_TITLE
            lblKaimeNoTitle.BackColor = BGCOLOR_KAIME_TITLE
            lblKaimeNoTitle.Font = New Font(FONT_FAMILY_KAIME_TITLE, FONT_SIZE_KAIME_TITLE, FONT_STYLE_KAIME_TITLE)
            ' Adding to the form and then setting Parent moves the control into TabPageKaime,
            ' because a control can have only one parent. It ends up on the tab page and is
            ' clipped and shown with that tab.
            Me.Controls.Add(lblKaimeNoTitle)
            lblKaimeNoTitle.Parent = TabPageKaime

            lblKaimeKachishikiTitle = New Label()
            lblKaimeKachishikiTitle.Name = "lblKaimeKachishikiTitle"
            lblKaimeKachishikiTitle.Text = "賭式"
            lblKaimeKachishikiTitle.TextAlign = ContentAlignment.MiddleCenter
            lblKaimeKachishikiTitle.Size = New Size(WIDTH_KAIME_KACHISHIKI, HEIGHT_KAIME_TITLE_CELL)
            lblKaimeKachishikiTitle.Location = New Point(Left_Ticket_Kachishiki, Top) ' で指定(横、縦)
            lblKaimeKachishikiTitle.ForeColor = FRCOLOR_KAIME_TITLE
            lblKaimeKachishikiTitle.BackColor = BGCOLOR_KAIME_TITLE
            lblKaimeKachishikiTitle.Font = New Font(FONT_FAMILY_KAIME_TITLE, FONT_SIZE_KAIME_TITLE, FONT_STYLE_KAIME_TITLE)
            Me.Controls.Add(lblKaimeKachishikiTitle)
            lblKaimeKachishikiTitle.Parent = TabPageKaime

            cmdKaimeKaimeSort = New Button()
            cmdKaimeKaimeSort.Name = "cmdKaimeKaimeSort"
            cmdKaimeKaimeSort.Text = "買目"
            cmdKaimeKaimeSort.TextAlign = ContentAlignment.MiddleCenter
            cmdKaimeKaimeSort.Size = New Size(WIDTH_KAIME_KAIME, HEIGHT_KAIME_TITLE_CELL)
            cmdKaimeKaimeSort.Location = New Point(Left_Ticket_Kaime, Top) ' で指定(横、縦)
            cmdKaimeKaimeSort.UseVisualStyleBackColor = True
            cmdKaimeKaimeSort.Font = New Font(FONT_FAMILY_KAIME_TITLE, FONT_SIZE_KAIME_TITLE, FONT_STYLE_KAIME_TITLE)
            Me.Controls.Add(cmdKaimeKaimeSort)
            cmdKaimeKaimeSort.Parent = TabPageKaime
            ' Wired by hand because the button is created at run time; the handler takes sender
            ' and e only to match the Click signature.
            AddHandler cmdKaimeKaimeSort.Click, AddressOf cmdKaimeKaimeSort_Click 'クリックイベントの発生

            cmdKaimeKonyuOddsSort = New Button()
            cmdKaimeKonyuOddsSort.Name = "cmdKaimeKonyuOddsSort"
            cmdKaimeKonyuOddsSort.Text = "計算ｵｯｽﾞ"
            cmdKaimeKonyuOddsSort.TextAlign = ContentAlignment.MiddleCenter
            cmdKaimeKonyuOddsSort.Size = New Size(WIDTH_KAIME_KONYU_ODDS, HEIGHT_KAIME_TITLE_CELL)
            cmdKaimeKonyuOddsSort.Location = New Point(Left_Ticket_ChoseimaeKonyuOdds, Top) ' で指定(横、縦)
            cmdKaimeKonyuOddsSort.UseVisualStyleBackColor = True
            cmdKaimeKonyuOddsSort.Font = New Font(FONT_FAMILY_KAIME_TITLE, FONT_SIZE_KAIME_TITLE, FONT_STYLE_KAIME_TITLE)
            Me.Controls.Add(cmdKaimeKonyuOddsSort)
            cmdKaimeKonyuOddsSort.Parent = TabPageKaime
            AddHandler cmdKaimeKonyuOddsSort.Click, AddressOf cmdKaimeKonyuOddsSort_Click 'クリックイベントの発生

            cmdKaimeSaishinOddsSort = New Button()
            cmdKaimeSaishinOddsSort.Name = "cmdKaimeSaishinOddsSort"
            cmdKaimeSaishinOddsSort.Text = "最新ｵｯｽﾞ"
            cmdKaimeSaishinOddsSort.TextAlign = ContentAlignment.MiddleCenter
            cmdKaimeSaishinOddsSort.Size = New Size(WIDTH_KAIME_SAISHIN_ODDS, HEIGHT_KAIME_TITLE_CELL)
            cmdKaimeSaishinOddsSort.Location = New Point(Left_Ticket_ZenKaimeKonyuOdds, Top) ' で指定(横、縦)
            cmdKaimeSaishinOddsSort.UseVisualStyleBackColor = True
            cmdKaimeSaishinOddsSort.Font = New Font(FONT_FAMILY_KAIME_TITLE, FONT_SIZE_KAIME_TITLE, FONT_STYLE_KAIME_TITLE)
            Me.Controls.Add(cmdKaimeSaishinOddsSort)
            cmdKaimeSaishinOddsSort.Parent = TabPageKaime
            AddHandler cmdKaimeSaishinOddsSort.Click, AddressOf cmdKaimeSaishinOddsSort_Click 'クリックイベントの発生

            lblKaimeOddsHendoTitle = New Label()
            lblKaimeOddsHendoTitle.Name = "lblKaimeOddsHendoTitle"
            lblKaimeOddsHendoTitle.Text = "変"
            lblKaimeOddsHendoTitle.TextAlign = ContentAlignment.MiddleCenter
            lblKaimeOddsHendoTitle.Size = New Size(WIDTH_KAIME_ODDS_HENDO, HEIGHT_KAIME_TITLE_CELL)
            lblKaimeOddsHendoTitle.Location = New Point(Left_Ticket_Odds_Hendo, Top) ' で指定(横、縦)
            lblKaimeOddsHendoTitle.ForeColor = FRCOLOR_KAIME_TITLE
            lblKaimeOddsHendoTitle.BackColor = BGCOLOR_KAIME_TITLE
            lblKaimeOddsHendoTitle.Font = New Font(FONT_FAMILY_KAIME_TITLE, FONT_SIZE_KAIME_TITLE, FONT_STYLE_KAIME_TITLE)
            Me.Controls.Add(lblKaimeOddsHendoTitle)
            lblKaimeOddsHendoTitle.Parent = TabPageKaime

            lblKaimeHaraimodoshiUnitTitle = New Label()
            lblKaimeHaraimodoshiUnitTitle.Name = "lblKaimeHaraimodoshiUnitTitle"
            lblKaimeHaraimodoshiUnitTitle.Text = "払戻単価"
            lblKaimeHaraimodoshiUnitTitle.TextAlign = ContentAlignment.MiddleCenter
            lblKaimeHaraimodoshiUnitTitle.Size = New Size(WIDTH_KAIME_HARAI_UNIT, HEIGHT_KAIME_TITLE_CELL)
            lblKaimeHaraimodoshiUnitTitle.Location = New Point(Left_Ticket_HaraimodoshiTanka, Top) ' で指定(横、縦)
            lblKaimeHaraimodoshiUnitTitle.ForeColor = FRCOLOR_KAIME_TITLE
            lblKaimeHaraimodoshiUnitTitle.BackColor = BGCOLOR_KAIME_TITLE
            lblKaimeHaraimodoshiUnitTitle.Font = New Font(FONT_FAMILY_KAIME_TITLE, FONT_SIZE_KAIME_TITLE, FONT_STYLE_KAIME_TITLE)
            Me.Controls.Add(lblKaimeHaraimodoshiUnitTitle)
            lblKaimeHaraimodoshiUnitTitle.Parent = TabPageKaime

            lblKaimeKonyuKinTitle = New Label()
            lblKaimeKonyuKinTitle.Name = "lblKaimeKonyuKinTitle"
            lblKaimeKonyuKinTitle.Text = "購入金"
            lblKaimeKonyuKinTitle.TextAlign = ContentAlignment.MiddleCenter
            lblKaimeKonyuKinTitle.Size = New Size(WIDTH_KAIME_KONYUKIN, HEIGHT_KAIME_TITLE_CELL)
            lblKaimeKonyuKinTitle.Location = New Point(Left_Ticket_KonyuKin, Top) ' で指定(横、縦)
            lblKaimeKonyuKinTitle.ForeColor = FRCOLOR_KAIME_TITLE
            lblKaimeKonyuKinTitle.BackColor = BGCOLOR_KAIME_TITLE
            lblKaimeKonyuKinTitle.Font = New Font(FONT_FAMILY_KAIME_TITLE, FONT_SIZE_KAIME_TITLE, FONT_STYLE_KAIME_TITLE)
            Me.Controls.Add(lblKaimeKonyuKinTitle)
            lblKaimeKonyuKinTitle.Parent = TabPageKaime

            lblKaimeHaraimodoshiTitle = New Label()
            lblKaimeHaraimodoshiTitle.Name = "lblKaimeHaraimodoshiTitle"
            lblKaimeHaraimodoshiTitle.Text = "払戻金"
            lblKaimeHaraimodoshiTitle.TextAlign = ContentAlignment.MiddleCenter
            lblKaimeHaraimodoshiTitle.Size = New Size(WIDTH_KAIME_HARAI, HEIGHT_KAIME_TITLE_CELL)
            lblKaimeHaraimodoshiTitle.Location = New Point(Left_Ticket_Haraimodoshi, Top) ' で指定(横、縦)
            lblKaimeHaraimodoshiTitle.ForeColor = FRCOLOR_KAIME_TITLE
            lblKaimeHaraimodoshiTitle.BackColor = BGCOLOR_KAIME_TITLE
            lblKaimeHaraimodoshiTitle.Font = New Font(FONT_FAMILY_KAIME_TITLE, FONT_SIZE_KAIME_TITLE, FONT_STYLE_KAIME_TITLE)
            Me.Controls.Add(lblKaimeHaraimodoshiTitle)
            lblKaimeHaraimodoshiTitle.Parent = TabPageKaime


            ' ReDim to CNT_KAIME_ROW gives indexes 0 to CNT_KAIME_ROW, and the loop fills 1 to
            ' CNT_KAIME_ROW, matching the 1-based row index SetKaime uses.
            ReDim lblKaimeNoNaiyo(CNT_KAIME_ROW)
            ReDim lblKaimeKachishikiNaiyo(CNT_KAIME_ROW)
            ReDim lblKaimeKaimeNaiyo(CNT_KAIME_ROW)
            ReDim lblKaimeKonyuOddsNaiyo(CNT_KAIME_ROW)
            ReDim lblKaimeSaishinOddsNaiyo(CNT_KAIME_ROW)
            ReDim lblKaimeOddsHendoNaiyo(CNT_KAIME_ROW)
            ReDim lblKaimeHaraimodoshiUnitNaiyo(CNT_KAIME_ROW)
            ReDim lblKaimeKonyuKinNaiyo(CNT_KAIME_ROW)
            ReDim lblKaimeHaraimodoshiNaiyo(CNT_KAIME_ROW)

            For i = 1 To CNT_KAIME_ROW

                ' Row i starts at 5 + 26 + 18 × (i - 1) + 1 = 32 + 18 × (i - 1): row 1 at 32, row
                ' 30 at 554, ending at 571, one 1-pixel gap below the header and between rows.
                Top = OFFSET_KAIME_TOP + (HEIGHT_KAIME_INTERVAL + HEIGHT_KAIME_TITLE_CELL) + (HEIGHT_KAIME_INTERVAL + HEIGHT_KAIME_CELL) * (i - 1) + HEIGHT_KAIME_INTERVAL

                lblKaimeNoNaiyo(i) = New Label()
                lblKaimeNoNaiyo(i).Name = "lblKaimeNoNaiyo_" & i.ToString
                lblKaimeNoNaiyo(i).Text = ""
                lblKaimeNoNaiyo(i).TextAlign = ContentAlignment.MiddleCenter
                lblKaimeNoNaiyo(i).Size = New Size(WIDTH_KAIME_NO, HEIGHT_KAIME_CELL)
                lblKaimeNoNaiyo(i).Location = New Point(Left_Ticket_No, Top)
                lblKaimeNoNaiyo(i).ForeColor = FRCOLOR_KAIME_NAIYO
                lblKaimeNoNaiyo(i).BackColor = BGCOLOR_KAIME_NAIYO
                lblKaimeNoNaiyo(i).Font = New Font(FONT_FAMILY_KAIME_NAIYO, FONT_SIZE_KAIME_NAIYO, FONT_STYLE_KAIME_NAIYO)
                Me.Controls.Add(lblKaimeNoNaiyo(i))
                lblKaimeNoNaiyo(i).Parent = TabPageKaime

                lblKaimeKachishikiNaiyo(i) = New Label()
                lblKaimeKachishikiNaiyo(i).Name = "lblKaimeKachishikiNaiyo_" & i.ToString
                lblKaimeKachishikiNaiyo(i).Text = ""
                lblKaimeKachishikiNaiyo(i).TextAlign = ContentAlignment.MiddleCenter
                lblKaimeKachishikiNaiyo(i).Size = New Size(WIDTH_KAIME_KACHISHIKI, HEIGHT_KAIME_CELL)
                lblKaimeKachishikiNaiyo(i).Location = New Point(Left_Ticket_Kachishiki, Top)
                lblKaimeKachishikiNaiyo(i).ForeColor = FRCOLOR_KAIME_NAIYO
                lblKaimeKachishikiNaiyo(i).BackColor = BGCOLOR_KAIME_NAIYO
                lblKaimeKachishikiNaiyo(i).Font = New Font(FONT_FAMILY_KAIME_NAIYO, FONT_SIZE_KAIME_NAIYO, FONT_STYLE_KAIME_NAIYO)
                Me.Controls.Add(lblKaimeKachishikiNaiyo(i))
                lblKaimeKachishikiNaiyo(i).Parent = TabPageKaime

                lblKaimeKaimeNaiyo(i) = New Label()
                lblKaimeKaimeNaiyo(i).Name = "lblKaimeKaimeNaiyo_" & i.ToString
                lblKaimeKaimeNaiyo(i).Text = ""
                lblKaimeKaimeNaiyo(i).TextAlign = ContentAlignment.MiddleCenter
                lblKaimeKaimeNaiyo(i).Size = New Size(WIDTH_KAIME_KAIME, HEIGHT_KAIME_CELL)
                lblKaimeKaimeNaiyo(i).Location = New Point(Left_Ticket_Kaime, Top)
                lblKaimeKaimeNaiyo(i).ForeColor = FRCOLOR_KAIME_NAIYO
                lblKaimeKaimeNaiyo(i).BackColor = BGCOLOR_KAIME_NAIYO
                lblKaimeKaimeNaiyo(i).Font = New Font(FONT_FAMILY_KAIME_NAIYO, FONT_SIZE_KAIME_NAIYO, FONT_STYLE_KAIME_NAIYO)
                Me.Controls.Add(lblKaimeKaimeNaiyo(i))
                lblKaimeKaimeNaiyo(i).Parent = TabPageKaime

                lblKaimeKonyuOddsNaiyo(i) = New Label()
                lblKaimeKonyuOddsNaiyo(i).Name = "lblKaimeKonyuOddsNaiyo_" & i.ToString
                lblKaimeKonyuOddsNaiyo(i).Text = ""
                lblKaimeKonyuOddsNaiyo(i).TextAlign = ContentAlignment.MiddleRight
                lblKaimeKonyuOddsNaiyo(i).Size = New Size(WIDTH_KAIME_KONYU_ODDS, HEIGHT_KAIME_CELL)
                lblKaimeKonyuOddsNaiyo(i).Location = New Point(Left_Ticket_ChoseimaeKonyuOdds, Top)
                lblKaimeKonyuOddsNaiyo(i).ForeColor = FRCOLOR_KAIME_NAIYO
                lblKaimeKonyuOddsNaiyo(i).BackColor = BGCOLOR_KAIME_NAIYO
                lblKaimeKonyuOddsNaiyo(i).Font = New Font(FONT_FAMILY_KAIME_NAIYO, FONT_SIZE_KAIME_NAIYO, FONT_STYLE_KAIME_NAIYO)
                Me.Controls.Add(lblKaimeKonyuOddsNaiyo(i))
                lblKaimeKonyuOddsNaiyo(i).Parent = TabPageKaime

                lblKaimeSaishinOddsNaiyo(i) = New Label()
                lblKaimeSaishinOddsNaiyo(i).Name = "lblKaimeSaishinOddsNaiyo_" & i.ToString
                lblKaimeSaishinOddsNaiyo(i).Text = ""
                lblKaimeSaishinOddsNaiyo(i).TextAlign = ContentAlignment.MiddleRight
                lblKaimeSaishinOddsNaiyo(i).Size = New Size(WIDTH_KAIME_SAISHIN_ODDS, HEIGHT_KAIME_CELL)
                lblKaimeSaishinOddsNaiyo(i).Location = New Point(Left_Ticket_ZenKaimeKonyuOdds, Top)
                lblKaimeSaishinOddsNaiyo(i).ForeColor = FRCOLOR_KAIME_NAIYO
                lblKaimeSaishinOddsNaiyo(i).BackColor = BGCOLOR_KAIME_NAIYO
                lblKaimeSaishinOddsNaiyo(i).Font = New Font(FONT_FAMILY_KAIME_NAIYO, FONT_SIZE_KAIME_NAIYO, FONT_STYLE_KAIME_NAIYO)
                Me.Controls.Add(lblKaimeSaishinOddsNaiyo(i))
                lblKaimeSaishinOddsNaiyo(i).Parent = TabPageKaime

                lblKaimeOddsHendoNaiyo(i) = New Label()
                lblKaimeOddsHendoNaiyo(i).Name = "lblKaimeOddsHendoNaiyo_" & i.ToString
                lblKaimeOddsHendoNaiyo(i).Text = ""
                lblKaimeOddsHendoNaiyo(i).TextAlign = ContentAlignment.MiddleCenter
                lblKaimeOddsHendoNaiyo(i).Size = New Size(WIDTH_KAIME_ODDS_HENDO, HEIGHT_KAIME_CELL)
                lblKaimeOddsHendoNaiyo(i).Location = New Point(Left_Ticket_Odds_Hendo, Top)
                lblKaimeOddsHendoNaiyo(i).ForeColor = FRCOLOR_KAIME_NAIYO
                lblKaimeOddsHendoNaiyo(i).BackColor = BGCOLOR_KAIME_NAIYO
                lblKaimeOddsHendoNaiyo(i).Font = New Font(FONT_FAMILY_KAIME_NAIYO, FONT_SIZE_KAIME_NAIYO, FONT_STYLE_KAIME_NAIYO)
                Me.Controls.Add(lblKaimeOddsHendoNaiyo(i))
                lblKaimeOddsHendoNaiyo(i).Parent = TabPageKaime

                lblKaimeHaraimodoshiUnitNaiyo(i) = New Label()
                lblKaimeHaraimodoshiUnitNaiyo(i).Name = "lblKaimeHaraimodoshiUnitNaiyo_" & i.ToString
                lblKaimeHaraimodoshiUnitNaiyo(i).Text = ""
                lblKaimeHaraimodoshiUnitNaiyo(i).TextAlign = ContentAlignment.MiddleRight
                lblKaimeHaraimodoshiUnitNaiyo(i).Size = New Size(WIDTH_KAIME_HARAI_UNIT, HEIGHT_KAIME_CELL)
                lblKaimeHaraimodoshiUnitNaiyo(i).Location = New Point(Left_Ticket_HaraimodoshiTanka, Top)
                lblKaimeHaraimodoshiUnitNaiyo(i).ForeColor = FRCOLOR_KAIME_NAIYO
                lblKaimeHaraimodoshiUnitNaiyo(i).BackColor = BGCOLOR_KAIME_NAIYO
                lblKaimeHaraimodoshiUnitNaiyo(i).Font = New Font(FONT_FAMILY_KAIME_NAIYO, FONT_SIZE_KAIME_NAIYO, FONT_STYLE_KAIME_NAIYO)
                Me.Controls.Add(lblKaimeHaraimodoshiUnitNaiyo(i))
                lblKaimeHaraimodoshiUnitNaiyo(i).Parent = TabPageKaime

                lblKaimeKonyuKinNaiyo(i) = New Label()
                lblKaimeKonyuKinNaiyo(i).Name = "lblKaimeKonyuKinNaiyo_" & i.ToString
                lblKaimeKonyuKinNaiyo(i).Text = ""
                lblKaimeKonyuKinNaiyo(i).TextAlign = ContentAlignment.MiddleRight
                lblKaimeKonyuKinNaiyo(i).Size = New Size(WIDTH_KAIME_KONYUKIN, HEIGHT_KAIME_CELL)
                lblKaimeKonyuKinNaiyo(i).Location = New Point(Left_Ticket_KonyuKin, Top)
                lblKaimeKonyuKinNaiyo(i).ForeColor = FRCOLOR_KAIME_NAIYO
                lblKaimeKonyuKinNaiyo(i).BackColor = BGCOLOR_KAIME_NAIYO
                lblKaimeKonyuKinNaiyo(i).Font = New Font(FONT_FAMILY_KAIME_NAIYO, FONT_SIZE_KAIME_NAIYO, FONT_STYLE_KAIME_NAIYO)
                Me.Controls.Add(lblKaimeKonyuKinNaiyo(i))
                lblKaimeKonyuKinNaiyo(i).Parent = TabPageKaime

                lblKaimeHaraimodoshiNaiyo(i) = New Label()
                lblKaimeHaraimodoshiNaiyo(i).Name = "lblKaimeHaraimodoshiNaiyo_" & i.ToString
                lblKaimeHaraimodoshiNaiyo(i).Text = ""
                lblKaimeHaraimodoshiNaiyo(i).TextAlign = ContentAlignment.MiddleRight
                lblKaimeHaraimodoshiNaiyo(i).Size = New Size(WIDTH_KAIME_HARAI, HEIGHT_KAIME_CELL)
                lblKaimeHaraimodoshiNaiyo(i).Location = New Point(Left_Ticket_Haraimodoshi, Top)
                lblKaimeHaraimodoshiNaiyo(i).ForeColor = FRCOLOR_KAIME_NAIYO
                lblKaimeHaraimodoshiNaiyo(i).BackColor = BGCOLOR_KAIME_NAIYO
                lblKaimeHaraimodoshiNaiyo(i).Font = New Font(FONT_FAMILY_KAIME_NAIYO, FONT_SIZE_KAIME_NAIYO, FONT_STYLE_KAIME_NAIYO)
                Me.Controls.Add(lblKaimeHaraimodoshiNaiyo(i))
                lblKaimeHaraimodoshiNaiyo(i).Parent = TabPageKaime

            Next

            ' The scrollbar covers the header and all rows: top 6, height 1 + 25 + 18 × 30 = 566,
            ' so it ends at 572. Its Left is 2 plus the nine widths (522) plus ten intervals, 534,
            ' one pixel right of the last column's end at 533.
            With VScrollKaime

                .Top = OFFSET_KAIME_TOP + HEIGHT_KAIME_INTERVAL
                .Height = HEIGHT_KAIME_INTERVAL + HEIGHT_KAIME_TITLE_CELL + (HEIGHT_KAIME_INTERVAL + HEIGHT_KAIME_CELL) * CNT_KAIME_ROW
                .Left = OFFSET_KAIME_LEFT + WIDTH_KAIME_NO + WIDTH_KAIME_KACHISHIKI + WIDTH_KAIME_KAIME + WIDTH_KAIME_KONYU_ODDS + WIDTH_KAIME_ODDS_HENDO + WIDTH_KAIME_SAISHIN_ODDS + WIDTH_KAIME_KONYUKIN + WIDTH_KAIME_HARAI + WIDTH_KAIME_HARAI_UNIT + WIDTH_KAIME_INTERVAL * 10
                .SmallChange = 1
                ' With SmallChange 1 an arrow click moves one record, and with LargeChange equal
                ' to the row count a track click moves one full page.
                .LargeChange = CNT_KAIME_ROW

            End With

        Catch ex As Exception
            Call Exception_Shori(ex)
        Finally
            ' False resumes layout without forcing an immediate layout pass; all positions were
            ' set explicitly above.
            Me.ResumeLayout(False)
        End Try

    End Sub
    ''' <summary>
    ''' Places the odds tab. Seven designer option buttons fill the left column two rows each,
    ''' lblOddsKekka fills the rest of that column, and CNT_ODDS_ROW rows of six cell labels plus
    ''' VScrollOdds sit to the right. It also sets each option button's text from GetKachishikiMoji.
    ''' </summary>
    Private Sub SetGamen_layout_Odds()

        Try

            Dim i As Integer
            Dim Top As Integer
            Dim Top_1 As Integer
            Dim Top_2 As Integer
            Dim Top_3 As Integer
            Dim Top_4 As Integer
            Dim Top_5 As Integer
            Dim Top_6 As Integer
            Dim Top_7 As Integer
            Dim Top_8 As Integer
            Dim Left_Select As Integer
            Dim Left_No As Integer
            Dim Left_Kaime As Integer
            Dim Left_ChoseimaeKonyuOdds As Integer
            Dim Left_ZenKaimeKonyuOdds As Integer
            Dim Left_Odds_Hendo As Integer
            Dim Left_HaraimodoshiTanka As Integer

            Me.SuspendLayout()

            ' Each step is two rows of 18 pixels: Top_1 is 5 + 1 + 25 + 1 = 32, Top_2 is 68, Top_7
            ' is 248 and Top_8 is 284, which equals the top of data row 15 in the loop below.
            Top_1 = OFFSET_ODDS_TOP + HEIGHT_ODDS_INTERVAL + HEIGHT_ODDS_TITLE_CELL + HEIGHT_ODDS_INTERVAL
            Top_2 = Top_1 + (HEIGHT_ODDS_CELL + HEIGHT_ODDS_INTERVAL) * 2
            Top_3 = Top_2 + (HEIGHT_ODDS_CELL + HEIGHT_ODDS_INTERVAL) * 2
            Top_4 = Top_3 + (HEIGHT_ODDS_CELL + HEIGHT_ODDS_INTERVAL) * 2
            Top_5 = Top_4 + (HEIGHT_ODDS_CELL + HEIGHT_ODDS_INTERVAL) * 2
            Top_6 = Top_5 + (HEIGHT_ODDS_CELL + HEIGHT_ODDS_INTERVAL) * 2
            Top_7 = Top_6 + (HEIGHT_ODDS_CELL + HEIGHT_ODDS_INTERVAL) * 2
            Top_8 = Top_7 + (HEIGHT_ODDS_CELL + HEIGHT_ODDS_INTERVAL) * 2

            ' Columns start at 3, 74, 105, 166, 237, 308 and 326, and the last ends at 396; the
            ' latest-odds column again sits before the arrow column.
            Left_Select = OFFSET_ODDS_LEFT + WIDTH_ODDS_INTERVAL
            Left_No = Left_Select + WIDTH_ODDS_INTERVAL + WIDTH_ODDS_SELECT
            Left_Kaime = Left_No + WIDTH_ODDS_INTERVAL + WIDTH_ODDS_NO
            Left_ChoseimaeKonyuOdds = Left_Kaime + WIDTH_ODDS_INTERVAL + WIDTH_ODDS_KAIME
            Left_ZenKaimeKonyuOdds = Left_ChoseimaeKonyuOdds + WIDTH_ODDS_INTERVAL + WIDTH_ODDS_KONYU_ODDS
            Left_Odds_Hendo = Left_ZenKaimeKonyuOdds + WIDTH_ODDS_INTERVAL + WIDTH_ODDS_SAISHIN_ODDS
            Left_HaraimodoshiTanka = Left_Odds_Hendo + WIDTH_ODDS_INTERVAL + WIDTH_ODDS_ODDS_HENDO

            ' オッズ項目を作成する
            '================================================================================================================================================================================================
            Top = OFFSET_ODDS_TOP + HEIGHT_ODDS_INTERVAL

            lblOddsSelectTitle = New Label()
            lblOddsSelectTitle.Name = "lblOddsSelectTitle"
            lblOddsSelectTitle.Text = "賭式"
            lblOddsSelectTitle.TextAlign = ContentAlignment.MiddleCenter
            lblOddsSelectTitle.Size = New Size(WIDTH_ODDS_SELECT, HEIGHT_ODDS_TITLE_CELL)
            lblOddsSelectTitle.Location = New Point(Left_Select, Top) ' で指定(横、縦)
            lblOddsSelectTitle.ForeColor = FRCOLOR_KAIME_TITLE
            lblOddsSelectTitle.BackColor = BGCOLOR_KAIME_TITLE
            lblOddsSelectTitle.Font = New Font(FONT_FAMILY_ODDS_TITLE, FONT_SIZE_ODDS_TITLE, FONT_STYLE_ODDS_TITLE)
            Me.Controls.Add(lblOddsSelectTitle)
            lblOddsSelectTitle.Parent = TabPageOdds

            ' Height 17 × 2 + 1 = 35 spans two data rows and their gap, so each option button
            ' lines up with rows 1–2, 3–4 and so on up to 13–14.
            With optOdds1
                .Width = WIDTH_ODDS_SELECT
                .Height = HEIGHT_ODDS_CELL * 2 + HEIGHT_ODDS_INTERVAL
                .Top = Top_1
                .Left = Left_Select
            End With

            With optOdds2
                .Width = WIDTH_ODDS_SELECT
                .Height = HEIGHT_ODDS_CELL * 2 + HEIGHT_ODDS_INTERVAL
                .Top = Top_2
                .Left = Left_Select
            End With

            With optOdds3
                .Width = WIDTH_ODDS_SELECT
                .Height = HEIGHT_ODDS_CELL * 2 + HEIGHT_ODDS_INTERVAL
                .Top = Top_3
                .Left = Left_Select
            End With

            With optOdds4
                .Width = WIDTH_ODDS_SELECT
                .Height = HEIGHT_ODDS_CELL * 2 + HEIGHT_ODDS_INTERVAL
                .Top = Top_4
                .Left = Left_Select
            End With

            With optOdds5
                .Width = WIDTH_ODDS_SELECT
                .Height = HEIGHT_ODDS_CELL * 2 + HEIGHT_ODDS_INTERVAL
                .Top = Top_5
                .Left = Left_Select
            End With

            With optOdds6
                .Width = WIDTH_ODDS_SELECT
                .Height = HEIGHT_ODDS_CELL * 2 + HEIGHT_ODDS_INTERVAL
                .Top = Top_6
                .Left = Left_Select
            End With

            With optOdds7
                .Width = WIDTH_ODDS_SELECT
                .Height = HEIGHT_ODDS_CELL * 2 + HEIGHT_ODDS_INTERVAL
                .Top = Top_7
                .Left = Left_Select
            End With

            lblOddsKekka = New Label()
            lblOddsKekka.Name = "lblOddsKekka"
            lblOddsKekka.Text = ""
            lblOddsKekka.TextAlign = ContentAlignment.MiddleCenter
            ' Height 17 × (30 - 14) + 1 × (30 - 15) = 287 covers data rows 15 to 30: from Top_8 at
            ' 284 down to 571, the bottom of row 30.
            lblOddsKekka.Size = New Size(WIDTH_ODDS_SELECT, HEIGHT_ODDS_CELL * (CNT_ODDS_ROW - 14) + (HEIGHT_ODDS_INTERVAL * (CNT_ODDS_ROW - 15)))
            lblOddsKekka.Location = New Point(Left_Select, Top_8) ' で指定(横、縦)
            lblOddsKekka.ForeColor = FRCOLOR_KAIME_TITLE
            lblOddsKekka.BackColor = BGCOLOR_KAIME_TITLE
            lblOddsKekka.Font = New Font(FONT_FAMILY_ODDS_TITLE, FONT_SIZE_ODDS_TITLE, FONT_STYLE_ODDS_TITLE)
            Me.Controls.Add(lblOddsKekka)
            lblOddsKekka.Parent = TabPageOdds

            Top = OFFSET_ODDS_TOP + HEIGHT_ODDS_INTERVAL

            lblOddsNoTitle = New Label()
            lblOddsNoTitle.Name = "lblOddsNoTitle"
            lblOddsNoTitle.Text = "No"
            lblOddsNoTitle.TextAlign = ContentAlignment.MiddleCenter
            lblOddsNoTitle.Size = New Size(WIDTH_ODDS_NO, HEIGHT_ODDS_TITLE_CELL)
            lblOddsNoTitle.Location = New Point(Left_No, Top) ' で指定(横、縦)
            lblOddsNoTitle.ForeColor = FRCOLOR_ODDS_TITLE
            lblOddsNoTitle.BackColor = BGCOLOR_ODDS_TITLE
            lblOddsNoTitle.Font = New Font(FONT_FAMILY_ODDS_TITLE, FONT_SIZE_ODDS_TITLE, FONT_STYLE_ODDS_TITLE)
            Me.Controls.Add(lblOddsNoTitle)
            lblOddsNoTitle.Parent = TabPageOdds

            cmdOddsKaimeSort = New Button()
            cmdOddsKaimeSort.Name = "cmdOddsKaimeSort"
            cmdOddsKaimeSort.Text = "買目"
            cmdOddsKaimeSort.TextAlign = ContentAlignment.MiddleCenter
            cmdOddsKaimeSort.Size = New Size(WIDTH_ODDS_KAIME, HEIGHT_ODDS_TITLE_CELL)
            cmdOddsKaimeSort.Location = New Point(Left_Kaime, Top) ' で指定(横、縦)
            cmdOddsKaimeSort.UseVisualStyleBackColor = True
            cmdOddsKaimeSort.Font = New Font(FONT_FAMILY_ODDS_TITLE, FONT_SIZE_ODDS_TITLE, FONT_STYLE_ODDS_TITLE)
            Me.Controls.Add(cmdOddsKaimeSort)
            cmdOddsKaimeSort.Parent = TabPageOdds
            AddHandler cmdOddsKaimeSort.Click, AddressOf cmdOddsKaimeSort_Click 'クリックイベントの発生

            cmdOddsKonyuOddsSort = New Button()
            cmdOddsKonyuOddsSort.Name = "cmdOddsKonyuOddsSort"
            cmdOddsKonyuOddsSort.Text = "計算ｵｯｽﾞ"
            cmdOddsKonyuOddsSort.TextAlign = ContentAlignment.MiddleCenter
            cmdOddsKonyuOddsSort.Size = New Size(WIDTH_ODDS_KONYU_ODDS, HEIGHT_ODDS_TITLE_CELL)
            cmdOddsKonyuOddsSort.Location = New Point(Left_ChoseimaeKonyuOdds, Top) ' で指定(横、縦)
            cmdOddsKonyuOddsSort.UseVisualStyleBackColor = True
            cmdOddsKonyuOddsSort.Font = New Font(FONT_FAMILY_ODDS_TITLE, FONT_SIZE_ODDS_TITLE, FONT_STYLE_ODDS_TITLE)
            Me.Controls.Add(cmdOddsKonyuOddsSort)
            cmdOddsKonyuOddsSort.Parent = TabPageOdds
            AddHandler cmdOddsKonyuOddsSort.Click, AddressOf cmdOddsKonyuOddsSort_Click 'クリックイベントの発生

            cmdOddsSaishinOddsSort = New Button()
            cmdOddsSaishinOddsSort.Name = "cmdOddsSaishinOddsSort"
            cmdOddsSaishinOddsSort.Text = "最新ｵｯｽﾞ"
            cmdOddsSaishinOddsSort.TextAlign = ContentAlignment.MiddleCenter
            cmdOddsSaishinOddsSort.Size = New Size(WIDTH_ODDS_SAISHIN_ODDS, HEIGHT_ODDS_TITLE_CELL)
            cmdOddsSaishinOddsSort.Location = New Point(Left_ZenKaimeKonyuOdds, Top) ' で指定(横、縦)
            cmdOddsSaishinOddsSort.UseVisualStyleBackColor = True
            cmdOddsSaishinOddsSort.Font = New Font(FONT_FAMILY_ODDS_TITLE, FONT_SIZE_ODDS_TITLE, FONT_STYLE_ODDS_TITLE)
            Me.Controls.Add(cmdOddsSaishinOddsSort)
            cmdOddsSaishinOddsSort.Parent = TabPageOdds
            AddHandler cmdOddsSaishinOddsSort.Click, AddressOf cmdOddsSaishinOddsSort_Click 'クリックイベントの発生

            lblOddsOddsHendoTitle = New Label()
            lblOddsOddsHendoTitle.Name = "lblOddsOddsHendoTitle"
            lblOddsOddsHendoTitle.Text = "変"
            lblOddsOddsHendoTitle.TextAlign = ContentAlignment.MiddleCenter
            lblOddsOddsHendoTitle.Size = New Size(WIDTH_ODDS_ODDS_HENDO, HEIGHT_ODDS_TITLE_CELL)
            lblOddsOddsHendoTitle.Location = New Point(Left_Odds_Hendo, Top) ' で指定(横、縦)
            lblOddsOddsHendoTitle.ForeColor = FRCOLOR_ODDS_TITLE
            lblOddsOddsHendoTitle.BackColor = BGCOLOR_ODDS_TITLE
            lblOddsOddsHendoTitle.Font = New Font(FONT_FAMILY_ODDS_TITLE, FONT_SIZE_ODDS_TITLE, FONT_STYLE_ODDS_TITLE)
            Me.Controls.Add(lblOddsOddsHendoTitle)
            lblOddsOddsHendoTitle.Parent = TabPageOdds

            lblOddsHaraimodoshiUnitTitle = New Label()
            lblOddsHaraimodoshiUnitTitle.Name = "lblOddsHaraimodoshiUnitTitle"
            lblOddsHaraimodoshiUnitTitle.Text = "払戻単価"
            lblOddsHaraimodoshiUnitTitle.TextAlign = ContentAlignment.MiddleCenter
            lblOddsHaraimodoshiUnitTitle.Size = New Size(WIDTH_ODDS_HARAI_UNIT, HEIGHT_ODDS_TITLE_CELL)
            lblOddsHaraimodoshiUnitTitle.Location = New Point(Left_HaraimodoshiTanka, Top) ' で指定(横、縦)
            lblOddsHaraimodoshiUnitTitle.ForeColor = FRCOLOR_ODDS_TITLE
            lblOddsHaraimodoshiUnitTitle.BackColor = BGCOLOR_ODDS_TITLE
            lblOddsHaraimodoshiUnitTitle.Font = New Font(FONT_FAMILY_ODDS_TITLE, FONT_SIZE_ODDS_TITLE, FONT_STYLE_ODDS_TITLE)
            Me.Controls.Add(lblOddsHaraimodoshiUnitTitle)
            lblOddsHaraimodoshiUnitTitle.Parent = TabPageOdds

            ' Same 0-based sizing with index 0 unused as on the second tab; OddsSet indexes 1 to
            ' CNT_ODDS_ROW.
            ReDim lblOddsNoNaiyo(CNT_ODDS_ROW)
            ReDim lblOddsKaimeNaiyo(CNT_ODDS_ROW)
            ReDim lblOddsKonyuOddsNaiyo(CNT_ODDS_ROW)
            ReDim lblOddsSaishinOddsNaiyo(CNT_ODDS_ROW)
            ReDim lblOddsOddsHendoNaiyo(CNT_ODDS_ROW)
            ReDim lblOddsHaraimodoshiUnitNaiyo(CNT_ODDS_ROW)

            For i = 1 To CNT_ODDS_ROW

                ' Same formula as the second tab: row 1 at 32, each later row 18 pixels lower.
                Top = OFFSET_ODDS_TOP + (HEIGHT_ODDS_INTERVAL + HEIGHT_ODDS_TITLE_CELL) + (HEIGHT_ODDS_INTERVAL + HEIGHT_ODDS_CELL) * (i - 1) + HEIGHT_ODDS_INTERVAL

                lblOddsNoNaiyo(i) = New Label()
                lblOddsNoNaiyo(i).Name = "lblOddsNoNaiyo_" & i.ToString
                lblOddsNoNaiyo(i).Text = ""
                lblOddsNoNaiyo(i).TextAlign = ContentAlignment.MiddleCenter
                lblOddsNoNaiyo(i).Size = New Size(WIDTH_ODDS_NO, HEIGHT_ODDS_CELL)
                lblOddsNoNaiyo(i).Location = New Point(Left_No, Top)
                lblOddsNoNaiyo(i).ForeColor = FRCOLOR_ODDS_NAIYO
                lblOddsNoNaiyo(i).BackColor = BGCOLOR_ODDS_NAIYO
                lblOddsNoNaiyo(i).Font = New Font(FONT_FAMILY_ODDS_NAIYO, FONT_SIZE_ODDS_NAIYO, FONT_STYLE_ODDS_NAIYO)
                Me.Controls.Add(lblOddsNoNaiyo(i))
                lblOddsNoNaiyo(i).Parent = TabPageOdds

                lblOddsKaimeNaiyo(i) = New Label()
                lblOddsKaimeNaiyo(i).Name = "lblOddsKaimeNaiyo_" & i.ToString
                lblOddsKaimeNaiyo(i).Text = ""
                lblOddsKaimeNaiyo(i).TextAlign = ContentAlignment.MiddleCenter
                lblOddsKaimeNaiyo(i).Size = New Size(WIDTH_ODDS_KAIME, HEIGHT_ODDS_CELL)
                lblOddsKaimeNaiyo(i).Location = New Point(Left_Kaime, Top)
                lblOddsKaimeNaiyo(i).ForeColor = FRCOLOR_ODDS_NAIYO
                lblOddsKaimeNaiyo(i).BackColor = BGCOLOR_ODDS_NAIYO
                lblOddsKaimeNaiyo(i).Font = New Font(FONT_FAMILY_ODDS_NAIYO, FONT_SIZE_ODDS_NAIYO, FONT_STYLE_ODDS_NAIYO)
                Me.Controls.Add(lblOddsKaimeNaiyo(i))
                lblOddsKaimeNaiyo(i).Parent = TabPageOdds

                lblOddsKonyuOddsNaiyo(i) = New Label()
                lblOddsKonyuOddsNaiyo(i).Name = "lblOddsKonyuOddsNaiyo_" & i.ToString
                lblOddsKonyuOddsNaiyo(i).Text = ""
                lblOddsKonyuOddsNaiyo(i).TextAlign = ContentAlignment.MiddleRight
                lblOddsKonyuOddsNaiyo(i).Size = New Size(WIDTH_ODDS_KONYU_ODDS, HEIGHT_ODDS_CELL)
                lblOddsKonyuOddsNaiyo(i).Location = New Point(Left_ChoseimaeKonyuOdds, Top)
                lblOddsKonyuOddsNaiyo(i).ForeColor = FRCOLOR_ODDS_NAIYO
                lblOddsKonyuOddsNaiyo(i).BackColor = BGCOLOR_ODDS_NAIYO
                lblOddsKonyuOddsNaiyo(i).Font = New Font(FONT_FAMILY_ODDS_NAIYO, FONT_SIZE_ODDS_NAIYO, FONT_STYLE_ODDS_NAIYO)
                Me.Controls.Add(lblOddsKonyuOddsNaiyo(i))
                lblOddsKonyuOddsNaiyo(i).Parent = TabPageOdds

                lblOddsSaishinOddsNaiyo(i) = New Label()
                lblOddsSaishinOddsNaiyo(i).Name = "lblOddsSaishinOddsNaiyo_" & i.ToString
                lblOddsSaishinOddsNaiyo(i).Text = ""
                lblOddsSaishinOddsNaiyo(i).TextAlign = ContentAlignment.MiddleRight
                lblOddsSaishinOddsNaiyo(i).Size = New Size(WIDTH_ODDS_SAISHIN_ODDS, HEIGHT_ODDS_CELL)
                lblOddsSaishinOddsNaiyo(i).Location = New Point(Left_ZenKaimeKonyuOdds, Top)
                lblOddsSaishinOddsNaiyo(i).ForeColor = FRCOLOR_ODDS_NAIYO
                lblOddsSaishinOddsNaiyo(i).BackColor = BGCOLOR_ODDS_NAIYO
                lblOddsSaishinOddsNaiyo(i).Font = New Font(FONT_FAMILY_ODDS_NAIYO, FONT_SIZE_ODDS_NAIYO, FONT_STYLE_ODDS_NAIYO)
                Me.Controls.Add(lblOddsSaishinOddsNaiyo(i))
                lblOddsSaishinOddsNaiyo(i).Parent = TabPageOdds

                lblOddsOddsHendoNaiyo(i) = New Label()
                lblOddsOddsHendoNaiyo(i).Name = "lblOddsOddsHendoNaiyo_" & i.ToString
                lblOddsOddsHendoNaiyo(i).Text = ""
                lblOddsOddsHendoNaiyo(i).TextAlign = ContentAlignment.MiddleCenter
                lblOddsOddsHendoNaiyo(i).Size = New Size(WIDTH_ODDS_ODDS_HENDO, HEIGHT_ODDS_CELL)
                lblOddsOddsHendoNaiyo(i).Location = New Point(Left_Odds_Hendo, Top)
                lblOddsOddsHendoNaiyo(i).ForeColor = FRCOLOR_ODDS_NAIYO
                lblOddsOddsHendoNaiyo(i).BackColor = BGCOLOR_ODDS_NAIYO
                lblOddsOddsHendoNaiyo(i).Font = New Font(FONT_FAMILY_ODDS_NAIYO, FONT_SIZE_ODDS_NAIYO, FONT_STYLE_ODDS_NAIYO)
                Me.Controls.Add(lblOddsOddsHendoNaiyo(i))
                lblOddsOddsHendoNaiyo(i).Parent = TabPageOdds

                lblOddsHaraimodoshiUnitNaiyo(i) = New Label()
                lblOddsHaraimodoshiUnitNaiyo(i).Name = "lblOddsHaraimodoshiUnitNaiyo_" & i.ToString
                lblOddsHaraimodoshiUnitNaiyo(i).Text = ""
                lblOddsHaraimodoshiUnitNaiyo(i).TextAlign = ContentAlignment.MiddleRight
                lblOddsHaraimodoshiUnitNaiyo(i).Size = New Size(WIDTH_ODDS_HARAI_UNIT, HEIGHT_ODDS_CELL)
                lblOddsHaraimodoshiUnitNaiyo(i).Location = New Point(Left_HaraimodoshiTanka, Top)
                lblOddsHaraimodoshiUnitNaiyo(i).ForeColor = FRCOLOR_ODDS_NAIYO
                lblOddsHaraimodoshiUnitNaiyo(i).BackColor = BGCOLOR_ODDS_NAIYO
                lblOddsHaraimodoshiUnitNaiyo(i).Font = New Font(FONT_FAMILY_ODDS_NAIYO, FONT_SIZE_ODDS_NAIYO, FONT_STYLE_ODDS_NAIYO)
                Me.Controls.Add(lblOddsHaraimodoshiUnitNaiyo(i))
                lblOddsHaraimodoshiUnitNaiyo(i).Parent = TabPageOdds

            Next

            ' Top 6, height 25 + 17 × 30 + 30 = 565 so it ends at 571, and Left 389 + 8 = 397,
            ' just right of the last column's end at 396; unlike the second tab, the width is set
            ' explicitly.
            With VScrollOdds
                .Top = OFFSET_ODDS_TOP + HEIGHT_ODDS_INTERVAL
                .Left = OFFSET_ODDS_LEFT + WIDTH_ODDS_SELECT + WIDTH_ODDS_NO + WIDTH_ODDS_KAIME + WIDTH_ODDS_KONYU_ODDS + WIDTH_ODDS_SAISHIN_ODDS + WIDTH_ODDS_ODDS_HENDO + WIDTH_ODDS_HARAI_UNIT + WIDTH_ODDS_INTERVAL * 8
                .Height = HEIGHT_ODDS_TITLE_CELL + HEIGHT_ODDS_CELL * CNT_ODDS_ROW + HEIGHT_ODDS_INTERVAL * CNT_ODDS_ROW
                .Width = WIDTH_ODDS_SCROLL
                .SmallChange = 1
                .LargeChange = CNT_ODDS_ROW
            End With

            ' Option texts come from the same GetKachishikiMoji(1..7) call that ReadRaceInfo uses
            ' for the list view headers, so the two stay consistent.
            optOdds1.Text = AppProgramAdmin.BoatRaceInfo.GetKachishikiMoji(1)
            optOdds2.Text = AppProgramAdmin.BoatRaceInfo.GetKachishikiMoji(2)
            optOdds3.Text = AppProgramAdmin.BoatRaceInfo.GetKachishikiMoji(3)
            optOdds4.Text = AppProgramAdmin.BoatRaceInfo.GetKachishikiMoji(4)
            optOdds5.Text = AppProgramAdmin.BoatRaceInfo.GetKachishikiMoji(5)
            optOdds6.Text = AppProgramAdmin.BoatRaceInfo.GetKachishikiMoji(6)
            optOdds7.Text = AppProgramAdmin.BoatRaceInfo.GetKachishikiMoji(7)

        Catch ex As Exception
            Call Exception_Shori(ex)
        Finally
            Me.ResumeLayout(False)
        End Try

    End Sub

    ''' <summary>
    ''' Repaints the visible odds page exactly as SetKaime does for the second tab: row i shows
    ''' record VScrollOdds.Value + i, rows past UBound(_Odds) are blanked, and color and arrow rules
    ''' are reapplied on every call.
    ''' </summary>
    Private Sub OddsSet()

        Try

            Dim i As Integer
            Dim IDX As Integer

            ' An upper bound of 0 means no odds records and a range of 0; otherwise the largest
            ' offset is UBound - 1.
            If UBound(_Odds) = 0 Then
                VScrollOdds.Maximum = 0
            Else
                VScrollOdds.Maximum = UBound(_Odds) - 1
            End If

            For i = 1 To CNT_ODDS_ROW

                ' For example Value 10 puts record 11 on row 1; the No column shows this position,
                ' which changes after a sort.
                IDX = VScrollOdds.Value + i

                If IDX <= UBound(_Odds) Then
                    lblOddsNoNaiyo(i).Text = IDX.ToString
                    lblOddsKaimeNaiyo(i).Text = _Odds(IDX).kaime
                    lblOddsKonyuOddsNaiyo(i).Text = Format(_Odds(IDX).konyuOdds, "0.0")
                    ' The arrow compares konyuOdds with odds; equal values show "-" with no image.
                    If _Odds(IDX).konyuOdds < _Odds(IDX).odds Then
                        lblOddsOddsHendoNaiyo(i).Text = ""
                        lblOddsOddsHendoNaiyo(i).BackgroundImage = My.Resources.UP
                    ElseIf _Odds(IDX).konyuOdds > _Odds(IDX).odds Then
                        lblOddsOddsHendoNaiyo(i).Text = ""
                        lblOddsOddsHendoNaiyo(i).BackgroundImage = My.Resources.DOWN
                    Else
                        lblOddsOddsHendoNaiyo(i).Text = "-"
                        lblOddsOddsHendoNaiyo(i).BackgroundImage = Nothing
                    End If
                    lblOddsSaishinOddsNaiyo(i).Text = Format(_Odds(IDX).odds, "0.0")
                    lblOddsHaraimodoshiUnitNaiyo(i).Text = Format(_Odds(IDX).haraimodoshiUnit, "#,#")

                    ' Same three-way rule as SetKaime: zero haraimodoshiUnit gives black, henkan
                    ' "0" gives red, otherwise blue; "#,#" leaves a zero unit cell empty.
                    If _Odds(IDX).haraimodoshiUnit = 0 Then

                        lblOddsNoNaiyo(i).ForeColor = Color.Black
                        lblOddsKaimeNaiyo(i).ForeColor = Color.Black
                        lblOddsKonyuOddsNaiyo(i).ForeColor = Color.Black
                        lblOddsOddsHendoNaiyo(i).ForeColor = Color.Black
                        lblOddsSaishinOddsNaiyo(i).ForeColor = Color.Black
                        lblOddsHaraimodoshiUnitNaiyo(i).ForeColor = Color.Black

                        lblOddsNoNaiyo(i).BackColor = BGCOLOR_ODDS_NAIYO
                        lblOddsKaimeNaiyo(i).BackColor = BGCOLOR_ODDS_NAIYO
                        lblOddsKonyuOddsNaiyo(i).BackColor = BGCOLOR_ODDS_NAIYO
                        lblOddsSaishinOddsNaiyo(i).BackColor = BGCOLOR_ODDS_NAIYO
                        lblOddsOddsHendoNaiyo(i).BackColor = BGCOLOR_ODDS_NAIYO
                        lblOddsHaraimodoshiUnitNaiyo(i).BackColor = BGCOLOR_ODDS_NAIYO

                    ElseIf _Odds(IDX).henkan = "0" Then

                        lblOddsNoNaiyo(i).ForeColor = Color.Red
                        lblOddsKaimeNaiyo(i).ForeColor = Color.Red
                        lblOddsKonyuOddsNaiyo(i).ForeColor = Color.Red
                        lblOddsOddsHendoNaiyo(i).ForeColor = Color.Red
                        lblOddsSaishinOddsNaiyo(i).ForeColor = Color.Red
                        lblOddsHaraimodoshiUnitNaiyo(i).ForeColor = Color.Red

                        lblOddsNoNaiyo(i).BackColor = BGCOLOR_ODDS_NAIYO
                        lblOddsKaimeNaiyo(i).BackColor = BGCOLOR_ODDS_NAIYO
                        lblOddsKonyuOddsNaiyo(i).BackColor = BGCOLOR_ODDS_NAIYO
                        lblOddsSaishinOddsNaiyo(i).BackColor = BGCOLOR_ODDS_NAIYO
                        lblOddsOddsHendoNaiyo(i).BackColor = BGCOLOR_ODDS_NAIYO
                        lblOddsHaraimodoshiUnitNaiyo(i).BackColor = BGCOLOR_ODDS_NAIYO

                    Else
                        lblOddsNoNaiyo(i).ForeColor = Color.Blue
                        lblOddsKaimeNaiyo(i).ForeColor = Color.Blue
                        lblOddsKonyuOddsNaiyo(i).ForeColor = Color.Blue
                        lblOddsOddsHendoNaiyo(i).ForeColor = Color.Blue
                        lblOddsSaishinOddsNaiyo(i).ForeColor = Color.Blue
                        lblOddsHaraimodoshiUnitNaiyo(i).ForeColor = Color.Blue

                        lblOddsNoNaiyo(i).BackColor = BGCOLOR_ODDS_NAIYO
                        lblOddsKaimeNaiyo(i).BackColor = BGCOLOR_ODDS_NAIYO
                        lblOddsKonyuOddsNaiyo(i).BackColor = BGCOLOR_ODDS_NAIYO
                        lblOddsSaishinOddsNaiyo(i).BackColor = BGCOLOR_ODDS_NAIYO
                        lblOddsOddsHendoNaiyo(i).BackColor = BGCOLOR_ODDS_NAIYO
                        lblOddsHaraimodoshiUnitNaiyo(i).BackColor = BGCOLOR_ODDS_NAIYO
                    End If
                Else
                    ' Blank rows drop the arrow image and reset colors so nothing carries over
                    ' from the previous page.
                    lblOddsNoNaiyo(i).Text = ""
                    lblOddsKaimeNaiyo(i).Text = ""
                    lblOddsKonyuOddsNaiyo(i).Text = ""
                    lblOddsSaishinOddsNaiyo(i).Text = ""
                    lblOddsOddsHendoNaiyo(i).Text = ""
                    lblOddsOddsHendoNaiyo(i).BackgroundImage = Nothing
                    lblOddsHaraimodoshiUnitNaiyo(i).Text = ""

                    lblOddsNoNaiyo(i).ForeColor = Color.Black
                    lblOddsKaimeNaiyo(i).ForeColor = Color.Black
                    lblOddsKonyuOddsNaiyo(i).ForeColor = Color.Black
                    lblOddsOddsHendoNaiyo(i).ForeColor = Color.Black
                    lblOddsSaishinOddsNaiyo(i).ForeColor = Color.Black
                    lblOddsHaraimodoshiUnitNaiyo(i).ForeColor = Color.Black

                    lblOddsNoNaiyo(i).BackColor = BGCOLOR_ODDS_NAIYO
                    lblOddsKaimeNaiyo(i).BackColor = BGCOLOR_ODDS_NAIYO
                    lblOddsKonyuOddsNaiyo(i).BackColor = BGCOLOR_ODDS_NAIYO
                    lblOddsSaishinOddsNaiyo(i).BackColor = BGCOLOR_ODDS_NAIYO
                    lblOddsOddsHendoNaiyo(i).BackColor = BGCOLOR_ODDS_NAIYO
                    lblOddsHaraimodoshiUnitNaiyo(i).BackColor = BGCOLOR_ODDS_NAIYO
                End If
            Next

        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' CheckedChanged also fires when this button is unchecked by another one being chosen; the
    ''' Checked test ignores that case so only the newly chosen button loads data.
    ''' </summary>
    Private Sub optOdds1_CheckedChanged(sender As Object, e As EventArgs) Handles optOdds1.CheckedChanged
        Try
            If optOdds1.Checked = True Then
                ' Loads the odds for option 1 with a fifth argument of 0 and replaces the whole
                ' array, discarding any earlier sort order.
                _Odds = DBAccess.GetOddsInfo(_Kaisaibi, _KaijyoNo, _RaceNo, 1, 0)
                ' The scroll offset is reset before repainting, because an offset kept from a
                ' longer list could put every row past the new array's end.
                VScrollOdds.Value = 0
                Call OddsSet()
                ' Saves the choice only after loading and painting succeeded; the constructor
                ' reads this value back on the next open.
                RegistryCom.SaveCurrentUserRegistry(REG_ODDS_HYO_SUBKEY, "Kachishiki", "1")
            End If
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same as the option 1 handler, with 2 passed to GetOddsInfo and saved to the registry.
    ''' </summary>
    Private Sub optOdds2_CheckedChanged(sender As Object, e As EventArgs) Handles optOdds2.CheckedChanged
        Try
            If optOdds2.Checked = True Then
                _Odds = DBAccess.GetOddsInfo(_Kaisaibi, _KaijyoNo, _RaceNo, 2, 0)
                VScrollOdds.Value = 0
                Call OddsSet()
                RegistryCom.SaveCurrentUserRegistry(REG_ODDS_HYO_SUBKEY, "Kachishiki", "2")
            End If
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same as the option 1 handler, with 3 passed and saved.
    ''' </summary>
    Private Sub optOdds3_CheckedChanged(sender As Object, e As EventArgs) Handles optOdds3.CheckedChanged
        Try
            If optOdds3.Checked = True Then
                _Odds = DBAccess.GetOddsInfo(_Kaisaibi, _KaijyoNo, _RaceNo, 3, 0)
                VScrollOdds.Value = 0
                Call OddsSet()
                RegistryCom.SaveCurrentUserRegistry(REG_ODDS_HYO_SUBKEY, "Kachishiki", "3")
            End If
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same as the option 1 handler, with 4 passed and saved.
    ''' </summary>
    Private Sub optOdds4_CheckedChanged(sender As Object, e As EventArgs) Handles optOdds4.CheckedChanged
        Try
            If optOdds4.Checked = True Then
                _Odds = DBAccess.GetOddsInfo(_Kaisaibi, _KaijyoNo, _RaceNo, 4, 0)
                VScrollOdds.Value = 0
                Call OddsSet()
                RegistryCom.SaveCurrentUserRegistry(REG_ODDS_HYO_SUBKEY, "Kachishiki", "4")
            End If
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same as the option 1 handler, with 5 passed and saved.
    ''' </summary>
    Private Sub optOdds5_CheckedChanged(sender As Object, e As EventArgs) Handles optOdds5.CheckedChanged
        Try
            If optOdds5.Checked = True Then
                _Odds = DBAccess.GetOddsInfo(_Kaisaibi, _KaijyoNo, _RaceNo, 5, 0)
                VScrollOdds.Value = 0
                Call OddsSet()
                RegistryCom.SaveCurrentUserRegistry(REG_ODDS_HYO_SUBKEY, "Kachishiki", "5")
            End If
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same as the option 1 handler, with 6 passed and saved.
    ''' </summary>
    Private Sub optOdds6_CheckedChanged(sender As Object, e As EventArgs) Handles optOdds6.CheckedChanged
        Try
            If optOdds6.Checked = True Then
                _Odds = DBAccess.GetOddsInfo(_Kaisaibi, _KaijyoNo, _RaceNo, 6, 0)
                VScrollOdds.Value = 0
                Call OddsSet()
                RegistryCom.SaveCurrentUserRegistry(REG_ODDS_HYO_SUBKEY, "Kachishiki", "6")
            End If
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same as the option 1 handler, with 7 passed and saved.
    ''' </summary>
    Private Sub optOdds7_CheckedChanged(sender As Object, e As EventArgs) Handles optOdds7.CheckedChanged
        Try
            If optOdds7.Checked = True Then
                _Odds = DBAccess.GetOddsInfo(_Kaisaibi, _KaijyoNo, _RaceNo, 7, 0)
                VScrollOdds.Value = 0
                Call OddsSet()
                RegistryCom.SaveCurrentUserRegistry(REG_ODDS_HYO_SUBKEY, "Kachishiki", "7")
            End If
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Stores NewValue before repainting because OddsSet reads VScrollOdds.Value, which the
    ''' scrollbar has not yet updated when this event runs.
    ''' </summary>
    Private Sub VScrollOdds_Scroll(sender As Object, e As ScrollEventArgs) Handles VScrollOdds.Scroll
        Try
            VScrollOdds.Value = e.NewValue
            Call OddsSet()
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sorts _Odds ascending by kaime in place with a bubble sort over indexes 1 to UBound, leaving
    ''' element 0 where it is, then repaints.
    ''' </summary>
    Private Sub cmdOddsKaimeSort_Click(sender As Object, e As EventArgs)

        Try

            Dim i As Integer
            Dim j As Integer
            Dim sw As OddsCom.OddsStruct

            For i = 1 To UBound(_Odds)
                For j = 1 To UBound(_Odds) - i
                    ' Swaps only on strictly greater, so records with equal kaime keep their
                    ' relative order. After pass i, the last i positions already hold the largest
                    ' values, which is why the inner bound shrinks by i.
                    If _Odds(j).kaime > _Odds(j + 1).kaime Then
                        sw = _Odds(j)
                        _Odds(j) = _Odds(j + 1)
                        _Odds(j + 1) = sw
                    End If
                Next j
            Next i

            ' The scroll offset is kept, so the page shows the same positions in the new order
            ' rather than jumping back to the top.
            Call OddsSet()

        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Same bubble sort keyed on konyuOdds. For example 3.5, 1.2, 8.0 becomes 1.2, 3.5, 8.0 after
    ''' the first pass, and later passes change nothing.
    ''' </summary>
    Private Sub cmdOddsKonyuOddsSort_Click(sender As Object, e As EventArgs)

        Try

            Dim i As Integer
            Dim j As Integer
            Dim sw As OddsCom.OddsStruct

            For i = 1 To UBound(_Odds)
                For j = 1 To UBound(_Odds) - i
                    If _Odds(j).konyuOdds > _Odds(j + 1).konyuOdds Then
                        sw = _Odds(j)
                        _Odds(j) = _Odds(j + 1)
                        _Odds(j + 1) = sw
                    End If
                Next j
            Next i

            Call OddsSet()

        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Same bubble sort keyed on odds, ascending, stable for equal values, with the scroll offset
    ''' kept.
    ''' </summary>
    Private Sub cmdOddsSaishinOddsSort_Click(sender As Object, e As EventArgs)

        Try

            Dim i As Integer
            Dim j As Integer
            Dim sw As OddsCom.OddsStruct

            For i = 1 To UBound(_Odds)
                For j = 1 To UBound(_Odds) - i
                    If _Odds(j).odds > _Odds(j + 1).odds Then
                        sw = _Odds(j)
                        _Odds(j) = _Odds(j + 1)
                        _Odds(j + 1) = sw
                    End If
                Next j
            Next i

            Call OddsSet()

        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Closes this form only; all data lives in the form's fields.
    ''' </summary>
    Private Sub ToolStripButtonClose_Click(sender As Object, e As EventArgs) Handles ToolStripButtonClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Passes the three keys to BoatRaceOfficialWeb.ShussoHyoNavigate.
    ''' </summary>
    Private Sub ToolStripButtonShussoHyo_Click(sender As Object, e As EventArgs) Handles ToolStripButtonShussoHyo.Click
        Try
            BoatRaceOfficialWeb.ShussoHyoNavigate(_Kaisaibi, _KaijyoNo, _RaceNo)
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Passes the three keys to BoatRaceOfficialWeb.OddsHyoNavigate.
    ''' </summary>
    Private Sub ToolStripButtonOddsHyo_Click(sender As Object, e As EventArgs) Handles ToolStripButtonOddsHyo.Click
        Try
            BoatRaceOfficialWeb.OddsHyoNavigate(_Kaisaibi, _KaijyoNo, _RaceNo)
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Passes the three keys to BoatRaceOfficialWeb.KekkaHyoNavigate.
    ''' </summary>
    Private Sub ToolStripButtonKekkaHyo_Click(sender As Object, e As EventArgs) Handles ToolStripButtonKekkaHyo.Click
        Try
            BoatRaceOfficialWeb.KekkaHyoNavigate(_Kaisaibi, _KaijyoNo, _RaceNo)
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Passes this form and only _KaijyoNo to BoatCastForm.LiveOpen; the date and race number are
    ''' not passed.
    ''' </summary>
    Private Sub ToolStripButtonLive_Click(sender As Object, e As EventArgs) Handles ToolStripButtonLive.Click
        Try
            BoatCastForm.LiveOpen(Me, _KaijyoNo)
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the odds sorts, sorting is delegated: GetSortKaime receives a key code and the
    ''' current array and returns the array to display; the code 1 goes with the 買目 button.
    ''' </summary>
    Private Sub cmdKaimeKaimeSort_Click(sender As Object, e As EventArgs)

        Try
            ' The returned array replaces _Kaime and SetKaime repaints at the current scroll
            ' offset. SetTotal is not called again, so the status strip is left as it is.
            _Kaime = AppProgramAdmin.KaimeCom.GetSortKaime(1, _Kaime)
            Call SetKaime()

        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Key code 2 is sent to GetSortKaime for the 計算ｵｯｽﾞ button; the scroll position is kept.
    ''' </summary>
    Private Sub cmdKaimeKonyuOddsSort_Click(sender As Object, e As EventArgs)

        Try
            _Kaime = AppProgramAdmin.KaimeCom.GetSortKaime(2, _Kaime)
            Call SetKaime()

        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Key code 3 is sent to GetSortKaime for the 最新ｵｯｽﾞ button; the scroll position is kept.
    ''' </summary>
    Private Sub cmdKaimeSaishinOddsSort_Click(sender As Object, e As EventArgs)

        Try
            _Kaime = AppProgramAdmin.KaimeCom.GetSortKaime(3, _Kaime)
            Call SetKaime()

        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub
End Class
