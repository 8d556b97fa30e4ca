' Stands for BoatRaceCom.BoatRaceBet of the outside library BoatRaceCom, the driver of the
' betting site. Nothing here reaches the site: one account is kept in memory (deposits, purchases,
' purchase limit) so the balance screen, deposits, settlement and live-mode purchases run.
' Calls are serialised, as they may come from several threads. Payouts are not credited.
Namespace Global.BoatRaceCom

    Public Class BoatRaceBet

        Public Structure LoginInfoStruct
            Dim kn As String    ' 加入者番号
            Dim an As String    ' 暗証番号
            Dim np As String    ' 認証用パスワード
            Dim tp As String    ' 投票用パスワード
        End Structure

        Public Structure ZandakaInfoStruct
            Dim errFlg As Integer           ' 0 = success
            Dim shokiKonyuGendo As Long     ' 初期購入限度金額
            Dim konyuKin As Long            ' 本日購入金額
            Dim haraimodoshi As Long        ' 本日払戻金額
            Dim konyuGendoKin As Long       ' 現在購入限度額
            Dim konyuKanoBetSu As Long      ' 購入可能ベット数 (100 yen each)
            Dim konyuKanoKin As Long        ' 購入可能金額
        End Structure

        Private ReadOnly _Lock As New Object
        Private _Nyukin As Long         ' deposited
        Private _Konyu As Long          ' bought
        Private _Gendo As Long          ' current purchase limit

        Public Sub New(pMode As String)
        End Sub

        Public Function GetVersion() As String
            Return "1.0 (stand-in)"
        End Function

        ' Largest stake per bet.
        Public Function GetMaxBetKingaku() As Long
            Return 100000
        End Function

        Public Function ZandakaShori(pTitle As String, pAppName As String, pLogin As LoginInfoStruct, pForm As Form) As ZandakaInfoStruct
            SyncLock _Lock
                Login(pLogin)
                Dim wInfo As ZandakaInfoStruct
                wInfo.errFlg = 0
                wInfo.shokiKonyuGendo = _Nyukin
                wInfo.konyuKin = _Konyu
                wInfo.haraimodoshi = 0
                wInfo.konyuGendoKin = _Gendo
                wInfo.konyuKanoBetSu = _Gendo \ 100
                wInfo.konyuKanoKin = _Gendo
                Return wInfo
            End SyncLock
        End Function

        ' pSenYen: amount in thousands of yen.
        Public Sub NyukinShori(pTitle As String, pAppName As String, pLogin As LoginInfoStruct, pForm As Form, pSenYen As Integer)
            SyncLock _Lock
                Login(pLogin)
                _Nyukin += pSenYen * 1000L
                _Gendo += pSenYen * 1000L
            End SyncLock
        End Sub

        ' Settles: the whole purchase limit goes back to the bank account.
        Public Sub SeisanShori(pTitle As String, pAppName As String, pLogin As LoginInfoStruct, pForm As Form)
            SyncLock _Lock
                Login(pLogin)
                _Gendo = 0
            End SyncLock
        End Sub

        ' Buys the bets 1..n with a stake that are not bought yet and marks them tohyoFlg = "1".
        ' When their total exceeds the purchase limit nothing is bought. pMode is not used.
        Public Sub TohyoShori(pTitle As String, pAppName As String, pKaijyoNo As String, pRaceNo As String,
                              pKaime() As KaimeCom.KaimeStruct, pLogin As LoginInfoStruct, pMode As Integer)
            SyncLock _Lock
                Login(pLogin)
                Dim wGokei As Long = 0
                For i = 1 To UBound(pKaime)
                    If pKaime(i).tohyoFlg <> "1" AndAlso pKaime(i).konyuKin > 0 Then wGokei += pKaime(i).konyuKin
                Next
                If wGokei > _Gendo Then
                    Throw New BoatRaceBetSkipException("購入残高が不足しています。（購入金額 " & wGokei & "円、購入限度額 " & _Gendo & "円）")
                End If
                For i = 1 To UBound(pKaime)
                    If pKaime(i).tohyoFlg <> "1" AndAlso pKaime(i).konyuKin > 0 Then pKaime(i).tohyoFlg = "1"
                Next
                _Konyu += wGokei
                _Gendo -= wGokei
            End SyncLock
        End Sub

        ' Nothing is open, so there is nothing to close.
        Public Sub DriverEnd()
        End Sub

        ' A login with an empty field fails with a message naming the field.
        Private Sub Login(pLogin As LoginInfoStruct)
            If pLogin.kn = "" Then Throw New BoatRaceBetStopException("加入者番号が入力されていません。")
            If pLogin.an = "" Then Throw New BoatRaceBetStopException("暗証番号が入力されていません。")
            If pLogin.np = "" Then Throw New BoatRaceBetStopException("認証用パスワードが入力されていません。")
            If pLogin.tp = "" Then Throw New BoatRaceBetStopException("投票用パスワードが入力されていません。")
        End Sub

    End Class

End Namespace
