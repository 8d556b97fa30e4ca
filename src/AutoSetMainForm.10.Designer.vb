Partial Class AutoSetMainForm
    Inherits System.Windows.Forms.Form

End Class
