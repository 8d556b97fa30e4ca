' Imports chosen months of data into the local SQLite database. For each month it downloads an
' archive, extracts four data files and replaces that month's rows in three tables. Load fills the
' checklist from a comma-separated registry value of YYYYMM codes. cmdImport_Click turns each
' checked "YYYY/MM" item back into YYYYMM and awaits DataImport once per month, one after another.
' DataImport clears old files, then downloads, extracts and reads the date range, and rewrites the
' tables in one transaction guarded by the shared semaphore. It may then call FantechoDL.
' ButtonStatus disables the buttons for the whole run and re-enables them on every exit path.
Option Strict Off
Option Explicit On

Imports System.IO
Imports AppProgramAdmin
Imports System.Data.SQLite
Imports ValtaLio.DBManager

Friend Class DataImportForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Relative folder name appended to the Documents path below; it must stay declared above
    ''' _DataPath because instance field initializers run in declaration order, and swapping them
    ''' would build _DataPath with an empty folder part.
    ''' </summary>
    Private IMPORT_DIR As String = APP_NAME & "\ImportData"
    ''' <summary>
    ''' Working folder for the downloaded archive and the extracted files, for example
    ''' Documents\&lt;APP_NAME&gt;\ImportData; every file path in DataImport is built from it.
    ''' </summary>
    Private _DataPath As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & IMPORT_DIR

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds the checklist in the registry's order and leaves every item unchecked, so the user
    ''' must tick months before importing; any exception goes to Exception_Shori.
    ''' </summary>
    Private Sub frmDataImport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim wYYYYMMList As String
        Dim wPars() As String

        Try
            Me.Icon = My.Resources.SoftIcon

            chkLstYYYYMM.Items.Clear()

            '現在設定されている更新する年月リストを取得
            wYYYYMMList = RegistryCom.GetCurrentUserRegistry(REG_USER_INFO, "DataImportList", "")
            ' The empty default covers a missing registry value, which leaves the list empty and
            ' disabled.
            If wYYYYMMList = "" Then
                chkLstYYYYMM.Enabled = False
            Else
                wPars = Split(wYYYYMMList, ",")
                For i As Integer = LBound(wPars) To UBound(wPars)
                    ' Each code becomes a display item, for example "202401" gives
                    ' Mid(…,1,4)="2024" and Mid(…,5,2)="01", so "2024/01"; cmdImport_Click later
                    ' reverses this by position, so the slash must stay at index 5.
                    chkLstYYYYMM.Items.Insert(i, Mid(wPars(i), 1, 4) & "/" & Mid(wPars(i), 5, 2))
                Next
                ' Only highlights the first item; selection does not check it, and the import
                ' looks at check state only.
                chkLstYYYYMM.SelectedIndex = 0
                chkLstYYYYMM.Enabled = True
            End If
        Catch ex As Exception
            Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Designer-generated control setup must run before any field or control is used.
    ''' </summary>
    Sub New()

        'この呼び出しは、Windows フォームデザイナで必要です。
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Only Unchecked items are changed, so an item in the Indeterminate state keeps that state.
    ''' </summary>
    Private Sub cmdAllCheckON_Click(sender As Object, e As EventArgs) Handles cmdAllCheckON.Click
        'チェックリストボックスの全項目にチェックをON
        For i As Integer = 0 To chkLstYYYYMM.Items.Count - 1
            If chkLstYYYYMM.GetItemCheckState(i) = CheckState.Unchecked Then
                chkLstYYYYMM.SetItemCheckState(i, CheckState.Checked)
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Mirrors the check-all handler: only Checked items are cleared, and Indeterminate items are
    ''' left alone.
    ''' </summary>
    Private Sub cmdAllCheckOFF_Click(sender As Object, e As EventArgs) Handles cmdAllCheckOFF.Click
        'チェックリストボックスの全項目にチェックをOFF
        For i As Integer = 0 To chkLstYYYYMM.Items.Count - 1
            If chkLstYYYYMM.GetItemCheckState(i) = CheckState.Checked Then
                chkLstYYYYMM.SetItemCheckState(i, CheckState.Unchecked)
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Switches the four buttons together; the import handler passes False before starting and True
    ''' on each way out, so the user cannot start a second import or close the form mid-run through
    ''' these buttons.
    ''' </summary>
    Private Sub ButtonStatus(ByVal pEnable As Boolean)
        Try
            cmdAllCheckON.Enabled = pEnable
            cmdAllCheckOFF.Enabled = pEnable
            cmdImport.Enabled = pEnable
            cmdClose.Enabled = pEnable

        Catch ex As Exception
            Exception_Shori(ex)
        Finally

        End Try
    End Sub

    Private Shared Function AddParam(ByVal pCmd As SQLiteCommand, ByVal pValue As Object) As String
        Dim wName As String = "@p" & pCmd.Parameters.Count.ToString()
        pCmd.Parameters.AddWithValue(wName, pValue)
        Return wName
    End Function

    ''' <summary>
    ''' Converts a text field to a typed value for binding: a whole number becomes Long ("45" → 45),
    ''' and text with a decimal point fails the Integer style and becomes Double ("6.52" → 6.52).
    ''' Anything else, such as "" or "6,52" (no thousands separator is allowed), comes back as the
    ''' original string. The invariant culture makes "." the decimal mark regardless of the user's
    ''' locale.
    ''' </summary>
    Private Shared Function ToSqlNumber(ByVal pValue As String) As Object
        Dim wLong As Long
        Dim wDouble As Double
        If Long.TryParse(pValue, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, wLong) Then
            Return wLong
        End If
        If Double.TryParse(pValue, System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, wDouble) Then
            Return wDouble
        End If
        Return pValue
    End Function

    ''' <summary>
    ''' Imports one month given as YYYYMM. Download, extraction, missing-file and database failures
    ''' each show a message and return normally, so the caller moves on to the next month. Only
    ''' exceptions raised before the download (creating the folder or deleting old files) reach the
    ''' caller.
    ''' </summary>
    Private Async Function DataImport(pYYYYMM As String) As Task
        Dim wCsvFiles() As String
        Dim wAlpFileName As String

        Dim wArcFileName As String
        Dim wURL As String
        Dim wError As Exception
        Dim wError2 As Exception

        Dim wInpArray() As String
        Dim wFileNumber As Integer
        Dim wKeys As String
        Dim wSQL As String
        Dim wKikan As String
        Dim wKaishibi As String
        Dim wKanryobi As String

        ' Four slots, indices 0 to 3, matching the 0 To 3 loops below.
        ReDim wCsvFiles(3)

        ' The download and the extraction both write into this folder, so it has to exist first.
        If Directory.Exists(_DataPath) = False Then
            Directory.CreateDirectory(_DataPath)
        End If

        ' Guard for an empty month; nothing has been deleted or downloaded at this point.
        If pYYYYMM = "" Then
            MsgBoxTop("取込をする年月が設定されていません。", APP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            Exit Function
        End If

        ' Fixed names the archive is expected to contain: slot 0 holds the date range, and slots 1
        ' to 3 feed KaisaiInfo, RaceInfo and ShussoHyo in that order.
        wCsvFiles(0) = _DataPath & "\" & "ExportDateInfo.dat"
        wCsvFiles(1) = _DataPath & "\" & "KaisaiInfo.dat"
        wCsvFiles(2) = _DataPath & "\" & "RaceInfo.dat"
        wCsvFiles(3) = _DataPath & "\" & "ShussoHyo.dat"

        ' For "202401" this gives "kt202401.lzh", appended directly to URL_KYOTEI_IMP_DATA, so
        ' that constant must already end where the file name belongs.
        wArcFileName = "kt" & pYYYYMM & ".lzh"
        wURL = URL_KYOTEI_IMP_DATA & wArcFileName
        ' Old archives and data files are removed first so the existence check after extraction
        ' cannot be satisfied by files left from another month.
        If My.Computer.FileSystem.FileExists(_DataPath & "\" & wArcFileName) Then
            My.Computer.FileSystem.DeleteFile(_DataPath & "\" & wArcFileName)
        End If
        For k As Integer = 0 To 3
            If My.Computer.FileSystem.FileExists(wCsvFiles(k)) Then
                My.Computer.FileSystem.DeleteFile(wCsvFiles(k))
            End If
        Next

        Try
            ' The arguments are an empty user name and password, no progress dialog (Mono's throws), a 60000
            ' ms (60 s) timeout, and overwrite on. Any exception ends this month without throwing
            ' to the caller.
            My.Computer.Network.DownloadFile(wURL, _DataPath & "\" & wArcFileName, "", "", False, 60000, True)
        Catch ex As Exception
            wError = ex
            ' Download failure names the archive and returns; this Try is separate from the one
            ' with the cleanup Finally, so files are left as they are until the next run deletes
            ' them above.
            MsgBoxTop(wArcFileName & Chr(13) & "データのダウンロードに失敗しました。" & Chr(13) & "インターネットへの接続を確認してください。", APP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            lblMsg.Text = ""
            Exit Function
        End Try

        ' Refresh forces the label to repaint, since extraction runs on the UI thread and no
        ' messages are processed meanwhile.
        lblMsg.Text = "データを解凍しています。"
        lblMsg.Refresh()
        Try
            ' Extracts into the same folder so the four fixed paths above point at the archive's
            ' contents; a failure shows the exception message and returns.
            unlha.LhaExtractArchive(_DataPath & "\" & wArcFileName, _DataPath)
        Catch ex As Exception
            wError2 = ex
            MsgBoxTop(wError2.Message, APP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            lblMsg.Text = ""
            Exit Function
        End Try

        Try

            ' Status text such as "2024年01月…" built from the two halves of pYYYYMM.
            lblMsg.Text = Mid(pYYYYMM, 1, 4) & "年" & Mid(pYYYYMM, 5, 2) & "月" & "のデータの取込処理をしています"
            lblMsg.Refresh()
            ' All four files must exist before the database is touched; if one is absent the month
            ' stops with no rows deleted, and the Finally below still cleans up.
            For i As Integer = LBound(wCsvFiles) To UBound(wCsvFiles)
                If My.Computer.FileSystem.FileExists(wCsvFiles(i)) = False Then
                    MsgBoxTop(wCsvFiles(i) & Chr(13) & "ファイルが存在しません。", APP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    Exit Function
                End If
            Next

            ' Only the first line of the date file is read and split on commas: field 0 is the
            ' start date and field 1 the end date. A line with fewer than two fields throws at the
            ' lookups below and lands in the outer Catch. Finally closes the file even if
            ' LineInput throws.
            wFileNumber = FreeFile()
            FileOpen(wFileNumber, wCsvFiles(0), OpenMode.Input, OpenAccess.Default)
            Try
                wAlpFileName = LineInput(wFileNumber)      '対象の出力ファイル
                wInpArray = Split(wAlpFileName, ",")
            Finally
                FileClose(wFileNumber)
            End Try

            ' Both bounds are passed as strings to the inclusive range used by all three deletes.
            wKaishibi = wInpArray(0)
            wKanryobi = wInpArray(1)

            Try
                ' The shared semaphore serializes this write with other code that takes it; the
                ' Finally at the end releases it whether the transaction commits or fails.
                semaphore.Wait()

                Using cn As SQLiteConnection = GetConnectDB()

                    ' One transaction per month: the three deletes and every insert from the three
                    ' files either commit together or are rolled back together, so a bad line
                    ' restores the rows that were deleted.
                    Using trn As SQLiteTransaction = cn.BeginTransaction()

                        Try

                            Using cmd As SQLiteCommand = cn.CreateCommand

                                ' Deleting the date range before inserting makes re-importing a
                                ' month replace its rows instead of duplicating them.
                                cmd.Parameters.Clear()
                                wSQL = "DELETE FROM KaisaiInfo WHERE kaisaibi>=" & AddParam(cmd, wKaishibi) & " AND kaisaibi<=" & AddParam(cmd, wKanryobi)
                                cmd.CommandText = wSQL.ToString()
                                cmd.ExecuteNonQuery()

                                cmd.Parameters.Clear()
                                wSQL = "DELETE FROM RaceInfo WHERE kaisaibi>=" & AddParam(cmd, wKaishibi) & " AND kaisaibi<=" & AddParam(cmd, wKanryobi)
                                cmd.CommandText = wSQL.ToString()
                                cmd.ExecuteNonQuery()

                                cmd.Parameters.Clear()
                                wSQL = "DELETE FROM ShussoHyo WHERE kaisaibi>=" & AddParam(cmd, wKaishibi) & " AND kaisaibi<=" & AddParam(cmd, wKanryobi)
                                cmd.CommandText = wSQL.ToString()
                                cmd.ExecuteNonQuery()

                                ' STEP1 reads KaisaiInfo.dat line by line; each line is split on
                                ' the two-character delimiter "$|" into at least six fields. Fewer
                                ' fields throw IndexOutOfRange and roll back the month, and extra
                                ' fields are ignored.
                                lblMsg.Text = "STEP1を処理しています"
                                lblMsg.Refresh()
                                wFileNumber = FreeFile()
                                FileOpen(wFileNumber, wCsvFiles(1), OpenMode.Input, OpenAccess.Default)
                                Do Until EOF(wFileNumber)
                                    wAlpFileName = LineInput(wFileNumber)      '対象の出力ファイル
                                    ' Showing each raw line with a repaint is the only progress
                                    ' shown during this loop.
                                    lblMsg.Text = wAlpFileName
                                    lblMsg.Refresh()
                                    wInpArray = Split(wAlpFileName, "$|")

                                    ' Clearing per row restarts AddParam at "@p0", so every insert
                                    ' binds exactly its own six values.
                                    cmd.Parameters.Clear()
                                    wSQL = "INSERT INTO KaisaiInfo "
                                    wSQL = wSQL & "("
                                    wSQL = wSQL & "kaisaibi,"
                                    wSQL = wSQL & "kaijyoNo,"
                                    wSQL = wSQL & "nichime,"
                                    wSQL = wSQL & "saishubiFlg,"
                                    wSQL = wSQL & "grade,"
                                    wSQL = wSQL & "title"
                                    wSQL = wSQL & ") VALUES("

                                    wSQL = wSQL & AddParam(cmd, wInpArray(0)) & ","     '開催日
                                    wSQL = wSQL & AddParam(cmd, wInpArray(1)) & ","     '競艇場コード
                                    wSQL = wSQL & AddParam(cmd, wInpArray(2)) & ","     '日目
                                    wSQL = wSQL & AddParam(cmd, wInpArray(3)) & ","     '最終日フラグ
                                    wSQL = wSQL & AddParam(cmd, wInpArray(4)) & ","     'グレード
                                    wSQL = wSQL & AddParam(cmd, wInpArray(5))           'タイトル

                                    wSQL = wSQL & ")"

                                    cmd.CommandText = wSQL.ToString
                                    cmd.ExecuteNonQuery()

                                Loop
                                '閉じる
                                FileClose(wFileNumber)

                                ' STEP2 maps fields 0 to 53 of each RaceInfo.dat line, in order,
                                ' onto the 54 columns listed. The column list and the AddParam
                                ' sequence must stay in the same order and count.
                                lblMsg.Text = "STEP2を処理しています"
                                lblMsg.Refresh()
                                wFileNumber = FreeFile()
                                FileOpen(wFileNumber, wCsvFiles(2), OpenMode.Input, OpenAccess.Default)
                                Do Until EOF(wFileNumber)
                                    wAlpFileName = LineInput(wFileNumber)      '対象の出力ファイル
                                    lblMsg.Text = wAlpFileName
                                    lblMsg.Refresh()
                                    wInpArray = Split(wAlpFileName, "$|")

                                    cmd.Parameters.Clear()
                                    wSQL = "INSERT INTO RaceInfo "
                                    wSQL = wSQL & "("
                                    wSQL = wSQL & "kaisaibi,"
                                    wSQL = wSQL & "kaijyoNo,"
                                    wSQL = wSQL & "raceNo,"
                                    wSQL = wSQL & "raceName,"
                                    wSQL = wSQL & "chushiFlg,"
                                    wSQL = wSQL & "kakuteiFlg,"
                                    wSQL = wSQL & "shinnyuHoho,"
                                    wSQL = wSQL & "denwashimekiri,"
                                    wSQL = wSQL & "shussoTime,"
                                    wSQL = wSQL & "oddsKonyuTime,"
                                    wSQL = wSQL & "oddsSaishinTime,"
                                    wSQL = wSQL & "hatsubaiFlg1,"
                                    wSQL = wSQL & "hatsubaiFlg2,"
                                    wSQL = wSQL & "hatsubaiFlg3,"
                                    wSQL = wSQL & "hatsubaiFlg4,"
                                    wSQL = wSQL & "hatsubaiFlg5,"
                                    wSQL = wSQL & "hatsubaiFlg6,"
                                    wSQL = wSQL & "hatsubaiFlg7,"
                                    wSQL = wSQL & "fuseiritsuFlg1,"
                                    wSQL = wSQL & "fuseiritsuFlg2,"
                                    wSQL = wSQL & "fuseiritsuFlg3,"
                                    wSQL = wSQL & "fuseiritsuFlg4,"
                                    wSQL = wSQL & "fuseiritsuFlg5,"
                                    wSQL = wSQL & "fuseiritsuFlg6,"
                                    wSQL = wSQL & "fuseiritsuFlg7,"
                                    wSQL = wSQL & "tokubaraiFlg1,"
                                    wSQL = wSQL & "tokubaraiFlg2,"
                                    wSQL = wSQL & "tokubaraiFlg3,"
                                    wSQL = wSQL & "tokubaraiFlg4,"
                                    wSQL = wSQL & "tokubaraiFlg5,"
                                    wSQL = wSQL & "tokubaraiFlg6,"
                                    wSQL = wSQL & "tokubaraiFlg7,"
                                    wSQL = wSQL & "odds1Konyu,"
                                    wSQL = wSQL & "odds2Konyu,"
                                    wSQL = wSQL & "odds3Konyu,"
                                    wSQL = wSQL & "odds4Konyu,"
                                    wSQL = wSQL & "odds5Konyu,"
                                    wSQL = wSQL & "odds6Konyu,"
                                    wSQL = wSQL & "odds7Konyu,"
                                    wSQL = wSQL & "odds1Saishin,"
                                    wSQL = wSQL & "odds2Saishin,"
                                    wSQL = wSQL & "odds3Saishin,"
                                    wSQL = wSQL & "odds4Saishin,"
                                    wSQL = wSQL & "odds5Saishin,"
                                    wSQL = wSQL & "odds6Saishin,"
                                    wSQL = wSQL & "odds7Saishin,"
                                    wSQL = wSQL & "kekka1,"
                                    wSQL = wSQL & "kekka2,"
                                    wSQL = wSQL & "kekka3,"
                                    wSQL = wSQL & "kekka4,"
                                    wSQL = wSQL & "kekka5,"
                                    wSQL = wSQL & "kekka6,"
                                    wSQL = wSQL & "kekka7,"
                                    wSQL = wSQL & "henkan"
                                    wSQL = wSQL & ") VALUES("

                                    wSQL = wSQL & AddParam(cmd, wInpArray(0)) & ","     '開催日
                                    wSQL = wSQL & AddParam(cmd, wInpArray(1)) & ","     '競艇場コード
                                    wSQL = wSQL & AddParam(cmd, wInpArray(2)) & ","     'レース№
                                    wSQL = wSQL & AddParam(cmd, wInpArray(3)) & ","     'レースタイトル
                                    wSQL = wSQL & AddParam(cmd, wInpArray(4)) & ","     '中止フラグ
                                    wSQL = wSQL & AddParam(cmd, wInpArray(5)) & ","     '確定フラグ
                                    wSQL = wSQL & AddParam(cmd, wInpArray(6)) & ","     '進入方法
                                    wSQL = wSQL & AddParam(cmd, wInpArray(7)) & ","     '電話投票締切予定
                                    wSQL = wSQL & AddParam(cmd, wInpArray(8)) & ","     '出走予定時刻
                                    wSQL = wSQL & AddParam(cmd, wInpArray(9)) & ","     'オッズ購入中フラグ
                                    wSQL = wSQL & AddParam(cmd, wInpArray(10)) & ","    'オッズ最新フラグ
                                    wSQL = wSQL & AddParam(cmd, wInpArray(11)) & ","    '1→1発売中フラグ
                                    wSQL = wSQL & AddParam(cmd, wInpArray(12)) & ","    '1→2発売中フラグ
                                    wSQL = wSQL & AddParam(cmd, wInpArray(13)) & ","    '1→3発売中フラグ
                                    wSQL = wSQL & AddParam(cmd, wInpArray(14)) & ","    '1→4発売中フラグ
                                    wSQL = wSQL & AddParam(cmd, wInpArray(15)) & ","    '2枠連発売中
                                    wSQL = wSQL & AddParam(cmd, wInpArray(16)) & ","    '2枠単発売中
                                    wSQL = wSQL & AddParam(cmd, wInpArray(17)) & ","    '3連複発売中
                                    wSQL = wSQL & AddParam(cmd, wInpArray(18)) & ","    '不成立フラグ１
                                    wSQL = wSQL & AddParam(cmd, wInpArray(19)) & ","    '不成立フラグ２
                                    wSQL = wSQL & AddParam(cmd, wInpArray(20)) & ","    '不成立フラグ３
                                    wSQL = wSQL & AddParam(cmd, wInpArray(21)) & ","    '不成立フラグ４
                                    wSQL = wSQL & AddParam(cmd, wInpArray(22)) & ","    '不成立フラグ５
                                    wSQL = wSQL & AddParam(cmd, wInpArray(23)) & ","    '不成立フラグ６
                                    wSQL = wSQL & AddParam(cmd, wInpArray(24)) & ","    '不成立フラグ７
                                    wSQL = wSQL & AddParam(cmd, wInpArray(25)) & ","    '特払いフラグ１
                                    wSQL = wSQL & AddParam(cmd, wInpArray(26)) & ","    '特払いフラグ２
                                    wSQL = wSQL & AddParam(cmd, wInpArray(27)) & ","    '特払いフラグ３
                                    wSQL = wSQL & AddParam(cmd, wInpArray(28)) & ","    '特払いフラグ４
                                    wSQL = wSQL & AddParam(cmd, wInpArray(29)) & ","    '特払いフラグ５
                                    wSQL = wSQL & AddParam(cmd, wInpArray(30)) & ","    '特払いフラグ６
                                    wSQL = wSQL & AddParam(cmd, wInpArray(31)) & ","    '特払いフラグ７
                                    wSQL = wSQL & AddParam(cmd, wInpArray(32)) & ","    'オッズ１購入中
                                    wSQL = wSQL & AddParam(cmd, wInpArray(33)) & ","    'オッズ２購入中
                                    wSQL = wSQL & AddParam(cmd, wInpArray(34)) & ","    'オッズ３購入中
                                    wSQL = wSQL & AddParam(cmd, wInpArray(35)) & ","    'オッズ４購入中
                                    wSQL = wSQL & AddParam(cmd, wInpArray(36)) & ","    'オッズ５購入中
                                    wSQL = wSQL & AddParam(cmd, wInpArray(37)) & ","    'オッズ６購入中
                                    wSQL = wSQL & AddParam(cmd, wInpArray(38)) & ","    'オッズ７購入中
                                    wSQL = wSQL & AddParam(cmd, wInpArray(39)) & ","    'オッズ１最新
                                    wSQL = wSQL & AddParam(cmd, wInpArray(40)) & ","    'オッズ２最新
                                    wSQL = wSQL & AddParam(cmd, wInpArray(41)) & ","    'オッズ３最新
                                    wSQL = wSQL & AddParam(cmd, wInpArray(42)) & ","    'オッズ４最新
                                    wSQL = wSQL & AddParam(cmd, wInpArray(43)) & ","    'オッズ５最新
                                    wSQL = wSQL & AddParam(cmd, wInpArray(44)) & ","    'オッズ６最新
                                    wSQL = wSQL & AddParam(cmd, wInpArray(45)) & ","    'オッズ７最新
                                    wSQL = wSQL & AddParam(cmd, wInpArray(46)) & ","    '結果１
                                    wSQL = wSQL & AddParam(cmd, wInpArray(47)) & ","    '結果２
                                    wSQL = wSQL & AddParam(cmd, wInpArray(48)) & ","    '結果３
                                    wSQL = wSQL & AddParam(cmd, wInpArray(49)) & ","    '結果４
                                    wSQL = wSQL & AddParam(cmd, wInpArray(50)) & ","    '結果５
                                    wSQL = wSQL & AddParam(cmd, wInpArray(51)) & ","    '結果６
                                    wSQL = wSQL & AddParam(cmd, wInpArray(52)) & ","    '結果７
                                    wSQL = wSQL & AddParam(cmd, wInpArray(53))          '返還

                                    wSQL = wSQL & ")"
                                    cmd.CommandText = wSQL.ToString
                                    cmd.ExecuteNonQuery()

                                Loop
                                '閉じる
                                FileClose(wFileNumber)

                                ' STEP3 maps fields 0 to 34 of each ShussoHyo.dat line onto the 35
                                ' columns listed, with the same order and count rule as STEP2.
                                lblMsg.Text = "STEP3を処理しています"
                                lblMsg.Refresh()
                                wFileNumber = FreeFile()
                                FileOpen(wFileNumber, wCsvFiles(3), OpenMode.Input, OpenAccess.Default)
                                Do Until EOF(wFileNumber)
                                    ' Only this loop pumps window messages on each line; the other
                                    ' two loops only repaint the label.
                                    Application.DoEvents()
                                    wAlpFileName = LineInput(wFileNumber)      '対象の出力ファイル
                                    lblMsg.Text = wAlpFileName
                                    lblMsg.Refresh()

                                    wInpArray = Split(wAlpFileName, "$|")

                                    cmd.Parameters.Clear()
                                    wSQL = "INSERT INTO ShussoHyo "
                                    wSQL = wSQL & "("
                                    wSQL = wSQL & "kaisaibi,"
                                    wSQL = wSQL & "kaijyoNo,"
                                    wSQL = wSQL & "raceNo,"
                                    wSQL = wSQL & "teiban,"
                                    wSQL = wSQL & "torokuBango,"
                                    wSQL = wSQL & "senshuMei,"
                                    wSQL = wSQL & "nenrei,"
                                    wSQL = wSQL & "shusshin,"
                                    wSQL = wSQL & "taijyu,"
                                    wSQL = wSQL & "kyubetsu,"
                                    wSQL = wSQL & "zenkokuShoritsu,"
                                    wSQL = wSQL & "zenkoku2ritsu,"
                                    wSQL = wSQL & "tochiShoritsu,"
                                    wSQL = wSQL & "tochi2ritsu,"
                                    wSQL = wSQL & "motorbango,"
                                    wSQL = wSQL & "motor2ritsu,"
                                    wSQL = wSQL & "boatbango,"
                                    wSQL = wSQL & "boat2ritsu,"
                                    wSQL = wSQL & "buhinkokan,"
                                    wSQL = wSQL & "shinnyu,"
                                    wSQL = wSQL & "start,"
                                    wSQL = wSQL & "shukaiTime,"
                                    wSQL = wSQL & "konsetsu11,"
                                    wSQL = wSQL & "konsetsu12,"
                                    wSQL = wSQL & "konsetsu21,"
                                    wSQL = wSQL & "konsetsu22,"
                                    wSQL = wSQL & "konsetsu31,"
                                    wSQL = wSQL & "konsetsu32,"
                                    wSQL = wSQL & "konsetsu41,"
                                    wSQL = wSQL & "konsetsu42,"
                                    wSQL = wSQL & "konsetsu51,"
                                    wSQL = wSQL & "konsetsu52,"
                                    wSQL = wSQL & "konsetsu61,"
                                    wSQL = wSQL & "konsetsu62,"
                                    wSQL = wSQL & "hayami"
                                    wSQL = wSQL & ") VALUES("

                                    wSQL = wSQL & AddParam(cmd, wInpArray(0)) & ","                   '開催日
                                    ' Only the venue and race fields of this table are trimmed, so
                                    ' padded values are stored without spaces here while the other
                                    ' tables store them as read.
                                    wSQL = wSQL & AddParam(cmd, Trim(wInpArray(1))) & ","             '競艇場コード
                                    wSQL = wSQL & AddParam(cmd, Trim(wInpArray(2))) & ","             'レース№
                                    wSQL = wSQL & AddParam(cmd, wInpArray(3)) & ","                   '艇番
                                    wSQL = wSQL & AddParam(cmd, wInpArray(4)) & ","                   '登録番号
                                    wSQL = wSQL & AddParam(cmd, wInpArray(5)) & ","                   '選手名
                                    wSQL = wSQL & AddParam(cmd, wInpArray(6)) & ","                   '年令
                                    wSQL = wSQL & AddParam(cmd, wInpArray(7)) & ","                   '支部
                                    wSQL = wSQL & AddParam(cmd, wInpArray(8)) & ","                   '体重
                                    wSQL = wSQL & AddParam(cmd, wInpArray(9)) & ","                   '級別
                                    ' The rate columns go through ToSqlNumber so they are bound as
                                    ' Long or Double when they parse; every other field is bound
                                    ' as a string.
                                    wSQL = wSQL & AddParam(cmd, ToSqlNumber(wInpArray(10))) & ","     '全国勝率
                                    wSQL = wSQL & AddParam(cmd, ToSqlNumber(wInpArray(11))) & ","     '全国２連率
                                    wSQL = wSQL & AddParam(cmd, ToSqlNumber(wInpArray(12))) & ","     '当地勝率
                                    wSQL = wSQL & AddParam(cmd, ToSqlNumber(wInpArray(13))) & ","     '当地２連率
                                    wSQL = wSQL & AddParam(cmd, wInpArray(14)) & ","                  'モーターNO
                                    wSQL = wSQL & AddParam(cmd, ToSqlNumber(wInpArray(15))) & ","     'モーター２連率
                                    wSQL = wSQL & AddParam(cmd, wInpArray(16)) & ","                  'ボートNO
                                    wSQL = wSQL & AddParam(cmd, ToSqlNumber(wInpArray(17))) & ","     'ボート２連率
                                    wSQL = wSQL & AddParam(cmd, wInpArray(18)) & ","                  '部品交換
                                    wSQL = wSQL & AddParam(cmd, wInpArray(19)) & ","                  '進入
                                    wSQL = wSQL & AddParam(cmd, wInpArray(20)) & ","                  'スタート
                                    wSQL = wSQL & AddParam(cmd, wInpArray(21)) & ","                  '周回タイム
                                    wSQL = wSQL & AddParam(cmd, wInpArray(22)) & ","                  '今節成績11
                                    wSQL = wSQL & AddParam(cmd, wInpArray(23)) & ","                  '今節成績12
                                    wSQL = wSQL & AddParam(cmd, wInpArray(24)) & ","                  '今節成績21
                                    wSQL = wSQL & AddParam(cmd, wInpArray(25)) & ","                  '今節成績22
                                    wSQL = wSQL & AddParam(cmd, wInpArray(26)) & ","                  '今節成績31
                                    wSQL = wSQL & AddParam(cmd, wInpArray(27)) & ","                  '今節成績32
                                    wSQL = wSQL & AddParam(cmd, wInpArray(28)) & ","                  '今節成績41
                                    wSQL = wSQL & AddParam(cmd, wInpArray(29)) & ","                  '今節成績42
                                    wSQL = wSQL & AddParam(cmd, wInpArray(30)) & ","                  '今節成績51
                                    wSQL = wSQL & AddParam(cmd, wInpArray(31)) & ","                  '今節成績52
                                    wSQL = wSQL & AddParam(cmd, wInpArray(32)) & ","                  '今節成績61
                                    wSQL = wSQL & AddParam(cmd, wInpArray(33)) & ","                  '今節成績62
                                    wSQL = wSQL & AddParam(cmd, wInpArray(34))                        '早見

                                    wSQL = wSQL & ")"
                                    cmd.CommandText = wSQL.ToString
                                    cmd.ExecuteNonQuery()

                                Loop
                                '閉じる
                                FileClose(wFileNumber)

                            End Using
                            ' Commit happens only after all three files are read and closed, so a
                            ' failure in STEP3 still undoes STEP1 and STEP2.
                            trn.Commit()

                        Catch ex As Exception
                            ' On any failure it closes the file opened by the current step, rolls
                            ' back, and rethrows. The exception passes the semaphore release and
                            ' reaches the message box in the outer Catch.
                            FileClose(wFileNumber)
                            trn.Rollback()
                            Throw ex
                        End Try
                    End Using

                End Using

            Catch ex As Exception
                Throw ex
            Finally
                semaphore.Release()

            End Try

            ' Pass 1 checks the start date and pass 2 the end date, each through GetKikan, so a
            ' range whose two ends give different values is covered for both. A "0000" result
            ' skips that pass.
            For m As Integer = 1 To 2
                Select Case m
                    Case 1
                        wKikan = GetKikan(wKaishibi)
                    Case Else
                        wKikan = GetKikan(wKanryobi)
                End Select

                If wKikan = "0000" Then
                    Continue For
                End If

                ' Counts FanTecho rows for the value on a fresh connection, outside the
                ' transaction and the semaphore.
                wSQL = "SELECT COUNT(*) AS CNT FROM FanTecho WHERE kikan=@kikan"

                ' wKeys becomes "1" only when the query returns exactly one row whose count is 0;
                ' otherwise nothing is fetched for this value.
                wKeys = "0"

                Using cn As SQLiteConnection = GetConnectDB()
                    Using da As SQLiteDataAdapter = New SQLiteDataAdapter(wSQL.ToString, cn)
                        da.SelectCommand.Parameters.AddWithValue("@kikan", wKikan)

                        Using tb As DataTable = New DataTable()
                            da.Fill(tb)

                            If tb.Rows.Count = 1 Then
                                ' With Option Strict Off this compares the boxed count with 0 at
                                ' run time.
                                If tb.Rows(0)("CNT") = 0 Then
                                    wKeys = "1"
                                End If
                            End If

                        End Using
                    End Using
                End Using

                If wKeys = "1" Then
                    ' Awaited, so the second pass starts only after the first download finishes;
                    ' its exceptions are caught by the Catch below.
                    Await FantechoDL(wKikan)
                End If
            Next m

        Catch ex As Exception
            ' Any error in reading, the database or the follow-up step is shown and not rethrown,
            ' so the caller continues with the next month.
            MsgBoxTop(ex.Message, APP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        Finally
            ' This Finally also runs after the Exit Function for a missing file, removing the
            ' archive and any extracted files. The download and extraction exits happen before
            ' this Try, so they skip it.
            If My.Computer.FileSystem.FileExists(_DataPath & "\" & wArcFileName) Then
                My.Computer.FileSystem.DeleteFile(_DataPath & "\" & wArcFileName)
            End If
            For k As Integer = 0 To 3
                If My.Computer.FileSystem.FileExists(wCsvFiles(k)) Then
                    My.Computer.FileSystem.DeleteFile(wCsvFiles(k))
                End If
            Next
            lblMsg.Text = ""
        End Try
    End Function

    ''' <summary>
    ''' Async Sub handler. It counts the checked months, then awaits DataImport for each one in list
    ''' order, so months import strictly one at a time while the buttons stay disabled.
    ''' </summary>
    Private Async Sub cmdImport_Click(sender As Object, e As EventArgs) Handles cmdImport.Click
        Dim wCnt As Integer
        Dim wCnt2 As Integer
        Dim wYYYYMM As String
        Dim wError As Exception

        Try
            ButtonStatus(False)

            wCnt = 0
            wCnt2 = 0
            For i As Integer = 0 To chkLstYYYYMM.Items.Count - 1
                If chkLstYYYYMM.GetItemCheckState(i) = CheckState.Checked Then
                    wCnt = wCnt + 1
                End If
            Next i
            ' Buttons are re-enabled before the warning because the method exits early here.
            If wCnt = 0 Then
                ButtonStatus(True)
                MsgBoxTop("取り込む年月を１つ以上選択してください。", APP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Exit Sub
            End If

            wYYYYMM = ""
            ProgressBar1.Visible = True
            For i As Integer = 0 To chkLstYYYYMM.Items.Count - 1
                If chkLstYYYYMM.GetItemCheckState(i) = CheckState.Checked Then
                    wCnt2 = wCnt2 + 1
                    ' lblCnt shows "current/total", for example "2/3" while the second of three
                    ' checked months runs; the progress bar is only shown and hidden, never
                    ' advanced here.
                    lblCnt.Text = wCnt2.ToString & "/" & wCnt.ToString
                    ' Reverses the Load format by position: "2024/01" gives Mid(…,1,4)="2024" and
                    ' Mid(…,6,2)="01", so "202401".
                    wYYYYMM = Mid(chkLstYYYYMM.Items(i).ToString, 1, 4) & Mid(chkLstYYYYMM.Items(i).ToString, 6, 2)
                    Await DataImport(wYYYYMM)
                End If
            Next i

            ButtonStatus(True)
            lblCnt.Text = ""
            ProgressBar1.Visible = False
            ' Shown even if some months failed, since DataImport reports its own errors and
            ' returns normally.
            MsgBoxTop("データ取込が終了しました。", APP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

        Catch ex As Exception
            ' Reached by exceptions DataImport does not catch, such as a failure creating the
            ' folder or deleting old files; it restores the buttons and labels before handing off
            ' to Exception_Shori.
            wError = ex
            ButtonStatus(True)
            lblCnt.Text = ""
            ProgressBar1.Visible = False
            Exception_Shori(wError)

        End Try

    End Sub


End Class
