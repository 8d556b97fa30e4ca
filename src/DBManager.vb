' Builds this application's SQLite connection string, creates its tables and prepares
' parameterized UPDATE and INSERT commands, all from the settings and column tables declared at
' the top. Each table is a two-dimensional string array whose rows hold a key flag ("1" for a
' primary-key column, "0" for a data column), the column name, the SQL type and the NULL or NOT
' NULL constraint text. GetTableCreateSqlText, GetSqlUpdateCmd and GetSqlInsertCmd read those rows
' in order, so row order sets column order in every statement. CheckCreateTable has to run before
' GetConnectDB is used, because it creates the DataBase folder and the six tables. The settings
' are public mutable fields, so changing them affects every connection string built afterwards.
Imports System.Data.SQLite
Imports System.Text
Imports System.IO
Imports System.Threading
Module DBManager

    ''' <summary>
    ''' Initial and maximum count of 1 let at most one caller hold it at a time, so every caller
    ''' must pair each Wait with exactly one Release.
    ''' </summary>
    Public ReadOnly semaphore As New SemaphoreSlim(1, 1)

    '------------------------------
    'DBに関する設定値
    '------------------------------
    'DBファイルの登録方式
    '1:ジャーナルモード+同期ON（データ登録にめっちゃ時間かかるけど確実に登録 PC起動中限定）
    '2:ジャーナルモードOFF+同期OFF（PC抜き差しはOKだがデータ破損の可能性もある ※今の処デフォルト）
    Public DATABASE_REGISTER_MODE As Integer = 2
    ''' <summary>
    ''' The file is named after the assembly and gets DATABASE_EXTENSION appended, so an assembly
    ''' named App uses App.data.
    ''' </summary>
    Public DATABASE_COMDB_FILENAME As String = My.Application.Info.AssemblyName
    Public DATABASE_EXTENSION As String = "data"
    ''' <summary>
    ''' This is evaluated once, when the module is first used, as &lt;common application
    ''' data&gt;\&lt;assembly name&gt;\DataBase with hard-coded backslashes. It must not end in a
    ''' backslash, because GetComDBConnectionString adds its own separator.
    ''' </summary>
    Public DataBasePath As String = _
            String.Format("{0}\{1}\DataBase", _
                          Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), _
                          My.Application.Info.AssemblyName)


    Public TABLE_FANTECHO As String = "FanTecho"
    ''' <summary>
    ''' The key is kikan plus torokuBango, so each pair of those values identifies exactly one row.
    ''' </summary>
    Public COL_FANTECHO As String(,) = New String(,) { _
                                                             {"1", "kikan", "TEXT", "NOT NULL", ""}, _
                                                             {"1", "torokuBango", "TEXT", "NOT NULL", ""}, _
                                                             {"0", "naiyo", "TEXT", "NULL", ""} _
                                                         }

    Public TABLE_KAISAIINFO As String = "KaisaiInfo"
    ''' <summary>
    ''' The key is kaisaibi plus kaijyoNo, so there is one row per value pair of those two columns.
    ''' </summary>
    Public COL_KAISAIINFO As String(,) = New String(,) { _
                                                             {"1", "kaisaibi", "TEXT", "NOT NULL", ""}, _
                                                             {"1", "kaijyoNo", "TEXT", "NOT NULL", ""}, _
                                                             {"0", "nichime", "TEXT", "NULL", ""}, _
                                                             {"0", "saishubiFlg", "TEXT", "NULL", ""}, _
                                                             {"0", "grade", "TEXT", "NULL", ""}, _
                                                             {"0", "title", "TEXT", "NULL", ""} _
                                                         }

    Public TABLE_RACEINFO As String = "RaceInfo"
    ''' <summary>
    ''' The first three rows form the key (kaisaibi, kaijyoNo, raceNo). The remaining columns are
    ''' nullable TEXT, mostly in groups numbered 1 to 7, so a row can be inserted with only the key
    ''' set.
    ''' </summary>
    Public COL_RACEINFO As String(,) = New String(,) { _
                                                             {"1", "kaisaibi", "TEXT", "NOT NULL", ""}, _
                                                             {"1", "kaijyoNo", "TEXT", "NOT NULL", ""}, _
                                                             {"1", "raceNo", "TEXT", "NOT NULL", ""}, _
                                                             {"0", "raceName", "TEXT", "NULL", ""}, _
                                                             {"0", "chushiFlg", "TEXT", "NULL", ""}, _
                                                             {"0", "kakuteiFlg", "TEXT", "NULL", ""}, _
                                                             {"0", "shinnyuHoho", "TEXT", "NULL", ""}, _
                                                             {"0", "denwashimekiri", "TEXT", "NULL", ""}, _
                                                             {"0", "shussoTime", "TEXT", "NULL", ""}, _
                                                             {"0", "oddsKonyuTime", "TEXT", "NULL", ""}, _
                                                             {"0", "oddsSaishinTime", "TEXT", "NULL", ""}, _
                                                             {"0", "hatsubaiFlg1", "TEXT", "NULL", ""}, _
                                                             {"0", "hatsubaiFlg2", "TEXT", "NULL", ""}, _
                                                             {"0", "hatsubaiFlg3", "TEXT", "NULL", ""}, _
                                                             {"0", "hatsubaiFlg4", "TEXT", "NULL", ""}, _
                                                             {"0", "hatsubaiFlg5", "TEXT", "NULL", ""}, _
                                                             {"0", "hatsubaiFlg6", "TEXT", "NULL", ""}, _
                                                             {"0", "hatsubaiFlg7", "TEXT", "NULL", ""}, _
                                                             {"0", "fuseiritsuFlg1", "TEXT", "NULL", ""}, _
                                                             {"0", "fuseiritsuFlg2", "TEXT", "NULL", ""}, _
                                                             {"0", "fuseiritsuFlg3", "TEXT", "NULL", ""}, _
                                                             {"0", "fuseiritsuFlg4", "TEXT", "NULL", ""}, _
                                                             {"0", "fuseiritsuFlg5", "TEXT", "NULL", ""}, _
                                                             {"0", "fuseiritsuFlg6", "TEXT", "NULL", ""}, _
                                                             {"0", "fuseiritsuFlg7", "TEXT", "NULL", ""}, _
                                                             {"0", "tokubaraiFlg1", "TEXT", "NULL", ""}, _
                                                             {"0", "tokubaraiFlg2", "TEXT", "NULL", ""}, _
                                                             {"0", "tokubaraiFlg3", "TEXT", "NULL", ""}, _
                                                             {"0", "tokubaraiFlg4", "TEXT", "NULL", ""}, _
                                                             {"0", "tokubaraiFlg5", "TEXT", "NULL", ""}, _
                                                             {"0", "tokubaraiFlg6", "TEXT", "NULL", ""}, _
                                                             {"0", "tokubaraiFlg7", "TEXT", "NULL", ""}, _
                                                             {"0", "odds1Konyu", "TEXT", "NULL", ""}, _
                                                             {"0", "odds2Konyu", "TEXT", "NULL", ""}, _
                                                             {"0", "odds3Konyu", "TEXT", "NULL", ""}, _
                                                             {"0", "odds4Konyu", "TEXT", "NULL", ""}, _
                                                             {"0", "odds5Konyu", "TEXT", "NULL", ""}, _
                                                             {"0", "odds6Konyu", "TEXT", "NULL", ""}, _
                                                             {"0", "odds7Konyu", "TEXT", "NULL", ""}, _
                                                             {"0", "odds1Saishin", "TEXT", "NULL", ""}, _
                                                             {"0", "odds2Saishin", "TEXT", "NULL", ""}, _
                                                             {"0", "odds3Saishin", "TEXT", "NULL", ""}, _
                                                             {"0", "odds4Saishin", "TEXT", "NULL", ""}, _
                                                             {"0", "odds5Saishin", "TEXT", "NULL", ""}, _
                                                             {"0", "odds6Saishin", "TEXT", "NULL", ""}, _
                                                             {"0", "odds7Saishin", "TEXT", "NULL", ""}, _
                                                             {"0", "kekka1", "TEXT", "NULL", ""}, _
                                                             {"0", "kekka2", "TEXT", "NULL", ""}, _
                                                             {"0", "kekka3", "TEXT", "NULL", ""}, _
                                                             {"0", "kekka4", "TEXT", "NULL", ""}, _
                                                             {"0", "kekka5", "TEXT", "NULL", ""}, _
                                                             {"0", "kekka6", "TEXT", "NULL", ""}, _
                                                             {"0", "kekka7", "TEXT", "NULL", ""}, _
                                                             {"0", "henkan", "TEXT", "NULL", ""} _
                                                         }

    Public TABLE_SHUSSOHYO As String = "ShussoHyo"
    ''' <summary>
    ''' This table uses a four-column key that ends with teiban. The rate-type columns are declared
    ''' REAL, so SQLite gives them numeric affinity while the rest stay TEXT.
    ''' </summary>
    Public COL_SHUSSOHYO As String(,) = New String(,) { _
                                                            {"1", "kaisaibi", "TEXT", "NOT NULL", ""}, _
                                                            {"1", "kaijyoNo", "TEXT", "NOT NULL", ""}, _
                                                            {"1", "raceNo", "TEXT", "NOT NULL", ""}, _
                                                            {"1", "teiban", "TEXT", "NOT NULL", ""}, _
                                                            {"0", "torokuBango", "TEXT", "NULL", ""}, _
                                                            {"0", "senshuMei", "TEXT", "NULL", ""}, _
                                                            {"0", "nenrei", "TEXT", "NULL", ""}, _
                                                            {"0", "shusshin", "TEXT", "NULL", ""}, _
                                                            {"0", "taijyu", "TEXT", "NULL", ""}, _
                                                            {"0", "kyubetsu", "TEXT", "NULL", ""}, _
                                                            {"0", "zenkokuShoritsu", "REAL", "NULL", ""}, _
                                                            {"0", "zenkoku2ritsu", "REAL", "NULL", ""}, _
                                                            {"0", "tochiShoritsu", "REAL", "NULL", ""}, _
                                                            {"0", "tochi2ritsu", "REAL", "NULL", ""}, _
                                                            {"0", "motorbango", "TEXT", "NULL", ""}, _
                                                            {"0", "motor2ritsu", "REAL", "NULL", ""}, _
                                                            {"0", "boatbango", "TEXT", "NULL", ""}, _
                                                            {"0", "boat2ritsu", "REAL", "NULL", ""}, _
                                                            {"0", "buhinkokan", "TEXT", "NULL", ""}, _
                                                            {"0", "shinnyu", "TEXT", "NULL", ""}, _
                                                            {"0", "start", "TEXT", "NULL", ""}, _
                                                            {"0", "shukaiTime", "TEXT", "NULL", ""}, _
                                                            {"0", "konsetsu11", "TEXT", "NULL", ""}, _
                                                            {"0", "konsetsu12", "TEXT", "NULL", ""}, _
                                                            {"0", "konsetsu21", "TEXT", "NULL", ""}, _
                                                            {"0", "konsetsu22", "TEXT", "NULL", ""}, _
                                                            {"0", "konsetsu31", "TEXT", "NULL", ""}, _
                                                            {"0", "konsetsu32", "TEXT", "NULL", ""}, _
                                                            {"0", "konsetsu41", "TEXT", "NULL", ""}, _
                                                            {"0", "konsetsu42", "TEXT", "NULL", ""}, _
                                                            {"0", "konsetsu51", "TEXT", "NULL", ""}, _
                                                            {"0", "konsetsu52", "TEXT", "NULL", ""}, _
                                                            {"0", "konsetsu61", "TEXT", "NULL", ""}, _
                                                            {"0", "konsetsu62", "TEXT", "NULL", ""}, _
                                                            {"0", "hayami", "TEXT", "NULL", ""} _
                                                        }

    Public TABLE_KAIME As String = "Kaime"
    ''' <summary>
    ''' The key ends with noId, declared INT, which SQLite treats as integer affinity. Rows
    ''' differing only in noId can therefore coexist for the same race.
    ''' </summary>
    Public COL_KAIME As String(,) = New String(,) { _
                                                        {"1", "kaisaibi", "TEXT", "NOT NULL", ""}, _
                                                        {"1", "kaijyoNo", "TEXT", "NOT NULL", ""}, _
                                                        {"1", "raceNo", "TEXT", "NOT NULL", ""}, _
                                                        {"1", "noId", "INT", "NOT NULL", ""}, _
                                                        {"0", "kachishiki", "TEXT", "NULL", ""}, _
                                                        {"0", "kaime", "TEXT", "NULL", ""}, _
                                                        {"0", "konyuOdds", " REAL ", "NULL", ""}, _
                                                        {"0", "toshikin", " REAL ", "NULL", ""}, _
                                                        {"0", "hokenFlg", "TEXT", "NULL", ""} _
                                                    }

    Public TABLE_SHUSHIHYO As String = "ShushiHyo"
    ''' <summary>
    ''' kaisaibi is the only key column, so each kaisaibi value can appear in just one row, and a
    ''' second plain INSERT for it fails.
    ''' </summary>
    Public COL_SHUSHIHYO As String(,) = New String(,) { _
                                                        {"1", "kaisaibi", "TEXT", "NOT NULL", ""}, _
                                                        {"0", "toshiKin", "REAL", "NULL", ""}, _
                                                        {"0", "haraimodoshi", "REAL", "NULL", ""}, _
                                                        {"0", "rieki", "REAL", "NULL", ""} _
                                                    }

    '------------------------------------
    'DB接続文字列取得
    '------------------------------------
    Public Function GetComDBConnectionString() As String
        ' Example in mode 2 with the assembly named App: "Data Source = <common application
        ' data>\App\DataBase\App.data;Pooling = false;Version = 3;LegacyFormat = False;Synchronous =
        ' Off;JournalMode = 5".
        Dim strCmd As New StringBuilder("")
        'SQLiteの接続文字列取得（本アプリのDB）
        strCmd.Append("Data Source = ")
        ' The steps from here through the extension concatenate path, backslash, file name, dot
        ' and extension into the Data Source value.
        strCmd.Append(DataBasePath)
        strCmd.Append("\")
        strCmd.Append(DATABASE_COMDB_FILENAME)
        strCmd.Append(".")
        strCmd.Append(DATABASE_EXTENSION)
        ' With pooling off, each Close really releases the file instead of keeping the connection
        ' cached.
        strCmd.Append(";Pooling = false")
        strCmd.Append(";Version = 3;LegacyFormat = False")
        ' Only modes 1 and 2 add sync and journal keywords. Any other value adds neither, leaving
        ' the provider's defaults.
        If DATABASE_REGISTER_MODE = 1 Then
            strCmd.Append(";SyncMode = ")
            strCmd.Append(2)
            strCmd.Append(";JournalMode = ")
            strCmd.Append(4)
        ElseIf DATABASE_REGISTER_MODE = 2 Then
            ' In mode 2 both keywords are sent as text, Synchronous as the word Off and
            ' JournalMode as the appended number.
            strCmd.Append(";Synchronous = ")
            strCmd.Append("Off")
            strCmd.Append(";JournalMode = ")
            strCmd.Append(5)
        End If
        Return strCmd.ToString()
    End Function

    '----------------------------------
    'DB接続
    '----------------------------------
    Public Function GetConnectDB() As SQLiteConnection
        'SQLiteに接続
        Dim sqlCom As New SQLiteConnection(GetComDBConnectionString())
        ' The connection is returned already open, so the caller owns it and must close or dispose
        ' it. Opening fails if the DataBase folder does not exist yet, which is why
        ' CheckCreateTable creates it.
        sqlCom.Open()
        Return sqlCom
    End Function


    '----------------------------------
    'テーブル存在しない場合テーブル作成(無ければテーブル作成)
    '----------------------------------
    Public Sub CheckCreateTable()

        'DB確認
        Try

            'パスが存在しない場合
            If Not My.Computer.FileSystem.DirectoryExists(DataBasePath) = True Then
                'Databaseフォルダ作成
                My.Computer.FileSystem.CreateDirectory(DataBasePath)
            End If

            'SQLiteに接続
            Using sqlCom As New SQLiteConnection(GetComDBConnectionString())
                ' Opening creates an empty database file when none exists, so the first run gets a
                ' new file here.
                sqlCom.Open()
                ' One command object is reused: each step swaps CommandText and executes it before
                ' moving to the next table.
                Using sqlCmd As SQLiteCommand = sqlCom.CreateCommand
                    '●帖合（データセット）
                    sqlCmd.CommandText = GetTableCreateSqlText(TABLE_FANTECHO, COL_FANTECHO)
                    ' CREATE TABLE IF NOT EXISTS makes repeat runs no-ops. It also means a table
                    ' that already exists keeps its old columns, so rows added later to a COL_
                    ' array never reach existing database files.
                    sqlCmd.ExecuteNonQuery()
                    '●開催情報
                    sqlCmd.CommandText = GetTableCreateSqlText(TABLE_KAISAIINFO, COL_KAISAIINFO)
                    ' No transaction wraps these statements, so a failure partway leaves the
                    ' earlier tables created and the later ones missing.
                    sqlCmd.ExecuteNonQuery()
                    '●レース情報
                    sqlCmd.CommandText = GetTableCreateSqlText(TABLE_RACEINFO, COL_RACEINFO)
                    sqlCmd.ExecuteNonQuery()
                    '●出走表
                    sqlCmd.CommandText = GetTableCreateSqlText(TABLE_SHUSSOHYO, COL_SHUSSOHYO)
                    sqlCmd.ExecuteNonQuery()
                    '●買い目
                    sqlCmd.CommandText = GetTableCreateSqlText(TABLE_KAIME, COL_KAIME)
                    sqlCmd.ExecuteNonQuery()
                    '●集計表
                    sqlCmd.CommandText = GetTableCreateSqlText(TABLE_SHUSHIHYO, COL_SHUSHIHYO)
                    ' After this last statement all six tables named by the TABLE_ fields exist,
                    ' whether newly created or already present.
                    sqlCmd.ExecuteNonQuery()

                End Using
                ' The Using block still disposes the connection even if one of the statements
                ' above throws before this Close runs.
                sqlCom.Close()
            End Using

        Catch oExcept As Exception
            ' The bare Throw rethrows the original exception with its stack intact, so callers see
            ' the SQLite or file-system error itself.
            Throw
        End Try


    End Sub

    '-----------------------------
    'テーブル作成SQL
    '-----------------------------
    Public Function GetTableCreateSqlText(pTableName As String, pColNames As String(,)) As String
        ' For COL_SHUSHIHYO this produces "CREATE TABLE IF NOT EXISTS ShushiHyo (kaisaibi TEXT NOT
        ' NULL,toshiKin REAL NULL,haraimodoshi REAL NULL,rieki REAL NULL,PRIMARY KEY(kaisaibi))".
        Dim strCmd As New StringBuilder("")
        strCmd.Append("CREATE TABLE IF NOT EXISTS ")
        strCmd.Append(pTableName)
        strCmd.Append(" (")
        '項目作成
        Dim i As Integer = 0
        ' UBound with no dimension argument returns the upper bound of the first dimension, which
        ' is the last row index, so the loop visits every column row.
        For i = 0 To UBound(pColNames)
            strCmd.Append(pColNames(i, 1))
            strCmd.Append(" ")
            strCmd.Append(pColNames(i, 2))
            strCmd.Append(" ")
            strCmd.Append(pColNames(i, 3))
            ' Every column is followed by a comma, including the last one. The PRIMARY KEY clause
            ' that follows is what makes the list valid, so at least one row must carry key flag
            ' "1".
            strCmd.Append(",")
        Next
        'プライマリキー取得
        Dim primaryPos As Integer = 0
        For i = 0 To UBound(pColNames)
            ' Key columns are emitted in array order, so the composite key keeps the order in
            ' which the rows are declared.
            If pColNames(i, 0) = "1" Then
                primaryPos = primaryPos + 1
                If primaryPos = 1 Then
                    strCmd.Append("PRIMARY KEY(")
                Else
                    strCmd.Append(",")
                End If
                strCmd.Append(pColNames(i, 1))
            End If
        Next
        'プライマリキーが存在する場合
        If primaryPos <> 0 Then
            ' This closes the PRIMARY KEY list, and only when one was opened.
            strCmd.Append(")")
        End If

        ' This closes the column list opened after the table name.
        strCmd.Append(")")

        Return strCmd.ToString()
    End Function

    '-----------------------------
    'テーブルUpdateコマンド取得
    '-----------------------------
    Public Function GetSqlUpdateCmd(ByRef pSqlCon As SQLiteConnection, ByVal pTableName As String, pColNames As String(,)) As SQLiteCommand
        ' For COL_SHUSHIHYO this produces "UPDATE ShushiHyo SET toshiKin = @toshiKin,haraimodoshi
        ' = @haraimodoshi,rieki = @rieki WHERE kaisaibi = @kaisaibi".
        Dim strCmd As New StringBuilder("")
        strCmd.Append("UPDATE ")
        strCmd.Append(pTableName)

        'SET文の追加
        Dim updateCnt As Integer = 0
        For i As Integer = 0 To UBound(pColNames)
            ' Only rows flagged "0" go into SET, so key columns are never changed by this command.
            ' A row flagged with anything other than "0" or "1" appears in neither clause.
            If pColNames(i, 0) = "0" Then
                updateCnt = updateCnt + 1
                If updateCnt = 1 Then
                    strCmd.Append(" SET ")
                Else
                    strCmd.Append(",")
                End If
                strCmd.Append(pColNames(i, 1))
                strCmd.Append(" = @")
                strCmd.Append(pColNames(i, 1))
            End If
        Next

        'キー列取得
        Dim primaryCnt As Integer = 0
        For i As Integer = 0 To UBound(pColNames)
            ' Every key row becomes an equality test joined with AND. A column array with no key
            ' rows yields no WHERE clause, and the command then updates every row of the table.
            If pColNames(i, 0) = "1" Then
                primaryCnt = primaryCnt + 1
                If primaryCnt = 1 Then
                    strCmd.Append(" WHERE ")
                Else
                    strCmd.Append(" AND ")
                End If
                strCmd.Append(pColNames(i, 1))
                strCmd.Append(" = @")
                strCmd.Append(pColNames(i, 1))
            End If
        Next

        ' The command is bound to the caller's connection but not executed. The caller owns its
        ' disposal and must keep the connection open while running it.
        Dim sqlUpdateCmd As New SQLiteCommand(strCmd.ToString(), pSqlCon)

        'パラメータのセット
        For i As Integer = 0 To UBound(pColNames)
            Dim pm_KyoteiNo As New SQLite.SQLiteParameter
            pm_KyoteiNo.ParameterName = "@" + pColNames(i, 1)
            ' SourceColumn lets a data adapter fill each parameter from the DataRow column of the
            ' same name. Code that sets values directly must use the "@"-prefixed ParameterName
            ' instead.
            pm_KyoteiNo.SourceColumn = pColNames(i, 1)
            sqlUpdateCmd.Parameters.Add(pm_KyoteiNo)
        Next

        Return sqlUpdateCmd

    End Function

    '-----------------------------
    'テーブルInsertコマンド取得
    '-----------------------------
    Public Function GetSqlInsertCmd(ByRef pSqlCon As SQLiteConnection, ByVal pTableName As String, pColNames As String(,)) As SQLiteCommand
        ' For COL_SHUSHIHYO this produces "INSERT INTO ShushiHyo
        ' (kaisaibi,toshiKin,haraimodoshi,rieki) VALUES
        ' (@kaisaibi,@toshiKin,@haraimodoshi,@rieki)". Inserting a row whose key already exists
        ' raises a constraint error, because this is a plain INSERT.
        Dim strCmd As New StringBuilder("")
        strCmd.Append("INSERT INTO ")
        strCmd.Append(pTableName)
        strCmd.Append(" (")

        '項目作成
        For i As Integer = 0 To UBound(pColNames)
            ' A comma is written only before the second and later names, so the list has no
            ' trailing separator, unlike the CREATE text.
            If (i > 0) Then
                strCmd.Append(",")
            End If
            strCmd.Append(pColNames(i, 1))
        Next
        strCmd.Append(") VALUES (")
        ' Placeholders follow the same row order as the column list, so the name at position n
        ' lines up with parameter n.
        For i As Integer = 0 To UBound(pColNames)
            If (i > 0) Then
                strCmd.Append(",")
            End If
            strCmd.Append("@")
            strCmd.Append(pColNames(i, 1))
        Next
        strCmd.Append(")")

        ' The command is returned unexecuted and bound to the given connection, with the same
        ' ownership rules as the UPDATE command.
        Dim sqlInsertCmd As New SQLiteCommand(strCmd.ToString(), pSqlCon)

        'パラメータのセット
        For i As Integer = 0 To UBound(pColNames)
            Dim pm_KyoteiNo As New SQLite.SQLiteParameter
            pm_KyoteiNo.ParameterName = "@" + pColNames(i, 1)
            ' As with the UPDATE command, SourceColumn equal to the column name lets a data
            ' adapter copy DataRow values into these parameters when inserting added rows.
            pm_KyoteiNo.SourceColumn = pColNames(i, 1)
            sqlInsertCmd.Parameters.Add(pm_KyoteiNo)
        Next

        Return sqlInsertCmd

    End Function

End Module
