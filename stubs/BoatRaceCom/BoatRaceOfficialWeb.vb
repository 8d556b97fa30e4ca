' Stands for BoatRaceCom.BoatRaceOfficialWeb of the outside library BoatRaceCom: opens a race's
' page of the official site (出走表, オッズ表, レース結果) in the user's browser.
Namespace Global.BoatRaceCom

    Public Class BoatRaceOfficialWeb

        Public Sub ShussoHyoNavigate(pKaisaibi As String, pKaijyoNo As String, pRaceNo As String)
            Navigate("racelist", pKaisaibi, pKaijyoNo, pRaceNo)
        End Sub

        Public Sub OddsHyoNavigate(pKaisaibi As String, pKaijyoNo As String, pRaceNo As String)
            Navigate("odds3t", pKaisaibi, pKaijyoNo, pRaceNo)
        End Sub

        Public Sub KekkaHyoNavigate(pKaisaibi As String, pKaijyoNo As String, pRaceNo As String)
            Navigate("raceresult", pKaisaibi, pKaijyoNo, pRaceNo)
        End Sub

        ' e.g. https://www.boatrace.jp/owpc/pc/race/racelist?rno=5&jcd=04&hd=20240102
        Private Sub Navigate(pPage As String, pKaisaibi As String, pKaijyoNo As String, pRaceNo As String)
            Call New Kcommon.WebCom().WebNavigate1("https://www.boatrace.jp/owpc/pc/race/" & pPage &
                          "?rno=" & CInt(pRaceNo) & "&jcd=" & CInt(pKaijyoNo).ToString("00") & "&hd=" & pKaisaibi)
        End Sub

    End Class

End Namespace
