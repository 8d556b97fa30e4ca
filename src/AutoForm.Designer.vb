Imports BoatRaceCom
Partial Class AutoForm
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Managed components are released only when Disposing is True.
        If Disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AutoForm))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButtonNyuShukkinZandaka = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonNyukinYoyaku = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonShushi = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStriplblTotalToshiKin = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStriplblTotalHaraimodoshi = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStriplblTotalShushi = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStriplblDateTime = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStriplblMsg = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.ToolStrip1.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStrip1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonNyuShukkinZandaka, Me.ToolStripSeparator2, Me.ToolStripButtonNyukinYoyaku, Me.ToolStripButtonShushi, Me.ToolStripButtonClose, Me.ToolStripSeparator5, Me.ToolStripLabel1, Me.ToolStriplblTotalToshiKin, Me.ToolStripSeparator4, Me.ToolStripLabel2, Me.ToolStriplblTotalHaraimodoshi, Me.ToolStripSeparator3, Me.ToolStripLabel3, Me.ToolStriplblTotalShushi, Me.ToolStripSeparator1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(1004, 33)
        Me.ToolStrip1.TabIndex = 2415
        '
        'ToolStripButtonNyuShukkinZandaka
        '
        Me.ToolStripButtonNyuShukkinZandaka.Image = CType(resources.GetObject("ToolStripButtonNyuShukkinZandaka.Image"), System.Drawing.Image)
        Me.ToolStripButtonNyuShukkinZandaka.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonNyuShukkinZandaka.Name = "ToolStripButtonNyuShukkinZandaka"
        Me.ToolStripButtonNyuShukkinZandaka.Padding = New System.Windows.Forms.Padding(5)
        Me.ToolStripButtonNyuShukkinZandaka.Size = New System.Drawing.Size(135, 30)
        Me.ToolStripButtonNyuShukkinZandaka.Text = "入出金残高照会"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 33)
        '
        'ToolStripButtonNyukinYoyaku
        '
        Me.ToolStripButtonNyukinYoyaku.Image = CType(resources.GetObject("ToolStripButtonNyukinYoyaku.Image"), System.Drawing.Image)
        Me.ToolStripButtonNyukinYoyaku.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonNyukinYoyaku.Name = "ToolStripButtonNyukinYoyaku"
        Me.ToolStripButtonNyukinYoyaku.Padding = New System.Windows.Forms.Padding(5)
        Me.ToolStripButtonNyukinYoyaku.Size = New System.Drawing.Size(121, 30)
        Me.ToolStripButtonNyukinYoyaku.Text = "自動入金予約"
        '
        'ToolStripButtonShushi
        '
        Me.ToolStripButtonShushi.Image = CType(resources.GetObject("ToolStripButtonShushi.Image"), System.Drawing.Image)
        Me.ToolStripButtonShushi.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonShushi.Name = "ToolStripButtonShushi"
        Me.ToolStripButtonShushi.Padding = New System.Windows.Forms.Padding(5)
        Me.ToolStripButtonShushi.Size = New System.Drawing.Size(79, 30)
        Me.ToolStripButtonShushi.Text = "収支表"
        '
        'ToolStripButtonClose
        '
        Me.ToolStripButtonClose.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButtonClose.Image = CType(resources.GetObject("ToolStripButtonClose.Image"), System.Drawing.Image)
        Me.ToolStripButtonClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonClose.Name = "ToolStripButtonClose"
        Me.ToolStripButtonClose.Padding = New System.Windows.Forms.Padding(5)
        Me.ToolStripButtonClose.Size = New System.Drawing.Size(93, 30)
        Me.ToolStripButtonClose.Text = "運転終了"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 33)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.AutoSize = False
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(63, 30)
        Me.ToolStripLabel1.Text = "投資合計"
        '
        'ToolStriplblTotalToshiKin
        '
        Me.ToolStriplblTotalToshiKin.AutoSize = False
        Me.ToolStriplblTotalToshiKin.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStriplblTotalToshiKin.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStriplblTotalToshiKin.Name = "ToolStriplblTotalToshiKin"
        Me.ToolStriplblTotalToshiKin.Padding = New System.Windows.Forms.Padding(20, 0, 0, 0)
        Me.ToolStriplblTotalToshiKin.Size = New System.Drawing.Size(115, 30)
        Me.ToolStriplblTotalToshiKin.Text = "9,999,999 円"
        Me.ToolStriplblTotalToshiKin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 33)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.AutoSize = False
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(63, 30)
        Me.ToolStripLabel2.Text = "払戻合計"
        '
        'ToolStriplblTotalHaraimodoshi
        '
        Me.ToolStriplblTotalHaraimodoshi.AutoSize = False
        Me.ToolStriplblTotalHaraimodoshi.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStriplblTotalHaraimodoshi.Name = "ToolStriplblTotalHaraimodoshi"
        Me.ToolStriplblTotalHaraimodoshi.Padding = New System.Windows.Forms.Padding(20, 0, 0, 0)
        Me.ToolStriplblTotalHaraimodoshi.Size = New System.Drawing.Size(115, 30)
        Me.ToolStriplblTotalHaraimodoshi.Text = "9,999,999 円"
        Me.ToolStriplblTotalHaraimodoshi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 33)
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.AutoSize = False
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(63, 30)
        Me.ToolStripLabel3.Text = "収支合計"
        '
        'ToolStriplblTotalShushi
        '
        Me.ToolStriplblTotalShushi.AutoSize = False
        Me.ToolStriplblTotalShushi.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStriplblTotalShushi.Name = "ToolStriplblTotalShushi"
        Me.ToolStriplblTotalShushi.Padding = New System.Windows.Forms.Padding(20, 0, 0, 0)
        Me.ToolStriplblTotalShushi.Size = New System.Drawing.Size(115, 30)
        Me.ToolStriplblTotalShushi.Text = "9,999,999 円"
        Me.ToolStriplblTotalShushi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 33)
        '
        'ToolTip1
        '
        Me.ToolTip1.BackColor = System.Drawing.Color.Yellow
        Me.ToolTip1.ForeColor = System.Drawing.Color.Black
        Me.ToolTip1.ShowAlways = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "レース詳細"
        '
        'ToolStrip2
        '
        Me.ToolStrip2.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStrip2.BackgroundImage = CType(resources.GetObject("ToolStrip2.BackgroundImage"), System.Drawing.Image)
        Me.ToolStrip2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStriplblDateTime, Me.ToolStriplblMsg, Me.ToolStripProgressBar1})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 33)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStrip2.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip2.Size = New System.Drawing.Size(1004, 31)
        Me.ToolStrip2.TabIndex = 2416
        '
        'ToolStriplblDateTime
        '
        Me.ToolStriplblDateTime.AutoSize = False
        Me.ToolStriplblDateTime.BackColor = System.Drawing.Color.Transparent
        Me.ToolStriplblDateTime.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStriplblDateTime.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStriplblDateTime.ForeColor = System.Drawing.Color.Yellow
        Me.ToolStriplblDateTime.Margin = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.ToolStriplblDateTime.Name = "ToolStriplblDateTime"
        Me.ToolStriplblDateTime.Size = New System.Drawing.Size(280, 30)
        Me.ToolStriplblDateTime.Text = "YYYY年MM年DD日 99:99:99"
        '
        'ToolStriplblMsg
        '
        Me.ToolStriplblMsg.AutoSize = False
        Me.ToolStriplblMsg.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStriplblMsg.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStriplblMsg.ForeColor = System.Drawing.Color.White
        Me.ToolStriplblMsg.Margin = New System.Windows.Forms.Padding(5, 1, 0, 0)
        Me.ToolStriplblMsg.Name = "ToolStriplblMsg"
        Me.ToolStriplblMsg.Size = New System.Drawing.Size(560, 30)
        Me.ToolStriplblMsg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.AutoSize = False
        Me.ToolStripProgressBar1.Margin = New System.Windows.Forms.Padding(10, 2, 1, 1)
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(120, 20)
        '
        'AutoForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1004, 682)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmAuto"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "自動運転"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    ''' <summary>人気順を取得（馬連、ワイド）</summary>
    ''' <param name="pKaisaibi">開催日</param>
    ''' <param name="pKaijyoNo">会場№</param>
    ''' <param name="pRaceNo">レース№</param>
    ''' <returns>人気順（文字列）</returns>
    ''' <remarks>オッズが同じな場合は、艇番が若い人気</remarks>
    Private Function GetNinkiJyun(pKaisaibi As String, pKaijyoNo As String, pRaceNo As String) As String

        Dim RetValjyun As String = ""

        Try
            Dim ninki_max As Integer

            '番号順
            Dim KonyuGokei(6) As Decimal
            ' The arrays run 0 to 6 so boat numbers index them directly; slot 0 is never used.
            Dim HaraimodoshiGokei(6) As Decimal

            '人気順へ並べた枠№、オッズ、人気
            Dim KonyuGokei2(6) As Decimal
            Dim HaraimodoshiGokei2(6) As Decimal
            Dim KinngakuGokei2(6) As Decimal
            Dim ninki(6) As Integer

            Dim sp As Decimal

            Dim menid1 As Integer
            Dim menid2 As Integer
            Dim menid3 As Integer

            Dim sokorenban As Integer

            If _AutoSet.marklogic = "1" Then
                Dim WKLogics = DBAccess.GetOddsInfo(pKaisaibi, pKaijyoNo, pRaceNo, 3, 0)
                ninki_max = UBound(WKLogics)

                ' Odds entries are read from index 1, so element 0 is never used.
                For intCnt1 = 1 To ninki_max
                    ' Characters 1 and 3 of kaime become boat numbers; a non-digit or a digit
                    ' above 6 throws and ends in the Catch.
                    menid1 = Mid(WKLogics(intCnt1).kaime, 1, 1)
                    menid2 = Mid(WKLogics(intCnt1).kaime, 3, 1)

                    ' Zero odds are skipped so the division below never divides by zero.
                    If WKLogics(intCnt1).konyuOdds <> 0 Then
                        ' Each combination adds 75 / odds to both boats, e.g. odds 2.5 adds 30 to
                        ' each, so lower odds weigh more.
                        KonyuGokei(menid1) = KonyuGokei(menid1) + 75 / WKLogics(intCnt1).konyuOdds
                        HaraimodoshiGokei(menid2) = HaraimodoshiGokei(menid2) + 75 / WKLogics(intCnt1).konyuOdds
                    End If
                Next

                '番号順人気順へ並べ直す
                For intCnt1 = 1 To 6
                    ninki(intCnt1) = intCnt1
                    ' ninki starts as plain boat numbers and becomes the ranking once the sort
                    ' reorders it.
                    KinngakuGokei2(intCnt1) = KonyuGokei(intCnt1) + HaraimodoshiGokei(intCnt1)
                Next

            ElseIf _AutoSet.marklogic = "2" Then
                Dim WKLogics = DBAccess.GetOddsInfo(pKaisaibi, pKaijyoNo, pRaceNo, 6, 0)
                ninki_max = UBound(WKLogics)

                For intCnt1 = 1 To ninki_max
                    menid1 = Mid(WKLogics(intCnt1).kaime, 1, 1)
                    menid2 = Mid(WKLogics(intCnt1).kaime, 3, 1)
                    ' The third boat, from character 5, is added into the same array as the second
                    ' boat.
                    menid3 = Mid(WKLogics(intCnt1).kaime, 5, 1)

                    If WKLogics(intCnt1).konyuOdds <> 0 Then
                        KonyuGokei2(menid1) = KonyuGokei2(menid1) + 75 / WKLogics(intCnt1).konyuOdds
                        HaraimodoshiGokei2(menid2) = HaraimodoshiGokei2(menid2) + 75 / WKLogics(intCnt1).konyuOdds
                        HaraimodoshiGokei2(menid3) = HaraimodoshiGokei2(menid3) + 75 / WKLogics(intCnt1).konyuOdds
                    End If
                Next

                '番号順人気順へ並べ直す
                For intCnt1 = 1 To 6
                    ninki(intCnt1) = intCnt1
                    KinngakuGokei2(intCnt1) = KonyuGokei2(intCnt1) + HaraimodoshiGokei2(intCnt1)
                Next
            End If

            For menid1 = 1 To 5
                For menid2 = menid1 + 1 To 6
                    ' This is a descending exchange sort: a larger total moves forward, and ninki
                    ' is swapped in the same step so each boat number stays with its total.
                    If KinngakuGokei2(menid1) < KinngakuGokei2(menid2) OrElse (KinngakuGokei2(menid1) = KinngakuGokei2(menid2) AndAlso ninki(menid1) > ninki(menid2)) Then
                        sp = KinngakuGokei2(menid1)
                        KinngakuGokei2(menid1) = KinngakuGokei2(menid2)
                        KinngakuGokei2(menid2) = sp

                        sokorenban = ninki(menid1)
                        ninki(menid1) = ninki(menid2)
                        ninki(menid2) = sokorenban

                    End If
                Next
            Next

            For intCnt1 = 1 To 6
                ' The result is six digits, most popular boat first, e.g. "314256".
                RetValjyun = RetValjyun & ninki(intCnt1)

            Next

            '戻り値
            Return RetValjyun


        Catch ex As Exception
            ' Errors are handed to Exception_Shori and the caller gets RetValjyun instead of an
            ' exception, empty unless the final loop had started.
            Call AppProgramAdmin.Exception_Shori(ex)

            Return RetValjyun

        End Try

    End Function

End Class
