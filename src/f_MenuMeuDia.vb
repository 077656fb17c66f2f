' A dashboard form that, on its first activation, fills four buttons with today's figures from
' MySQL: birthdays of active clients, the sum of today's sales, and the payable and receivable
' installments due today. The varShow flag makes this loading run once, so later activations leave
' the figures as first computed. After loading, f_Vendas_ConsD is shown on top. Each button opens
' its related form, and the payable and receivable buttons also preset a today-only date range and
' run that form's open-items filter.
Imports MySql.Data.MySqlClient

Public Class f_MenuMeuDia
    ''' <summary>
    ''' Starts True so that only the first Activated event loads the figures.
    ''' </summary>
    Dim varShow As Boolean = True

    Private Sub f_MenuMeuDia_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If varShow = True Then
            Call Efect_Form(Me, "Left", "M")
            ' The flag is cleared before the queries, so an Activated event raised during
            ' Application.DoEvents finds it False and skips the loading block.
            varShow = False
            AniversariosDia()
            Call f_VendasDia()
            Call CPagarDia()
            Call CReceberDia()

            ' Lets the updated button texts and images paint before f_Vendas_ConsD is shown and
            ' selected.
            Application.DoEvents()

            f_Vendas_ConsD.Show()
            f_Vendas_ConsD.Select()
        End If
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

    End Sub

    Private Sub f_VendasDia()
        Dim DtP As New DataTable
        ' The date is sent as a yyyy-MM-dd string, the same text form used for the Vencimento
        ' parameters below.
        Dim data As String = Format(Date.Now, "yyyy-MM-dd")
        Dim Wfiltro As String = " VendaC.DataOperacao = @data and VendaC.Situacao = '1' "
        Dim sql_1 As String = ""

        ' Items are joined to headers by prefixing the header key, so header id_Chave 42 matches
        ' items whose id_referencia is VDC-42. With no matching sale the grouping yields no row
        ' and the Else text is shown; otherwise only the first group's sum is read.
        sql_1 = "Select sum(vendai.subtotal) as Valor from vendai LEFT JOIN vendaC ON vendai.id_referencia = concat('VDC-', vendac.id_Chave) " _
                    & "Where " & Wfiltro & " Group by VendaC.DataIND"

        Dim ADA As New MySqlDataAdapter(sql_1, ADOCom)
        ADA.SelectCommand.Parameters.AddWithValue("@data", data)
        Dim DTB As New MySqlCommandBuilder(ADA)

        ADA.Fill(DtP)

        If DtP.Rows.Count > 0 Then
            Dim Var As String = DtP.Rows(0)("Valor").ToString

            ' Multiplying by 1 turns the text sum into a number before FormatCurrency.
            cmdVendas.Text = "Faturamento de hoje" & Chr(13) & Chr(10) & FormatCurrency(Var * 1, , , , )
        Else
            cmdVendas.Text = "Faturamento de hoje."
        End If

    End Sub

    Private Sub AniversariosDia()
        Dim DtP As New DataTable
        ' Day and month are passed as two-digit strings, so the fifth day of the month is sent as
        ' 05 and compared with DAY().
        Dim DatD As String = Format(Date.Now, "dd")
        Dim DatM As String = Format(Date.Now, "MM")

        Dim sql As String = ""

        'Aniversários - Clientes ativos (Ativo '0' é o inativo); sem nenhum, a consulta não devolve linha
        sql = "Select count(id) as Qtd from clientes " _
            & "Where Day(DataNascimento) = @dia AND MONTH(DataNascimento) = @mes and (ativo <> '0' or ativo is null) having count(id) > 0"

        Dim ADA_func As New MySqlDataAdapter(sql, ADOCom)
        ADA_func.SelectCommand.Parameters.AddWithValue("@dia", DatD)
        ADA_func.SelectCommand.Parameters.AddWithValue("@mes", DatM)
        Dim DTB_func As New MySqlCommandBuilder(ADA_func)

        ADA_func.Fill(DtP)

        If DtP.Rows.Count > 0 Then

            cmdAniversario.Text = "Parabéns..." & Chr(13) + Chr(10) & "" & DtP.Rows(0)("Qtd").ToString & " aniversários hoje"
            cmdAniversario.Image = My.Resources.bolo_p
        Else
            cmdAniversario.Text = "Nenhum " & Chr(13) + Chr(10) & "aniversariante hoje"
            cmdAniversario.Image = My.Resources.Bolo
        End If
    End Sub

    Private Sub CPagarDia()
        Dim DtP As New DataTable
        ' CPagarDia sums ValorParcela for rows with Situacao '00', TipoRP 'P' and Vencimento equal
        ' to today. Situacao is fixed by the filter, so grouping gives one row when any row
        ' matches and none otherwise, which selects the Else message instead of a zero total.
        Dim wFiltro As String = " Where Contas_RP.Situacao = '00' "

        wFiltro = wFiltro & " and TipoRP = 'P' "
        wFiltro = wFiltro & " and Vencimento = @vencimento Group by Situacao"

        Dim ADA As New MySqlDataAdapter("Select sum(ValorParcela) as Total from Contas_RP " & wFiltro, ADOCom)
        ADA.SelectCommand.Parameters.AddWithValue("@vencimento", Format(Date.Now, "yyyy-MM-dd"))
        Dim DTB As New MySqlCommandBuilder(ADA)

        DtP.Clear()
        ADA.Fill(DtP)

        Dim Var As Double = 0

        If DtP.Rows.Count > 0 Then
            ' The total is read as text and converted when stored in the Double.
            Var = DtP.Rows(0)("Total").ToString

            cmdPagar.Text = "Pagar hoje : " & Chr(13) & Chr(10) & FormatCurrency(Var, , , , )
            cmdPagar.Image = My.Resources.Triste
        Else
            cmdPagar.Text = "Nenhuma conta para pagar hoje."
            cmdPagar.Image = My.Resources.Feliz_b
        End If

    End Sub

    Private Sub CReceberDia()
        Dim DtP As New DataTable
        ' Same query as CPagarDia with TipoRP 'R'; this button's image is not changed.
        Dim wFiltro As String = " Where Contas_RP.Situacao = '00' "

        wFiltro = wFiltro & " and TipoRP = 'R' "
        wFiltro = wFiltro & " and Vencimento = @vencimento Group by Situacao"

        Dim ADA As New MySqlDataAdapter("Select sum(ValorParcela) as Total from Contas_RP " & wFiltro, ADOCom)
        ADA.SelectCommand.Parameters.AddWithValue("@vencimento", Format(Date.Now, "yyyy-MM-dd"))
        Dim DTB As New MySqlCommandBuilder(ADA)

        DtP.Clear()
        ADA.Fill(DtP)

        Dim Var As Double = 0

        If DtP.Rows.Count > 0 Then
            Var = DtP.Rows(0)("Total").ToString

            cmdReceber.Text = "Receber hoje : " & Chr(13) & Chr(10) & FormatCurrency(Var, , , , )
        Else
            cmdReceber.Text = "Nenhuma conta para receber hoje."
        End If

    End Sub

    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click
        Call Efect_Form(Me, "Rigth", "M")
    End Sub

    Private Sub cmdVendas_Click(sender As Object, e As EventArgs) Handles cmdVendas.Click
        f_Vendas_ConsD.Show()
        f_Vendas_ConsD.Select()
    End Sub

    Private Sub f_MenuMeuDia_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Hover and pressed states share the same Skin_Cor(6, 1) color.
        cmdVendas.BackColor = Skin_Cor(6, 5)
        cmdVendas.FlatAppearance.MouseOverBackColor = Skin_Cor(6, 1)
        cmdVendas.FlatAppearance.MouseDownBackColor = Skin_Cor(6, 1)
    End Sub

    Private Sub cmdAniversario_Click(sender As Object, e As EventArgs) Handles cmdAniversario.Click
        f_Clientes_Contato.Show()
        f_Clientes_Contato.Select()
    End Sub

    Private Sub cmdReceber_Click(sender As Object, e As EventArgs) Handles cmdReceber.Click
        f_ContasR_Add.Show()
        f_ContasR_Add.Select()
        ' Both dates are set to today before the open-items filter is clicked, so it lists only
        ' what falls due today. The filter takes only ticked pickers, and setting Value ticks one
        ' on Windows but not under Mono, so they are ticked here.
        f_ContasR_Add.cmdDate.Checked = True : f_ContasR_Add.cmdDataFim.Checked = True
        f_ContasR_Add.cmdDate.Value = Date.Now
        f_ContasR_Add.cmdDataFim.Value = Date.Now
        f_ContasR_Add.cmdAberto.PerformClick()
    End Sub

    Private Sub cmdPagar_Click(sender As Object, e As EventArgs) Handles cmdPagar.Click
        f_ContasP_Add.Show()
        f_ContasP_Add.Select()
        ' Same preset as the receivable button, applied to the payables form, so its open-items
        ' filter lists only what is due today.
        f_ContasP_Add.cmdDate.Checked = True : f_ContasP_Add.cmdDataFim.Checked = True
        f_ContasP_Add.cmdDate.Value = Date.Now
        f_ContasP_Add.cmdDataFim.Value = Date.Now
        f_ContasP_Add.cmdAberto.PerformClick()
    End Sub

End Class
