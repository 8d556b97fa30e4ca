Option Explicit On

Imports BoatRaceCom
Imports System.Data.SQLite

Partial Friend Class AutoForm
    Inherits Form

    ''' <summary>
    ''' オッズ・結果を取得する
    ''' </summary>
    ''' <param name="pOddsSaishinFlg">0=購入予定オッズと直前オッズを更新する,1=直前オッズだけ更新する</param>
    Public Async Function GetSaishin(pOddsSaishinFlg As Integer, pKaisaibi As String, pKaijyoNo As String, pRaceNo As String) As Task
        ' Both the download and all database work sit in this Try. A download error is thrown
        ' before the inner Try begins, so it reaches the handlers below with no semaphore Wait and
        ' no Release, and no connection is opened.
        Try

            ' The download runs before the semaphore is taken, so a slow fetch does not hold the
            ' database lock. A failed fetch leaves the database untouched.
            Dim result As BoatRaceDataAccess.BoatRaceWebInfoStruct =
            Await AppProgramAdmin.BoatRaceDataAccess.GetBoatRaceWebInfo(pKaisaibi, pKaijyoNo, pRaceNo, 511)

            ' sql is assigned afresh with = at the start of the race statement and again for every
            ' boat, and grows with += one clause at a time in between, so the same variable
            ' carries all seven statements in turn.
            Dim sql As String = ""

            Try
                ' This serializes database work with other users of DBManager.semaphore. The
                ' Finally below releases it on every exit from this Try.
                DBManager.semaphore.Wait()

                ' The connection and transaction are disposed when these blocks end, whether or
                ' not the commit ran.
                Using sqlite_conn As SQLiteConnection = DBManager.GetConnectDB

                    'トランザクション開始
                    Using sqlite_tran As SQLiteTransaction = sqlite_conn.BeginTransaction

                        ' This Try covers building and running all seven statements and the
                        ' Commit, so a failure at any of those steps, the commit included, reaches
                        ' the Rollback below.
                        Try
                            ' cmd is disposed at its End Using, after the last boat update has run
                            ' and before Commit, so the commit applies to statements already
                            ' executed through it.
                            Using cmd As SQLiteCommand = sqlite_conn.CreateCommand

                                ' Every value goes through here, so a Nothing field is stored as
                                ' an empty string, never NULL. Parameters stay on cmd until they
                                ' are cleared.
                                Dim addParam As Action(Of String, String) = Sub(name As String, value As String) cmd.Parameters.AddWithValue(name, If(value, ""))

                                '************************
                                '出走データ(レース情報)登録
                                '************************
                                sql = "UPDATE RaceInfo SET "
                                ' shussoTime is cleared on every call, whatever flag is passed.
                                sql += "shussoTime='',"
                                ' When pOddsSaishinFlg is 0, the purchase odds and their time are
                                ' also overwritten. Any other value leaves oddsKonyuTime and
                                ' odds1Konyu to odds7Konyu as they were.
                                If pOddsSaishinFlg = "0" Then
                                    'オッズ購入状況
                                    sql += "oddsKonyuTime=@oddsKonyuTime,"
                                    ' Both timestamps come from odds7Time, so after a flag-0 call
                                    ' oddsKonyuTime equals oddsSaishinTime.
                                    addParam("@oddsKonyuTime", result.oddsInfo.odds7Time)
                                End If
                                'オッズ取得状況
                                sql += "oddsSaishinTime=@oddsSaishinTime,"
                                ' oddsSaishinTime is set on every call. With flag 1 it moves
                                ' forward while oddsKonyuTime keeps the time of the last flag-0
                                ' call, so the two times can then differ.
                                addParam("@oddsSaishinTime", result.oddsInfo.odds7Time)
                                ' chushiFlg is read from the top level of the download result,
                                ' while the other flags below come from its kekkaInfo or oddsInfo
                                ' parts.
                                sql += "chushiFlg=@chushiFlg,"
                                ' Flags are stored as their CStr text.
                                addParam("@chushiFlg", CStr(result.chushiFlg))
                                ' kakuteiFlg comes from kekkaInfo, the same part that supplies the
                                ' fuseiritsu, tokubarai, kekka and henkan values.
                                sql += "kakuteiFlg=@kakuteiFlg,"
                                addParam("@kakuteiFlg", CStr(result.kekkaInfo.kakuteiFlg))
                                ' hatsubaiFlgN takes oddsInfo.hatsubaiFlgN for each N from 1 to 7.
                                ' The same seven-way numbering runs through the fuseiritsu,
                                ' tokubarai, odds and kekka columns, so column N always pairs with
                                ' field N.
                                sql += "hatsubaiFlg1=@hatsubaiFlg1,"
                                addParam("@hatsubaiFlg1", CStr(result.oddsInfo.hatsubaiFlg1))
                                sql += "hatsubaiFlg2=@hatsubaiFlg2,"
                                addParam("@hatsubaiFlg2", CStr(result.oddsInfo.hatsubaiFlg2))
                                sql += "hatsubaiFlg3=@hatsubaiFlg3,"
                                addParam("@hatsubaiFlg3", CStr(result.oddsInfo.hatsubaiFlg3))
                                sql += "hatsubaiFlg4=@hatsubaiFlg4,"
                                addParam("@hatsubaiFlg4", CStr(result.oddsInfo.hatsubaiFlg4))
                                sql += "hatsubaiFlg5=@hatsubaiFlg5,"
                                addParam("@hatsubaiFlg5", CStr(result.oddsInfo.hatsubaiFlg5))
                                sql += "hatsubaiFlg6=@hatsubaiFlg6,"
                                addParam("@hatsubaiFlg6", CStr(result.oddsInfo.hatsubaiFlg6))
                                sql += "hatsubaiFlg7=@hatsubaiFlg7,"
                                addParam("@hatsubaiFlg7", CStr(result.oddsInfo.hatsubaiFlg7))
                                ' fuseiritsuFlgN is filled from kekkaInfo.kekkaNFuseiritsu. In the
                                ' field name the number comes before the word, the reverse of the
                                ' column name.
                                sql += "fuseiritsuFlg1=@fuseiritsuFlg1,"
                                addParam("@fuseiritsuFlg1", CStr(result.kekkaInfo.kekka1Fuseiritsu))
                                sql += "fuseiritsuFlg2=@fuseiritsuFlg2,"
                                addParam("@fuseiritsuFlg2", CStr(result.kekkaInfo.kekka2Fuseiritsu))
                                sql += "fuseiritsuFlg3=@fuseiritsuFlg3,"
                                addParam("@fuseiritsuFlg3", CStr(result.kekkaInfo.kekka3Fuseiritsu))
                                sql += "fuseiritsuFlg4=@fuseiritsuFlg4,"
                                addParam("@fuseiritsuFlg4", CStr(result.kekkaInfo.kekka4Fuseiritsu))
                                sql += "fuseiritsuFlg5=@fuseiritsuFlg5,"
                                addParam("@fuseiritsuFlg5", CStr(result.kekkaInfo.kekka5Fuseiritsu))
                                sql += "fuseiritsuFlg6=@fuseiritsuFlg6,"
                                addParam("@fuseiritsuFlg6", CStr(result.kekkaInfo.kekka6Fuseiritsu))
                                sql += "fuseiritsuFlg7=@fuseiritsuFlg7,"
                                addParam("@fuseiritsuFlg7", CStr(result.kekkaInfo.kekka7Fuseiritsu))
                                ' tokubaraiFlgN follows the same pattern from
                                ' kekkaInfo.kekkaNTokubarai. Whatever type the field has, the
                                ' column receives its CStr text.
                                sql += "tokubaraiFlg1=@tokubaraiFlg1,"
                                addParam("@tokubaraiFlg1", CStr(result.kekkaInfo.kekka1Tokubarai))
                                sql += "tokubaraiFlg2=@tokubaraiFlg2,"
                                addParam("@tokubaraiFlg2", CStr(result.kekkaInfo.kekka2Tokubarai))
                                sql += "tokubaraiFlg3=@tokubaraiFlg3,"
                                addParam("@tokubaraiFlg3", CStr(result.kekkaInfo.kekka3Tokubarai))
                                sql += "tokubaraiFlg4=@tokubaraiFlg4,"
                                addParam("@tokubaraiFlg4", CStr(result.kekkaInfo.kekka4Tokubarai))
                                sql += "tokubaraiFlg5=@tokubaraiFlg5,"
                                addParam("@tokubaraiFlg5", CStr(result.kekkaInfo.kekka5Tokubarai))
                                sql += "tokubaraiFlg6=@tokubaraiFlg6,"
                                addParam("@tokubaraiFlg6", CStr(result.kekkaInfo.kekka6Tokubarai))
                                sql += "tokubaraiFlg7=@tokubaraiFlg7,"
                                addParam("@tokubaraiFlg7", CStr(result.kekkaInfo.kekka7Tokubarai))

                                ' Purchase and latest odds are filled from the same odds1 to odds7
                                ' fields. A flag-0 call therefore leaves both sets equal until a
                                ' later call with another flag moves only the latest ones.
                                If pOddsSaishinFlg = "0" Then
                                    ' The seven Konyu clauses and their parameters exist only in
                                    ' the flag-0 statement, so the SQL text and the parameter
                                    ' count differ between the two modes. Each clause still ends
                                    ' with a comma, so the Saishin clauses that follow join on
                                    ' correctly.
                                    sql += "odds1Konyu=@odds1Konyu,"
                                    addParam("@odds1Konyu", result.oddsInfo.odds1)
                                    sql += "odds2Konyu=@odds2Konyu,"
                                    addParam("@odds2Konyu", result.oddsInfo.odds2)
                                    sql += "odds3Konyu=@odds3Konyu,"
                                    addParam("@odds3Konyu", result.oddsInfo.odds3)
                                    sql += "odds4Konyu=@odds4Konyu,"
                                    addParam("@odds4Konyu", result.oddsInfo.odds4)
                                    sql += "odds5Konyu=@odds5Konyu,"
                                    addParam("@odds5Konyu", result.oddsInfo.odds5)
                                    sql += "odds6Konyu=@odds6Konyu,"
                                    addParam("@odds6Konyu", result.oddsInfo.odds6)
                                    sql += "odds7Konyu=@odds7Konyu,"
                                    addParam("@odds7Konyu", result.oddsInfo.odds7)
                                End If
                                ' The Saishin odds are in the statement for every flag value, so
                                ' each call overwrites them with the current download. A Nothing
                                ' odds field is stored as an empty string through addParam.
                                sql += "odds1Saishin=@odds1Saishin,"
                                addParam("@odds1Saishin", result.oddsInfo.odds1)
                                sql += "odds2Saishin=@odds2Saishin,"
                                addParam("@odds2Saishin", result.oddsInfo.odds2)
                                sql += "odds3Saishin=@odds3Saishin,"
                                addParam("@odds3Saishin", result.oddsInfo.odds3)
                                sql += "odds4Saishin=@odds4Saishin,"
                                addParam("@odds4Saishin", result.oddsInfo.odds4)
                                sql += "odds5Saishin=@odds5Saishin,"
                                addParam("@odds5Saishin", result.oddsInfo.odds5)
                                sql += "odds6Saishin=@odds6Saishin,"
                                addParam("@odds6Saishin", result.oddsInfo.odds6)
                                sql += "odds7Saishin=@odds7Saishin,"
                                addParam("@odds7Saishin", result.oddsInfo.odds7)

                                ' Each kekkaN column is built from "kumiban:haraimodoshi" entries
                                ' joined by "/", and kekka3 to kekka7 also append ":ninkii". For
                                ' example, slots 1-2/1230/4 and 1-3/880/2 give
                                ' "1-2:1230:4/1-3:880:2". A slot with an empty kumiban is skipped,
                                ' and if every slot is empty the column is written as "", which
                                ' clears any earlier result.
                                Dim kekka1 As String = ""
                                Dim kekka2 As String = ""
                                Dim kekka3 As String = ""
                                Dim kekka4 As String = ""
                                Dim kekka5 As String = ""
                                Dim kekka6 As String = ""
                                Dim kekka7 As String = ""
                                ' In VB a Nothing string compares equal to "", so a Nothing
                                ' kumiban is skipped the same way as an empty one. For the first
                                ' slot kekka1 is always still empty, so only the first branch can
                                ' run here.
                                If Not result.kekkaInfo.kekka1Kumiban1 = "" Then
                                    If kekka1 = "" Then
                                        kekka1 += result.kekkaInfo.kekka1Kumiban1 & ":" & result.kekkaInfo.kekka1Kumiban1Haraimodoshi
                                    Else
                                        kekka1 += "/" & result.kekkaInfo.kekka1Kumiban1 & ":" & result.kekkaInfo.kekka1Kumiban1Haraimodoshi
                                    End If
                                End If
                                ' The test is on the string built so far, not on the slot number,
                                ' so "/" goes only between entries. If slot 1 was skipped, slot 2
                                ' starts the string with no leading slash and gives, for example,
                                ' "1-3:880" alone.
                                If Not result.kekkaInfo.kekka1Kumiban2 = "" Then
                                    If kekka1 = "" Then
                                        kekka1 += result.kekkaInfo.kekka1Kumiban2 & ":" & result.kekkaInfo.kekka1Kumiban2Haraimodoshi
                                    Else
                                        kekka1 += "/" & result.kekkaInfo.kekka1Kumiban2 & ":" & result.kekkaInfo.kekka1Kumiban2Haraimodoshi
                                    End If
                                End If

                                ' kekka2 is built from its own three slots in slot order, so an
                                ' entry's position in the string follows its slot number.
                                If Not result.kekkaInfo.kekka2Kumiban1 = "" Then
                                    If kekka2 = "" Then
                                        kekka2 += result.kekkaInfo.kekka2Kumiban1 & ":" & result.kekkaInfo.kekka2Kumiban1Haraimodoshi
                                    Else
                                        kekka2 += "/" & result.kekkaInfo.kekka2Kumiban1 & ":" & result.kekkaInfo.kekka2Kumiban1Haraimodoshi
                                    End If
                                End If
                                ' Only the kumiban is checked for emptiness. A set kumiban with an
                                ' empty haraimodoshi still gives an entry that ends in ":".
                                If Not result.kekkaInfo.kekka2Kumiban2 = "" Then
                                    If kekka2 = "" Then
                                        kekka2 += result.kekkaInfo.kekka2Kumiban2 & ":" & result.kekkaInfo.kekka2Kumiban2Haraimodoshi
                                    Else
                                        kekka2 += "/" & result.kekkaInfo.kekka2Kumiban2 & ":" & result.kekkaInfo.kekka2Kumiban2Haraimodoshi
                                    End If
                                End If
                                ' The third kekka2 slot is appended last. With slots 1 and 3 set
                                ' and slot 2 empty, the result has two entries joined by one "/".
                                If Not result.kekkaInfo.kekka2Kumiban3 = "" Then
                                    If kekka2 = "" Then
                                        kekka2 += result.kekkaInfo.kekka2Kumiban3 & ":" & result.kekkaInfo.kekka2Kumiban3Haraimodoshi
                                    Else
                                        kekka2 += "/" & result.kekkaInfo.kekka2Kumiban3 & ":" & result.kekkaInfo.kekka2Kumiban3Haraimodoshi
                                    End If
                                End If

                                ' From kekka3 on, each entry has three fields: kumiban,
                                ' haraimodoshi and ninkii. An entry here therefore splits on ":"
                                ' into three parts, against two for kekka1 and kekka2.
                                If Not result.kekkaInfo.kekka3Kumiban1 = "" Then
                                    If kekka3 = "" Then
                                        kekka3 += result.kekkaInfo.kekka3Kumiban1 & ":" & result.kekkaInfo.kekka3Kumiban1Haraimodoshi & ":" & result.kekkaInfo.kekka3Kumiban1Ninkii
                                    Else
                                        kekka3 += "/" & result.kekkaInfo.kekka3Kumiban1 & ":" & result.kekkaInfo.kekka3Kumiban1Haraimodoshi & ":" & result.kekkaInfo.kekka3Kumiban1Ninkii
                                    End If
                                End If
                                ' An empty ninkii with a set kumiban still adds the entry, which
                                ' then ends with ":".
                                If Not result.kekkaInfo.kekka3Kumiban2 = "" Then
                                    If kekka3 = "" Then
                                        kekka3 += result.kekkaInfo.kekka3Kumiban2 & ":" & result.kekkaInfo.kekka3Kumiban2Haraimodoshi & ":" & result.kekkaInfo.kekka3Kumiban2Ninkii
                                    Else
                                        kekka3 += "/" & result.kekkaInfo.kekka3Kumiban2 & ":" & result.kekkaInfo.kekka3Kumiban2Haraimodoshi & ":" & result.kekkaInfo.kekka3Kumiban2Ninkii
                                    End If
                                End If

                                ' kekka4 takes two slots and builds them in the same three-field
                                ' form as kekka3.
                                If Not result.kekkaInfo.kekka4Kumiban1 = "" Then
                                    If kekka4 = "" Then
                                        kekka4 += result.kekkaInfo.kekka4Kumiban1 & ":" & result.kekkaInfo.kekka4Kumiban1Haraimodoshi & ":" & result.kekkaInfo.kekka4Kumiban1Ninkii
                                    Else
                                        kekka4 += "/" & result.kekkaInfo.kekka4Kumiban1 & ":" & result.kekkaInfo.kekka4Kumiban1Haraimodoshi & ":" & result.kekkaInfo.kekka4Kumiban1Ninkii
                                    End If
                                End If
                                If Not result.kekkaInfo.kekka4Kumiban2 = "" Then
                                    If kekka4 = "" Then
                                        kekka4 += result.kekkaInfo.kekka4Kumiban2 & ":" & result.kekkaInfo.kekka4Kumiban2Haraimodoshi & ":" & result.kekkaInfo.kekka4Kumiban2Ninkii
                                    Else
                                        kekka4 += "/" & result.kekkaInfo.kekka4Kumiban2 & ":" & result.kekkaInfo.kekka4Kumiban2Haraimodoshi & ":" & result.kekkaInfo.kekka4Kumiban2Ninkii
                                    End If
                                End If

                                ' kekka5 reads five kumiban slots, kekka2 reads three and the
                                ' others read two. Only these slots reach the database.
                                If Not result.kekkaInfo.kekka5Kumiban1 = "" Then
                                    ' With five slots, kekka5 can hold up to five entries and four
                                    ' separators. For example, if only slots 2 and 4 are set, the
                                    ' result is two entries joined by a single "/".
                                    If kekka5 = "" Then
                                        kekka5 += result.kekkaInfo.kekka5Kumiban1 & ":" & result.kekkaInfo.kekka5Kumiban1Haraimodoshi & ":" & result.kekkaInfo.kekka5Kumiban1Ninkii
                                    Else
                                        kekka5 += "/" & result.kekkaInfo.kekka5Kumiban1 & ":" & result.kekkaInfo.kekka5Kumiban1Haraimodoshi & ":" & result.kekkaInfo.kekka5Kumiban1Ninkii
                                    End If
                                End If
                                ' Each kekka5 slot is tested in turn, from 1 to 5, with the same
                                ' empty-string rule, so skipped slots leave no gap or extra "/".
                                If Not result.kekkaInfo.kekka5Kumiban2 = "" Then
                                    If kekka5 = "" Then
                                        kekka5 += result.kekkaInfo.kekka5Kumiban2 & ":" & result.kekkaInfo.kekka5Kumiban2Haraimodoshi & ":" & result.kekkaInfo.kekka5Kumiban2Ninkii
                                    Else
                                        kekka5 += "/" & result.kekkaInfo.kekka5Kumiban2 & ":" & result.kekkaInfo.kekka5Kumiban2Haraimodoshi & ":" & result.kekkaInfo.kekka5Kumiban2Ninkii
                                    End If
                                End If
                                If Not result.kekkaInfo.kekka5Kumiban3 = "" Then
                                    If kekka5 = "" Then
                                        kekka5 += result.kekkaInfo.kekka5Kumiban3 & ":" & result.kekkaInfo.kekka5Kumiban3Haraimodoshi & ":" & result.kekkaInfo.kekka5Kumiban3Ninkii
                                    Else
                                        kekka5 += "/" & result.kekkaInfo.kekka5Kumiban3 & ":" & result.kekkaInfo.kekka5Kumiban3Haraimodoshi & ":" & result.kekkaInfo.kekka5Kumiban3Ninkii
                                    End If
                                End If
                                If Not result.kekkaInfo.kekka5Kumiban4 = "" Then
                                    If kekka5 = "" Then
                                        kekka5 += result.kekkaInfo.kekka5Kumiban4 & ":" & result.kekkaInfo.kekka5Kumiban4Haraimodoshi & ":" & result.kekkaInfo.kekka5Kumiban4Ninkii
                                    Else
                                        kekka5 += "/" & result.kekkaInfo.kekka5Kumiban4 & ":" & result.kekkaInfo.kekka5Kumiban4Haraimodoshi & ":" & result.kekkaInfo.kekka5Kumiban4Ninkii
                                    End If
                                End If
                                ' The fifth slot is checked last, so when all five are set its
                                ' entry ends the string.
                                If Not result.kekkaInfo.kekka5Kumiban5 = "" Then
                                    If kekka5 = "" Then
                                        kekka5 += result.kekkaInfo.kekka5Kumiban5 & ":" & result.kekkaInfo.kekka5Kumiban5Haraimodoshi & ":" & result.kekkaInfo.kekka5Kumiban5Ninkii
                                    Else
                                        kekka5 += "/" & result.kekkaInfo.kekka5Kumiban5 & ":" & result.kekkaInfo.kekka5Kumiban5Haraimodoshi & ":" & result.kekkaInfo.kekka5Kumiban5Ninkii
                                    End If
                                End If

                                ' kekka6 and kekka7 each take two slots, in the same three-field
                                ' form as kekka3.
                                If Not result.kekkaInfo.kekka6Kumiban1 = "" Then
                                    If kekka6 = "" Then
                                        kekka6 += result.kekkaInfo.kekka6Kumiban1 & ":" & result.kekkaInfo.kekka6Kumiban1Haraimodoshi & ":" & result.kekkaInfo.kekka6Kumiban1Ninkii
                                    Else
                                        kekka6 += "/" & result.kekkaInfo.kekka6Kumiban1 & ":" & result.kekkaInfo.kekka6Kumiban1Haraimodoshi & ":" & result.kekkaInfo.kekka6Kumiban1Ninkii
                                    End If
                                End If
                                If Not result.kekkaInfo.kekka6Kumiban2 = "" Then
                                    If kekka6 = "" Then
                                        kekka6 += result.kekkaInfo.kekka6Kumiban2 & ":" & result.kekkaInfo.kekka6Kumiban2Haraimodoshi & ":" & result.kekkaInfo.kekka6Kumiban2Ninkii
                                    Else
                                        kekka6 += "/" & result.kekkaInfo.kekka6Kumiban2 & ":" & result.kekkaInfo.kekka6Kumiban2Haraimodoshi & ":" & result.kekkaInfo.kekka6Kumiban2Ninkii
                                    End If
                                End If

                                If Not result.kekkaInfo.kekka7Kumiban1 = "" Then
                                    If kekka7 = "" Then
                                        kekka7 += result.kekkaInfo.kekka7Kumiban1 & ":" & result.kekkaInfo.kekka7Kumiban1Haraimodoshi & ":" & result.kekkaInfo.kekka7Kumiban1Ninkii
                                    Else
                                        kekka7 += "/" & result.kekkaInfo.kekka7Kumiban1 & ":" & result.kekkaInfo.kekka7Kumiban1Haraimodoshi & ":" & result.kekkaInfo.kekka7Kumiban1Ninkii
                                    End If
                                End If
                                ' This is the last slot of the last builder. After it all seven
                                ' strings are final, and only then are they bound below.
                                If Not result.kekkaInfo.kekka7Kumiban2 = "" Then
                                    If kekka7 = "" Then
                                        kekka7 += result.kekkaInfo.kekka7Kumiban2 & ":" & result.kekkaInfo.kekka7Kumiban2Haraimodoshi & ":" & result.kekkaInfo.kekka7Kumiban2Ninkii
                                    Else
                                        kekka7 += "/" & result.kekkaInfo.kekka7Kumiban2 & ":" & result.kekkaInfo.kekka7Kumiban2Haraimodoshi & ":" & result.kekkaInfo.kekka7Kumiban2Ninkii
                                    End If
                                End If

                                ' The seven built strings are bound in column order. Each one
                                ' started as "" and only ever grew, so none of them is Nothing
                                ' when it reaches addParam.
                                sql += "kekka1=@kekka1,"
                                addParam("@kekka1", kekka1)
                                sql += "kekka2=@kekka2,"
                                addParam("@kekka2", kekka2)
                                sql += "kekka3=@kekka3,"
                                addParam("@kekka3", kekka3)
                                sql += "kekka4=@kekka4,"
                                addParam("@kekka4", kekka4)
                                sql += "kekka5=@kekka5,"
                                addParam("@kekka5", kekka5)
                                sql += "kekka6=@kekka6,"
                                addParam("@kekka6", kekka6)
                                sql += "kekka7=@kekka7,"
                                addParam("@kekka7", kekka7)
                                ' henkan is the last SET column and has no trailing comma, while
                                ' every earlier clause ends with one. Add a new column before this
                                ' line or move the comma.
                                sql += "henkan=@henkan"
                                ' henkan is passed on as the download gives it, with no joining or
                                ' CStr, and is stored as "" when it is Nothing.
                                addParam("@henkan", result.kekkaInfo.henkan)

                                ' The race is matched by date, venue and race number. If no row
                                ' matches, the UPDATE changes nothing and raises no error, and the
                                ' transaction still commits.
                                sql += " WHERE kaisaibi=@kaisaibi"
                                ' The key values are the caller's strings exactly as passed, bound
                                ' as text like every other value in this statement.
                                addParam("@kaisaibi", pKaisaibi)
                                sql += " AND kaijyoNo=@kaijyoNo"
                                addParam("@kaijyoNo", pKaijyoNo)
                                sql += " AND raceNo=@raceNo"
                                addParam("@raceNo", pRaceNo)

                                ' CommandText is set only once the statement is complete, when
                                ' every parameter it names has already been added to cmd.
                                cmd.CommandText = sql.ToString()
                                ' The affected-row count is not checked, so the boat updates below
                                ' run whether or not the race row was found.
                                cmd.ExecuteNonQuery()

                                ' Boats are numbered 1 to 6 and shussohyoInfo is read by that
                                ' number, so index 0 is never used. The same i is written as
                                ' teiban.
                                For i As Integer = 1 To 6

                                    ' The one command is reused for all seven statements, so its
                                    ' parameters must be cleared before each boat's update.
                                    ' Otherwise @kaisaibi and the other keys would be added again
                                    ' next to the previous statement's parameters.
                                    cmd.Parameters.Clear()

                                    '************************
                                    '出走表データ更新
                                    '************************
                                    sql = "UPDATE ShussoHyo SET "
                                    ' Each boat statement is rebuilt from scratch. Its SET list
                                    ' has the same columns for every i, and only the values drawn
                                    ' from shussohyoInfo(i) change.
                                    sql += "buhinkokan=@buhinkokan,"
                                    addParam("@buhinkokan", result.shussohyoInfo(i).buhinkokan)
                                    sql += "shinnyu=@shinnyu,"
                                    ' shinnyu, start and shukaiTime take the tenjiShinnyu,
                                    ' tenjiStart and tenjiTime fields, so these stored column
                                    ' names differ from the field names.
                                    addParam("@shinnyu", result.shussohyoInfo(i).tenjiShinnyu)
                                    sql += "start=@start,"
                                    addParam("@start", result.shussohyoInfo(i).tenjiStart)
                                    sql += "shukaiTime=@shukaiTime,"
                                    addParam("@shukaiTime", result.shussohyoInfo(i).tenjiTime)
                                    sql += "konsetsu11=@konsetsu11,"
                                    ' seiseki is read with rows 1 to 6 and columns 1 and 2. Column
                                    ' konsetsuRC takes seiseki(R, C); for example, konsetsu41 is
                                    ' seiseki(4, 1).
                                    addParam("@konsetsu11", result.shussohyoInfo(i).seiseki(1, 1))
                                    ' The columns run row by row, with each row's column 1 before
                                    ' its column 2, from konsetsu11 through konsetsu62. That makes
                                    ' twelve values per boat.
                                    sql += "konsetsu12=@konsetsu12,"
                                    addParam("@konsetsu12", result.shussohyoInfo(i).seiseki(1, 2))
                                    sql += "konsetsu21=@konsetsu21,"
                                    addParam("@konsetsu21", result.shussohyoInfo(i).seiseki(2, 1))
                                    sql += "konsetsu22=@konsetsu22,"
                                    addParam("@konsetsu22", result.shussohyoInfo(i).seiseki(2, 2))
                                    sql += "konsetsu31=@konsetsu31,"
                                    addParam("@konsetsu31", result.shussohyoInfo(i).seiseki(3, 1))
                                    sql += "konsetsu32=@konsetsu32,"
                                    addParam("@konsetsu32", result.shussohyoInfo(i).seiseki(3, 2))
                                    sql += "konsetsu41=@konsetsu41,"
                                    addParam("@konsetsu41", result.shussohyoInfo(i).seiseki(4, 1))
                                    sql += "konsetsu42=@konsetsu42,"
                                    addParam("@konsetsu42", result.shussohyoInfo(i).seiseki(4, 2))
                                    sql += "konsetsu51=@konsetsu51,"
                                    addParam("@konsetsu51", result.shussohyoInfo(i).seiseki(5, 1))
                                    sql += "konsetsu52=@konsetsu52,"
                                    addParam("@konsetsu52", result.shussohyoInfo(i).seiseki(5, 2))
                                    sql += "konsetsu61=@konsetsu61,"
                                    addParam("@konsetsu61", result.shussohyoInfo(i).seiseki(6, 1))
                                    ' konsetsu62 is the last SET clause and carries no comma, as
                                    ' henkan does in the race statement. A new boat column must go
                                    ' before it, or the comma has to move.
                                    sql += "konsetsu62=@konsetsu62"
                                    addParam("@konsetsu62", result.shussohyoInfo(i).seiseki(6, 2))
                                    ' The race keys are added again for each boat because Clear
                                    ' removed them along with the previous boat's values.
                                    sql += " WHERE kaisaibi=@kaisaibi"
                                    addParam("@kaisaibi", pKaisaibi)
                                    sql += " AND kaijyoNo=@kaijyoNo"
                                    addParam("@kaijyoNo", pKaijyoNo)
                                    sql += " AND raceNo=@raceNo"
                                    addParam("@raceNo", pRaceNo)
                                    sql += " AND teiban=@teiban"
                                    ' teiban is bound as the text "1" to "6", the same way the
                                    ' race keys are bound as strings.
                                    addParam("@teiban", i.ToString)

                                    ' Each boat is its own UPDATE, and its row count is ignored as
                                    ' well. A boat with no matching row changes nothing, and the
                                    ' loop goes on to the next number.
                                    cmd.CommandText = sql.ToString()
                                    cmd.ExecuteNonQuery()
                                Next

                            End Using

                            ' Commit only after the race row and all six boat rows are written.
                            ' Any failure before this point rolls back the whole set, so race and
                            ' entry records never come from different downloads.
                            sqlite_tran.Commit()

                        Catch ex As Exception
                            ' Undo the race update and any boat updates already run, then rethrow
                            ' so the outer handlers still see the error.
                            sqlite_tran.Rollback()
                            ' If Rollback itself throws, that new exception leaves in place of the
                            ' original. In either case the Using blocks still dispose the
                            ' transaction and the connection on the way out.
                            Throw ex
                        End Try

                    End Using
                End Using

            Catch ex As Exception
                ' Rethrown so that the Finally releases the semaphore and the outer handlers
                ' decide how to report the error.
                Throw ex
            Finally
                ' This Finally belongs to the inner Try, so the semaphore is released before the
                ' outer Catch blocks run. Exception_Shori and the caller's error handling
                ' therefore run without holding it.
                DBManager.semaphore.Release()
            End Try

        Catch ex As BoatRaceDataRetryException
            ' The inner handlers rethrow the same exception object, so its type is kept. A
            ' BoatRaceDataRetryException goes back to the caller as is. Every other error is
            ' passed to Exception_Shori, and the returned Task completes without a fault.
            Throw
        Catch ex As Exception
            ' Exception_Shori gets both download and database errors, except a
            ' BoatRaceDataRetryException. Once it returns, the method ends normally, so a caller
            ' that awaits it sees no fault for these errors.
            Exception_Shori(ex)
        End Try
    End Function
End Class
