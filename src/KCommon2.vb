''' <summary>自動運転設定の区分</summary>
Public Module KCommon2

    ''' <summary>運転モード（レジストリの AutoMode）</summary>
    Public Enum AutoModeEnum
        ''' <summary>
        ''' Matches the "3" that AutoStart saves for combo index 2, the only mode checked against
        ''' the maintenance date and PracticeFlg.
        ''' </summary>
        Live = 3
    End Enum

    ''' <summary>資金配分（レジストリの AutoShikinHaibun）</summary>
    Public Enum AutoShikinHaibunEnum
        ''' <summary>均等買</summary>
        AveKin = 0
        ''' <summary>目標利益</summary>
        Marume = 1
        ''' <summary>総額指定</summary>
        Heihou = 2
        ''' <summary>均等買指定遷移</summary>
        Group = 3
    End Enum

End Module
