' Holds the automatic-run form's private data shapes and the Shown handler that drives its work.
' AutoSetStruct bundles the run's settings, RaceInfoStruct carries one race's state (status, a
' KaimeStruct array and Long amounts), and RaceKeyStruct names a race by three strings. Once the
' form is shown, ShoriStart runs once, then AutoShori is awaited repeatedly with 200 ms pauses
' until _AutoEndFlg or _GoUnloadFlg reads "1". AutoRunningFlg marks the loop as active, and the
' form closes itself only when the unload flag ended it.
Partial Class AutoForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' As a value type, assigning it to another variable copies all its fields, so changes made to
    ''' a copy never reach the original.
    ''' </summary>
    Private Structure AutoSetStruct
        Public autoMode As Integer
        Public autoOddsTime As Integer
        Public autoTohyoTime As Integer
        Public autoKekkaTime As Integer
        Public autoChoseiPer As Integer
        Public keiro As Integer
        Public marklogic As Integer
        Public autoShikinHaibun As Integer
        Public autoAveKin As Long
        Public bairitsuFactAve As Integer
        Public autoRieki As Long
        Public sonkiFact As Integer
        Public shokaiSogaku As Long
        Public bairitsuFact As Integer
        ''' <summary>
        ''' autoAveKin1 to autoAveKin25 are separate fields rather than an array, so they cannot be
        ''' indexed in a loop, and adding another one means declaring a new member.
        ''' </summary>
        Public autoAveKin1 As Long
        Public autoAveKin2 As Long
        Public autoAveKin3 As Long
        Public autoAveKin4 As Long
        Public autoAveKin5 As Long
        Public autoAveKin6 As Long
        Public autoAveKin7 As Long
        Public autoAveKin8 As Long
        Public autoAveKin9 As Long
        Public autoAveKin10 As Long
        Public autoAveKin11 As Long
        Public autoAveKin12 As Long
        Public autoAveKin13 As Long
        Public autoAveKin14 As Long
        Public autoAveKin15 As Long
        Public autoAveKin16 As Long
        Public autoAveKin17 As Long
        Public autoAveKin18 As Long
        Public autoAveKin19 As Long
        Public autoAveKin20 As Long
        Public autoAveKin21 As Long
        Public autoAveKin22 As Long
        Public autoAveKin23 As Long
        Public autoAveKin24 As Long
        Public autoAveKin25 As Long
        Public autoSonkinRegion As Integer
        Public kirisute1 As Integer
        ''' <summary>
        ''' The odds thresholds are Decimal while their paired kirisute fields are Integer; the
        ''' third group has an _F and _T pair where the first two have one value.
        ''' </summary>
        Public oddsKirisute1 As Decimal
        Public kirisute2 As Integer
        Public oddsKirisute2 As Decimal
        Public kirisute3 As Integer
        Public oddsKirisute3_F As Decimal
        Public oddsKirisute3_T As Decimal
        Public kirisute4 As Integer
        Public kirisute4Tensu As Integer
        Public kirisute4Jyunban As Integer
        Public kirisute5 As Integer
        Public kirisute5KaishuRitsu As Integer
        Public kirisute5Jyunban As Integer
        ''' <summary>
        ''' uchidome1, uchidome2, uchidomeCom1 and uchidomeCom2 share one layout of three Integers,
        ''' a Long Kingaku and two counts.
        ''' </summary>
        Public uchidome1_1 As Integer
        Public uchidome1_2 As Integer
        Public uchidome1_3 As Integer
        Public uchidome1_Kingaku As Long
        Public uchidome1_Kaisu As Integer
        Public uchidome1_RenzokuKaisu As Integer
        Public uchidome2_1 As Integer
        Public uchidome2_2 As Integer
        Public uchidome2_3 As Integer
        Public uchidome2_Kingaku As Long
        Public uchidome2_Kaisu As Integer
        Public uchidome2_RenzokuKaisu As Integer
        Public uchidomeCom1_1 As Integer
        Public uchidomeCom1_2 As Integer
        Public uchidomeCom1_3 As Integer
        Public uchidomeCom1_Kingaku As Long
        Public uchidomeCom1_Kaisu As Integer
        Public uchidomeCom1_RenzokuKaisu As Integer
        Public uchidomeCom2_1 As Integer
        Public uchidomeCom2_2 As Integer
        Public uchidomeCom2_3 As Integer
        Public uchidomeCom2_Kingaku As Long
        Public uchidomeCom2_Kaisu As Integer
        Public uchidomeCom2_RenzokuKaisu As Integer
        ''' <summary>
        ''' Each miokuriA group carries ninki, odds and jyoken, each B group only ninki, and each C
        ''' and D group a course value.
        ''' </summary>
        Public miokuriA1 As Integer
        Public miokuriA1_ninki As Integer
        Public miokuriA1_odds As Decimal
        Public miokuriA1_jyoken As Integer
        Public miokuriA2 As Integer
        Public miokuriA2_ninki As Integer
        Public miokuriA2_odds As Decimal
        Public miokuriA2_jyoken As Integer
        Public miokuriA3 As Integer
        Public miokuriA3_ninki As Integer
        Public miokuriA3_odds As Decimal
        Public miokuriA3_jyoken As Integer
        Public miokuriA4 As Integer
        Public miokuriA4_ninki As Integer
        Public miokuriA4_odds As Decimal
        Public miokuriA4_jyoken As Integer
        Public miokuriB1 As Integer
        Public miokuriB1_ninki As Integer
        Public miokuriB2 As Integer
        Public miokuriB2_ninki As Integer
        Public miokuriB3 As Integer
        Public miokuriB3_ninki As Integer
        Public miokuriB4 As Integer
        Public miokuriB4_ninki As Integer
        Public miokuriB5 As Integer
        Public miokuriB5_ninki As Integer
        Public miokuriB6 As Integer
        Public miokuriB6_ninki As Integer
        Public miokuriC1 As Integer
        Public miokuriC1_course As Integer
        Public miokuriC2 As Integer
        Public miokuriC2_course As Integer
        Public miokuriC3 As Integer
        Public miokuriC3_course As Integer
        Public miokuriC4 As Integer
        Public miokuriC4_course As Integer
        Public miokuriC5 As Integer
        Public miokuriC5_course As Integer
        Public miokuriC6 As Integer
        Public miokuriC6_course As Integer
        Public miokuriD1 As Integer
        Public miokuriD1_course As Integer
        Public miokuriD2 As Integer
        Public miokuriD2_course As Integer
        Public miokuriD3 As Integer
        Public miokuriD3_course As Integer
        Public miokuriD4 As Integer
        Public miokuriD4_course As Integer
        Public miokuriD5 As Integer
        Public miokuriD5_course As Integer
        Public miokuriD6 As Integer
        Public miokuriD6_course As Integer
        Public miokuriE1 As Integer
        Public kirisuteAtoTensu As Integer
        Public miokuriE2 As Integer
        Public kirisuteAtoKaishuritsu As Integer
        Public miokuriF1 As Integer
        Public skipF1_Kingaku As Long
        Public miokuriF2 As Integer
        Public skipF2_Kingaku As Long
        Public mail As Integer
        Public mailTiming1_1 As Integer
        Public mailTiming1_2 As Integer
        Public mailTiming1_3 As Integer
        Public mailTiming3_1 As Integer
        Public mailTiming3_2 As Integer
        Public mailTiming3_3 As Integer
        Public mailAddressTo As String
        Public mailAddressFrom As String
        Public smtpServer As String
        Public smtpServerAccount As String
        Public smtpServerPassword As String
        Public smtpPortNo As Integer
    End Structure

    Private Structure RaceInfoStruct
        Public raceNo As String
        Public denwaShimekiri As String
        Public status As String
        ''' <summary>
        ''' Arrays in a structure start as Nothing, and copying the structure copies only the
        ''' reference, so two copies share one kaime array.
        ''' </summary>
        Public kaime() As BoatRaceCom.KaimeCom.KaimeStruct
        Public msg As String
        Public konyuKin As Long
        Public haraimodoshiKin As Long
        Public kakuteiFlg As String
        Public aveKaishuritsu As Long
        Public choseiAveKaishuritsu As Integer
    End Structure

    ''' <summary>
    ''' Because this is a structure, two keys with equal field values compare equal under Equals.
    ''' </summary>
    Private Structure RaceKeyStruct
        Public kaisaibi As String
        Public kaijyoNo As String
        Public raceNo As String
    End Structure

    ''' <summary>
    ''' Declared Async Sub so that each Await hands control back to the message loop and the form
    ''' stays responsive between passes; the Try also catches faults raised after an Await, which
    ''' would otherwise escape an Async Sub.
    ''' </summary>
    Private Async Sub frmAuto_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            Call ShoriStart()
            AutoRunningFlg = "1"

            Do

                Await AutoShori()

                ' The flags are checked right after each pass and before the pause, so a flag set
                ' during AutoShori ends the loop without another 200 ms wait, while one set during
                ' the delay is seen only after one more pass.
                If _AutoEndFlg = "1" OrElse _GoUnloadFlg = "1" Then Exit Do

                Await Task.Delay(200)
            Loop
            AutoRunningFlg = "0"

            ' Ending through _AutoEndFlg alone leaves the form open; only the unload flag closes
            ' it.
            If _GoUnloadFlg = "1" Then
                Call Me.Close()
            End If
        Catch ex As Exception
            ' Cleared here as well, so the flag does not stay "1" when ShoriStart or AutoShori
            ' throws.
            AutoRunningFlg = "0"
            Exception_Shori(ex)
        End Try
    End Sub

End Class
