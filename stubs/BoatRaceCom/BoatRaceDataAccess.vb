' Stands for BoatRaceCom.BoatRaceDataAccess of the outside library BoatRaceCom, the client of the
' official race data (programme, fan handbook, deadlines, odds and results). The site cannot be
' reached here, so the same data is read from files in the folder named by the appSetting
' BoatRaceDataFolder (a relative path is taken from the program folder): KaisaiInfo.dat,
' RaceInfo.dat and ShussoHyo.dat in DataExportForm's "$|" line format, and FanTecho.dat
' (kikan$|torokuBango$|naiyo), all Shift-JIS.
Imports System.Configuration
Imports System.IO

Namespace Global.BoatRaceCom

    Public Class BoatRaceDataAccess

        Public Structure FantechoStruct
            Dim kikan As String
            Dim torokuBango As String
            Dim naiyo As String
        End Structure

        Public Structure BangumiHyoStruct
            Dim kaijyoNo As String
            Dim nichime As String
            Dim saishubiFlg As String
            Dim grade As String
            Dim title As String
            Dim raceInfo() As RaceInfoStruct
        End Structure

        Public Structure RaceInfoStruct
            Dim raceNo As String
            Dim raceName As String
            Dim shinnyuHoho As String
            Dim denwaShimekiri As String
            Dim shussoHyo() As ShussoHyoStruct
        End Structure

        Public Structure ShussoHyoStruct
            Dim teiban, torokuBango, senshuMei, nenrei, shusshin, taijyu, kyubetsu As String
            Dim zenkokuShoritsu, zenkoku2ritsu, tochiShoritsu, tochi2ritsu As Double
            Dim motorbango As String
            Dim motor2ritsu As Double
            Dim boatbango As String
            Dim boat2ritsu As Double
            Dim seiseki(,) As String    ' (day 1..6, run 1..2)
            Dim hayami As String
        End Structure

        Public Structure BoatRaceWebInfoStruct
            Dim chushiFlg As String
            Dim oddsInfo As OddsInfoStruct
            Dim kekkaInfo As KekkaInfoStruct
            Dim shussohyoInfo() As ShussohyoInfoStruct  ' by boat 1..6
        End Structure

        Public Structure OddsInfoStruct
            Dim odds1, odds2, odds3, odds4, odds5, odds6, odds7, odds7Time As String
            Dim hatsubaiFlg1, hatsubaiFlg2, hatsubaiFlg3, hatsubaiFlg4, hatsubaiFlg5, hatsubaiFlg6, hatsubaiFlg7 As String
        End Structure

        ' The result slots AutoForm.10 reads: two per kind, three for 複勝, five for 拡連複.
        Public Structure KekkaInfoStruct
            Dim kakuteiFlg, henkan As String
            Dim kekka1Fuseiritsu, kekka2Fuseiritsu, kekka3Fuseiritsu, kekka4Fuseiritsu, kekka5Fuseiritsu, kekka6Fuseiritsu, kekka7Fuseiritsu As String
            Dim kekka1Tokubarai, kekka2Tokubarai, kekka3Tokubarai, kekka4Tokubarai, kekka5Tokubarai, kekka6Tokubarai, kekka7Tokubarai As String
            Dim kekka1Kumiban1, kekka1Kumiban1Haraimodoshi, kekka1Kumiban2, kekka1Kumiban2Haraimodoshi As String
            Dim kekka2Kumiban1, kekka2Kumiban1Haraimodoshi, kekka2Kumiban2, kekka2Kumiban2Haraimodoshi, kekka2Kumiban3, kekka2Kumiban3Haraimodoshi As String
            Dim kekka3Kumiban1, kekka3Kumiban1Haraimodoshi, kekka3Kumiban1Ninkii, kekka3Kumiban2, kekka3Kumiban2Haraimodoshi, kekka3Kumiban2Ninkii As String
            Dim kekka4Kumiban1, kekka4Kumiban1Haraimodoshi, kekka4Kumiban1Ninkii, kekka4Kumiban2, kekka4Kumiban2Haraimodoshi, kekka4Kumiban2Ninkii As String
            Dim kekka5Kumiban1, kekka5Kumiban1Haraimodoshi, kekka5Kumiban1Ninkii, kekka5Kumiban2, kekka5Kumiban2Haraimodoshi, kekka5Kumiban2Ninkii As String
            Dim kekka5Kumiban3, kekka5Kumiban3Haraimodoshi, kekka5Kumiban3Ninkii, kekka5Kumiban4, kekka5Kumiban4Haraimodoshi, kekka5Kumiban4Ninkii As String
            Dim kekka5Kumiban5, kekka5Kumiban5Haraimodoshi, kekka5Kumiban5Ninkii As String
            Dim kekka6Kumiban1, kekka6Kumiban1Haraimodoshi, kekka6Kumiban1Ninkii, kekka6Kumiban2, kekka6Kumiban2Haraimodoshi, kekka6Kumiban2Ninkii As String
            Dim kekka7Kumiban1, kekka7Kumiban1Haraimodoshi, kekka7Kumiban1Ninkii, kekka7Kumiban2, kekka7Kumiban2Haraimodoshi, kekka7Kumiban2Ninkii As String
        End Structure

        Public Structure ShussohyoInfoStruct
            Dim buhinkokan, tenjiShinnyu, tenjiStart, tenjiTime As String
            Dim seiseki(,) As String
        End Structure

        ' Parsed files by path, kept until the file changes.
        Private Shared ReadOnly Cache As New Dictionary(Of String, Tuple(Of Date, List(Of String())))

        ' The day's programme: venues 1-based, each with its races and their entrants.
        Public Function GetBangumiHyoAsync(pKaisaibi As String, pOption As Object) As Task(Of BangumiHyoStruct())
            Return Task.Run(Function()
                                Dim races = ReadDat("RaceInfo.dat").FindAll(Function(r) r(0) = pKaisaibi)
                                Dim boats = ReadDat("ShussoHyo.dat").FindAll(Function(r) r(0) = pKaisaibi)
                                Dim ret As New List(Of BangumiHyoStruct) From {Nothing}
                                For Each k In ReadDat("KaisaiInfo.dat").FindAll(Function(r) r(0) = pKaisaibi)
                                    Dim kaijyo As New BangumiHyoStruct With {.kaijyoNo = k(1), .nichime = k(2), .saishubiFlg = k(3), .grade = k(4), .title = k(5)}
                                    Dim raceList As New List(Of RaceInfoStruct) From {Nothing}
                                    For Each r In races.FindAll(Function(x) x(1) = kaijyo.kaijyoNo)
                                        Dim race As New RaceInfoStruct With {.raceNo = r(2), .raceName = r(3), .shinnyuHoho = r(6), .denwaShimekiri = r(7)}
                                        Dim boatList As New List(Of ShussoHyoStruct) From {Nothing}
                                        For Each b In boats.FindAll(Function(x) x(1) = r(1) AndAlso x(2) = r(2))
                                            boatList.Add(New ShussoHyoStruct With {
                                                .teiban = b(3), .torokuBango = b(4), .senshuMei = b(5), .nenrei = b(6), .shusshin = b(7), .taijyu = b(8), .kyubetsu = b(9),
                                                .zenkokuShoritsu = Val(b(10)), .zenkoku2ritsu = Val(b(11)), .tochiShoritsu = Val(b(12)), .tochi2ritsu = Val(b(13)),
                                                .motorbango = b(14), .motor2ritsu = Val(b(15)), .boatbango = b(16), .boat2ritsu = Val(b(17)),
                                                .seiseki = Seiseki(b), .hayami = b(34)})
                                        Next
                                        race.shussoHyo = boatList.ToArray
                                        raceList.Add(race)
                                    Next
                                    kaijyo.raceInfo = raceList.ToArray
                                    ret.Add(kaijyo)
                                Next
                                Return ret.ToArray
                            End Function)
        End Function

        ' The fan handbook records of one half-year period, 1-based.
        Public Function GetFantechoAsync(pKikan As String, pOption As Object) As Task(Of FantechoStruct())
            Return Task.Run(Function()
                                Dim ret As New List(Of FantechoStruct) From {Nothing}
                                For Each f In ReadDat("FanTecho.dat").FindAll(Function(r) r(0) = pKikan)
                                    ret.Add(New FantechoStruct With {.kikan = f(0), .torokuBango = f(1), .naiyo = f(2)})
                                Next
                                Return ret.ToArray
                            End Function)
        End Function

        ' (0) the grade, (1)..(12) the races' HHMM deadlines; Nothing when the venue does not race that day.
        Public Function GetDeadLineAsync(pKaisaibi As String, pKaijyoNo As String) As Task(Of String())
            Return Task.Run(Function()
                                Dim k = ReadDat("KaisaiInfo.dat").Find(Function(r) r(0) = pKaisaibi AndAlso r(1) = pKaijyoNo)
                                Dim races = ReadDat("RaceInfo.dat").FindAll(Function(r) r(0) = pKaisaibi AndAlso r(1) = pKaijyoNo)
                                If k Is Nothing OrElse races.Count = 0 Then Return Nothing
                                Dim s(12) As String
                                s(0) = k(4)
                                For Each r In races
                                    s(CInt(r(2))) = r(7)
                                Next
                                Return s
                            End Function)
        End Function

        ' The race's latest odds, results and exhibition data. pKubun (which parts to fetch) is not
        ' needed: the files hold them all.
        Public Function GetBoatRaceWebInfo(pKaisaibi As String, pKaijyoNo As String, pRaceNo As String, pKubun As Integer) As Task(Of BoatRaceWebInfoStruct)
            Return Task.Run(Function()
                                Dim r = ReadDat("RaceInfo.dat").Find(Function(x) x(0) = pKaisaibi AndAlso x(1) = pKaijyoNo AndAlso x(2) = pRaceNo)
                                If r Is Nothing Then Throw New BoatRaceDataRetryException("レース情報がありません。（" & pKaisaibi & " " & pKaijyoNo & " " & pRaceNo & "R）")
                                Dim odds As ValueType = New OddsInfoStruct With {.odds7Time = r(10)}
                                Dim kekka As ValueType = New KekkaInfoStruct With {.kakuteiFlg = r(5), .henkan = r(53)}
                                For n = 1 To 7
                                    SetField(odds, "odds" & n, r(38 + n))
                                    SetField(odds, "hatsubaiFlg" & n, r(10 + n))
                                    SetField(kekka, "kekka" & n & "Fuseiritsu", r(17 + n))
                                    SetField(kekka, "kekka" & n & "Tokubarai", r(24 + n))
                                    ' "kumiban:payout[:ninki]/..." back into the kind's slots.
                                    Dim slot As Integer = 0
                                    For Each e In Split(r(45 + n), "/")
                                        Dim f = Split(e, ":")
                                        If UBound(f) < 1 Then Continue For
                                        slot += 1
                                        Dim name = "kekka" & n & "Kumiban" & slot
                                        If GetType(KekkaInfoStruct).GetField(name) Is Nothing Then Exit For
                                        SetField(kekka, name, f(0))
                                        SetField(kekka, name & "Haraimodoshi", f(1))
                                        If n >= 3 AndAlso UBound(f) >= 2 Then SetField(kekka, name & "Ninkii", f(2))
                                    Next
                                Next
                                Dim ret As New BoatRaceWebInfoStruct With {.chushiFlg = r(4), .oddsInfo = odds, .kekkaInfo = kekka}
                                ReDim ret.shussohyoInfo(6)
                                For Each b In ReadDat("ShussoHyo.dat").FindAll(Function(x) x(0) = pKaisaibi AndAlso x(1) = pKaijyoNo AndAlso x(2) = pRaceNo)
                                    ret.shussohyoInfo(CInt(b(3))) = New ShussohyoInfoStruct With {.buhinkokan = b(18), .tenjiShinnyu = b(19), .tenjiStart = b(20), .tenjiTime = b(21), .seiseki = Seiseki(b)}
                                Next
                                Return ret
                            End Function)
        End Function

        ' konsetsu11..konsetsu62 of a ShussoHyo line as (day 1..6, run 1..2).
        Private Shared Function Seiseki(pLine() As String) As String(,)
            Dim s(6, 2) As String
            For d = 1 To 6
                For n = 1 To 2
                    s(d, n) = pLine(20 + d * 2 + n - 1)
                Next
            Next
            Return s
        End Function

        ' Sets a field of a boxed record by name (the result slots are named fields).
        Private Shared Sub SetField(pRecord As ValueType, pName As String, pValue As String)
            pRecord.GetType.GetField(pName).SetValue(pRecord, pValue)
        End Sub

        ' The lines of one data file split on "$|".
        Private Shared Function ReadDat(pFileName As String) As List(Of String())
            Dim folder As String = ConfigurationManager.AppSettings("BoatRaceDataFolder")
            Dim path As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, If(folder, ""), pFileName)
            Dim stamp As Date = File.GetLastWriteTimeUtc(path)
            SyncLock Cache
                Dim c As Tuple(Of Date, List(Of String())) = Nothing
                If Not Cache.TryGetValue(path, c) OrElse c.Item1 <> stamp Then
                    Dim rows As New List(Of String())
                    For Each line In File.ReadAllLines(path, Text.Encoding.GetEncoding("shift-jis"))
                        If line <> "" Then rows.Add(Split(line, "$|"))
                    Next
                    c = Tuple.Create(stamp, rows)
                    Cache(path) = c
                End If
                Return c.Item2
            End SyncLock
        End Function

    End Class

End Namespace
