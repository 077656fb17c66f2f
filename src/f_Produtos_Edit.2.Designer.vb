Partial Class f_Produtos_Edit
    Inherits System.Windows.Forms.Form

End Class
