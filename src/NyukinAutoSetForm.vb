' Lets the user schedule an automatic deposit by picking a date, an hour, a minute and an amount.
' Defaults come from the current user's registry and are saved back when OK is pressed. The OK
' handler stores the chosen time as a yyyyMMddHHmm string in `_ShoriYYYYMMDDHHMM` and the amount
' index in `_NyukinIndex`. It rejects times that are not in the future, closes this form, and
' starts a new thread that reads both fields and shows `NyukinAutoForm` modally. A timer keeps the
' clock label current.
Option Strict On
Option Explicit On
Friend Class NyukinAutoSetForm

    Dim _ShoriYYYYMMDDHHMM As String
    Dim _NyukinIndex As Integer

    Private Sub frmNyukinAutoSet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            Me.Icon = My.Resources.SoftIcon
            Me.BackgroundImage = My.Resources.FormBack
            pctLogo.BackgroundImage = My.Resources.SoftLogo

            oDate.Value = Now


            NumericUpDownHH.Value = CDec(RegistryCom.GetCurrentUserRegistry(REG_AUTO_NYUKIN_SUBKEY, "HH", "9"))
            NumericUpDownMM.Value = CDec(RegistryCom.GetCurrentUserRegistry(REG_AUTO_NYUKIN_SUBKEY, "MM", "45"))

            For i As Integer = 1 To 999
                cboNmoney.Items.Add(i * 1000)
            Next


            ' Item k holds (k+1)*1000, so the default index 9 selects 10000.
            cboNmoney.SelectedIndex = CInt(RegistryCom.GetCurrentUserRegistry(REG_AUTO_NYUKIN_SUBKEY, "NmoneyIndex", "9"))


            lblTime.Text = Format(Now, "yyyy/M/d H:mm:ss")
            Timer1.Enabled = True

        Catch ex As System.Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Try
            Me.Close()
        Catch ex As System.Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Try

            Call RegistryCom.SaveCurrentUserRegistry(REG_AUTO_NYUKIN_SUBKEY, "HH", CStr(NumericUpDownHH.Value))
            Call RegistryCom.SaveCurrentUserRegistry(REG_AUTO_NYUKIN_SUBKEY, "MM", CStr(NumericUpDownMM.Value))

            Call RegistryCom.SaveCurrentUserRegistry(REG_AUTO_NYUKIN_SUBKEY, "NmoneyIndex", CStr(cboNmoney.SelectedIndex))

            ' Hour and minute are padded to two digits, e.g. 9 and 5 give "0905". The string then
            ' has the same fixed width as the `Now` format below, so the string comparison orders
            ' chronologically.
            _ShoriYYYYMMDDHHMM = Format(oDate.Value, "yyyyMMdd") & NumericUpDownHH.Value.ToString.PadLeft(2, "0"c) & NumericUpDownMM.Value.ToString.PadLeft(2, "0"c)
            _NyukinIndex = cboNmoney.SelectedIndex


            ' A time equal to the current minute counts as already past.
            If _ShoriYYYYMMDDHHMM > Format(Now, "yyyyMMddHHmm") = False Then
                Call MsgBoxTop("指定の入金予約の日時は過ぎています。", APP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Exit Sub
            End If

            Me.Close()

            Call NyukinShori()

        Catch ex As System.Exception
            Call Exception_Shori(ex)
        End Try
    End Sub


    Private Sub NyukinShori()
        Try
            ' The dialog runs on its own thread after this form closes; the thread reads the two
            ' fields set above.
            Dim th1 As Threading.Thread = New Threading.Thread(New Threading.ThreadStart(AddressOf ShowFrmNyukinAutoDialog))
            ' Windows Forms dialogs require a single-threaded apartment thread.
            th1.SetApartmentState(Threading.ApartmentState.STA)
            th1.Start()
            Application.DoEvents()
        Catch ex As System.Exception
            Call Exception_Shori(ex)
        End Try
    End Sub


    Private Sub ShowFrmNyukinAutoDialog()
        Try
            Dim oFrm As NyukinAutoForm = New NyukinAutoForm(_ShoriYYYYMMDDHHMM, _NyukinIndex)
            Call oFrm.ShowDialog()


            oFrm.Dispose()
            oFrm = Nothing
            Application.DoEvents()
        Catch ex As System.Exception
            Call Exception_Shori(ex)
        End Try
    End Sub


    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try
            lblTime.Text = Format(Now, "yyyy/M/d H:mm:ss")
        Catch ex As Exception
            Exception_Shori(ex)
        End Try
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
