' Handles the date and mode controls of the main window's toolbar. In the single-day modes the
' user picks a race day into _Kaisaibi, and in the period mode a from/to range into _KaisaibiF and
' _KaisaibiT. Each date change follows the same steps: await a fetch of any missing data, call
' ReadKaisaiJyo, then derive _Kikan with GetKikan and _MaxYoseiki with GetMaxYoseiki. When that
' maximum is 0, the period from GetBFKikan is used instead. The period path saves the range to the
' registry and calls InitAllKaijyoOpen. The handlers are Async Sub, so control returns to the UI
' at each Await, while the Try blocks still catch exceptions thrown after it.
Imports ValtaLio.Const_GalteNor

Partial Friend Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds one entrant's row of the race-entry table. The display values are kept as strings, the
    ''' ability values A and B as Decimal, and the rank of each compared measure as Integer.
    ''' </summary>
    Private Structure ShussoHyoInfoStruct
        ''' <summary>登録番号</summary>
        Public torokuBango As String
        ''' <summary>注目</summary>
        Public chumoku As String
        ''' <summary>選手名</summary>
        Public senshuMei As String
        ''' <summary>級別</summary>
        Public kyubetsu As String
        ''' <summary>性別</summary>
        Public sex As String
        ''' <summary>年齢</summary>
        Public nenrei As String
        ''' <summary>体重</summary>
        Public taijyu As String
        ''' <summary>出身</summary>
        Public shusshin As String
        ''' <summary>予想記者</summary>
        Public yoseiki As String
        ''' <summary>勝率(全国 級別死守率)</summary>
        Public zenkokuKibShoRitsu As String
        ''' <summary>勝率(全国 勝率)</summary>
        Public zenkokuShoritsu As String
        ''' <summary>勝率(全国 2連対率)</summary>
        Public zenkoku2ritsu As String
        ''' <summary>勝率(当地 勝率)</summary>
        Public tochiShoritsu As String
        ''' <summary>勝率(当地 2連対率)</summary>
        Public tochi2ritsu As String
        ''' <summary>No(モーター)</summary>
        Public motorbango As String
        ''' <summary>No(モーター 2連対率)</summary>
        Public motor2ritsu As String
        ''' <summary>No(ボート)</summary>
        Public boatbango As String
        ''' <summary>No(ボート 2連対率)</summary>
        Public boat2ritsu As String
        ''' <summary>能力指数(値)</summary>
        Public noryokuShisu As String
        ''' <summary>スタートタイミング</summary>
        Public starttiming As String
        ''' <summary>近況成績(節)</summary>
        Public konSetsu11 As String
        ''' <summary>近況成績(節)</summary>
        Public konSetsu12 As String
        ''' <summary>近況成績(節)</summary>
        Public konSetsu21 As String
        ''' <summary>近況成績(節)</summary>
        Public konSetsu22 As String
        ''' <summary>近況成績(節)</summary>
        Public konSetsu31 As String
        ''' <summary>近況成績(節)</summary>
        Public konSetsu32 As String
        ''' <summary>近況成績(節)</summary>
        Public konSetsu41 As String
        ''' <summary>近況成績(節)</summary>
        Public konSetsu42 As String
        ''' <summary>近況成績(節)</summary>
        Public konSetsu51 As String
        ''' <summary>近況成績(節)</summary>
        Public konSetsu52 As String
        ''' <summary>近況成績(節)</summary>
        Public konSetsu61 As String
        ''' <summary>近況成績(節)</summary>
        Public konSetsu62 As String
        ''' <summary>早見</summary>
        Public hayami As String

        ''' <summary>能力値Ａ</summary>
        Public noryokuChiA As Decimal

        '' 順位    
        ''' <summary>勝率(全国 級別死守率)</summary>
        Public kinkyoZenkokuShoritsuJyuni As Integer
        ''' <summary>勝率(全国 勝率)</summary>
        Public kibetsuZenkokuShoritsuJyuni As Integer
        ''' <summary>能力指数(値)</summary>
        Public noryokuShisuJyuni As Integer
        ''' <summary>能力値Ａ</summary>
        Public noryokuChiAJyuni As Integer
        ''' <summary>スタートタイミング</summary>
        Public starttimingJyuni As Integer

        ''' <summary>能力値Ｂ</summary>
        Public noryokuChiB As Decimal
        ''' <summary>能力値Ｂ</summary>
        Public noryokuChiBJyuni As Integer

        ''' <summary>モーター2率</summary>
        Public motor2ritsuJyuni As Integer
        ''' <summary>ボート2率</summary>
        Public boat2ritsuJyuni As Integer

    End Structure

    ''' <summary>「日付」ボタン押下時</summary>
    Private Async Sub ToolStripButtonDate_Click(sender As Object, e As EventArgs) Handles ToolStripButtonDate.Click
        Try

            Dim selectMode As Integer
            ' The combo's SelectedIndex is compared directly with the AutoMode constants; any
            ' index that matches no Case leaves this click with no effect.
            selectMode = ToolStripComboBoxAutoMode.SelectedIndex

            Select Case selectMode
                Case Const_GalteNor.CtrlInteger.AutoMode.ManualKaizyoAuto,
                     Const_GalteNor.CtrlInteger.AutoMode.ManualKikanAuto
                    ' The dialog opens with the current _Kaisaibi, and the result is read only
                    ' when it returns OK.
                    Using sckbf As New SelectKaisaibiForm(_Kaisaibi)
                        Dim dRtn As DialogResult = sckbf.ShowDialog(Me)
                        If dRtn = Windows.Forms.DialogResult.OK Then
                            Dim ret_kaisaibi As String
                            ret_kaisaibi = sckbf.GetKaisaiDate
                            ' An empty date from the dialog is treated as nothing chosen, so no
                            ' state changes.
                            If ret_kaisaibi = "" Then
                                ' キャンセルボタン押下時
                            Else
                                ' Picking the same date leaves the Select at once, so no data is
                                ' fetched and nothing is recomputed.
                                If _Kaisaibi = ret_kaisaibi Then
                                    Exit Select
                                End If
                                _Kaisaibi = ret_kaisaibi
                                ' Mid$ takes characters 1–4, 5–6 and 7–8 as year, month and day,
                                ' so _Kaisaibi is expected to be an eight-digit yyyyMMdd string.
                                ToolStripButtonDate.Text = Mid$(_Kaisaibi, 1, 4) & "年" & Mid$(_Kaisaibi, 5, 2) & "月" & Mid$(_Kaisaibi, 7, 2) & "日"

                                '■■■空のファンデックテーブルがあれば取得■■■
                                Await ConfirmData(_Kaisaibi)

                                '改催場情報をセット
                                Call ReadKaisaiJyo(_Kaisaibi)
                                ' _Kikan is recomputed here, after ReadKaisaiJyo and the awaited
                                ' fetch, so it reflects the newly chosen date.
                                _Kikan = GetKikan(_Kaisaibi)
                                _MaxYoseiki = GetMaxYoseiki(_Kikan)
                                ' A zero maximum for the date's own period makes the code switch
                                ' _Kikan to GetBFKikan's period and recompute the maximum from it.
                                If _MaxYoseiki = 0 Then
                                    _Kikan = GetBFKikan(_Kaisaibi)
                                    _MaxYoseiki = GetMaxYoseiki(_Kikan)
                                End If

                            End If
                        End If
                    End Using
                Case Const_GalteNor.CtrlInteger.AutoMode.ManualKikanOpen
                    ' The range dialog opens with the current from/to dates, and nothing changes
                    ' unless it returns OK.
                    Using skiokf As New SelectKaisaibiKikanForm(_KaisaibiF, _KaisaibiT)
                        Dim dRtn As DialogResult = skiokf.ShowDialog(Me)
                        If dRtn = Windows.Forms.DialogResult.OK Then

                            '期間をセット
                            _KaisaibiF = skiokf.GetKaisaiDateF
                            _KaisaibiT = skiokf.GetKaisaiDateT
                            ' Both ends of the range are written to current-user registry values
                            ' KaisaibiF and KaisaibiT under REG_AUTOSET_COM_SUBKEY.
                            Call RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_COM_SUBKEY, "KaisaibiF", _KaisaibiF)
                            Call RegistryCom.SaveCurrentUserRegistry(REG_AUTOSET_COM_SUBKEY, "KaisaibiT", _KaisaibiT)

                            ToolStripButtonDate.Text = Mid$(_KaisaibiF, 1, 4) & "年" & Mid$(_KaisaibiF, 5, 2) & "月" & Mid$(_KaisaibiF, 7, 2) & "日 ～ " &
                                Mid$(_KaisaibiT, 1, 4) & "年" & Mid$(_KaisaibiT, 5, 2) & "月" & Mid$(_KaisaibiT, 7, 2) & "日"

                            ' The period path only calls InitAllKaijyoOpen; _Kikan and _MaxYoseiki
                            ' are not touched here.
                            Call InitAllKaijyoOpen()
                        End If
                    End Using

            End Select

        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>「おすすめＣＨＥＣＫ ON」ボタン押下</summary>
    Private Async Sub ToolStripButtonCheck_Click(sender As Object, e As EventArgs) Handles ToolStripButtonCheck.Click
        ' Unlike the date handler, this runs even when the date has not changed. It awaits the
        ' fan-table download for GetKikan(_Kaisaibi) and then the programme download for the day,
        ' one after the other, before the same refresh steps.
        Try

            '■■■空のファンデックテーブルがあれば取得■■■
            Await FantechoDL(GetKikan(_Kaisaibi))

            '■■■空のBangumiテーブルがあれば取得■■■
            Await BangumiDL(_Kaisaibi)

            '改催場情報をセット
            Call ReadKaisaiJyo(_Kaisaibi)
            _Kikan = GetKikan(_Kaisaibi)
            _MaxYoseiki = GetMaxYoseiki(_Kikan)
            ' Same fallback as in the date handler: a zero maximum switches _Kikan to GetBFKikan's
            ' period.
            If _MaxYoseiki = 0 Then
                _Kikan = GetBFKikan(_Kaisaibi)
                _MaxYoseiki = GetMaxYoseiki(_Kikan)
            End If

        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    Private Async Sub ToolStripComboBoxAutoMode_SelectedIndexChanged(sender As Object, e As EventArgs)
        Try

            ' Changing the mode reloads data for the dates already stored and does not open a
            ' dialog.
            Select Case ToolStripComboBoxAutoMode.SelectedIndex
                Case Const_GalteNor.CtrlInteger.AutoMode.ManualKaizyoAuto,
                     Const_GalteNor.CtrlInteger.AutoMode.ManualKikanAuto
                    ToolStripButtonDate.Text = Mid$(_Kaisaibi, 1, 4) & "年" & Mid$(_Kaisaibi, 5, 2) & "月" & Mid$(_Kaisaibi, 7, 2) & "日"
                    ' The check button is visible only in the single-day modes and is hidden in
                    ' the period mode below.
                    cmdOsusumeCheckON.Visible = True

                    '■■■空のファンデックテーブルがあれば取得■■■
                    Await ConfirmData(_Kaisaibi)

                    '改催場情報をセット
                    ReadKaisaiJyo(_Kaisaibi)
                    _Kikan = GetKikan(_Kaisaibi)
                    _MaxYoseiki = GetMaxYoseiki(_Kikan)
                    If _MaxYoseiki = 0 Then
                        _Kikan = GetBFKikan(_Kaisaibi)
                        _MaxYoseiki = GetMaxYoseiki(_Kikan)
                    End If

                Case Const_GalteNor.CtrlInteger.AutoMode.ManualKikanOpen
                    ' The toolbar text shows the stored range in the same yyyyMMdd slicing used
                    ' for a single day.
                    ToolStripButtonDate.Text = Mid$(_KaisaibiF, 1, 4) & "年" & Mid$(_KaisaibiF, 5, 2) & "月" & Mid$(_KaisaibiF, 7, 2) & "日～" & Mid$(_KaisaibiT, 1, 4) & "年" & Mid$(_KaisaibiT, 5, 2) & "月" & Mid$(_KaisaibiT, 7, 2) & "日"
                    cmdOsusumeCheckON.Visible = False

                    ' As in the range dialog path, the period mode only calls InitAllKaijyoOpen
                    ' and leaves _Kikan and _MaxYoseiki as they were.
                    Call InitAllKaijyoOpen()

            End Select

        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

End Class
