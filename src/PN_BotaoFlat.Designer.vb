Partial Class PN_BotaoFlat
    Inherits System.Windows.Forms.Button

    Private Sub InitializeComponent()
    End Sub

End Class
