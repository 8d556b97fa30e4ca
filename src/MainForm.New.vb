' Builds the main window from a date argument: it turns on double-buffered user painting, lays out
' the screen, and sets the icon, background and a title carrying the app and BRC versions. It then
' reads current-user registry values to show or hide the import and export buttons, fill and
' select the auto-mode combo, and label the auto-setting plan. Finally it writes the single date
' or the date range onto the date button.
Imports BOAT.Pub
Imports BOAT.Base
Imports BOAT.Define
Imports AppProgramAdmin


Partial Class MainForm
    Inherits System.Windows.Forms.Form

    ' Data Export

Private FONT_FAMILY_TOP_TITLE As String = "ＭＳ ゴシック"
Private FONT_SIZE_TOP_TITLE As Single = 9
Private FONT_STYLE_TOP_TITLE As FontStyle = System.Drawing.FontStyle.Regular
Private MSG_OSUSUME_RACE_NASHI As String = "お勧めの該当レースはありません"

Private _bmp As New Bitmap(1010, 710)

Private OFFSET_TOP As Integer = 105
Private OFFSET_LEFT As Integer = 5
Private HEIGHT_CELL As Integer = 18
Private HEIGHT_TITLE_CELL As Integer = 19
Private HEIGHT_INTERVAL As Integer = 1
Private HEIGHT_GROUP_INTERVAL As Integer = 1
Private WIDTH_LBL_RACE As Integer = 19
Private WIDTH_CHK_RACE As Integer = 60
Private WIDTH_INTERVAL As Integer = 1
Private WIDTH_GROUP_INTERVAL As Integer = 1

Private BGCOLOR_ACTIVE As Color = Color.FromArgb(192, 192, 255)    '  薄紫
Private FRCOLOR_ACTIVE As Color = Color.White
Private BGCOLOR_DEACTIVE As Color = SystemColors.Control
Private FRCOLOR_DEACTIVE As Color = Color.Gray

Private BGCOLOR_DEACTIVE_UNCHECK As Color = SystemColors.Control
Private FRCOLOR_DEACTIVE_UNCHECK As Color = Color.Gray
Private BGCOLOR_ACTIVE_UNCHECK As Color = Color.LemonChiffon    '  薄黄色
Private FRCOLOR_ACTIVE_UNCHECK As Color = Color.Gray
Private BGCOLOR_ACTIVE_CHECK As Color = Color.Gold              '  濃い黄色
Private FRCOLOR_ACTIVE_CHECK As Color = Color.Gray

Public Sub New(ByVal pKaisaibi As String)

    InitializeComponent()

    _Kaisaibi = pKaisaibi

    '二重描画をする
    Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
    '背景の書き換えは手動で行う
    Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
    ' These styles are set before any layout runs. With AllPaintingInWmPaint and UserPaint
    ' together, the background is painted inside WM_PAINT, and the double buffer keeps redraws
    ' from flickering.
    Me.SetStyle(ControlStyles.UserPaint, True)

    '画面
    SetGamen_layout()
    SetGamen_layout_back()

    Me.Icon = My.Resources.SoftIcon
    Me.BackgroundImage = My.Resources.FormBack

    Dim BRC_Ver As String = BoatRaceBet.GetVersion()

    Me.Text = AppProgramAdmin.APP_TITLE _
    & " Version " & My.Application.Info.Version.Major _
    & "." & My.Application.Info.Version.Minor _
    & "." & My.Application.Info.Version.Build _
    & "." & My.Application.Info.Version.Revision _
    & " BRC:" & BRC_Ver


    ' A button is shown only when its value is exactly "1". A missing key falls back to "0" and
    ' hides it.
    If RegistryCom.GetCurrentUserRegistry(REG_USER_INFO, "DataImport", "0") = "1" Then
        ToolStripButtonDataImport.Visible = True
    Else
        ToolStripButtonDataImport.Visible = False
    End If

    If RegistryCom.GetCurrentUserRegistry(REG_USER_INFO, "DataExport", "0") = "1" Then
        ToolStripButtonDataExport.Visible = True
    Else
        ToolStripButtonDataExport.Visible = False
    End If


    With ToolStripComboBoxAutoMode.Items
        .Clear()

        .Add("テストモード（単日）")
        .Add("テストモード（期間）")
        .Add("実践モード")

    End With

    ' Registry values "1" to "3" select indices 0 to 2. Any other value leaves the cleared combo
    ' with no selection, so no Case below matches and the date button text is left unchanged.
    Select Case RegistryCom.GetCurrentUserRegistry(REG_AUTOSET_COM_SUBKEY, "AutoMode", _
            Auto.REG_INI_AUTOMODE)
        Case "1"
            ToolStripComboBoxAutoMode.SelectedIndex = 0
        Case "2"
            ToolStripComboBoxAutoMode.SelectedIndex = 1
        Case "3"
            ToolStripComboBoxAutoMode.SelectedIndex = 2
    End Select

    ' Only "0" counts as self-configured; any other stored value shows the recommended-plan label.
    If (RegistryCom.GetCurrentUserRegistry(REG_AUTOSET_COM_SUBKEY, "AutoSetPlan", "0") = "0") Then
        lblAutoSetMsg.Text = "自動運転設定：自分で設定"
    Else
        lblAutoSetMsg.Text = "自動運転設定：お勧め設定"
    End If

    ' Replaces the date passed in with today's date as a yyyyMMdd string. The period bounds fall
    ' back to today when their keys are missing.
    _Kaisaibi = Format(Now, "yyyyMMdd")
    _KaisaibiF = RegistryCom.GetCurrentUserRegistry(REG_AUTOSET_COM_SUBKEY, "KaisaibiF", Format(Now, "yyyyMMdd"))
    _KaisaibiT = RegistryCom.GetCurrentUserRegistry(REG_AUTOSET_COM_SUBKEY, "KaisaibiT", Format(Now, "yyyyMMdd"))
    ' Characters 1–4, 5–6 and 7–8 of each yyyyMMdd string become year, month and day. The
    ' single-day modes also show the recommend-check button, while the period mode hides it.
    Select Case ToolStripComboBoxAutoMode.SelectedIndex
        Case 0, 2
            ToolStripButtonDate.Text = Mid(_Kaisaibi, 1, 4) & "年" & Mid(_Kaisaibi, 5, 2) _
            & "月" & Mid(_Kaisaibi, 7, 2) & "日"
            cmdOsusumeCheckON.Visible = True
        Case 1
            ToolStripButtonDate.Text = Mid(_KaisaibiF, 1, 4) & "年" & Mid(_KaisaibiF, 5, 2) _
            & "月" & Mid(_KaisaibiF, 7, 2) & "日～" _
            & Mid(_KaisaibiT, 1, 4) & "年" & Mid(_KaisaibiT, 5, 2) _
            & "月" & Mid(_KaisaibiT, 7, 2) & "日"
            cmdOsusumeCheckON.Visible = False
    End Select

End Sub

End Class
