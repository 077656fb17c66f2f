Partial Class f_ProdutosFornecedor
    Inherits System.Windows.Forms.Form

End Class
