' Dialog for choosing one date. The constructor stores an eight-digit yyyyMMdd string, Load shows
' it in oKaisaiDate (or shows the current time when the string is empty), OK or Cancel sets
' DialogResult and closes the form, and GetKaisaiDate reads the control back in the same yyyyMMdd
' form.
Option Explicit On

Imports System.Windows.Forms
Imports System.Data.SQLite

Friend Class SelectKaisaibiForm

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        Try
            DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub
    Private Sub frmSelectKaisaibiKikan_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.SoftIcon
            Me.BackgroundImage = My.Resources.FormBack
            pctLogo.BackgroundImage = My.Resources.SoftLogo
            If _Kaisaibi <> "" Then
                ' Mid takes characters 1–4, 5–6 and 7–8 as year, month and day and joins them with
                ' slashes, so the stored string must hold at least eight characters in that order.
                Me.oKaisaiDate.Value = Mid(_Kaisaibi, 1, 4) & "/" & Mid(_Kaisaibi, 5, 2) & "/" & Mid(_Kaisaibi, 7, 2)
            Else
                Me.oKaisaiDate.Value = Now
            End If
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Try
            ' Cancel returns No rather than Cancel, so callers must test for OK or No.
            DialogResult = DialogResult.No
            Me.Close()
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    Private _Kaisaibi As String

    Public Sub New(ByVal pKaisaibi As String)

        ' この呼び出しは、Windows フォーム デザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        _Kaisaibi = pKaisaibi

    End Sub

    Public Function GetKaisaiDate() As String
        GetKaisaiDate = Format(Me.oKaisaiDate.Value, "yyyyMMdd")
    End Function
End Class
