' Main form's designer-side declarations: the toolbar buttons, command buttons, label and context
' menu it creates, and the cleanup that releases them. It also declares Windows power-broadcast
' constants, arrays of check boxes and labels, date and period strings, and an array of programme
' race records that the rest of the class shares as state.
Imports System.Math
Imports System.Runtime.InteropServices
Imports BoatRaceCom

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is False on the finalizer path, where other managed objects may already be
        ' finalized, so the container is released only on an explicit Dispose.
        If Disposing Then
            ' components stays Nothing when the designer never created a container, so the guard
            ' avoids a null call.
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' The base call runs on both paths so the form's own window and child controls are always
        ' released.
        MyBase.Dispose(Disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in the class attach event handlers to each of these
    ''' controls.
    ''' </summary>
    Friend WithEvents ToolStripButtonAutoStart As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonCheck As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator106 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonOfficialHp As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonNyukinYoyaku As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonNyuShukkinZandaka As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator107 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator108 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonShushi As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonMessage As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator109 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator104 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonTokusenMessage1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonTokusenMessage2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdOsusumeCheckON As System.Windows.Forms.Button
    Friend WithEvents cmdAutoSet As System.Windows.Forms.Button
    Friend WithEvents cmdMailSet As System.Windows.Forms.Button
    Friend WithEvents lblAutoSetMsg As System.Windows.Forms.Label
    Friend WithEvents ToolStripButtonDataExport As System.Windows.Forms.ToolStripButton
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator105 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonDataImport As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' WM_POWERBROADCAST is the Windows power-event message; a wParam of PBT_APMQUERYSUSPEND asks
    ''' permission to suspend, and replying BROADCAST_QUERY_DENY refuses that request.
    ''' </summary>
    Const WM_POWERBROADCAST As Int32 = &H218
    Const PBT_APMQUERYSUSPEND As Int32 = &H0
    Const BROADCAST_QUERY_DENY As Int32 = &H424D5144

    ''' <summary>操作表示</summary>
    Dim lblInfo1() As LinkLabel
    Dim lblInfo2() As LinkLabel

    ''' <summary>会場無効化</summary>
    Dim chkKaijyo() As CheckBox
    ''' <summary>レース識別</summary>
    Dim lblRace(,) As Label

    ''' <summary>自動/おすすめ</summary>
    Dim chkRace(,) As CheckBox

    Private _Kaisaibi As String  'BUG 34(2011/09/25): YYYYMM形式をYYYYMMDD形式に変更
    Private _KaisaibiF As String 'BUG 34(2011/09/25): YYYYMM形式をYYYYMMDD形式に変更
    Private _KaisaibiT As String 'BUG 34(2011/09/25): YYYYMM形式をYYYYMMDD形式に変更
    Private _Kikan As String
    Private _MaxYoseiki As Integer

    'KAIJYOU

    'RACE

    '番組情報構造体
    Private BangumiInfo() As RaceInfoStruct

End Class
