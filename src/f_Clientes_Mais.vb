''' <summary>
''' Launcher form that opens the sales, receivables or payables forms for the client currently
''' loaded in f_Clientes_Cad. On load it colors the three launch buttons from the skin palette. Each
''' launch handler stops with a message while f_Clientes_Cad.LblID is empty, then copies an
''' identifier into the target form, calls its Procura_Cliente and then its processing routine, and
''' shows it.
''' </summary>
Public Class f_Clientes_Mais

    ''' <summary>
    ''' Cleared on the first Activated event, so the entry effect runs once and not each time the
    ''' form regains focus.
    ''' </summary>
    Dim varShow As Boolean = True

    Private Sub f_Clientes_Mais_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If varShow Then
            Efect_Form(Me, "Down", "D")
            varShow = False
        End If
    End Sub

    Private Sub f_Clientes_Mais_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Skin_Form(Me, 7)

        cmdVendas.BackColor = Skin_Cor(4, 5)
        cmdVendas.FlatAppearance.MouseOverBackColor = Skin_Cor(4, 1)
        cmdVendas.FlatAppearance.MouseDownBackColor = Skin_Cor(4, 1)

        cmdReceber.BackColor = Skin_Cor(7, 5)
        cmdReceber.FlatAppearance.MouseOverBackColor = Skin_Cor(7, 1)
        cmdReceber.FlatAppearance.MouseDownBackColor = Skin_Cor(7, 1)

        cmdPagar.BackColor = Skin_Cor(8, 5)
        cmdPagar.FlatAppearance.MouseOverBackColor = Skin_Cor(8, 1)
        cmdPagar.FlatAppearance.MouseDownBackColor = Skin_Cor(8, 1)

    End Sub

    Private Sub cmdFind_Click(sender As Object, e As EventArgs) Handles cmdFind.Click
        f_Clientes_Find.Show()
        f_Clientes_Find.Select()
    End Sub

    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click
        Efect_Form(Me, "OpacyOff", "D")
    End Sub

    Private Sub cmdReceber_Click(sender As Object, e As EventArgs) Handles cmdReceber.Click
        ' MsgBox style 64 shows the information icon.
        If f_Clientes_Cad.LblID.Text = "" Then : MsgBox("Selecione um cliente.", 64, "Aviso") : Exit Sub : End If
        ' Receivables are looked up by the client code, whereas sales and payables below use the
        ' CPF.
        f_ContasR_Add.txtCliente.Text = f_Clientes_Cad.txtCodigo.Text
        f_ContasR_Add.Procura_Cliente()
        ' Both date checkboxes are cleared before Processa_ContasAberto runs, so it sees them
        ' unchecked.
        f_ContasR_Add.cmdDate.Checked = False
        f_ContasR_Add.cmdDataFim.Checked = False
        f_ContasR_Add.Show()
        f_ContasR_Add.Select()
        f_ContasR_Add.Processa_ContasAberto()
        f_ContasR_Add.Show()
        f_ContasR_Add.Select()
    End Sub

    Private Sub cmdVendas_Click(sender As Object, e As EventArgs) Handles cmdVendas.Click
        If f_Clientes_Cad.LblID.Text = "" Then : MsgBox("Selecione um cliente.", 64, "Aviso") : Exit Sub : End If
        f_Vendas_ConsE.txtCliente.Text = f_Clientes_Cad.txtCPF.Text
        f_Vendas_ConsE.Procura_Cliente()
        ' AddMonths clamps to the month's last day, so 31 August gives 28 February (29 in a leap
        ' year).
        f_Vendas_ConsE.cmdDataIni.Value = Date.Now.AddMonths(-6)
        f_Vendas_ConsE.Show()
        f_Vendas_ConsE.Processa_VendasG()
        f_Vendas_ConsE.Select()
    End Sub

    Private Sub cmdPagar_Click(sender As Object, e As EventArgs) Handles cmdPagar.Click
        ' This setting is checked before the client selection, so a value of "1" blocks payables
        ' even with a client selected.
        If Config_VeltaTia("ServidorWebCP", "0", False, False, "*", "") = "1" Then : MsgBox("Contas a pagar no sistema Web.", 64, "Aviso") : Exit Sub : End If
        If f_Clientes_Cad.LblID.Text = "" Then : MsgBox("Selecione um cliente.", 64, "Aviso") : Exit Sub : End If
        f_ContasP_Add.txtCliente.Text = f_Clientes_Cad.txtCPF.Text
        f_ContasP_Add.Procura_Cliente()
        f_ContasP_Add.cmdDate.Checked = False
        f_ContasP_Add.cmdDataFim.Checked = False
        ' Unlike receivables, processing runs before the form is first shown.
        f_ContasP_Add.Processa_ContasAberto("")
        f_ContasP_Add.Show()
        f_ContasP_Add.Select()
    End Sub
End Class
