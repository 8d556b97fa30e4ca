' Downloads boat-race data through AppProgramAdmin.BoatRaceDataAccess and stores it in SQLite
' tables. BangumiDL rebuilds the KaisaiInfo, RaceInfo and ShussoHyo rows of one date. FantechoDL
' replaces the FanTecho rows of one period. UpdateDeadLineTimeShoriStart starts one
' UpdateDeadLineTimeKaijyo per kaijyoNo already stored for a date, to refresh grade and deadline
' times. GetKikan and GetBFKikan turn a yyyyMMdd date into a four-character yymm period code, the
' same form whose "0000" value FantechoDL checks for. Downloads take turns through dlLock, while
' each writer wraps its database work in one transaction between DBManager.semaphore Wait and
' Release, so UpdateDeadLineTimeShoriStart only finds kaijyo that BangumiDL has already written
' for that date.
Option Strict On
Imports System.Data.SQLite
Imports System.Text
Imports System.Threading
Imports AppProgramAdmin
Imports BoatRaceCom
Imports Kcommon

Module GetData
    ''' <summary>
    ''' One-slot lock shared by FantechoDL and BangumiDL so that only one of their downloads runs at
    ''' a time; each releases it as soon as its download returns and before touching the database,
    ''' so a slow write does not hold up the next download.
    ''' </summary>
    Private ReadOnly dlLock As New SemaphoreSlim(1, 1)

    ''' <summary>
    ''' Reads the kaijyoNo list for the date first, on a connection that is closed before any task
    ''' starts, then runs one UpdateDeadLineTimeKaijyo per kaijyo with at most openCount in flight,
    ''' and blocks the calling thread until every task has ended. A date with no KaisaiInfo rows
    ''' gives an empty list, so nothing is downloaded and the method returns at once.
    ''' </summary>
    Public Sub UpdateDeadLineTimeShoriStart(ByVal pKaisaibi As String)
        Try
            'URLを開ける本数
            Dim openCount As Integer = 24

            Dim kaijyoNoArr As New List(Of String)

            Using connection = DBManager.GetConnectDB()
                Using command As SQLiteCommand = New SQLiteCommand("SELECT kaijyoNo FROM KaisaiInfo WHERE kaisaibi=@d ORDER BY kaijyoNo", connection)
                    command.Parameters.AddWithValue("@d", pKaisaibi)
                    Using adapter As SQLiteDataAdapter = New SQLiteDataAdapter(command)
                        Using dt = New DataTable()
                            ' Rows arrive ordered by kaijyoNo, so tasks are started in that order,
                            ' though they may finish in any order.
                            adapter.Fill(dt)
                            For Each row As DataRow In dt.Rows
                                kaijyoNoArr.Add(TypeChangeCom.DBNull2Str(row.Item("kaijyoNo")))
                            Next
                        End Using
                    End Using
                End Using
            End Using

            'Semaphoreスロットをopencount数とする
            Dim semaphore As New SemaphoreSlim(openCount)

            'Task WhenAllに投げるタスクを格納するListを用意
            Dim tasks As New List(Of Task)()

            '各IVKに対応
            For Each ikbn As String In kaijyoNoArr
                ' Copies the loop value into a local declared inside the loop, so each lambda
                ' captures its own kaijyo number.
                Dim kaijyoNo As String = ikbn.ToString
                ' Blocks this thread once openCount tasks hold slots; each task gives its slot
                ' back in its Finally, so a failing kaijyo still frees a slot and the loop can go
                ' on.
                semaphore.Wait()
                ' Task.Run with an Async lambda returns the inner task, so waiting on it covers
                ' the whole download and database update, not just the part before the first
                ' Await.
                Dim runTask As Task = Task.Run(Async Function()
                                                   Try
                                                       '開催日と開催時間を取得する
                                                       Await UpdateDeadLineTimeKaijyo(pKaisaibi, kaijyoNo)
                                                   Finally
                                                       'Semaphoreスロットを解放する
                                                       semaphore.Release()
                                                   End Try
                                               End Function)

                ' Every task is kept so that a failure in any kaijyo comes out of Task.WaitAll,
                ' wrapped in an AggregateException, only after all the other tasks have ended.
                tasks.Add(runTask)
            Next

            'TasKに投げたタスクが終了してReleaseするまでここで待つ
            Task.WaitAll(tasks.ToArray())

        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Maps a yyyyMMdd date to the yymm code of the half-year period that contains it, by comparing
    ''' the MMdd part as text: 0501 to 1031 gives yy &amp; "04", 1101 onward gives yy &amp; "10",
    ''' and up to 0430 gives the previous yy &amp; "10". For example "20240315" gives "2310",
    ''' "20240615" gives "2404" and "20241215" gives "2410". An MMdd that falls in none of the
    ''' ranges, such as "0431", leaves the "0000" default, which FantechoDL treats as nothing to
    ''' download.
    ''' </summary>
    Public Function GetKikan(ByVal pKaisaibi As String) As String
        Dim strRet As String = "0000"

        Try

            Dim s As String = "0000"
            Dim yyyy As String = Mid$(pKaisaibi, 1, 4)
            Dim mmdd As String = Mid$(pKaisaibi, 5, 4)
            ' These are string comparisons; they order dates correctly because month and day are
            ' each two zero-padded digits.
            If mmdd >= "0501" AndAlso mmdd <= "1031" Then
                s = Mid$(yyyy, 3, 2) & "04"
            ElseIf mmdd >= "1101" Then
                s = Mid$(yyyy, 3, 2) & "10"
            ElseIf mmdd <= "0430" Then
                ' January to April belong to the period that began the previous October, so the
                ' year is decremented before taking its last two digits: "2024" becomes 2023, then
                ' "23", giving "2310".
                s = Mid$((CInt(yyyy) - 1).ToString, 3, 2) & "10"
            End If

            strRet = s

        Catch ex As Exception
            Throw
        End Try

        Return strRet

    End Function

    ''' <summary>
    ''' Returns the period just before the one GetKikan gives for the same date. It repeats
    ''' GetKikan's mapping and then steps back half a year: "20240315" maps to "2310" and then to
    ''' "2304", and "20240615" maps to "2404" and then to "2310".
    ''' </summary>
    Public Function GetBFKikan(ByVal pKaisaibi As String) As String
        Dim strRet As String = "0000"

        Try

            Dim s As String = "0000"
            Dim yyyy As String = Mid$(pKaisaibi, 1, 4)
            Dim mmdd As String = Mid$(pKaisaibi, 5, 4)
            If mmdd >= "0501" AndAlso mmdd <= "1031" Then
                s = Mid$(yyyy, 3, 2) & "04"
            ElseIf mmdd >= "1101" Then
                s = Mid$(yyyy, 3, 2) & "10"
            ElseIf mmdd <= "0430" Then
                s = Mid$((CInt(yyyy) - 1).ToString, 3, 2) & "10"
            End If

            'その期間が開始期間となる
            If Mid$(s, 3, 2) = "10" Then
                s = Mid$(s, 1, 2) & "04"
            ElseIf Mid$(s, 3, 2) = "04" Then
                ' The yy part is parsed to subtract one and then padded back to two digits, so
                ' "1004" gives 9, then "09", then "0910", not "910".
                s = (CInt(Mid$(s, 1, 2)) - 1).ToString.PadLeft(2, "0"c) & "10"
            End If

            strRet = s

        Catch ex As Exception
            Throw
        End Try

        Return strRet

    End Function

    '開催DL時刻の更新
    Public Async Function UpdateDeadLineTimeKaijyo(pKaisaibi As String, pKaijyoNo As String) As Task

        ' Downloads the deadline data for one kaijyo and, when the result is not Nothing, writes
        ' element 0 into KaisaiInfo.grade and elements 1 to 12 into the deadline column of races
        ' "01" to "12", all in one transaction. A non-Nothing result must therefore have at least
        ' 13 elements. A Nothing result skips the database, and the stored values stay as they
        ' were.
        Try

            ' The download runs before DBManager.semaphore is taken, so many kaijyo can download
            ' in parallel while their writes queue on the semaphore.
            Dim s() As String = Await AppProgramAdmin.BoatRaceDataAccess.GetDeadLineAsync(pKaisaibi, pKaijyoNo)

            If IsNothing(s) = False Then

                Try
                    ' Wait blocks the thread even inside this Async function. It is paired with
                    ' the Release in the Finally below, which also runs if opening the connection
                    ' or the transaction fails.
                    DBManager.semaphore.Wait()
                    Using connect = DBManager.GetConnectDB()
                        Using transaction As SQLiteTransaction = connect.BeginTransaction()
                            Try

                                Dim sb As New Text.StringBuilder("")
                                '開催テーブル更新
                                sb.Append("SELECT * FROM KaisaiInfo WHERE kaisaibi=@kaisaibi")
                                sb.Append(" AND kaijyoNo=@kaijyoNo")
                                ' SelectCommand loads the KaisaiInfo row for this date and kaijyo.
                                ' The UpdateCommand from GetSqlUpdateCmd is what adapter.Update
                                ' uses to write the changed row back on the same connection,
                                ' inside the open transaction.
                                Using adapter = New SQLiteDataAdapter(sb.ToString, connect)
                                    adapter.SelectCommand.Parameters.AddWithValue("@kaisaibi", pKaisaibi)
                                    adapter.SelectCommand.Parameters.AddWithValue("@kaijyoNo", pKaijyoNo)
                                    adapter.UpdateCommand = DBManager.GetSqlUpdateCmd(connect, DBManager.TABLE_KAISAIINFO, DBManager.COL_KAISAIINFO)
                                    Using dt = New DataTable()
                                        adapter.Fill(dt)
                                        ' A row is changed only when exactly one matches; zero
                                        ' rows or duplicates are left alone and raise no error.
                                        If dt.Rows.Count = 1 Then
                                            ' Only grade is set, so at most this one row is
                                            ' Modified, and adapter.Update sends only modified
                                            ' rows.
                                            dt.Rows(0).Item("grade") = s(0)
                                            adapter.Update(dt)
                                        End If
                                    End Using
                                End Using

                                'レーステーブル更新
                                For j As Integer = 1 To 12
                                    '時刻が取得できないレースは対象外とする
                                    If IsNumeric(s(j)) Then
                                        ' The same StringBuilder is reused, so it is cleared
                                        ' before each race's query. The index j is both the race
                                        ' number and the position in s.
                                        sb.Clear()
                                        sb.Append("SELECT * FROM RaceInfo WHERE kaisaibi=@kaisaibi")
                                        sb.Append(" AND kaijyoNo=@kaijyoNo")
                                        sb.Append(" AND raceNo=@raceNo")
                                        Using adapter = New SQLiteDataAdapter(sb.ToString, connect)
                                            adapter.SelectCommand.Parameters.AddWithValue("@kaisaibi", pKaisaibi)
                                            adapter.SelectCommand.Parameters.AddWithValue("@kaijyoNo", pKaijyoNo)
                                            ' Race numbers are stored as two-digit text, so j = 3
                                            ' is sent as "03".
                                            adapter.SelectCommand.Parameters.AddWithValue("@raceNo", j.ToString.PadLeft(2, "0"c))
                                            adapter.UpdateCommand = DBManager.GetSqlUpdateCmd(connect, DBManager.TABLE_RACEINFO, DBManager.COL_RACEINFO)
                                            Using dt = New DataTable()
                                                adapter.Fill(dt)
                                                If dt.Rows.Count = 1 Then
                                                    ' s(j) reaches this point only when IsNumeric
                                                    ' accepted it, so a blank or non-numeric time leaves
                                                    ' the race's stored deadline as it was.
                                                    dt.Rows(0).Item("denwashimekiri") = s(j)
                                                    adapter.Update(dt)
                                                End If
                                            End Using
                                        End Using
                                    End If
                                Next
                                ' One commit after the grade and all race updates means a kaijyo's
                                ' grade and race times change together or not at all.
                                transaction.Commit()

                            Catch ex As Exception
                                ' Any failure undoes the grade and race updates already made in
                                ' this transaction before the exception goes up to the caller.
                                transaction.Rollback()
                                Throw ex
                            End Try
                        End Using
                    End Using
                Catch ex As Exception
                    Throw ex
                Finally
                    ' Matches the Wait above and runs on success and failure alike, so other
                    ' writers waiting on DBManager.semaphore are not left blocked.
                    DBManager.semaphore.Release()
                End Try

            End If

        Catch ex As Exception
            Throw
        End Try

    End Function

    'ファンテコDL
    Public Async Function FantechoDL(pKikan As String) As Task

        ' Downloads the data for one period and replaces the FanTecho rows of that kikan with the
        ' downloaded rows in one transaction.
        Try
            ' "0000" is the value GetKikan returns for a date outside its ranges; such a period is
            ' skipped before any lock is taken.
            If pKikan = "0000" Then
                Exit Function
            End If

            ' WaitAsync frees the caller's thread while another download holds dlLock, and the
            ' Finally below releases the lock even if the download throws.
            Await dlLock.WaitAsync()

            Dim DataRet() As BoatRaceCom.BoatRaceDataAccess.FantechoStruct
            Try
                DataRet = Await AppProgramAdmin.BoatRaceDataAccess.GetFantechoAsync(pKikan, Nothing)
            Finally
                dlLock.Release()
            End Try


            Try
                ' The database write uses DBManager.semaphore, not dlLock, so the next download
                ' can already run while this write goes on.
                DBManager.semaphore.Wait()
                Using connect = DBManager.GetConnectDB()
                    Using transaction As SQLiteTransaction = connect.BeginTransaction()
                        Try
                            Using command As SQLiteCommand = connect.CreateCommand()

                                Dim sql As String = ""

                                ' Deleting the period's rows first makes the method a full
                                ' replacement: running it twice for the same kikan leaves one copy
                                ' of each row, as long as the downloaded rows carry that same
                                ' kikan.
                                sql = "DELETE FROM FanTecho WHERE kikan=@kikan"
                                command.CommandText = sql.ToString
                                command.Parameters.Clear()
                                command.Parameters.AddWithValue("@kikan", ToSqlText(pKikan))
                                command.ExecuteNonQuery()

                                ' The loop starts at index 1, so element 0 of the downloaded array
                                ' is never stored. UBound needs DataRet to be an array, not
                                ' Nothing. An array holding only element 0 inserts nothing, so the
                                ' period is left empty after the delete.
                                For i As Integer = 1 To UBound(DataRet)
                                    sql = "INSERT INTO FanTecho (kikan,torokuBango,naiyo) VALUES(" &
                                "@kikan," 'キー
                                    sql &= "@torokuBango," 'キー
                                    sql &= "@naiyo)"
                                    command.CommandText = sql.ToString
                                    command.Parameters.Clear()
                                    ' Each row stores its own kikan from the download rather than
                                    ' pKikan; the delete above only removes rows whose kikan
                                    ' equals pKikan.
                                    command.Parameters.AddWithValue("@kikan", ToSqlText(DataRet(i).kikan))
                                    command.Parameters.AddWithValue("@torokuBango", ToSqlText(DataRet(i).torokuBango))
                                    command.Parameters.AddWithValue("@naiyo", ToSqlText(DataRet(i).naiyo))
                                    command.ExecuteNonQuery()
                                Next

                            End Using

                            ' Commit makes the delete and all inserts visible together; on failure
                            ' the Rollback below keeps the period's old rows.
                            transaction.Commit()
                        Catch ex As Exception
                            transaction.Rollback()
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

    End Function

    'DL番組表
    Public Async Function BangumiDL(pKaisaibi As String) As Task

        ' Downloads the program for pKaisaibi and rebuilds that date's KaisaiInfo, RaceInfo and
        ' ShussoHyo rows in one transaction, nesting kaijyo, then race, then entry.
        Try
            ' Shares dlLock with FantechoDL, so this download waits for any other download from
            ' this module to finish first.
            Await dlLock.WaitAsync()

            Dim DataRet() As BoatRaceCom.BoatRaceDataAccess.BangumiHyoStruct
            Try
                DataRet = Await AppProgramAdmin.BoatRaceDataAccess.GetBangumiHyoAsync(pKaisaibi, Nothing)
            Finally
                dlLock.Release()
            End Try

            Try

                DBManager.semaphore.Wait()

                Using connect = DBManager.GetConnectDB()
                    Using transaction As SQLiteTransaction = connect.BeginTransaction()
                        Try
                            Using command As SQLiteCommand = connect.CreateCommand()

                                Dim sql As String = ""

                                ' All three tables are cleared for the date before inserting, so
                                ' kaijyo or races missing from the new download disappear too.
                                ' Deletes and inserts commit or roll back as one unit.
                                sql = "DELETE FROM KaisaiInfo WHERE kaisaibi=@kaisaibi"
                                command.CommandText = sql.ToString
                                command.Parameters.Clear()
                                command.Parameters.AddWithValue("@kaisaibi", ToSqlText(pKaisaibi))
                                command.ExecuteNonQuery()

                                sql = "DELETE FROM RaceInfo WHERE kaisaibi=@kaisaibi"
                                command.CommandText = sql.ToString
                                command.Parameters.Clear()
                                command.Parameters.AddWithValue("@kaisaibi", ToSqlText(pKaisaibi))
                                command.ExecuteNonQuery()

                                sql = "DELETE FROM ShussoHyo WHERE kaisaibi=@kaisaibi"
                                command.CommandText = sql.ToString
                                command.Parameters.Clear()
                                command.Parameters.AddWithValue("@kaisaibi", ToSqlText(pKaisaibi))
                                command.ExecuteNonQuery()

                                ' As in FantechoDL, every level (kaijyo, race, entry) starts at
                                ' index 1, so element 0 of each array is skipped.
                                For i As Integer = 1 To UBound(DataRet)
                                    sql = "INSERT INTO KaisaiInfo (kaisaibi,kaijyoNo,nichime,saishubiFlg,grade,title) VALUES(" &
                                        "@kaisaibi," 'キー
                                    sql &= "@kaijyoNo," 'キー
                                    sql &= "@nichime,"
                                    sql &= "@saishubiFlg,"
                                    sql &= "@grade,"
                                    sql &= "@title)"
                                    command.CommandText = sql.ToString
                                    command.Parameters.Clear()
                                    command.Parameters.AddWithValue("@kaisaibi", ToSqlText(pKaisaibi))
                                    command.Parameters.AddWithValue("@kaijyoNo", ToSqlText(DataRet(i).kaijyoNo))
                                    command.Parameters.AddWithValue("@nichime", ToSqlText(DataRet(i).nichime))
                                    command.Parameters.AddWithValue("@saishubiFlg", ToSqlText(DataRet(i).saishubiFlg))
                                    command.Parameters.AddWithValue("@grade", ToSqlText(DataRet(i).grade))
                                    command.Parameters.AddWithValue("@title", ToSqlText(DataRet(i).title))
                                    command.ExecuteNonQuery()

                                    'レース情報テーブル更新
                                    For j As Integer = 1 To UBound(DataRet(i).raceInfo)

                                        ' Race slots with an empty raceNo are skipped with all
                                        ' their entries. In Visual Basic a Nothing string also
                                        ' equals "", so a Nothing raceNo is skipped as well.
                                        If DataRet(i).raceInfo(j).raceNo <> "" Then

                                            sql = "INSERT INTO RaceInfo (kaisaibi,kaijyoNo,raceNo,raceName,chushiFlg,kakuteiFlg,shinnyuHoho,denwaShimekiri) VALUES(" &
                                                "@kaisaibi," 'キー
                                            sql &= "@kaijyoNo," 'キー
                                            sql &= "@raceNo," 'キー
                                            sql &= "@raceName,"
                                            ' chushiFlg and kakuteiFlg are set to the literal '0'
                                            ' for every inserted race, so a rebuild resets any
                                            ' earlier values for the date.
                                            sql &= "'0',"
                                            sql &= "'0',"
                                            sql &= "@shinnyuHoho,"
                                            sql &= "@denwaShimekiri)"
                                            command.CommandText = sql.ToString
                                            command.Parameters.Clear()
                                            command.Parameters.AddWithValue("@kaisaibi", ToSqlText(pKaisaibi))
                                            command.Parameters.AddWithValue("@kaijyoNo", ToSqlText(DataRet(i).kaijyoNo))
                                            command.Parameters.AddWithValue("@raceNo", ToSqlText(DataRet(i).raceInfo(j).raceNo))
                                            command.Parameters.AddWithValue("@raceName", ToSqlText(DataRet(i).raceInfo(j).raceName))
                                            command.Parameters.AddWithValue("@shinnyuHoho", ToSqlText(DataRet(i).raceInfo(j).shinnyuHoho))
                                            command.Parameters.AddWithValue("@denwaShimekiri", ToSqlText(DataRet(i).raceInfo(j).denwaShimekiri))
                                            command.ExecuteNonQuery()

                                            '出走表テーブル更新
                                            For k As Integer = 1 To UBound(DataRet(i).raceInfo(j).shussoHyo)

                                                ' Column names and placeholders are listed in the
                                                ' same order, and the statement text is the same for
                                                ' every entry; only the parameter values change
                                                ' between inserts.
                                                sql = "INSERT INTO ShussoHyo "
                                                sql &= "("
                                                sql &= "kaisaibi,"
                                                sql &= "kaijyoNo,"
                                                sql &= "raceNo,"
                                                sql &= "teiban,"
                                                sql &= "torokuBango,"
                                                sql &= "senshuMei,"
                                                sql &= "nenrei,"
                                                sql &= "shusshin,"
                                                sql &= "taijyu,"
                                                sql &= "kyubetsu,"
                                                sql &= "zenkokuShoritsu,"
                                                sql &= "zenkoku2ritsu,"
                                                sql &= "tochiShoritsu,"
                                                sql &= "tochi2ritsu,"
                                                sql &= "motorbango,"
                                                sql &= "motor2ritsu,"
                                                sql &= "boatbango,"
                                                sql &= "boat2ritsu,"

                                                sql &= "konsetsu11,"
                                                sql &= "konsetsu12,"
                                                sql &= "konsetsu21,"
                                                sql &= "konsetsu22,"
                                                sql &= "konsetsu31,"
                                                sql &= "konsetsu32,"
                                                sql &= "konsetsu41,"
                                                sql &= "konsetsu42,"
                                                sql &= "konsetsu51,"
                                                sql &= "konsetsu52,"
                                                sql &= "konsetsu61,"
                                                sql &= "konsetsu62,"
                                                sql &= "hayami"
                                                sql &= ") VALUES("

                                                sql &= "@kaisaibi," 'キー
                                                sql &= "@kaijyoNo," 'キー
                                                sql &= "@raceNo," 'キー
                                                sql &= "@teiban," 'キー
                                                sql &= "@torokuBango,"
                                                sql &= "@senshuMei,"
                                                sql &= "@nenrei,"
                                                sql &= "@shusshin,"
                                                sql &= "@taijyu,"
                                                sql &= "@kyubetsu,"
                                                sql &= "@zenkokuShoritsu,"
                                                sql &= "@zenkoku2ritsu,"
                                                sql &= "@tochiShoritsu,"
                                                sql &= "@tochi2ritsu,"
                                                sql &= "@motorbango,"
                                                sql &= "@motor2ritsu,"
                                                sql &= "@boatbango,"
                                                sql &= "@boat2ritsu,"
                                                sql &= "@konsetsu11,"
                                                sql &= "@konsetsu12,"
                                                sql &= "@konsetsu21,"
                                                sql &= "@konsetsu22,"
                                                sql &= "@konsetsu31,"
                                                sql &= "@konsetsu32,"
                                                sql &= "@konsetsu41,"
                                                sql &= "@konsetsu42,"
                                                sql &= "@konsetsu51,"
                                                sql &= "@konsetsu52,"
                                                sql &= "@konsetsu61,"
                                                sql &= "@konsetsu62,"
                                                sql &= "@hayami"
                                                sql &= ")"
                                                command.CommandText = sql.ToString
                                                command.Parameters.Clear()
                                                command.Parameters.AddWithValue("@kaisaibi", ToSqlText(pKaisaibi))
                                                command.Parameters.AddWithValue("@kaijyoNo", ToSqlText(DataRet(i).kaijyoNo))
                                                command.Parameters.AddWithValue("@raceNo", ToSqlText(DataRet(i).raceInfo(j).raceNo))
                                                command.Parameters.AddWithValue("@teiban", ToSqlText(DataRet(i).raceInfo(j).shussoHyo(k).teiban))
                                                command.Parameters.AddWithValue("@torokuBango", ToSqlText(DataRet(i).raceInfo(j).shussoHyo(k).torokuBango))
                                                command.Parameters.AddWithValue("@senshuMei", ToSqlText(DataRet(i).raceInfo(j).shussoHyo(k).senshuMei))
                                                command.Parameters.AddWithValue("@nenrei", ToSqlText(DataRet(i).raceInfo(j).shussoHyo(k).nenrei))
                                                command.Parameters.AddWithValue("@shusshin", ToSqlText(DataRet(i).raceInfo(j).shussoHyo(k).shusshin))
                                                command.Parameters.AddWithValue("@taijyu", ToSqlText(DataRet(i).raceInfo(j).shussoHyo(k).taijyu))
                                                command.Parameters.AddWithValue("@kyubetsu", ToSqlText(DataRet(i).raceInfo(j).shussoHyo(k).kyubetsu))
                                                ' The rate fields are bound as they come, without
                                                ' the ToSqlText step that the text fields get.
                                                command.Parameters.AddWithValue("@zenkokuShoritsu", DataRet(i).raceInfo(j).shussoHyo(k).zenkokuShoritsu)
                                                command.Parameters.AddWithValue("@zenkoku2ritsu", DataRet(i).raceInfo(j).shussoHyo(k).zenkoku2ritsu)
                                                command.Parameters.AddWithValue("@tochiShoritsu", DataRet(i).raceInfo(j).shussoHyo(k).tochiShoritsu)
                                                command.Parameters.AddWithValue("@tochi2ritsu", DataRet(i).raceInfo(j).shussoHyo(k).tochi2ritsu)
                                                command.Parameters.AddWithValue("@motorbango", ToSqlText(DataRet(i).raceInfo(j).shussoHyo(k).motorbango))
                                                command.Parameters.AddWithValue("@motor2ritsu", DataRet(i).raceInfo(j).shussoHyo(k).motor2ritsu)
                                                command.Parameters.AddWithValue("@boatbango", ToSqlText(DataRet(i).raceInfo(j).shussoHyo(k).boatbango))
                                                command.Parameters.AddWithValue("@boat2ritsu", DataRet(i).raceInfo(j).shussoHyo(k).boat2ritsu)
                                                ' seiseki is two-dimensional: row n (1 to 6) fills
                                                ' konsetsu n1 from column 1 and konsetsu n2 from
                                                ' column 2, so seiseki(3, 2) goes to konsetsu32.
                                                command.Parameters.AddWithValue("@konsetsu11", ToSqlText(DataRet(i).raceInfo(j).shussoHyo(k).seiseki(1, 1)))
                                                command.Parameters.AddWithValue("@konsetsu12", ToSqlText(DataRet(i).raceInfo(j).shussoHyo(k).seiseki(1, 2)))
                                                command.Parameters.AddWithValue("@konsetsu21", ToSqlText(DataRet(i).raceInfo(j).shussoHyo(k).seiseki(2, 1)))
                                                command.Parameters.AddWithValue("@konsetsu22", ToSqlText(DataRet(i).raceInfo(j).shussoHyo(k).seiseki(2, 2)))
                                                command.Parameters.AddWithValue("@konsetsu31", ToSqlText(DataRet(i).raceInfo(j).shussoHyo(k).seiseki(3, 1)))
                                                command.Parameters.AddWithValue("@konsetsu32", ToSqlText(DataRet(i).raceInfo(j).shussoHyo(k).seiseki(3, 2)))
                                                command.Parameters.AddWithValue("@konsetsu41", ToSqlText(DataRet(i).raceInfo(j).shussoHyo(k).seiseki(4, 1)))
                                                command.Parameters.AddWithValue("@konsetsu42", ToSqlText(DataRet(i).raceInfo(j).shussoHyo(k).seiseki(4, 2)))
                                                command.Parameters.AddWithValue("@konsetsu51", ToSqlText(DataRet(i).raceInfo(j).shussoHyo(k).seiseki(5, 1)))
                                                command.Parameters.AddWithValue("@konsetsu52", ToSqlText(DataRet(i).raceInfo(j).shussoHyo(k).seiseki(5, 2)))
                                                command.Parameters.AddWithValue("@konsetsu61", ToSqlText(DataRet(i).raceInfo(j).shussoHyo(k).seiseki(6, 1)))
                                                command.Parameters.AddWithValue("@konsetsu62", ToSqlText(DataRet(i).raceInfo(j).shussoHyo(k).seiseki(6, 2)))
                                                command.Parameters.AddWithValue("@hayami", ToSqlText(DataRet(i).raceInfo(j).shussoHyo(k).hayami))
                                                command.ExecuteNonQuery()

                                            Next

                                        End If

                                    Next

                                Next

                            End Using

                            ' One commit covers the deletes and every kaijyo, race and entry
                            ' insert, so readers see either the old program for the date or the
                            ' full new one.
                            transaction.Commit()
                        Catch ex As Exception
                            transaction.Rollback()
                            Throw ex
                        End Try

                    End Using
                End Using
            Catch ex As Exception
                Throw ex
            Finally
                ' Released on every path, including when a delete or insert throws, so later
                ' writers are not blocked.
                DBManager.semaphore.Release()
            End Try

        Catch ex As Exception
            Throw
        End Try

    End Function

    '未設定の文字列は空文字として登録する
    Private Function ToSqlText(ByVal value As String) As String
        ' Nothing becomes an empty string; any other string, an empty one included, passes through
        ' unchanged.
        Return If(value, "")
    End Function

End Module
