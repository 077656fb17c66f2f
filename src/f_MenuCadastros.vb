''' <summary>
''' Start menu panel that slides in from the left the first time it becomes active. On load it
''' colours its buttons and shows or hides them based on the system edition, the test mode and
''' stored configuration flags. Each button opens another form. The panel can be dragged sideways
''' only. When released, it either slides off to the right and is disposed, or slides back so its
''' left edge sits at zero, depending on where it was dropped and which way it moved.
''' </summary>
Public Class f_MenuCadastros
    ''' <summary>
    ''' True only between MouseDown and MouseUp, so MouseMove repositions the form only while the
    ''' button is held.
    ''' </summary>
    Dim drag As Boolean
    Dim mousex As Integer
    Dim mousey As Integer

    ''' <summary>
    ''' Activated fires every time the form regains focus, so this flag limits the entrance effect
    ''' to the first activation.
    ''' </summary>
    Dim varShow As Boolean = True
    ''' <summary>
    ''' Form's Left at MouseDown, compared at MouseUp to tell the drag direction.
    ''' </summary>
    Dim varUltimoX As Integer
    ''' <summary>
    ''' "D" after a rightward drag, "E" otherwise, including when the form did not move.
    ''' </summary>
    Dim varMovimento As String


    Private Sub f_MenuCadastros_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If varShow = True Then
            FuncoesForm.Efect_Form(Me, "Left", "M")
            varShow = False
        End If
    End Sub

    Private Sub f_MenuCadastros_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SetStyle(ControlStyles.SupportsTransparentBackColor, True)

        ' Each button gets its normal colour from Skin_Cor with second argument 5 and its hover
        ' and pressed colour with second argument 1. Only the first argument differs between
        ' buttons.
        cmdClientes.BackColor = FuncoesForm.Skin_Cor(7, 5)
        cmdClientes.FlatAppearance.MouseOverBackColor = FuncoesForm.Skin_Cor(7, 1)
        cmdClientes.FlatAppearance.MouseDownBackColor = FuncoesForm.Skin_Cor(7, 1)

        cmdProdutos.BackColor = FuncoesForm.Skin_Cor(0, 5)
        cmdProdutos.FlatAppearance.MouseOverBackColor = FuncoesForm.Skin_Cor(0, 1)
        cmdProdutos.FlatAppearance.MouseDownBackColor = FuncoesForm.Skin_Cor(0, 1)

        cmdVendas.BackColor = FuncoesForm.Skin_Cor(4, 5)
        cmdVendas.FlatAppearance.MouseOverBackColor = FuncoesForm.Skin_Cor(4, 1)
        cmdVendas.FlatAppearance.MouseDownBackColor = FuncoesForm.Skin_Cor(4, 1)

        cmdCaixa.BackColor = FuncoesForm.Skin_Cor(9, 5)
        cmdCaixa.FlatAppearance.MouseOverBackColor = FuncoesForm.Skin_Cor(9, 1)
        cmdCaixa.FlatAppearance.MouseDownBackColor = FuncoesForm.Skin_Cor(9, 1)

        cmdPagar.BackColor = FuncoesForm.Skin_Cor(8, 5)
        cmdPagar.FlatAppearance.MouseOverBackColor = FuncoesForm.Skin_Cor(8, 1)
        cmdPagar.FlatAppearance.MouseDownBackColor = FuncoesForm.Skin_Cor(8, 1)

        ' The later checks only make Condicional, Troca, PreVenda and OS visible, none of which
        ' Configura_Sistema touches, so the order does not cause conflicts.
        Configura_Sistema()

        ' In "Testes" mode these three buttons appear whatever the configuration flags say.
        If f_Sobre.LblModo.Text = "Testes" Then
            cmdCondicional.Visible = True
            cmdTroca.Visible = True
            cmdPreVenda.Visible = True
        End If

        ' Only the exact string "1" turns the button on. Any other value leaves the visibility set
        ' in the designer.
        If BancoDados.Config_VeltaTia("ModCondicional", "0", False, False, "*", "") = "1" Then
            cmdCondicional.Visible = True
        End If

        If BancoDados.Config_VeltaTia("PreVenda", "0", False, False, "*", "") = "1" Then
            cmdPreVenda.Visible = True
        End If

        If BancoDados.Config_VeltaTia("OrdemServico", "0", False, False, "*", "") = "1" Then
            cmdOS.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Editions other than "nfe" and "bronze" keep the designer's visibility for every button.
    ''' </summary>
    Private Sub Configura_Sistema()
        If BancoDados.varSistemaVersao = "nfe" Then
            cmdCaixa.Visible = False
            cmdVendas.Visible = False
            cmdReceber.Visible = False
            cmdPagar.Visible = False
            cmdCompras.Visible = False
            cmdOutros.Visible = False
        End If

        If BancoDados.varSistemaVersao = "bronze" Then
            ' CBool converts "0" to False and "1" to True. A stored value that is not numeric or
            ' boolean text would raise InvalidCastException here.
            cmdMensais.Visible = CBool(BancoDados.Config_VeltaTia("ModMensalidades", "0", False, False, "*", ""))
            cmdPagar.Visible = False
            cmdNFSe.Visible = False
        End If
    End Sub

    Private Sub cmdClientes_Click(sender As Object, e As EventArgs) Handles cmdClientes.Click
        'Clientes
        If BancoDados.Config_VeltaTia("ServidorWebCP", "0", False, False, "*", "") = "1" Then
            MsgBox("Clientes / Fornededores no sistema Web.", MsgBoxStyle.Information, "Aviso")
        Else
            f_Principal.Carrega_Telas()
            f_Clientes_Cad.Show()
            f_Clientes_Cad.Select()
        End If
    End Sub

    Private Sub cmdProdutos_Click(sender As Object, e As EventArgs) Handles cmdProdutos.Click
        'Produtos
        f_Principal.Carrega_Telas()
        f_Produtos.Show()
        f_Produtos.Select()
    End Sub

    Private Sub cmdVendas_Click(sender As Object, e As EventArgs) Handles cmdVendas.Click
        'Vendas
        f_Principal.Carrega_Telas()
        f_Vendas_Add.Show()
        f_Vendas_Add.Select()
    End Sub

    Private Sub cmdOutros_Click(sender As Object, e As EventArgs) Handles cmdOutros.Click
        'Outros
        f_MenuCadastrosOutros.Show()
        f_MenuCadastrosOutros.Select()
    End Sub

    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click
        FuncoesForm.Efect_Form(Me, "Rigth", "M")
    End Sub

    Private Sub cmdCaixa_Click(sender As Object, e As EventArgs) Handles cmdCaixa.Click
        'Meu Caixa
        f_Caixa_Mais.Show()
        f_Caixa_Mais.Select()
        f_Caixa_FD_Cad.Show()
        f_Caixa_FD_Cad.Select()
    End Sub

    Private Sub cmdPagar_Click(sender As Object, e As EventArgs) Handles cmdPagar.Click
        'A pagar
        If BancoDados.Config_VeltaTia("ServidorWebCP", "0", False, False, "*", "") = "1" Then
            MsgBox("Contas a pagar no sistema Web.", MsgBoxStyle.Information, "Aviso")
            Exit Sub
        End If

        f_ContasP_Add.Show()
        f_ContasP_Add.Select()
    End Sub

    Private Sub cmdReceber_Click(sender As Object, e As EventArgs) Handles cmdReceber.Click
        'A receber
        f_ContasR_Mais.Show()
        f_ContasR_Mais.Select()
        f_ContasR_Add.Show()
        f_ContasR_Add.Select()
    End Sub

    Private Sub cmdCompras_Click(sender As Object, e As EventArgs) Handles cmdCompras.Click
        'Compras
        f_Compras_Add.Show()
        f_Compras_Add.Select()
    End Sub

    Private Sub cmdOrcamento_Click(sender As Object, e As EventArgs) Handles cmdOrcamento.Click
        'Orçamentos
        f_Orcamento_Add.Show()
        f_Orcamento_Add.Select()
    End Sub

    Private Sub f_MenuCadastros_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        drag = True
        ' Stores the cursor's offset inside the form so it does not jump. For example, cursor X
        ' 500 with Left 300 gives mousex 200, and a later cursor X of 560 places Left at 360.
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top

        varUltimoX = Me.Left
    End Sub

    Private Sub f_MenuCadastros_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        If drag Then
            ' Only Left changes, so dragging is horizontal.
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
        End If
    End Sub

    Private Sub f_MenuCadastros_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp
        drag = False

        If Me.Left > varUltimoX Then
            varMovimento = "D"
        Else
            varMovimento = "E"
        End If

        ' Dropping past half the primary screen's width slides the form right even after a
        ' leftward drag. For example, with width 1920, a release at Left 1000 exceeds 960.
        If Me.Left > Screen.PrimaryScreen.Bounds.Width / 2 Or varMovimento = "D" Then
            'Move o form para a Direita
            Do
                ' Moves 40 pixels every 10 ms. DoEvents lets each step repaint, and the loop stops
                ' once the left edge reaches the screen width.
                Me.Left += 40
                If Me.Left >= Screen.PrimaryScreen.Bounds.Width Then Exit Do
                Application.DoEvents()
                Threading.Thread.Sleep(10)
            Loop
            ' The form is disposed, not hidden, once it is off screen.
            Me.Dispose()
        Else
            'Move o Form para a Esquerda
            Dim varIncrement As Integer
            ' Slides left toward zero, or right if the form was dragged past the left edge. For
            ' example, Left 130 becomes 90, 50, 10, then -30 and stops. Left -70 becomes -30, then
            ' 10 and stops.
            varIncrement = -40
            If Me.Left < 0 Then varIncrement = 40

            Do
                Me.Left += varIncrement
                If varIncrement < 0 And Me.Left <= 0 Then Exit Do
                If varIncrement > 0 And Me.Left >= 0 Then Exit Do
                Application.DoEvents()
                Threading.Thread.Sleep(10)
            Loop

            ' Steps of 40 can overshoot zero, so the final position is forced to exactly 0.
            Me.Left = 0
        End If
    End Sub

    Private Sub cmdCondicional_Click(sender As Object, e As EventArgs) Handles cmdCondicional.Click
        'Condicional
        f_Condicional_Add.Show()
        f_Condicional_Add.Select()
    End Sub

    Private Sub cmdTroca_Click(sender As Object, e As EventArgs) Handles cmdTroca.Click
        'Trocas
        f_Troca.Show()
        f_Troca.Select()
    End Sub

    Private Sub cmdMensais_Click(sender As Object, e As EventArgs) Handles cmdMensais.Click
        'Mensalidades
        f_ContasR_Mensais.Show()
        f_ContasR_Mensais.Select()
    End Sub

    ''' <summary>
    ''' Hidden in the "bronze" edition by Configura_Sistema.
    ''' </summary>
    Private Sub cmdNFSe_Click(sender As Object, e As EventArgs) Handles cmdNFSe.Click
        'Serviços / NFS-e
        f_NFSeLote.Show()
        f_NFSeLote.Select()
    End Sub

    ''' <summary>
    ''' Reachable when test mode or the "PreVenda" flag made this button visible.
    ''' </summary>
    Private Sub cmdPreVenda_Click(sender As Object, e As EventArgs) Handles cmdPreVenda.Click
        'PréVenda
        f_PVenda.Show()
        f_PVenda.Select()
    End Sub

    ''' <summary>
    ''' In this form, only the "OrdemServico" flag makes this button visible.
    ''' </summary>
    Private Sub cmdOS_Click(sender As Object, e As EventArgs) Handles cmdOS.Click
        'OS
        f_Servico.Show()
        f_Servico.Select()
    End Sub
End Class
