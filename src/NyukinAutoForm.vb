' Counts down to a scheduled deposit and runs it once the scheduled time comes. The constructor
' stores the time and amount index, Load shows them, and two timers start. Timer1 only animates
' the picture. Timer2 checks the time on each tick: before the target it shows a countdown, and
' once the time is reached it reads stored login data, calls NyukinShori, sets _NyukinFlg and
' closes the form. While _NyukinFlg is 0, closing the form asks the user whether to cancel the
' booking.
Option Explicit On
Imports BoatRaceCom

Friend Class NyukinAutoForm
    ''' <summary>
    ''' The scheduled time as a 12-digit yyyyMMddHHmm string; it is split with Mid and compared as
    ''' text, so it must keep exactly this width.
    ''' </summary>
    Private _ShoriYYYYMMDDHHMM As String
    ''' <summary>
    ''' A zero-based amount choice: the label shows (index+1)*1000 yen and NyukinShori receives
    ''' index+1, so 2 shows 3,000円 and passes 3.
    ''' </summary>
    Private _NyukinIndex As Integer
    ''' <summary>
    ''' The next image for Timer1, cycling 1, 2, 3, then back to 1.
    ''' </summary>
    Private _PictIndex As Integer = 1
    ''' <summary>
    ''' Stays 0 until the deposit call returns; it controls the close prompt, the time check and the
    ''' Timer2 restart.
    ''' </summary>
    Private _NyukinFlg As Integer = 0


    Public Sub New(pShoriYYYYMMDDHHMM As String, pNyukinIndex As Integer)
        InitializeComponent()
        _ShoriYYYYMMDDHHMM = pShoriYYYYMMDDHHMM
        _NyukinIndex = pNyukinIndex
    End Sub

    ''' <summary>
    ''' The prompt is skipped once _NyukinFlg is 1, so the form closes by itself after the deposit;
    ''' cmdCancel also reaches this prompt through Close.
    ''' </summary>
    Private Sub frmNyukinAuto_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Try
            If _NyukinFlg = 0 Then
                If MsgBoxTop("入金予約をキャンセルしますか？", APP_TITLE, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.No Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If

        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try

    End Sub

    Private Sub frmNyukinAuto_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load


        Try
            Icon = My.Resources.SoftIcon
            Top = 0
            Left = 0

            lblYoyakuMsg.Text = ""
            lblMsg.Text = ""

            PictureBox1.Image = My.Resources.DB1

            ' Digits 1-4, 5-6, 7-8, 9-10 and 11-12 become the year, month, day, hour and minute
            ' labels.
            lblYoyakuMsg.Text = Mid(_ShoriYYYYMMDDHHMM, 1, 4) & "年" & Mid(_ShoriYYYYMMDDHHMM, 5, 2) & "月" & Mid(_ShoriYYYYMMDDHHMM, 7, 2) & "日 " & Mid(_ShoriYYYYMMDDHHMM, 9, 2) & "時" & Mid(_ShoriYYYYMMDDHHMM, 11, 2) & "分"
            lblYoyakuMsg.Text = lblYoyakuMsg.Text & " " & Format((_NyukinIndex + 1) * 1000, "#,0") & "円"

            Timer1.Enabled = True
            Timer2.Enabled = True

        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try

    End Sub

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick

        Try
            Select Case _PictIndex
                Case 1
                    PictureBox1.Image = My.Resources.DB1
                    _PictIndex = 2
                    Exit Select
                Case 2
                    PictureBox1.Image = My.Resources.DB2
                    _PictIndex = 3
                    Exit Select
                Case 3
                    PictureBox1.Image = My.Resources.DB3
                    _PictIndex = 1
                    Exit Select
            End Select

        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    Private Sub cmdCancel_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancel.Click

        Try
            Me.Close()

        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try

    End Sub

    Private Sub Timer2_Tick(sender As System.Object, e As System.EventArgs) Handles Timer2.Tick

        Try

            ' Timer2 is stopped for the duration of the tick so a slow deposit call cannot
            ' re-enter this handler.
            Timer2.Enabled = False

            If _NyukinFlg = 0 Then

                ' Fixed-width digit strings sort in the same order as the times they encode, so a
                ' text comparison decides whether the time has come.
                If _ShoriYYYYMMDDHHMM <= Format(Now, "yyyyMMddHHmm") Then

                    ButtonStatus(False)

                    lblMsg.Text = "入金処理実行中です・・・"

                    Dim tNinsyo As BoatRaceBet.LoginInfoStruct
                    ' Login data is read from the current user's registry; the last three values
                    ' go through DecryptLoginInfo, and the first is used as stored.
                    tNinsyo.kn = AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(REG_LOGIN_SUBKEY, "KanyushaNo", "")
                    tNinsyo.an = AppProgramAdmin.DecryptLoginInfo(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(REG_LOGIN_SUBKEY, "AnshoNo", ""))
                    tNinsyo.np = AppProgramAdmin.DecryptLoginInfo(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(REG_LOGIN_SUBKEY, "NinsyoPassword", ""))
                    tNinsyo.tp = AppProgramAdmin.DecryptLoginInfo(AppProgramAdmin.RegistryCom.GetCurrentUserRegistry(REG_LOGIN_SUBKEY, "TohyoPassword", ""))

                    AppProgramAdmin.BoatRaceBet.NyukinShori(APP_TITLE, APP_NAME, tNinsyo, Me, _NyukinIndex + 1)

                    lblMsg.Text = ""

                    ButtonStatus(True)

                    ' Set before Close so FormClosing skips the prompt and Finally leaves Timer2
                    ' stopped.
                    _NyukinFlg = 1

                    Me.Close()

                Else

                    Dim D1 As Date = CDate(Mid(_ShoriYYYYMMDDHHMM, 1, 4) & "/" & Mid(_ShoriYYYYMMDDHHMM, 5, 2) & "/" & Mid(_ShoriYYYYMMDDHHMM, 7, 2) & " " & Mid(_ShoriYYYYMMDDHHMM, 9, 2) & ":" & Mid(_ShoriYYYYMMDDHHMM, 11, 2))

                    ' The countdown shows the whole seconds left plus one, so 29 seconds left
                    ' displays 30秒後.
                    lblMsg.Text = CStr(DateDiff(DateInterval.Second, Now, D1) + 1) & "秒後に入金指示を実行します"

                End If

            End If


        Catch ex As Exception
            ' A failure shows its message and enables Cancel again, while the flag stays 0.
            Call MsgBoxTop(ex.Message, APP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
            ButtonStatus(True)
        Finally
            ' Restarted while the deposit has not run. If the deposit throws, _NyukinFlg stays 0 and the deposit is
            ' retried on the next tick.
            If _NyukinFlg = 0 Then
                Timer2.Enabled = True
            End If
        End Try

    End Sub

    Private Sub ButtonStatus(pEnable As Boolean)

        Try

            cmdCancel.Enabled = pEnable

        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try

    End Sub

End Class
