' Holds the state of a Windows Forms window that pairs toolbar buttons and labels with a
' C1FlexGrid grid. The fields cover date strings and a date list with its index, several
' text-valued flags, running counters, grid dimensions and cell fonts. Constants fix row offsets,
' column and section counts, single-character total markers and a three-valued link code. The grid
' is a plain private field without WithEvents, so no Handles clause can bind to its events.
Imports System.Threading
Imports System.Net.Mail
Imports System.Windows.Forms
Imports System.Security.Cryptography
Imports C1.Win.C1FlexGrid
Imports BoatRaceCom

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class AutoForm
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these controls are declared WithEvents, handlers can bind to them through Handles
    ''' clauses, and assigning a new instance to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButtonNyuShukkinZandaka As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonShushi As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStriplblDateTime As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents ToolStriplblTotalToshiKin As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStriplblMsg As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStriplblTotalHaraimodoshi As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStriplblTotalShushi As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStripButtonNyukinYoyaku As System.Windows.Forms.ToolStripButton

    Private _Kaisaibi As String
    Private _KaisaibiF As String
    Private _KaisaibiT As String
    Private _DateMoji As String
    ''' <summary>
    ''' _DateListIndex starts at 0, and _DateList stays Nothing until an array is assigned, so
    ''' indexing it before then throws.
    ''' </summary>
    Private _DateListIndex As Integer
    Private _DateList() As String

    'グリッド用枠色、背景色


    'フォント

    'タイトル色

    'MaxDatetime

    'グリッド座標とサイズ


    'AUTOモード取得

    Private _AutoSetSubKey As String
    ''' <summary>
    ''' These flags are Strings, not Booleans, so each starts as Nothing and any test on it is a
    ''' string comparison.
    ''' </summary>
    Private _GoUnloadFlg As String
    Private _InProgressFlg As String
    Private _AutoEndFlg As String
    Private _RecShushiFlg As String

    Private _DateTime As String
    Private _W2Flg As String
    Private _AutoModeJp As String
    Private _AutoModeEg As String
    Private _Now As String
    Private _ChosenCnt As Integer
    Private _LoginInfo As BoatRaceCom.BoatRaceBet.LoginInfoStruct

    Private _AutoSet As AutoSetStruct

    ''' <summary>
    ''' All four counters start at 0 when the form is constructed.
    ''' </summary>
    Private _RenzokuFuTekichuCnt As Integer
    Private _FuTekichuCnt As Integer
    Private _RenzokuTekichuCnt As Integer
    Private _TekichuCnt As Integer


    ''' <summary>
    ''' The values 0, 1 and 2 are consecutive, so GYO_RACE1 comes directly after the two GYO_INFO
    ''' values.
    ''' </summary>
    Private Const GYO_INFO1 As Integer = 0
    Private Const GYO_INFO2 As Integer = 1
    Private Const GYO_RACE1 As Integer = 2

    Private Const RETSU_SU As Integer = 12
    Private Const DAN_SU As Integer = 2

    Private FlexGridAuto As C1.Win.C1FlexGrid.C1FlexGrid
    Private _GridRaceSu As Integer
    Private _GridDanGyoSu As Integer
    Private _GridGyoTotal1 As Integer
    Private _GridGyoTotal2 As Integer
    Private _GridGyoTotal3 As Integer
    ''' <summary>
    ''' This array stays Nothing until it is sized.
    ''' </summary>
    Private _GridTotalFlg() As Boolean

    Private _FontCell As Font
    Private _FontLink As Font

    Private Const TOTAL1_MOJI As String = "購"
    Private Const TOTAL2_MOJI As String = "払"
    Private Const TOTAL3_MOJI As String = "収"

    Private Const CLOSE_LINE_MOJI As String = "―"

    ''' <summary>
    ''' These are three distinct codes from 0 to 2, and an Integer field that has never been set
    ''' equals LINK_NASHI.
    ''' </summary>
    Private Const LINK_NASHI As Integer = 0
    Private Const LINK_ARI As Integer = 1
    Private Const LINK_FUKA As Integer = 2

End Class
