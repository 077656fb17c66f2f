''' <summary>
''' Serves as a sales menu form whose buttons open other forms through their default instances,
''' calling Show and then Select so the opened form takes focus. On load it applies skin 4 and
''' colours two buttons from Skin_Cor, and its first activation runs Efect_Form with "Down". The
''' maximize button checks access with Usuario_Acesso, requires the f_Vendas_Add total to be zero,
''' then branches on Config_VeltaTia to either reopen or maximize f_Vendas_Add.
''' </summary>
Public Class f_Vendas_Mais

    ''' <summary>
    ''' Activated fires each time the form regains focus, so this flag limits the entry effect to
    ''' the first activation.
    ''' </summary>
    Private varShow As Boolean = True
    Private Sub f_Vendas_Mais_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If varShow = True Then
            Efect_Form(Me, "Down", "D")
            varShow = False
        End If
    End Sub

    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click
        Efect_Form(Me, "Up", "D")

    End Sub

    Private Sub f_Vendas_Mais_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Skin_Form(Me, 4)

        cmdConsVendasResumo.BackColor = Skin_Cor(6, 5)
        cmdConsVendasResumo.FlatAppearance.MouseOverBackColor = Skin_Cor(6, 1)
        cmdConsVendasResumo.FlatAppearance.MouseDownBackColor = Skin_Cor(6, 1)
        cmdCaixa.BackColor = Skin_Cor(9, 5)
        cmdCaixa.FlatAppearance.MouseOverBackColor = Skin_Cor(9, 1)
        cmdCaixa.FlatAppearance.MouseDownBackColor = Skin_Cor(9, 1)
    End Sub

    Private Sub cmdConsVendaDia_Click(sender As Object, e As EventArgs) Handles cmdConsVendaDia.Click

        f_vendaConsG.Show()
        f_vendaConsG.Select()

    End Sub

    Private Sub cmdConsVendasResumo_Click(sender As Object, e As EventArgs) Handles cmdConsVendasResumo.Click

        f_Vendas_ConsD.Show()
        f_Vendas_ConsD.Select()

    End Sub

    Private Sub cmdCaixa_Click(sender As Object, e As EventArgs) Handles cmdCaixa.Click

        f_Caixa_FD_Cad.Show()
        f_Caixa_FD_Cad.Select()

    End Sub

    Private Sub cmdNotasFiscais_Click(sender As Object, e As EventArgs) Handles cmdNotasFiscais.Click

        f_NotasFiscais.Show()
        f_NotasFiscais.Select()

    End Sub

    Sub cmdMaximizar_Click() Handles cmdMaximizar.Click

        Dim varTelaP As String = "Configuracoes"
        Dim varTelaN As Integer = 1
        If Usuario_Acesso(varTelaP, varTelaN, varSNO.S, "") = False Then Exit Sub

        ' A non-numeric total is reset to "0,00" so the conversion below cannot fail.
        If IsNumeric(f_Vendas_Add.lblTotalFinal.Text) = False Then f_Vendas_Add.lblTotalFinal.Text = "0,00"
        ' Any positive total blocks the switch; for example "12,50" gives 12.5, which shows the
        ' message and exits.
        If CDbl(f_Vendas_Add.lblTotalFinal.Text * 1) > 0 Then
            MsgBox("Você deve primeiramente cancelar a operação", vbInformation, "Aviso")
            Exit Sub
        End If

        If Config_VeltaTia("VendaTerminalCheckOut", False, True, False, BancoDados.varVG_Empresa.CodigoLoja, "") = True Then
            Config_VeltaTia("VendaTerminalCheckOut", False, True, True, BancoDados.varVG_Empresa.CodigoLoja, "")

            Try
                ' Disposing the default instance makes the next reference create a fresh
                ' f_Vendas_Add, so Show opens a new form.
                f_Vendas_Add.Dispose()
                f_Vendas_Add.Show()
                f_Vendas_Add.Select()
            Catch ex As Exception
            End Try

            Exit Sub
        End If

        Try
            ' This is reached only when the check above returned False, and this call passes True
            ' as its first argument.
            Config_VeltaTia("VendaTerminalCheckOut", True, True, True, BancoDados.varVG_Empresa.CodigoLoja, "")

            f_Vendas_Add.Maximize()
            Efect_Form(Me, "Up", "D")
        Catch ex As Exception
        End Try

    End Sub

    Private Sub cmdOrcamento_Click(sender As Object, e As EventArgs) Handles cmdOrcamento.Click

        f_Orcamento_Add.Show()
        f_Orcamento_Add.Select()

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        f_Vendas_ConsE.Show()
        f_Vendas_ConsE.Select()
    End Sub

End Class
