Namespace My

    Partial Friend Class MyApplication

        ' Como no Windows: a exceção que escapa de um evento é mostrada e o programa segue com as outras telas.
        Private Sub MyApplication_UnhandledException(sender As Object, e As ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            Console.Error.WriteLine(e.Exception)
            MsgBox(e.Exception.Message, MsgBoxStyle.Critical, "Erro")
            e.ExitApplication = False
        End Sub

    End Class

End Namespace
