' Exports race data for a chosen date range from the SQLite database into text files under a
' folder in the user's Documents, and lets the user open that folder. The start button reads both
' date pickers as yyyyMMdd strings and rejects a range whose years differ. It then calls
' CreateExportData, which uses one connection to write a date-info file and then three data files,
' one table each, in turn. ButtonStatus disables the controls while this runs. The export creates
' the folder in _DataPath on demand, and the folder button opens it only once it exists.
Imports System.Data.SQLite
Imports System.IO

Friend Class DataExportForm

  ''' <summary>
  ''' Field initializers run in declaration order, so EXPORT_DIR must stay above _DataPath, which
  ''' reads it while being initialized.
  ''' </summary>
  Private EXPORT_DIR As String = APP_NAME + "\ExportData"
  ''' <summary>
  ''' The result is the Documents folder, then APP_NAME, then ExportData; CreateExportData writes
  ''' here and cmdDir_Click opens it.
  ''' </summary>
  Private _DataPath As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\" + EXPORT_DIR

  '--------------------------------------------------------------------------------
  '　機能：出力データ作成
  '　引数：pDate1 - pDate2
  '　戻値：なし
  '--------------------------------------------------------------------------------
  Private Sub CreateExportData(ByVal pDate1 As String, ByVal pDate2 As String)

    Try

      ' All three adapters below share this one connection; it is disposed at the matching End
      ' Using, after the completion message.
      Using cn As SQLiteConnection = GetConnectDB()

        Dim strSELECT As String
        Dim strWork As String

        ' FreeFile returns an unused file number. Each file is closed before the next FreeFile
        ' call, so only one export file is open at a time.
        Dim nFile As Integer = FreeFile()

        ' The folder is created here on the first export, which is what lets cmdDir_Click find it
        ' later.
        If Directory.Exists(_DataPath) = False Then
          Directory.CreateDirectory(_DataPath)
        End If

        ' OpenMode.Output creates or truncates the file, so every export replaces the previous
        ' files. This file holds only the range, comma separated, unlike the "$|" separator used
        ' in the data files.
        FileOpen(nFile, _DataPath + "\ExportDateInfo.dat", OpenMode.Output)
        PrintLine(nFile, pDate1 + "," + pDate2)
        FileClose(nFile)

        '***************************************************
        '　開催日程データ
        '***************************************************
        nFile = FreeFile()
        FileOpen(nFile, _DataPath + "\KaisaiInfo.dat", OpenMode.Output)

        ' Both bounds are inclusive and bound as parameters; they are the same yyyyMMdd strings
        ' built in cmdSTART_Click.
        strSELECT = "SELECT * FROM KaisaiInfo WHERE KaisaiInfo.kaisaibi>=@Date1" _
                    + " AND KaisaiInfo.kaisaibi<=@Date2"

        Using da As New SQLiteDataAdapter(strSELECT.ToString(), cn)
          da.SelectCommand.Parameters.AddWithValue("@Date1", pDate1)
          da.SelectCommand.Parameters.AddWithValue("@Date2", pDate2)

          Using dt As New DataTable()

            ' Fill loads every matching row into memory before any line is written.
            da.Fill(dt)

            ' When no rows match, the loop body never runs and the file is left created but empty.
            For i As Integer = 0 To dt.Rows.Count - 1

              strWork = ""
              ' Each row becomes one line of "$|"-joined values; for example, a kaijyoNo of 12 and
              ' a nichime of 2 appear as "...$|12$|2$|..." in that order.
              strWork = strWork & dt.Rows(i).Item("kaisaibi") & "$|"             '開催日
              strWork = strWork & dt.Rows(i).Item("kaijyoNo") & "$|"             '開催場所コード
              strWork = strWork & dt.Rows(i).Item("nichime") & "$|"              '日目
              strWork = strWork & dt.Rows(i).Item("saishubiFlg") & "$|"          '優勝戦フラグ
              strWork = strWork & dt.Rows(i).Item("grade") & "$|"                'グレード
              ' The last field has no trailing separator, so each KaisaiInfo line has 6 fields and
              ' 5 separators.
              strWork = strWork & dt.Rows(i).Item("title")                       '開催名
              PrintLine(nFile, strWork)
            Next i
          End Using
        End Using
        FileClose(nFile)

        '***************************************************
        '　レース情報ファイル
        '***************************************************
        nFile = FreeFile()
        ' RaceInfo repeats the same open, query, write and close pattern with its own column list.
        FileOpen(nFile, _DataPath + "\RaceInfo.dat", OpenMode.Output)

        strSELECT = "SELECT * FROM RaceInfo WHERE RaceInfo.kaisaibi>=@Date1" _
                    + " AND RaceInfo.kaisaibi<=@Date2"

        Using da As New SQLiteDataAdapter(strSELECT.ToString(), cn)
          da.SelectCommand.Parameters.AddWithValue("@Date1", pDate1)
          da.SelectCommand.Parameters.AddWithValue("@Date2", pDate2)

          Using dt As New DataTable()

            da.Fill(dt)

            For i As Integer = 0 To dt.Rows.Count - 1

              strWork = ""
              ' Columns are read by name, so the order in the file is fixed by these lines and not
              ' by SELECT *. A missing or renamed column makes Item throw, which ends the export
              ' in the Catch below.
              strWork = strWork & dt.Rows(i).Item("kaisaibi") & "$|"             '開催日
              strWork = strWork & dt.Rows(i).Item("kaijyoNo") & "$|"             '開催場所コード
              strWork = strWork & dt.Rows(i).Item("raceNo") & "$|"               'レース番号
              strWork = strWork & dt.Rows(i).Item("raceName") & "$|"             'レース名
              strWork = strWork & dt.Rows(i).Item("chushiFlg") & "$|"            '中止フラグ
              strWork = strWork & dt.Rows(i).Item("kakuteiFlg") & "$|"           '確定フラグ
              strWork = strWork & dt.Rows(i).Item("shinnyuHoho") & "$|"          '進入方法
              strWork = strWork & dt.Rows(i).Item("denwashimekiri") & "$|"       '電話〆切
              strWork = strWork & dt.Rows(i).Item("shussoTime") & "$|"           '出走時刻
              strWork = strWork & dt.Rows(i).Item("oddsKonyuTime") & "$|"        'オッズ購入時間
              strWork = strWork & dt.Rows(i).Item("oddsSaishinTime") & "$|"      'オッズ最新更新時間
              strWork = strWork & dt.Rows(i).Item("hatsubaiFlg1") & "$|"         '発売フラグ1
              strWork = strWork & dt.Rows(i).Item("hatsubaiFlg2") & "$|"         '発売フラグ2
              strWork = strWork & dt.Rows(i).Item("hatsubaiFlg3") & "$|"         '発売フラグ3
              strWork = strWork & dt.Rows(i).Item("hatsubaiFlg4") & "$|"         '発売フラグ4
              strWork = strWork & dt.Rows(i).Item("hatsubaiFlg5") & "$|"         '発売フラグ5
              strWork = strWork & dt.Rows(i).Item("hatsubaiFlg6") & "$|"         '発売フラグ6
              strWork = strWork & dt.Rows(i).Item("hatsubaiFlg7") & "$|"         '発売フラグ7
              strWork = strWork & dt.Rows(i).Item("fuseiritsuFlg1") & "$|"       '不成立フラグ1
              strWork = strWork & dt.Rows(i).Item("fuseiritsuFlg2") & "$|"       '不成立フラグ2
              strWork = strWork & dt.Rows(i).Item("fuseiritsuFlg3") & "$|"       '不成立フラグ3
              strWork = strWork & dt.Rows(i).Item("fuseiritsuFlg4") & "$|"       '不成立フラグ4
              strWork = strWork & dt.Rows(i).Item("fuseiritsuFlg5") & "$|"       '不成立フラグ5
              strWork = strWork & dt.Rows(i).Item("fuseiritsuFlg6") & "$|"       '不成立フラグ6
              strWork = strWork & dt.Rows(i).Item("fuseiritsuFlg7") & "$|"       '不成立フラグ7
              strWork = strWork & dt.Rows(i).Item("tokubaraiFlg1") & "$|"        '特払フラグ1
              strWork = strWork & dt.Rows(i).Item("tokubaraiFlg2") & "$|"        '特払フラグ2
              strWork = strWork & dt.Rows(i).Item("tokubaraiFlg3") & "$|"        '特払フラグ3
              strWork = strWork & dt.Rows(i).Item("tokubaraiFlg4") & "$|"        '特払フラグ4
              strWork = strWork & dt.Rows(i).Item("tokubaraiFlg5") & "$|"        '特払フラグ5
              strWork = strWork & dt.Rows(i).Item("tokubaraiFlg6") & "$|"        '特払フラグ6
              strWork = strWork & dt.Rows(i).Item("tokubaraiFlg7") & "$|"        '特払フラグ7
              strWork = strWork & dt.Rows(i).Item("odds1Konyu") & "$|"           '単勝のオッズ（購入時）
              strWork = strWork & dt.Rows(i).Item("odds2Konyu") & "$|"           '複勝のオッズ（購入時）
              strWork = strWork & dt.Rows(i).Item("odds3Konyu") & "$|"           '２連単のオッズ（購入時）
              strWork = strWork & dt.Rows(i).Item("odds4Konyu") & "$|"           '２連複のオッズ（購入時）
              strWork = strWork & dt.Rows(i).Item("odds5Konyu") & "$|"           '拡連複のオッズ（購入時）
              strWork = strWork & dt.Rows(i).Item("odds6Konyu") & "$|"           '３連単のオッズ（購入時）
              strWork = strWork & dt.Rows(i).Item("odds7Konyu") & "$|"           '３連複のオッズ（購入時）
              strWork = strWork & dt.Rows(i).Item("odds1Saishin") & "$|"         '単勝のオッズ（最新）
              strWork = strWork & dt.Rows(i).Item("odds2Saishin") & "$|"         '複勝のオッズ（最新）
              strWork = strWork & dt.Rows(i).Item("odds3Saishin") & "$|"         '２連単のオッズ（最新）
              strWork = strWork & dt.Rows(i).Item("odds4Saishin") & "$|"         '２連複のオッズ（最新）
              strWork = strWork & dt.Rows(i).Item("odds5Saishin") & "$|"         '拡連複のオッズ（最新）
              strWork = strWork & dt.Rows(i).Item("odds6Saishin") & "$|"         '３連単のオッズ（最新）
              strWork = strWork & dt.Rows(i).Item("odds7Saishin") & "$|"         '３連複のオッズ（最新）
              strWork = strWork & dt.Rows(i).Item("kekka1") & "$|"               '結果の組番（1着）
              strWork = strWork & dt.Rows(i).Item("kekka2") & "$|"               '結果の組番（2着）
              strWork = strWork & dt.Rows(i).Item("kekka3") & "$|"               '結果の組番（3着）
              strWork = strWork & dt.Rows(i).Item("kekka4") & "$|"               '結果の組番（4着）
              strWork = strWork & dt.Rows(i).Item("kekka5") & "$|"               '結果の組番（5着）
              strWork = strWork & dt.Rows(i).Item("kekka6") & "$|"               '結果の組番（6着）
              strWork = strWork & dt.Rows(i).Item("kekka7") & "$|"               '結果の組番（同着）
              ' Each RaceInfo line has 54 fields; any reader of this file must expect exactly that
              ' count and order.
              strWork = strWork & dt.Rows(i).Item("henkan")                      '返還フラグ
              PrintLine(nFile, strWork)
            Next i
          End Using
        End Using
        FileClose(nFile)

        '***************************************************
        '　出走表データ
        '***************************************************
        nFile = FreeFile()
        ' ShussoHyo is exported last with the same pattern, one line per stored row in the range.
        FileOpen(nFile, _DataPath + "\ShussoHyo.dat", OpenMode.Output)

        strSELECT = "SELECT * FROM ShussoHyo WHERE ShussoHyo.kaisaibi>=@Date1" _
                    + " AND ShussoHyo.kaisaibi<=@Date2"

        Using da As New SQLiteDataAdapter(strSELECT.ToString(), cn)
          da.SelectCommand.Parameters.AddWithValue("@Date1", pDate1)
          da.SelectCommand.Parameters.AddWithValue("@Date2", pDate2)

          Using dt As New DataTable()

            da.Fill(dt)

            For i As Integer = 0 To dt.Rows.Count - 1

              strWork = ""

              strWork = strWork & dt.Rows(i).Item("kaisaibi") & "$|"             '開催日
              strWork = strWork & dt.Rows(i).Item("kaijyoNo") & "$|"             '開催場所コード
              strWork = strWork & dt.Rows(i).Item("raceNo") & "$|"               'レース番号
              strWork = strWork & dt.Rows(i).Item("teiban") & "$|"               '艇番
              strWork = strWork & dt.Rows(i).Item("torokuBango") & "$|"          '登録番号
              strWork = strWork & dt.Rows(i).Item("senshuMei") & "$|"            '選手名
              strWork = strWork & dt.Rows(i).Item("nenrei") & "$|"               '年齢
              strWork = strWork & dt.Rows(i).Item("shusshin") & "$|"             '支部
              strWork = strWork & dt.Rows(i).Item("taijyu") & "$|"               '体重
              strWork = strWork & dt.Rows(i).Item("kyubetsu") & "$|"             '級別
              strWork = strWork & dt.Rows(i).Item("zenkokuShoritsu") & "$|"      '全国勝率
              strWork = strWork & dt.Rows(i).Item("zenkoku2ritsu") & "$|"        '全国２連対率
              strWork = strWork & dt.Rows(i).Item("tochiShoritsu") & "$|"        '当地勝率
              strWork = strWork & dt.Rows(i).Item("tochi2ritsu") & "$|"          '当地２連対率
              strWork = strWork & dt.Rows(i).Item("motorbango") & "$|"           'モーター番号
              strWork = strWork & dt.Rows(i).Item("motor2ritsu") & "$|"          'モーター２連対率
              strWork = strWork & dt.Rows(i).Item("boatbango") & "$|"            'ボート番号
              strWork = strWork & dt.Rows(i).Item("boat2ritsu") & "$|"           'ボート２連対率
              strWork = strWork & dt.Rows(i).Item("buhinkokan") & "$|"           '部品使用の有無
              strWork = strWork & dt.Rows(i).Item("shinnyu") & "$|"              '進入
              strWork = strWork & dt.Rows(i).Item("start") & "$|"                'スタートタイミング
              strWork = strWork & dt.Rows(i).Item("shukaiTime") & "$|"           '取得した周回タイム
              strWork = strWork & dt.Rows(i).Item("konsetsu11") & "$|"           '根拠11
              strWork = strWork & dt.Rows(i).Item("konsetsu12") & "$|"           '根拠12
              strWork = strWork & dt.Rows(i).Item("konsetsu21") & "$|"           '根拠21
              strWork = strWork & dt.Rows(i).Item("konsetsu22") & "$|"           '根拠22
              strWork = strWork & dt.Rows(i).Item("konsetsu31") & "$|"           '根拠31
              strWork = strWork & dt.Rows(i).Item("konsetsu32") & "$|"           '根拠32
              strWork = strWork & dt.Rows(i).Item("konsetsu41") & "$|"           '根拠41
              strWork = strWork & dt.Rows(i).Item("konsetsu42") & "$|"           '根拠42
              strWork = strWork & dt.Rows(i).Item("konsetsu51") & "$|"           '根拠51
              strWork = strWork & dt.Rows(i).Item("konsetsu52") & "$|"           '根拠52
              strWork = strWork & dt.Rows(i).Item("konsetsu61") & "$|"           '根拠61
              strWork = strWork & dt.Rows(i).Item("konsetsu62") & "$|"           '根拠62
              ' Each ShussoHyo line has 35 fields, with hayami last and unterminated.
              strWork = strWork & dt.Rows(i).Item("hayami")                      '早見
              PrintLine(nFile, strWork)
            Next i
          End Using
        End Using
        FileClose(nFile)

        ' The message appears only after all three files have been closed; if any earlier step
        ' throws, control goes straight to the Catch and no message is shown.
        MsgBoxTop("出力が完了しました。", APP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

      End Using

    Catch ex As Exception
      ' Database, directory and file errors from every step above all end up here.
      Exception_Shori(ex)
    End Try

  End Sub

  ''' <summary>
  ''' Switches the two date pickers and all three buttons together. cmdSTART_Click calls it with
  ''' False before exporting and with True afterwards, on both the normal path and the year-mismatch
  ''' path.
  ''' </summary>
  Private Sub ButtonStatus(ByVal pbEnable As Boolean)

    Try

      Me.oDateFrom.Enabled = pbEnable
      Me.oDateTo.Enabled = pbEnable
      Me.cmdDir.Enabled = pbEnable
      Me.cmdSTART.Enabled = pbEnable
      Me.cmdClose.Enabled = pbEnable

    Catch ex As Exception
      Exception_Shori(ex)
    Finally
    End Try
  End Sub


  Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
    Me.Close()
  End Sub

  Public Sub New()

    ' この呼び出しはデザイナで必要です。
    InitializeComponent()

    ' InitializeComponent() 呼び出しの後で初期化を追加します。

  End Sub

  '--------------------------------------------------------------------------------
  '　機能：ボタン（データフォルダ）押下処理
  '　引数：sender - cmdDir_Click
  '　　　　EventArgs - cmdDir_Click
  '　戻値：なし
  '--------------------------------------------------------------------------------
  Private Sub cmdDir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDir.Click

    Try

      ' The folder exists only after CreateExportData has run at least once, so before any export
      ' this shows a notice instead.
      If My.Computer.FileSystem.DirectoryExists(_DataPath) = False Then
        MsgBoxTop("データフォルダがありません。", APP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
      Else
        ' Passing a folder path to WebNavigate1 opens it in the desktop shell.
        WebCom.WebNavigate1(_DataPath)
      End If

    Catch ex As Exception
      Exception_Shori(ex)
    End Try

  End Sub

  '--------------------------------------------------------------------------------
  '　機能：フォームロード処理
  '　引数：sender - 
  '　　　　EventArgs - 
  '　戻値：なし
  '--------------------------------------------------------------------------------
  Private Sub frmDataExport_Load(sender As Object, e As EventArgs) Handles Me.Load
    ' The window icon comes from the project resources rather than the designer.
    Me.Icon = My.Resources.SoftIcon
  End Sub

  '--------------------------------------------------------------------------------
  '　機能：ボタン押下処理
  '　引数：sender - cmdSTART_Click
  '　　　　EventArgs - cmdSTART_Click
  '　戻値：なし
  '--------------------------------------------------------------------------------
  Private Sub cmdSTART_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSTART.Click

    Try
      'ボタン制御
      Call ButtonStatus(False)

      ' The fixed-width yyyyMMdd format keeps both strings eight characters long, so their first
      ' four characters are always the year.
      Dim strDate1 As String = Me.oDateFrom.Value.ToString("yyyyMMdd")
      Dim strDate2 As String = Me.oDateTo.Value.ToString("yyyyMMdd")

      ' Mid$ with start 1 and length 4 takes the year part. A range whose two years differ is
      ' refused before any file is touched.
      If Mid$(strDate1, 1, 4) <> Mid$(strDate2, 1, 4) Then
        MsgBoxTop("From～Toが年を跨ぐ出力はできません。", APP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        ' Controls are re-enabled here because Exit Sub skips the ButtonStatus(True) call at the
        ' end.
        Call ButtonStatus(True)
        Exit Sub
      End If

      ' The From value is passed as pDate1 and the To value as pDate2. Nothing checks that From is
      ' on or before To; if it is later, every query matches nothing and all three data files are
      ' written empty.
      Call CreateExportData(strDate1, strDate2)

      'ボタン制御
      Call ButtonStatus(True)

    Catch ex As Exception
      Exception_Shori(ex)
    End Try
  End Sub

End Class
