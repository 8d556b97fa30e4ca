' Handles the main form's UI events: venue and race checkbox toggling, toolbar buttons that open
' settings, balance, profit and export dialogs, and gated windows for message and
' special-information screens. The venue and race checkboxes are held in arrays indexed from 1,
' with races indexed by venue and race number, and the handlers find which box raised an event by
' comparing each array element with the sender. Most feature gates read per-user flags from the
' registry, usually after GetUserInfo has refreshed the user information, and toolbar visibility
' is updated from those same flags. Every handler wraps its body in Try and passes any exception
' to Exception_Shori, so failures never propagate out of an event.
Option Strict Off
Option Explicit On

Imports LinkLabelCom
Imports HttpRequestCom
Imports BoatRaceCom
Imports BoatRaceInfoCom
Imports BrowserLink
Imports DBManager
Imports System.Data.SQLite
Imports MailCom

Partial Friend Class MainForm
	Inherits System.Windows.Forms.Form

    '各開催場の開催日を表示するラベルへの参照
    '開催場チェックボックスへの参照
    'レースチェックボックスへの参照

    '背景画像

    Private Sub ButtonStatus(ByVal pEnable As Boolean)
        ' Enables or disables the five bulk-selection and settings buttons together, so they
        ' always share one state.
        Try
            Me.cmdAllCheckON.Enabled = pEnable
            Me.cmdAllCheckOFF.Enabled = pEnable
            Me.cmdOsusumeCheckON.Enabled = pEnable
            Me.cmdAutoSet.Enabled = pEnable
            Me.cmdMailSet.Enabled = pEnable
        Catch ex As Exception
            Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns 1 by default and 0 when any entrant in the given race on _Kaisaibi has a FanTecho
    ''' value at least 16 below _MaxYoseiki. Entrants are read from ShussoHyo in lane order, and
    ''' each entrant's newest FanTecho row with kikan not after _Kikan is checked.
    ''' </summary>
    Private Function ShinEiLeagCheck(ByVal pKaijyoNo As String, pRaceNo As String) As Integer
        Try
            ' The default is set first, so an early exit or a caught exception still returns 1.
            ShinEiLeagCheck = 1

            ' A zero _MaxYoseiki turns the check off, and every race passes.
            If _MaxYoseiki = 0 Then Exit Function

            Dim sSQL As String
            sSQL = "SELECT * FROM ShussoHyo WHERE kaisaibi=@kaisaibi AND kaijyoNo=@kaijyoNo AND raceNo=@raceNo ORDER BY teiban ASC"

            Using CN As SQLiteConnection = GetConnectDB()

                Using DA As New SQLiteDataAdapter(sSQL.ToString, CN)
                    ' Null arguments and fields are bound as empty strings, so the query returns
                    ' no rows instead of failing on a null parameter.
                    DA.SelectCommand.Parameters.AddWithValue("@kaisaibi", If(_Kaisaibi, ""))
                    DA.SelectCommand.Parameters.AddWithValue("@kaijyoNo", If(pKaijyoNo, ""))
                    DA.SelectCommand.Parameters.AddWithValue("@raceNo", If(pRaceNo, ""))
                    Using DT As New DataTable
                        DA.Fill(DT)
                        For inti As Integer = 0 To DT.Rows.Count - 1

                            ' ORDER BY kikan DESC LIMIT 1 picks the most recent period on or
                            ' before _Kikan, so at most one row comes back per entrant.
                            sSQL = "SELECT * FROM FanTecho WHERE torokuBango =@torokuBango AND kikan<=@kikan ORDER BY kikan DESC LIMIT 1"

                            ' The inner adapter reuses the open connection CN, so the whole check
                            ' runs on a single connection.
                            Using daToroku As New SQLiteDataAdapter(sSQL.ToString, CN)
                                daToroku.SelectCommand.Parameters.AddWithValue("@torokuBango", DT.Rows(inti).Item("torokuBango").ToString)
                                daToroku.SelectCommand.Parameters.AddWithValue("@kikan", If(_Kikan, ""))
                                Using dtToroku As New DataTable
                                    daToroku.Fill(dtToroku)
                                    If dtToroku.Rows.Count = 1 Then
                                        If Not IsDBNull(dtToroku.Rows(0).Item("naiyo")) Then
                                            ' The naiyo text is encoded back to Shift-JIS bytes so
                                            ' the field is cut by byte position, not by character
                                            ' position.
                                            Dim naiyoTempByte As Byte() = System.Text.Encoding.GetEncoding("shift-jis").GetBytes(dtToroku.Rows(0).Item("naiyo"))
                                            ' byte2str is called with 192 and 3 to take the field
                                            ' from those bytes.
                                            Dim naiyoTemp As String = TypeChangeCom.byte2str(naiyoTempByte, 192, 3)
                                            ' "000" and non-numeric values are skipped and never
                                            ' decide the result.
                                            If naiyoTemp <> "000" Then
                                                If IsNumeric(naiyoTemp) Then
                                                    ' Worked example: with _MaxYoseiki 120, a value of
                                                    ' 104 gives 16 and the result becomes 0, while 105
                                                    ' gives 15 and the loop moves on to the next
                                                    ' entrant.
                                                    If (_MaxYoseiki - CInt(naiyoTemp)) >= 16 Then
                                                        ShinEiLeagCheck = 0
                                                        ' The first qualifying entrant settles the result,
                                                        ' so the remaining entrants are not queried.
                                                        Exit For
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End Using
                            End Using

                        Next

                    End Using
                End Using
            End Using
        Catch ex As Exception
            Exception_Shori(ex)
        End Try
    End Function

    ''' <summary>
    ''' This handler has no Handles clause, so it runs only for checkboxes it has been attached to
    ''' with AddHandler. Checking a venue checks and enables all 12 of its races, and unchecking it
    ''' clears and locks them.
    ''' </summary>
    Private Sub chkKaijyo_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim lngKaijyo As Integer = -1
            Dim lngRace As Integer
            Dim i As Integer

            '全てのチェックボックスの内、発生したイベントのチェックボックスが
            'どの開催場のものか調べる
            For i = 1 To chkKaijyo.Length - 1
                ' Index 0 is never compared, so venues are numbered from 1.
                If chkKaijyo(i).Equals(sender) Then
                    'インデックス保存
                    lngKaijyo = i
                    Exit For
                End If
            Next i

            '選択中ならば開催場、レース全てをチェック
            '非選択ならば全てのレースチェックをはずす＆レースチェックボックスをロック
            If chkKaijyo(lngKaijyo).CheckState = CheckState.Checked Then
                With chkKaijyo(lngKaijyo)
                    .ForeColor = FRCOLOR_ACTIVE_CHECK
                    .BackColor = BGCOLOR_ACTIVE_CHECK
                End With
                ' Setting each race's CheckState also raises that race's CheckStateChanged event
                ' if it is attached, which recolours the race box.
                For lngRace = 1 To 12
                    With chkRace(lngKaijyo, lngRace)
                        .CheckState = CheckState.Checked
                        .Enabled = True
                    End With
                Next lngRace
            Else
                With chkKaijyo(lngKaijyo)
                    ' An unchecked venue keeps the active-unchecked colours only while it is
                    ' enabled. A disabled venue, such as one not running that day, gets the
                    ' deactivated colours.
                    If .Enabled Then
                        .ForeColor = FRCOLOR_ACTIVE_UNCHECK
                        .BackColor = BGCOLOR_ACTIVE_UNCHECK
                    Else
                        .ForeColor = FRCOLOR_DEACTIVE_UNCHECK
                        .BackColor = BGCOLOR_DEACTIVE_UNCHECK
                    End If
                End With
                ' Race boxes are disabled after being cleared, so an unchecked venue cannot have
                ' any selected races.
                For lngRace = 1 To 12
                    With chkRace(lngKaijyo, lngRace)
                        .CheckState = CheckState.Unchecked
                        .Enabled = False
                    End With
                Next lngRace
            End If
        Catch ex As Exception
            Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' This handler is also attached with AddHandler, not Handles. It only recolours the race box
    ''' that raised the event and does not change any other checkbox.
    ''' </summary>
    Private Sub chkRace_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim lngKaijyo As Integer = -1
            Dim lngRace As Integer = -1
            Dim i As Integer
            Dim j As Integer

            '全てのチェックボックスの内、発生したイベントのチェックボックスが
            'どの開催場＆レースのものか調べる
            For i = 1 To chkRace.GetLength(0) - 1
                For j = 1 To chkRace.GetLength(1) - 1
                    If chkRace(i, j).Equals(sender) Then
                        'インデックス保存
                        lngKaijyo = i
                        lngRace = j
                        Exit For
                    End If
                Next j
            Next i

            With chkRace(lngKaijyo, lngRace)
                If .CheckState = CheckState.Checked Then
                    .ForeColor = FRCOLOR_ACTIVE_CHECK
                    .BackColor = BGCOLOR_ACTIVE_CHECK
                Else
                    ' An unchecked race takes its colour from whether its venue box is enabled,
                    ' not from its own Enabled state.
                    If chkKaijyo(lngKaijyo).Enabled Then
                        .ForeColor = FRCOLOR_ACTIVE_UNCHECK
                        .BackColor = BGCOLOR_ACTIVE_UNCHECK
                    Else
                        .ForeColor = FRCOLOR_DEACTIVE_UNCHECK
                        .BackColor = BGCOLOR_DEACTIVE_UNCHECK
                    End If
                End If
            End With
        Catch ex As Exception
            Exception_Shori(ex)
        End Try
    End Sub

    Private Sub cmdAutoSet_Click(sender As System.Object, e As System.EventArgs) Handles cmdAutoSet.Click
        Try
            ' The dialog is owned by this form, so it stays in front of it while open.
            Using frm As New AutoSetConfirmForm
                frm.ShowDialog(Me)
            End Using
            Application.DoEvents()

            ' After the dialog closes, the label is refreshed from the saved AutoSetPlan value. A
            ' missing value counts as "0", which is the self-configured plan.
            If RegistryCom.GetCurrentUserRegistry(REG_AUTOSET_COM_SUBKEY, "AutoSetPlan", "0") = "0" Then
                Me.lblAutoSetMsg.Text = "自動運転設定：自分で設定"
            Else
                Me.lblAutoSetMsg.Text = "自動運転設定：おすすめ設定"
            End If

        Catch ex As Exception
            Exception_Shori(ex)
        End Try
    End Sub

    Private Sub cmdMailSet_Click(sender As System.Object, e As System.EventArgs) Handles cmdMailSet.Click
        Try
            Using frm As New MailSetForm
                frm.ShowDialog()
            End Using
            Application.DoEvents()
        Catch ex As Exception
            Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' After the recommended-race dialog closes, the saved OsusumeRace choice decides which
    ''' selection routine runs, and a missing value counts as "1".
    ''' </summary>
    Private Sub cmdOsusumeCheckON_Click(sender As System.Object, e As System.EventArgs) Handles cmdOsusumeCheckON.Click
        Try
            Dim Frm As OsusumeRaceForm
            Frm = New OsusumeRaceForm
            Frm.ShowDialog()
            ' The dialog is disposed explicitly here because it is not created in a Using block.
            Frm.Dispose()
            Frm = Nothing

            Application.DoEvents()

            Select Case RegistryCom.GetCurrentUserRegistry(REG_AUTOSET_COM_SUBKEY, "OsusumeRace", "1")
                Case "1"
                    OsusumeRace1()
                Case "2"
                    OsusumeRace2()
                Case "3"
                    OsusumeRace3()
                Case "4"
                    ' Choices 4 and 5 load the programme information with BangumiInfoRead before
                    ' selecting, so those routines can use that data. Any value outside 1 to 5
                    ' runs no selection.
                    Call BangumiInfoRead()
                    OsusumeRace4()
                Case "5"
                    Call BangumiInfoRead()
                    OsusumeRace5()
            End Select
        Catch ex As Exception
            Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the page stored in the registry for the venue whose label was clicked. The value name
    ''' is the index padded to two digits, so venue 3 reads "03".
    ''' </summary>
    Private Sub lblInfo1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Try
            Dim i As Integer
            Dim lngKaijyo As Integer = -1

            For i = 1 To lblInfo1.Length - 1
                If lblInfo1(i).Equals(sender) Then
                    'インデックス保存
                    lngKaijyo = i
                    Exit For
                End If
            Next i

            Dim Url As String

            ' The key is built from the loop counter i. After Exit For, i equals the matched
            ' index, and an empty URL is passed on when no value is stored.
            Url = RegistryCom.GetCurrentUserRegistry(REG_HP_URL, i.ToString.PadLeft(2, "0"c), "")
            WebCom.WebNavigate1(Url)

        Catch ex As Exception
            Exception_Shori(ex)
        End Try
    End Sub

    Private Sub lblInfo2_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
    End Sub

    Private Sub ToolStripButtonDataExport_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonDataExport.Click
        Try
            ' User information is refreshed before the export flag is read, so the check uses
            ' current values.
            If Not GetUserInfo(Me, gUserId) Then
                MsgBoxTop("ユーザ情報の取得に失敗しました。サービスを起動できません。" + vbCr + _
                          "この現象が続く場合はサポートセンターへお問い合わせください。", _
                        APP_TITLE, _
                        MessageBoxButtons.OK, _
                        MessageBoxIcon.Exclamation, _
                        MessageBoxDefaultButton.Button1)
                Exit Sub
            End If

            ' Button visibility is kept in line with the DataExport flag before the dialog opens.
            ' A missing flag counts as "0", which hides the button and shows the members-only
            ' notice.
            If RegistryCom.GetCurrentUserRegistry(REG_USER_INFO, "DataExport", "0") = "1" Then
                '処理続行
                ToolStripButtonDataExport.Visible = True
            Else
                ToolStripButtonDataExport.Visible = False
                MsgBoxTop("データ出力会員以外の方は閲覧できません", _
                                APP_TITLE, _
                                MessageBoxButtons.OK, _
                                MessageBoxIcon.Asterisk, _
                                MessageBoxDefaultButton.Button1)
                Exit Sub
            End If

            Using frm As New DataExportForm
                frm.ShowDialog()
            End Using
        Catch ex As Exception
            Exception_Shori(ex)
        End Try
    End Sub

    Private Sub MainForm_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Try
            ' The background bitmap is drawn at the form's origin at its own size, and nothing is
            ' drawn until it is assigned.
            If _bmp IsNot Nothing Then
                e.Graphics.DrawImage(_bmp, 0, 0, _bmp.Width, _bmp.Height)
            End If
        Catch ex As Exception
            Exception_Shori(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Unchecking each venue relies on the venue CheckStateChanged handler to clear and lock that
    ''' venue's races.
    ''' </summary>
    Private Sub cmdAllCheckOFF_Click(sender As System.Object, e As System.EventArgs) Handles cmdAllCheckOFF.Click
        Try
            Dim i As Integer
            For i = 1 To BoatRaceInfo.GetMaxKaijyoSu
                Me.chkKaijyo(i).CheckState = CheckState.Unchecked
            Next
        Catch ex As Exception
            Exception_Shori(ex)
        End Try
    End Sub

    Private Sub cmdAllCheckON_Click(sender As System.Object, e As System.EventArgs) Handles cmdAllCheckON.Click
        Try
            Dim i As Integer
            Dim j As Integer
            ' Only enabled venues are checked. Checking a venue already checks all 12 races
            ' through the venue handler, so the inner loop then checks any enabled race, up to
            ' GetMaxRaceSu, that is still unchecked.
            For i = 1 To BoatRaceInfo.GetMaxKaijyoSu
                If Me.chkKaijyo(i).Enabled = True Then
                    Me.chkKaijyo(i).CheckState = CheckState.Checked
                    For j = 1 To BoatRaceInfo.GetMaxRaceSu
                        ' Disabled race boxes are left alone, so venues that cannot be selected
                        ' stay unselected.
                        If Me.chkRace(i, j).Enabled = True AndAlso _
                            Me.chkRace(i, j).CheckState = CheckState.Unchecked Then
                            Me.chkRace(i, j).CheckState = CheckState.Checked
                        End If
                    Next
                End If
            Next
        Catch ex As Exception
            Exception_Shori(ex)
        End Try
    End Sub

    Private Sub ToolStripButtonLoginSet_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonLoginSet.Click
        Try
            Using frm As New LoginSetForm
                frm.ShowDialog()
            End Using
        Catch ex As Exception
            Exception_Shori(ex)
        End Try
    End Sub

    Private Sub ToolStripButtonNyuShukkinZandaka_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonNyuShukkinZandaka.Click
        Try
            '練習中メンテナンス
            If Enabled_PracticeMentenanceFlg = 1 Then
                If Now.ToString("yyyyMMdd") >= Enabled_PracticeMentenanceDateFrom Then
                    MsgBoxTop(Enabled_PracticeMentenanceMessage, _
                                   APP_TITLE, _
                                   MessageBoxButtons.OK, _
                                   MessageBoxIcon.Exclamation, _
                                   MessageBoxDefaultButton.Button1)
                    Exit Sub
                End If
            End If

            Using frm As New NyuShukkinZandakaForm
                frm.ShowDialog()
            End Using
            ' DoEvents lets the form repaint after the modal dialog closes, before the handler
            ' returns.
            Application.DoEvents()
        Catch ex As Exception
            Exception_Shori(ex)
        End Try
    End Sub

    Private Sub ToolStripButtonShushi_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonShushi.Click
        Try
            Using frm As New ShushiForm
                frm.ShowDialog()
            End Using
            Application.DoEvents()
        Catch ex As Exception
            Exception_Shori(ex)
        End Try
    End Sub

    Private Sub ToolStripButtonClose_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            Exception_Shori(ex)
        End Try
    End Sub

    Private Sub ToolStripButtonAutoStart_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonAutoStart.Click
        Try
            AutoStart()
        Catch ex As Exception
            Exception_Shori(ex)
        End Try
    End Sub

    Private Sub ToolStripButtonOfficialHp_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonOfficialHp.Click
        Try
            Dim url As String = "http://www.boatrace.jp"
            WebCom.WebNavigate1(url)
        Catch ex As Exception
            Exception_Shori(ex)
        End Try
    End Sub

    Private Sub ToolStripButtonNyukinYoyaku_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonNyukinYoyaku.Click
        Try
            '練習中メンテナンス
            If Enabled_PracticeMentenanceFlg = 1 Then
                If Now.ToString("yyyyMMdd") >= Enabled_PracticeMentenanceDateFrom Then
                    MsgBoxTop(Enabled_PracticeMentenanceMessage, _
                                   APP_TITLE, _
                                   MessageBoxButtons.OK, _
                                   MessageBoxIcon.Exclamation, _
                                   MessageBoxDefaultButton.Button1)
                    Exit Sub
                End If
            End If

            Dim Frm As NyukinAutoSetForm
            Frm = New NyukinAutoSetForm
            Frm.ShowDialog()
            Frm.Dispose()
            Frm = Nothing
            Application.DoEvents()
        Catch ex As Exception
            Exception_Shori(ex)
        End Try
    End Sub

    Private Sub ToolStripButtonMessage_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonMessage.Click
        Try
            ' Refreshes user information and then syncs the import and export toolbar buttons with
            ' the latest registry flags before opening the message window.
            If Not GetUserInfo(Me, gUserId) Then
                MsgBoxTop("ユーザ情報の取得に失敗しました。サービスを起動できません。" + vbCr + _
                          "この現象が続く場合はサポートセンターへお問い合わせください。", _
                        APP_TITLE, _
                        MessageBoxButtons.OK, _
                        MessageBoxIcon.Exclamation, _
                        MessageBoxDefaultButton.Button1)
                Exit Sub
            End If

            If RegistryCom.GetCurrentUserRegistry(REG_USER_INFO, "DataImport", "0") = "1" Then
                ToolStripButtonDataImport.Visible = True
            Else
                ToolStripButtonDataImport.Visible = False
            End If
            If RegistryCom.GetCurrentUserRegistry(REG_USER_INFO, "DataExport", "0") = "1" Then
                ToolStripButtonDataExport.Visible = True
            Else
                ToolStripButtonDataExport.Visible = False
            End If

            ' The window runs on its own thread, which is not joined, so this click returns
            ' immediately while the window stays open.
            Dim Th As Threading.Thread
            Th = New Threading.Thread(AddressOf ShowFrmMsgCom)
            ' STA apartment state is required before Start for a thread that shows Windows Forms
            ' windows.
            Th.SetApartmentState(Threading.ApartmentState.STA)
            ' The new thread is a foreground thread by default, so it can keep the process running
            ' until its window closes.
            Th.Start()

            Application.DoEvents()
        Catch ex As Exception
            Exception_Shori(ex)
        End Try

    End Sub

    Private Sub ToolStripButtonTokusenMessage1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonTokusenMessage1.Click
        Try
            If Not GetUserInfo(Me, gUserId) Then
                MsgBoxTop("ユーザ情報の取得に失敗しました。サービスを起動できません。" + vbCr + _
                          "この現象が続く場合はサポートセンターへお問い合わせください。", _
                        APP_TITLE, _
                        MessageBoxButtons.OK, _
                        MessageBoxIcon.Exclamation, _
                        MessageBoxDefaultButton.Button1)
                Exit Sub
            End If

            If RegistryCom.GetCurrentUserRegistry(REG_USER_INFO, "DataImport", "0") = "1" Then
                ToolStripButtonDataImport.Visible = True
            Else
                ToolStripButtonDataImport.Visible = False
            End If
            If RegistryCom.GetCurrentUserRegistry(REG_USER_INFO, "DataExport", "0") = "1" Then
                ToolStripButtonDataExport.Visible = True
            Else
                ToolStripButtonDataExport.Visible = False
            End If

            ' A missing or "0" TokusenMsg1 flag blocks the first special-information window. The
            ' import and export buttons have already been refreshed at this point.
            If RegistryCom.GetCurrentUserRegistry(REG_USER_INFO, "TokusenMsg1", "0") = "0" Then
                MsgBoxTop("特選情報１は閲覧できません", _
                                APP_TITLE, _
                                MessageBoxButtons.OK, _
                                MessageBoxIcon.Asterisk, _
                                MessageBoxDefaultButton.Button1)
                Exit Sub
            End If

            Dim Th As Threading.Thread
            ' Uses the same separate STA thread pattern as the message window, with ShowFrmMsgPay
            ' as the entry point.
            Th = New Threading.Thread(AddressOf ShowFrmMsgPay)
            Th.SetApartmentState(Threading.ApartmentState.STA)
            Th.Start()

            Application.DoEvents()
        Catch ex As Exception
            Exception_Shori(ex)
        End Try
    End Sub

    Private Sub ToolStripButtonTokusenMessage2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonTokusenMessage2.Click
        Try
            If Not GetUserInfo(Me, gUserId) Then
                MsgBoxTop("ユーザ情報の取得に失敗しました。サービスを起動できません。" + vbCr + _
                          "この現象が続く場合はサポートセンターへお問い合わせください。", _
                        APP_TITLE, _
                        MessageBoxButtons.OK, _
                        MessageBoxIcon.Exclamation, _
                        MessageBoxDefaultButton.Button1)
                Exit Sub
            End If

            If RegistryCom.GetCurrentUserRegistry(REG_USER_INFO, "DataImport", "0") = "1" Then
                ToolStripButtonDataImport.Visible = True
            Else
                ToolStripButtonDataImport.Visible = False
            End If
            If RegistryCom.GetCurrentUserRegistry(REG_USER_INFO, "DataExport", "0") = "1" Then
                ToolStripButtonDataExport.Visible = True
            Else
                ToolStripButtonDataExport.Visible = False
            End If

            ' A missing or "0" TokusenMsg2 flag blocks the second special-information window, with
            ' the same prior refresh of the toolbar buttons.
            If RegistryCom.GetCurrentUserRegistry(REG_USER_INFO, "TokusenMsg2", "0") = "0" Then
                MsgBoxTop("特選情報２は閲覧できません", _
                                APP_TITLE, _
                                MessageBoxButtons.OK, _
                                MessageBoxIcon.Asterisk, _
                                MessageBoxDefaultButton.Button1)
                Exit Sub
            End If

            Dim Th As Threading.Thread
            ' ShowFrmMsgSecret runs on its own STA thread, which is not joined, so this handler
            ' returns as soon as the thread starts.
            Th = New Threading.Thread(AddressOf ShowFrmMsgSecret)
            Th.SetApartmentState(Threading.ApartmentState.STA)
            Th.Start()

            Application.DoEvents()
        Catch ex As Exception
            Exception_Shori(ex)
        End Try
    End Sub

End Class
