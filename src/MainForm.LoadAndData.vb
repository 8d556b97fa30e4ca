' Handles the main form's data-related toolbar actions and its startup loading. The import button
' checks registry flags, downloads a data list into the registry and opens the import dialog. On
' first show, and after database maintenance ends with OK, ConfirmData fills the local SQLite
' tables for _Kaisaibi, counting rows per key and downloading only missing data. Both paths then
' read the venues and choose _Kikan and _MaxYoseiki, falling back to GetBFKikan when the first
' choice gives zero. The combo box change handler is attached only at the end of the Shown
' handler, after the initial load.
Imports System.Data.SQLite

Partial Friend Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The handler stops with a notice if user info cannot be read. The export button's visibility
    ''' follows the DataExport flag. Without the DataImport flag, the import button is hidden and
    ''' the method returns before any download.
    ''' </summary>
    Private Sub ToolStripButtonDataImport_Click(sender As Object, e As EventArgs) Handles ToolStripButtonDataImport.Click
        Dim frm As DataImportForm
        If Not GetUserInfo(Me, gUserId) Then
            MsgBoxTop("ユーザ情報の取得に失敗しました。サービスを起動できません。" & vbCr & "この現象が続く場合はサポートセンターへお問い合わせください。", APP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        Else
            If RegistryCom.GetCurrentUserRegistry(REG_USER_INFO, "DataExport", "0") = "1" Then
                ToolStripButtonDataExport.Visible = True
            Else
                ToolStripButtonDataExport.Visible = False
            End If
            If RegistryCom.GetCurrentUserRegistry(REG_USER_INFO, "DataImport", "0") = "1" Then
                ToolStripButtonDataImport.Visible = True
            Else
                ToolStripButtonDataImport.Visible = False
                MsgBoxTop("データ取込会員以外の方は閲覧できません", APP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
                Return
            End If
            Try
                Dim listData As String
                Using wc As New System.Net.WebClient
                    wc.Headers.Add(WebCtl.WEBCTL_CLIENT_USER_AGENT_HEADERS_NAME, WebCtl.WEBCTL_CLIENT_USER_AGENT_HEADERS_VALUE)
                    wc.Headers.Add(WebCtl.WEBCTL_CLIENT_CONTENT_TYPE_HEADERS_NAME, WebCtl.WEBCTL_CLIENT_CONTENT_TYPE_HEADERS_VALUE)
                    Dim st As System.IO.Stream
                    ' The DataImportAll flag picks the full list file or the normal one. The
                    ' current time, formatted as yyyyMMddHHmmss, is appended as a query string, so
                    ' the request URL changes every second.
                    If RegistryCom.GetCurrentUserRegistry(REG_USER_INFO, "DataImportAll", "0") = "1" Then
                        st = wc.OpenRead(URL_KYOTEI_IMP_DATA & IMPORT_ALLDATA_LST & "?" & Format(Now, "yyyyMMddHHmmss"))
                    Else
                        st = wc.OpenRead(URL_KYOTEI_IMP_DATA & IMPORT_DATA_LST & "?" & Format(Now, "yyyyMMddHHmmss"))
                    End If
                    Using sr As New System.IO.StreamReader(st)
                        listData = sr.ReadToEnd()
                    End Using
                End Using
                ' Both branches store the downloaded text under DataImportList, so an empty
                ' response also clears any earlier list.
                If listData <> "" Then
                    RegistryCom.SaveCurrentUserRegistry(REG_USER_INFO, "DataImportList", listData)
                Else
                    RegistryCom.SaveCurrentUserRegistry(REG_USER_INFO, "DataImportList", "")
                End If
            Catch ex As Exception
                ' Any failure while opening, reading or saving the list ends the method here, so
                ' the import dialog is not opened.
                MsgBoxTop("データリストの取得に失敗しました。", APP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
                Return
            End Try
            ' The dialog is modal, and it is disposed explicitly because ShowDialog does not
            ' dispose the form when it closes.
            frm = New DataImportForm
            frm.ShowDialog()
            frm.Dispose()
            frm = Nothing
        End If
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        Try
            Dim logDir As String = LogCom.GetLogDirPath()
            ' A notice is shown when the log directory is absent; otherwise the path is handed to
            ' WebCom.WebNavigate1.
            If Not My.Computer.FileSystem.DirectoryExists(logDir) Then
                MsgBoxTop("データフォルダがありません。", APP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
            Else
                WebCom.WebNavigate1(logDir)
            End If
        Catch ex As Exception
            Exception_Shori(ex)
        End Try
    End Sub

    Private Sub MainForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Exceptions from DriverEnd are caught and ignored, so they cannot interrupt the closing
        ' of the form.
        Try
            BoatRaceBet.DriverEnd()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub MainForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub

    ''' <summary>
    ''' Holds the data for one race together with its entry table.
    ''' </summary>
    Private Structure RaceInfoStruct
        Public kaijyoNo As String                     '開催場所
        Public kaijyoName As String                   '開催場名
        Public title As String                        '開催タイトル
        Public nichime As String
        Public nichimeMoji As String                  '変則日程
        Public raceNo As String                       'レース番号
        Public raceName As String                     'レース名
        Public denwaShimekiri As String               '電話投票締切予定時刻
        Public denwaShimekiriMoji As String           '電話投票締切予定時刻
        Public autoSelect As Integer
        Public kinkyoZenkokuShoritsuJyuni As String
        Public kibetsuZenkokuShoritsuJyuni As String
        Public noryokuShisuJyuni As String
        Public noryokuChiAJyuni As String
        Public noryokuChiBJyuni As String
        ''' <summary>
        ''' VBFixedArray(6) only records the size; the array stays Nothing until Initialize runs.
        ''' </summary>
        <VBFixedArray(6)> Public ShussoHyoInfo() As ShussoHyoInfoStruct  '出走表

        ''' <summary>
        ''' Structures cannot allocate arrays in a constructor, so this must be called before
        ''' ShussoHyoInfo is indexed. ReDim (6) gives indices 0 to 6, which is seven elements.
        ''' </summary>
        Public Sub Initialize()
            ReDim ShussoHyoInfo(6)
        End Sub
    End Structure


    ''' <summary>
    ''' Fetches only data that is missing locally, in a fixed order: FanTecho rows for GetKikan's
    ''' value, then for GetBFKikan's value, then KaisaiInfo rows for the date.
    ''' </summary>
    Private Async Function ConfirmData(pKaisaibi As String) As Task

        Try
            Dim chkValue As String = "0"
            Dim strSQL As String
            Dim KikanA As String = GetKikan(pKaisaibi)
            ' A kikan of "0000" is treated as none, so both the check and the download are
            ' skipped.
            If KikanA <> "0000" Then
                chkValue = "0"
                'チェック
                strSQL = "SELECT COUNT(*) AS CNT FROM FanTecho WHERE kikan=@kikan"
                Using cn As SQLiteConnection = DBManager.GetConnectDB,
                        da As SQLiteDataAdapter = New SQLiteDataAdapter(strSQL.ToString, cn),
                        dt As DataTable = New DataTable
                    da.SelectCommand.Parameters.AddWithValue("@kikan", KikanA)
                    da.Fill(dt)
                    ' COUNT(*) returns one row, and a download happens only when CNT is 0. For
                    ' example, a CNT of 12 leaves chkValue at "0", and nothing is re-fetched.
                    If dt.Rows.Count = 1 Then
                        If dt.Rows(0)("CNT") = 0 Then
                            chkValue = "1"
                        End If
                    End If
                End Using
                If chkValue = "1" Then
                    '新規データ
                    Await GetData.FantechoDL(KikanA)
                End If
            End If

            ' The second kikan goes through the same count-then-download check, so data for both
            ' kikan values can be present for one date.
            Dim KikanB As String = GetBFKikan(pKaisaibi)
            If KikanB <> "0000" Then
                chkValue = "0"
                'チェック
                strSQL = "SELECT COUNT(*) AS CNT FROM FanTecho WHERE kikan=@kikan"
                Using cn As SQLiteConnection = DBManager.GetConnectDB,
                        da As SQLiteDataAdapter = New SQLiteDataAdapter(strSQL.ToString, cn),
                        dt As DataTable = New DataTable
                    da.SelectCommand.Parameters.AddWithValue("@kikan", KikanB)
                    da.Fill(dt)
                    If dt.Rows.Count = 1 Then
                        If dt.Rows(0)("CNT") = 0 Then
                            chkValue = "1"
                        End If
                    End If
                End Using
                If chkValue = "1" Then
                    '新規データ
                    Await GetData.FantechoDL(KikanB)
                End If
            End If

            ' chkValue is reset before each check, so a "1" left by an earlier check cannot
            ' trigger this download.
            chkValue = "0"
            'チェック
            strSQL = "SELECT COUNT(*) AS CNT from KaisaiInfo WHERE kaisaibi=@kaisaibi"
            Using cn As SQLiteConnection = DBManager.GetConnectDB,
                    da As SQLiteDataAdapter = New SQLiteDataAdapter(strSQL.ToString, cn),
                    dt As DataTable = New DataTable
                da.SelectCommand.Parameters.AddWithValue("@kaisaibi", pKaisaibi)
                da.Fill(dt)
                If dt.Rows.Count = 1 Then
                    If dt.Rows(0)("CNT") = 0 Then
                        chkValue = "1"
                    End If
                End If
            End Using
            If chkValue = "1" Then
                '新規データ
                Await GetData.BangumiDL(pKaisaibi)
            End If

        Catch ex As Exception
            ' An exception at any step skips the remaining checks and is passed to
            ' Exception_Shori.
            Exception_Shori(ex)
        End Try
    End Function

    Private Async Sub MainForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            ' Modes 0 and 2 load data for _Kaisaibi; mode 1 only calls InitAllKaijyoOpen.
            Select Case (Me.ToolStripComboBoxAutoMode.SelectedIndex)
                Case 0, 2
                    Await ConfirmData(_Kaisaibi)
                    ' A failure in the deadline-time update is only logged, so venue reading and
                    ' the kikan choice still run.
                    Try
                        '締切時刻の取得
                        Await Task.Run(Sub() UpdateDeadLineTimeShoriStart(_Kaisaibi))
                    Catch ex As Exception
                        LogCom.LogFileWrite("締切時刻の取得に失敗しました：" & ex.Message)
                    End Try
                    ReadKaisaiJyo(_Kaisaibi)

                    ' _Kikan starts from GetKikan. If GetMaxYoseiki returns 0 for it, both fields
                    ' are recomputed from GetBFKikan's value.
                    _Kikan = GetKikan(_Kaisaibi)
                    _MaxYoseiki = GetMaxYoseiki(_Kikan)
                    If (_MaxYoseiki = 0) Then
                        _Kikan = GetBFKikan(_Kaisaibi)
                        _MaxYoseiki = GetMaxYoseiki(_Kikan)
                    End If
                Case 1
                    InitAllKaijyoOpen()
            End Select

            ' Until this line runs, index changes do not reach the handler, so selecting a mode
            ' during loading triggers no reload.
            AddHandler ToolStripComboBoxAutoMode.SelectedIndexChanged, AddressOf ToolStripComboBoxAutoMode_SelectedIndexChanged
        Catch ex As Exception
            Exception_Shori(ex)
        End Try
    End Sub

    Private Async Sub ToolStripButtonDataBaseMaintenance_Click(sender As Object, e As EventArgs) Handles ToolStripButtonDataBaseMaintenance.Click
        Try
            Using frm As DataBaseMaintenanceForm = New DataBaseMaintenanceForm
                ' Only an OK result reloads data. Abort, Cancel and any other result leave the
                ' form's state as it was.
                Select Case (frm.ShowDialog())
                    Case Windows.Forms.DialogResult.OK
                        Select Case (Me.ToolStripComboBoxAutoMode.SelectedIndex)
                            Case 0, 2
                                ' cmdOsusumeCheckON is shown in modes 0 and 2 and hidden in mode
                                ' 1.
                                Me.cmdOsusumeCheckON.Visible = True
                                ' Unlike the Shown handler, this path does not run the
                                ' deadline-time update after ConfirmData.
                                Await ConfirmData(_Kaisaibi)
                                ReadKaisaiJyo(_Kaisaibi)

                                _Kikan = GetKikan(_Kaisaibi)
                                _MaxYoseiki = GetMaxYoseiki(_Kikan)
                                If (_MaxYoseiki = 0) Then
                                    _Kikan = GetBFKikan(_Kaisaibi)
                                    _MaxYoseiki = GetMaxYoseiki(_Kikan)
                                End If
                            Case 1
                                Me.cmdOsusumeCheckON.Visible = False
                                InitAllKaijyoOpen()
                        End Select
                    Case Windows.Forms.DialogResult.Abort
                    Case Windows.Forms.DialogResult.Cancel
                        '中止
                    Case Else
                        '異常終了
                End Select
            End Using
            ' Processes pending window messages once the dialog and the reload have finished.
            Windows.Forms.Application.DoEvents()
        Catch ex As Exception
            Exception_Shori(ex)
        End Try
    End Sub

End Class
