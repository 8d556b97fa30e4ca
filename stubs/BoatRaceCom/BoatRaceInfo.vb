' Replaces part of the outside library BoatRaceCom: the facts of Japanese boat racing (venues,
' bet types, boat colours, odds slot positions), the bet and odds records with their sorting,
' and the exceptions the program catches. Written from the program's calls.
Namespace Global.BoatRaceCom

    Public Class BoatRaceInfo

        Public Structure ColorInfoStruct
            Dim frColor As Color
            Dim bgColor As Color
        End Structure

        Private ReadOnly KaijyoName() As String = {"", "桐生", "戸田", "江戸川", "平和島", "多摩川", "浜名湖", "蒲郡", "常滑", "津", "三国", "びわこ", "住之江",
                                                   "尼崎", "鳴門", "丸亀", "児島", "宮島", "徳山", "下関", "若松", "芦屋", "福岡", "唐津", "大村"}
        Private ReadOnly KachishikiMoji() As String = {"", "単勝", "複勝", "２連単", "２連複", "拡連複", "３連単", "３連複"}

        Public Function GetMaxKaijyoSu() As Integer
            Return 24
        End Function

        Public Function GetMaxRaceSu() As Integer
            Return 12
        End Function

        Public Function GetMaxKyosoSu() As Integer
            Return 6
        End Function

        ' Width of one odds field (odds x 10) in RaceInfo's fixed-width odds strings.
        Public Function GetMaxOddsKeta() As Integer
            Return 5
        End Function

        Public Function GetKaijyoNo(pIndex As Integer) As String
            Return pIndex.ToString("00")
        End Function

        Public Function GetKaijyoName(pKaijyoNo As Integer) As String
            If pKaijyoNo < 1 OrElse pKaijyoNo > GetMaxKaijyoSu() Then Return ""
            Return KaijyoName(pKaijyoNo)
        End Function

        Public Function GetKachishikiMoji(pKachishiki As Integer) As String
            If pKachishiki < 1 OrElse pKachishiki > 7 Then Return ""
            Return KachishikiMoji(pKachishiki)
        End Function

        Public Function GetTeiBanColor(pTeiban As Integer) As ColorInfoStruct
            Dim wColor As ColorInfoStruct
            wColor.bgColor = {Color.White, Color.White, Color.Black, Color.Red, Color.Blue, Color.Yellow, Color.Green}(pTeiban)
            wColor.frColor = If(pTeiban = 1 OrElse pTeiban = 5, Color.Black, Color.White)
            Return wColor
        End Function

        ' Slot positions (1-based) count the combinations in the order of DBAccess.GetOddsInfo's
        ' loops: first boat, then second, then third, ascending. Unordered kinds sort the boats
        ' first. 0 when the boats do not form a combination.
        Public Function Get2RTPos(a As Integer, b As Integer) As Integer
            Return Pos2(a, b, True)
        End Function

        Public Function Get2RFPos(a As Integer, b As Integer) As Integer
            Return Pos2(Math.Min(a, b), Math.Max(a, b), False)
        End Function

        Public Function GetKakuRFPos(a As Integer, b As Integer) As Integer
            Return Pos2(Math.Min(a, b), Math.Max(a, b), False)
        End Function

        Public Function Get3RTPos(a As Integer, b As Integer, c As Integer) As Integer
            Return Pos3({a, b, c}, True)
        End Function

        Public Function Get3RFPos(a As Integer, b As Integer, c As Integer) As Integer
            Dim wTei() As Integer = {a, b, c}
            Array.Sort(wTei)
            Return Pos3(wTei, False)
        End Function

        Private Function Pos2(a As Integer, b As Integer, pJun As Boolean) As Integer
            Dim n As Integer = 0
            For i = 1 To GetMaxKyosoSu()
                For j = 1 To GetMaxKyosoSu()
                    If If(pJun, i <> j, i < j) Then
                        n += 1
                        If i = a AndAlso j = b Then Return n
                    End If
                Next
            Next
            Return 0
        End Function

        Private Function Pos3(pTei() As Integer, pJun As Boolean) As Integer
            Dim n As Integer = 0
            For i = 1 To GetMaxKyosoSu()
                For j = 1 To GetMaxKyosoSu()
                    For k = 1 To GetMaxKyosoSu()
                        If If(pJun, i <> j AndAlso i <> k AndAlso j <> k, i < j AndAlso j < k) Then
                            n += 1
                            If i = pTei(0) AndAlso j = pTei(1) AndAlso k = pTei(2) Then Return n
                        End If
                    Next
                Next
            Next
            Return 0
        End Function

    End Class

    Public Class KaimeCom

        Public Structure KaimeStruct
            Dim noId As Integer
            Dim kachishiki As String            ' "1"…"7"
            Dim kachishikiMoji As String
            Dim kaime As String                 ' "4", "1-3", "1-3-2"
            Dim choseimaeKonyuOdds As Decimal   ' 計算オッズ
            Dim odds As Decimal                 ' 最新オッズ
            Dim oddsHendo As String
            Dim konyuKin As Long
            Dim haraimodoshiKin As Long
            Dim haraimodoshiUnit As Long        ' payout per 100 staked
            Dim henkan As String
            Dim tohyoFlg As String              ' "1" once bought
            Dim shushi As Long
            Dim haraimodoshiYotei As Long
            Dim kaishuritsuYotei As Decimal
            Dim zentaiShushiYotei As Long
        End Structure

        ' Stable ascending sort of entries 1..n (index 0 stays in place): key 1 kaime, 2 計算オッズ, 3 最新オッズ.
        Public Function GetSortKaime(pKey As Integer, pKaime() As KaimeStruct) As KaimeStruct()
            Dim s = pKaime.Skip(1)
            Select Case pKey
                Case 1 : s = s.OrderBy(Function(x) x.kaime, StringComparer.Ordinal)
                Case 2 : s = s.OrderBy(Function(x) x.choseimaeKonyuOdds)
                Case 3 : s = s.OrderBy(Function(x) x.odds)
            End Select
            Return {pKaime(0)}.Concat(s).ToArray()
        End Function

    End Class

    Public Class OddsCom

        Public Structure OddsStruct
            Dim kaime As String
            Dim konyuOdds As Decimal
            Dim odds As Decimal
            Dim haraimodoshiUnit As Long
            Dim henkan As String
            Dim tokubarai As String
        End Structure

        ' Popularity order (the program only uses key 2): lowest purchase odds at index 1, entries
        ' without odds last, ties in their slot order. Index 0 stays in place.
        Public Function GetSortOdds(pKey As Integer, pOdds() As OddsStruct) As OddsStruct()
            Dim s = pOdds.Skip(1).OrderBy(Function(x) x.konyuOdds = 0).ThenBy(Function(x) x.konyuOdds)
            Return {pOdds(0)}.Concat(s).ToArray()
        End Function

    End Class

    Public Class BoatRaceBetRetryException
        Inherits Exception
        Public Sub New(pMessage As String)
            MyBase.New(pMessage)
        End Sub
    End Class

    Public Class BoatRaceBetSkipException
        Inherits Exception
        Public Sub New(pMessage As String)
            MyBase.New(pMessage)
        End Sub
    End Class

    Public Class BoatRaceBetStopException
        Inherits Exception
        Public Sub New(pMessage As String)
            MyBase.New(pMessage)
        End Sub
    End Class

    Public Class BoatRaceDataRetryException
        Inherits Exception
        Public Sub New(pMessage As String)
            MyBase.New(pMessage)
        End Sub
    End Class

End Namespace
