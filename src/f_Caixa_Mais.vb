''' <summary>
''' Menu form for cash-related screens. On load it applies the skin colours and hides buttons
''' according to the database standard shown on f_Sobre and the system edition in varSistemaVersao.
''' Each remaining button shows and focuses another form's default instance. varShow makes the
''' "Down" entry effect run only on the first activation.
''' </summary>
Public Class f_Caixa_Mais

    ''' <summary>
    ''' Cleared after the first activation, so returning to this form from a child form does not
    ''' replay the entry effect.
    ''' </summary>
    Dim varShow As Boolean = True

    Private Sub f_Caixa_Mais_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If varShow = True Then
            Efect_Form(Me, "Down", "D")
            varShow = False
        End If
    End Sub

    Private Sub f_Caixa_Mais_Load(sender As Object, e As EventArgs) Handles Me.Load
        Skin_Form(Me,6)

        cmdPlanoContas.BackColor = Skin_Cor(6, 5)
        cmdPlanoContas.FlatAppearance.MouseOverBackColor = Skin_Cor(6, 1)
        cmdPlanoContas.FlatAppearance.MouseDownBackColor = Skin_Cor(6, 1)

        cmdFluxoCaixa.BackColor = Skin_Cor(9, 5)
        cmdFluxoCaixa.FlatAppearance.MouseOverBackColor = Skin_Cor(9, 1)
        cmdFluxoCaixa.FlatAppearance.MouseDownBackColor = Skin_Cor(9, 1)

        Configura_Sistema()
    End Sub

    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click
        Efect_Form(Me, "OpacyOff", "D")
    End Sub

    ''' <summary>
    ''' The rules add up: the "nfe" standard hides fluxo and demonstrativo, the silver or nfe
    ''' edition hides plano de contas, and bronze hides all three. cmdAddCaixa is never hidden.
    ''' </summary>
    Private Sub Configura_Sistema()
        Select Case f_Sobre.lblPadraoBD.Text
            Case "nfe"
                cmdFluxoCaixa.Visible = False
                cmdDemonstrativo.Visible = False
        End Select

        If varSistemaVersao = "silver" Or varSistemaVersao = "nfe" Then
            cmdPlanoContas.Visible = False
        End If
        If varSistemaVersao = "bronze" Then
            cmdFluxoCaixa.Visible = False
            cmdDemonstrativo.Visible = False
            cmdPlanoContas.Visible = False
        End If
    End Sub

    Private Sub cmdPlanoContas_Click(sender As Object, e As EventArgs) Handles cmdPlanoContas.Click
        ' Select after Show brings the form to the front and gives it focus if it was already
        ' open.
        f_Caixa_PC_Find.Show()
        f_Caixa_PC_Find.Select()
    End Sub

    Private Sub cmdDemonstrativo_Click(sender As Object, e As EventArgs) Handles cmdDemonstrativo.Click
        f_CaixaDemonstrativo_Add.Show()
        f_CaixaDemonstrativo_Add.Select()
    End Sub

    Private Sub cmdAddCaixa_Click(sender As Object, e As EventArgs) Handles cmdAddCaixa.Click
        f_Caixas_Cad.Show()
        f_Caixas_Cad.Select()
    End Sub

    Private Sub cmdFluxoCaixa_Click(sender As Object, e As EventArgs) Handles cmdFluxoCaixa.Click
        f_CaixaFluxo.Show()
        f_CaixaFluxo.Select()
    End Sub
End Class
