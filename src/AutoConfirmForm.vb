''' <summary>
''' On load, sets the window icon and background from project resources and fills the message label
''' with a fixed terms-of-use notice limiting warranty and liability; any failure is passed to
''' Exception_Shori.
''' </summary>
Class AutoConfirmForm

    Private Sub frmAutoConfirm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            'ウインドウアイコン
            Me.Icon = My.Resources.SoftIcon
            Me.BackgroundImage = My.Resources.FormBack

            ' The pieces are joined with vbCr, which leaves a blank line after the bracketed
            ' heading.
            Me.lblMsg.Text = "【利用規約：保証及び責任の限定】" & vbCr & _
                vbCr & _
                "弊社は、本ソフトウェア、マニュアルに関して一切の保証を行いません。" & vbCr & _
                "また、本ソフトウェア及びマニュアルの機能がお客様の特定の目的に適合する" & vbCr & _
                "ことを保証するものではなく、本ソフトウェア又はマニュアルの事故及び誤用等に" & vbCr & _
                "起因するお客様の損害につき一切の補償をいたしません。" & vbCr & _
                "お客様が期待する成果を得るためのソフトウェア・プログラム（本ソフトウェアを含むがこれに限られない）" & vbCr & _
                "の選択、導入、使用および使用結果につきましては、お客様の責任とさせていただきます。" & vbCr & _
                "本ソフトウェア又はマニュアルの使用に起因してお客様又はその他の第三者に生じた結果的損害、" & vbCr & _
                "付随的損害及び逸失利益に関して弊社は一切の責任を負いません。 "
        Catch ex As Exception
            Exception_Shori(ex)
        End Try
    End Sub
End Class
