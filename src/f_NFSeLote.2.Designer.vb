Partial Class f_NFSeLote
    Inherits System.Windows.Forms.Form

End Class
