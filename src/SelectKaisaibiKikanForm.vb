''' <summary>
''' A dialog that asks the user for a date range, taking the starting and ending dates as yyyyMMdd
''' strings through the constructor and handing them back in the same form. On load, each picker is
''' filled from its string, or from the current time when the string is empty. OK rejects a range
''' whose start is after its end, and the caller reads the results through the two getters.
''' </summary>
Friend Class SelectKaisaibiKikanForm

    ''' <summary>
    ''' Both fields are kept only until load fills the pickers; an empty string means use today.
    ''' </summary>
    Private _KaisaibiF As String
    Private _KaisaibiT As String

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Try

            ' Comparing .Date ignores the time part, so equal days pass.
            If (Me.oKaisaiDateF.Value.Date > Me.oKaisaiDateT.Value.Date) Then
                MsgBoxTop("日付の大小関係が不正です。", APP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return
            End If

            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            Exception_Shori(ex)
        End Try
    End Sub

    Private Sub frmSetKaisaibiKikan_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            Me.Icon = My.Resources.SoftIcon
            Me.BackgroundImage = My.Resources.FormBack
            Me.pctLogo.BackgroundImage = My.Resources.SoftLogo
            If (_KaisaibiF <> "") Then
                ' Characters 1–4, 5–6 and 7–8 are rejoined as yyyy/MM/dd before CDate parses them.
                Me.oKaisaiDateF.Value = CDate(Mid(_KaisaibiF, 1, 4) & "/" & Mid(_KaisaibiF, 5, 2) & "/" & Mid(_KaisaibiF, 7, 2))
            Else
                Me.oKaisaiDateF.Value = Now
            End If
            If (_KaisaibiT <> "") Then
                Me.oKaisaiDateT.Value = CDate(Mid(_KaisaibiT, 1, 4) & "/" & Mid(_KaisaibiT, 5, 2) & "/" & Mid(_KaisaibiT, 7, 2))
            Else
                Me.oKaisaiDateT.Value = Now
            End If
        Catch ex As Exception
            Exception_Shori(ex)
        End Try
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Try
            ' Cancel sets No, not Cancel, so callers should test for OK.
            Me.DialogResult = Windows.Forms.DialogResult.No
            Me.Close()
        Catch ex As Exception
            Exception_Shori(ex)
        End Try
    End Sub

    Public Sub New(ByVal pKaisaibiF As String, ByVal pKaisaibiT As String)

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        _KaisaibiF = pKaisaibiF
        _KaisaibiT = pKaisaibiT
    End Sub


    Public Function GetKaisaiDateF() As String
        ' The yyyyMMdd output matches the constructor's input form, so values can be passed
        ' straight back in.
        Return Format(Me.oKaisaiDateF.Value, "yyyyMMdd")
    End Function
    Public Function GetKaisaiDateT() As String
        Return Format(Me.oKaisaiDateT.Value, "yyyyMMdd")
    End Function
End Class
