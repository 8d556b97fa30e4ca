''' <summary>実況放送</summary>
Friend Class BoatCastForm
    Inherits System.Windows.Forms.Form

    ''' <summary>場番号（"01"～"24"）の実況放送を開く</summary>
    Public Shared Sub LiveOpen(owner As System.Windows.Forms.Form, kaijyoNo As String)
        ' The venue number is the registry value name under REG_LIVE1_URL, and its stored text is
        ' passed to WebNavigate1.
        WebCom.WebNavigate1(RegistryCom.GetCurrentUserRegistry(REG_LIVE1_URL, kaijyoNo, ""))
    End Sub

End Class
