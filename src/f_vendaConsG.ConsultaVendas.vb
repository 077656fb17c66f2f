' Queries sale headers from vendac for a date range and the current store, binds them to
' grdVendas, and can narrow them by client, product, seller and client group, and by whether plain
' sales, returns and canceled sales are included. After each search, the items and payments of the
' grid's current sale are loaded into grdVProdutos and grdVPagto, and GeraTotal walks the grid to
' split the amounts into net, canceled and returned totals. The lookup methods fill the name
' labels, and a non-empty label is what switches the matching filter on in the search. A tab
' control with near-invisible headers switches between the results page and the filter page, and
' going back to results reruns the search.
Imports MySql.Data.MySqlClient

Partial Public Class f_vendaConsG
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cursor position inside the title bar, recorded while no mouse button is held and used as the
    ''' drag anchor once one is.
    ''' </summary>
    Private varMouseX, varMouseY As Single

    ''' <summary>
    ''' Styles the form and its grids, runs the first search, and only then checks the access
    ''' permission, so a denied user's form is disposed after its grids were already loaded.
    ''' </summary>
    Private Sub f_vendaConsG_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Trata visualização para Versão Prime
        If BancoDados.varSistemaVersao = "prime" Then
            ' With these two buttons hidden, the Prime version cannot reach the filter tab, so its
            ' search always uses the default filters.
            cmdFiltro.Visible = False
            cmdMinimizar.Visible = False

            grdVendas.Columns("vNfe").Visible = False
            grdVendas.Columns("vendedor").Visible = False
            grdVendas.Columns("vUsuario").Visible = False

            With grdVendas.Columns("vCliente")
                ' The client column takes over the width of the two hidden columns; for example
                ' 300 + (80 + 120) gives 500, while vUsuario's width is not reclaimed.
                .Width = .Width + (grdVendas.Columns("vNfe").Width + grdVendas.Columns("vendedor").Width)
            End With

        Else

        End If

        FuncoesForm.Skin_Form(Me, 11)

        ' A 1x1 item size leaves the tab headers practically invisible, so cmdFiltro is the way to
        ' move between pages.
        Tab1.ItemSize = New Size(1, 1)

        Label10.ForeColor = Color.DimGray
        Label6.ForeColor = Color.DimGray
        Label2.ForeColor = Color.DimGray
        ' Label1 and Label3 use the same Firebrick and Chocolate that grdVendas_CellFormatting
        ' gives canceled and returned rows.
        Label1.ForeColor = Color.Firebrick
        Label3.ForeColor = Color.Chocolate

        ' Trata Cores Grade dos Registros
        grdVendas.BackgroundColor = Me.BackColor
        grdVendas.DefaultCellStyle.BackColor = Me.BackColor
        ' The grid text color is copied from Label6, so Label6 must already have been set to
        ' DimGray above; the same holds for the grids below.
        grdVendas.DefaultCellStyle.ForeColor = Label6.ForeColor
        grdVendas.DefaultCellStyle.SelectionForeColor = Label6.ForeColor
        grdVendas.AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
        grdVendas.CellBorderStyle = DataGridViewCellBorderStyle.SingleHorizontal

        grdVendas.RowsDefaultCellStyle.SelectionBackColor = Color.FromArgb(205, 230, 240)
        grdVendas.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Single
        grdVendas.ColumnHeadersDefaultCellStyle.BackColor = Color.LightGray
        grdVendas.ColumnHeadersDefaultCellStyle.ForeColor = Label6.ForeColor
        grdVendas.ColumnHeadersDefaultCellStyle.SelectionForeColor = Color.FromArgb(130, 110, 80)

        grdVProdutos.BackgroundColor = Me.BackColor
        grdVProdutos.DefaultCellStyle.BackColor = Me.BackColor
        grdVProdutos.DefaultCellStyle.ForeColor = Label6.ForeColor
        grdVProdutos.DefaultCellStyle.SelectionForeColor = Label6.ForeColor
        grdVProdutos.AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
        grdVProdutos.CellBorderStyle = DataGridViewCellBorderStyle.SingleHorizontal

        grdVProdutos.RowsDefaultCellStyle.SelectionBackColor = Color.FromArgb(205, 230, 240)
        grdVProdutos.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Single
        grdVProdutos.ColumnHeadersDefaultCellStyle.BackColor = Color.LightGray
        grdVProdutos.ColumnHeadersDefaultCellStyle.ForeColor = Label6.ForeColor
        grdVProdutos.ColumnHeadersDefaultCellStyle.SelectionForeColor = Color.FromArgb(130, 110, 80)

        grdVPagto.BackgroundColor = Me.BackColor
        grdVPagto.DefaultCellStyle.BackColor = Me.BackColor
        grdVPagto.DefaultCellStyle.ForeColor = Label6.ForeColor
        grdVPagto.DefaultCellStyle.SelectionForeColor = Label6.ForeColor
        grdVPagto.AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
        grdVPagto.CellBorderStyle = DataGridViewCellBorderStyle.SingleHorizontal

        grdVPagto.RowsDefaultCellStyle.SelectionBackColor = Color.FromArgb(205, 230, 240)
        grdVPagto.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Single
        grdVPagto.ColumnHeadersDefaultCellStyle.BackColor = Color.LightGray
        grdVPagto.ColumnHeadersDefaultCellStyle.ForeColor = Label6.ForeColor
        grdVPagto.ColumnHeadersDefaultCellStyle.SelectionForeColor = Color.FromArgb(130, 110, 80)

        grdDados.BackgroundColor = Me.BackColor
        grdDados.DefaultCellStyle.BackColor = Me.BackColor
        grdDados.DefaultCellStyle.ForeColor = Label6.ForeColor
        grdDados.DefaultCellStyle.SelectionForeColor = Label6.ForeColor
        grdDados.AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
        grdDados.CellBorderStyle = DataGridViewCellBorderStyle.SingleHorizontal

        grdDados.RowsDefaultCellStyle.SelectionBackColor = Color.FromArgb(205, 230, 240)
        grdDados.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Single
        grdDados.ColumnHeadersDefaultCellStyle.BackColor = Color.LightGray
        grdDados.ColumnHeadersDefaultCellStyle.ForeColor = Label6.ForeColor
        grdDados.ColumnHeadersDefaultCellStyle.SelectionForeColor = Color.FromArgb(130, 110, 80)

        grdProdutos.BackgroundColor = Me.BackColor
        grdProdutos.DefaultCellStyle.BackColor = Me.BackColor
        grdProdutos.DefaultCellStyle.ForeColor = Label6.ForeColor
        grdProdutos.DefaultCellStyle.SelectionForeColor = Label6.ForeColor
        grdProdutos.AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
        grdProdutos.CellBorderStyle = DataGridViewCellBorderStyle.SingleHorizontal

        grdProdutos.RowsDefaultCellStyle.SelectionBackColor = Color.FromArgb(205, 230, 240)
        grdProdutos.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Single
        grdProdutos.ColumnHeadersDefaultCellStyle.BackColor = Color.LightGray
        grdProdutos.ColumnHeadersDefaultCellStyle.ForeColor = Label6.ForeColor
        grdProdutos.ColumnHeadersDefaultCellStyle.SelectionForeColor = Color.FromArgb(130, 110, 80)

        grdComissao.BackgroundColor = Me.BackColor
        grdComissao.DefaultCellStyle.BackColor = Me.BackColor
        grdComissao.DefaultCellStyle.ForeColor = Label6.ForeColor
        grdComissao.DefaultCellStyle.SelectionForeColor = Label6.ForeColor
        grdComissao.AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
        grdComissao.CellBorderStyle = DataGridViewCellBorderStyle.SingleHorizontal

        grdComissao.RowsDefaultCellStyle.SelectionBackColor = Color.FromArgb(205, 230, 240)
        grdComissao.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Single
        grdComissao.ColumnHeadersDefaultCellStyle.BackColor = Color.LightGray
        grdComissao.ColumnHeadersDefaultCellStyle.ForeColor = Label6.ForeColor
        grdComissao.ColumnHeadersDefaultCellStyle.SelectionForeColor = Color.FromArgb(130, 110, 80)

        grdVGrupos.BackgroundColor = Me.BackColor
        grdVGrupos.DefaultCellStyle.BackColor = Me.BackColor
        grdVGrupos.DefaultCellStyle.ForeColor = Label6.ForeColor
        grdVGrupos.DefaultCellStyle.SelectionForeColor = Label6.ForeColor
        grdVGrupos.AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
        grdVGrupos.CellBorderStyle = DataGridViewCellBorderStyle.SingleHorizontal

        grdVGrupos.RowsDefaultCellStyle.SelectionBackColor = Color.FromArgb(205, 230, 240)
        grdVGrupos.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Single
        grdVGrupos.ColumnHeadersDefaultCellStyle.BackColor = Color.LightGray
        grdVGrupos.ColumnHeadersDefaultCellStyle.ForeColor = Label6.ForeColor
        grdVGrupos.ColumnHeadersDefaultCellStyle.SelectionForeColor = Color.FromArgb(130, 110, 80)

        grdProd2.BackgroundColor = Me.BackColor
        grdProd2.DefaultCellStyle.BackColor = Me.BackColor
        grdProd2.DefaultCellStyle.ForeColor = Label6.ForeColor
        grdProd2.DefaultCellStyle.SelectionForeColor = Label6.ForeColor
        grdProd2.AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
        grdProd2.CellBorderStyle = DataGridViewCellBorderStyle.SingleHorizontal

        grdProd2.RowsDefaultCellStyle.SelectionBackColor = Color.FromArgb(205, 230, 240)
        grdProd2.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Single
        grdProd2.ColumnHeadersDefaultCellStyle.BackColor = Color.LightGray
        grdProd2.ColumnHeadersDefaultCellStyle.ForeColor = Label6.ForeColor
        grdProd2.ColumnHeadersDefaultCellStyle.SelectionForeColor = Color.FromArgb(130, 110, 80)

        ' The search runs with whatever the date pickers and checkboxes hold at load time.
        Procura_Vendas()

        cbTipoPesq.Text = "Grupos"

        ' Verifica Permissão [Modo de Acesso = não remove o acesso]
        If Usuario_Acesso("ConsultaVendasDetalhamento", 1, varSNO.S, "") = False Then
            Me.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Dragging the borderless form: while a button is held, the form moves by the cursor's offset
    ''' from the anchor, e.g. grabbed at X=100 and moved to X=130 moves the form 30 pixels right.
    ''' </summary>
    Private Sub barTitulo_MouseMove(sender As Object, e As MouseEventArgs) Handles barTitulo.MouseMove

        If e.Button = Windows.Forms.MouseButtons.None Then

            varMouseX = e.X
            varMouseY = e.Y

        Else

            Me.Left = Me.Left + (e.X - varMouseX)
            Me.Top = Me.Top + (e.Y - varMouseY)

        End If

    End Sub

    Private Sub f_vendaConsG_Activated(sender As Object, e As EventArgs) Handles Me.Activated

        ' Repositions only on a fresh show (varShow, which is then cleared) or when the width has
        ' drifted from 1275; a user who narrows the form gets 1275 back and is docked again 150
        ' down and 10 right of f_Principal.
        If varShow = True Or Me.Width <> 1275 Then

            varShow = False

            Me.Width = 1275

            Me.Top = f_Principal.Top + 150
            Me.Left = f_Principal.Left + 10

        End If

    End Sub

    ''' <summary>
    ''' The handler is attached to the form, so sender is the form itself and the next control is
    ''' searched from whatever control is active.
    ''' </summary>
    Private Sub f_vendaConsG_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        ' ENTER - Simula o pressionar a tecla Tab
        If e.KeyChar = Chr(13) Then

            Dim X As Control

            X = CType(sender, Control)
            X.SelectNextControl(Me.ActiveControl, True, True, True, True)
            ' Marking the key handled stops the Enter character from also reaching the focused
            ' control.
            e.Handled = True

        End If

        If e.KeyChar = Chr(27) Then

        End If

    End Sub

    ''' <summary>
    ''' Builds the WHERE clause from fixed rules plus the filters whose lookup label is filled,
    ''' fills grdVendas, then refreshes details and totals.
    ''' </summary>
    Private Sub Procura_Vendas()

        BancoDados.ConectaBanco(15)     ' Conecta ao Banco De Dados.

        LblProcessando.Visible = True

        ' Lets the "processing" label paint before the blocking query runs; the detail queries do
        ' the same.
        Application.DoEvents()

        Dim TableClientes As New DataTable
        Dim Varredura As MySqlDataAdapter

        ' BETWEEN takes both dates inclusively, formatted as yyyy-MM-dd for MySQL.
        Dim CondigoBusca As String = " (vc.DataOperacao BETWEEN '" & Format(cmdDataIni.Value, "yyyy-MM-dd") & "' AND '" & Format(cmdDataFim.Value, "yyyy-MM-dd") & "')"

        ' The explicit "is null" checks are needed because a comparison with NULL is never true,
        ' so sales without SituacaoNF or without CodigoLoja would otherwise be dropped.
        CondigoBusca = CondigoBusca & " and (vc.SituacaoNF <> '99' or vc.SituacaoNF is null) and (vc.CodigoTipoVenda = '001' or vc.CodigoTipoVenda = '003' or vc.CodigoTipoVenda = '051') and (vc.CodigoLoja is null or vc.CodigoLoja = '" & BancoDados.varVG_Empresa.CodigoLoja & "')"

        Dim JoinBusca As String = ""

        ' Filters are keyed on the name labels, not on the code boxes, so a code that
        ' Procura_Cliente could not resolve adds no filter.
        If lblCliente.Text <> "" Then
            CondigoBusca = CondigoBusca & "  and vc.CodigoCliente = @CodigoCliente"
        End If

        If lblProduto.Text <> "" Then
            ' Filtering on vi.CodigoProduto after the join keeps only sales that have the product.
            ' The joined item lines are distinct per sale, so a sale that lists the product on two
            ' item lines still comes back once.
            JoinBusca = JoinBusca & " Left Join (select distinct Id_Referencia, CodigoProduto from vendai where CodigoProduto = @CodigoProduto) vi on concat('VDC-', vc.Id_Chave) =  vi.Id_Referencia "
            CondigoBusca = CondigoBusca & "  and vi.CodigoProduto = @CodigoProduto"
        End If

        If lblVendedor.Text <> "" Then
            CondigoBusca = CondigoBusca & "  and vc.CodigoVendedor = @CodigoVendedor"
        End If

        If chbVendas.Checked = False Then
            ' Situacao is joined with the type code; since the type is limited to 001, 003 or 051,
            ' '0001' only arises from Situacao '0' with type '001', while for example '2001' stays
            ' and is governed by the canceled checkbox.
            CondigoBusca = CondigoBusca & "  and concat(vc.Situacao, vc.CodigoTipoVenda) <> '0001'"
        End If

        If chbEstornos.Checked = False Then
            CondigoBusca = CondigoBusca & "  and vc.CodigoTipoVenda <> '003' "
        End If

        If chbCanceladas.Checked = False Then
            CondigoBusca = CondigoBusca & "  and vc.Situacao <> '2' "
        End If

        If lblGrupo.Text <> "" Then
            ' Although written as a left join, the WHERE on clientes.grupo drops sales whose
            ' client has no matching record.
            JoinBusca = JoinBusca & " Left Join clientes on clientes.codigo = vc.codigocliente "
            ' The group value comes from txtGrupoInterno, while the filter is switched on by
            ' lblGrupo.
            CondigoBusca = CondigoBusca & "  and clientes.grupo = @Grupo "
        End If

        ' Always joined to supply the seller name; a sale whose seller code has no user still
        ' appears, with a null NVendedor.
        JoinBusca = JoinBusca & " Left Join usuarios on usuarios.codigo =  vc.codigovendedor "

        Dim strSql As String = ""

        ' The SUBSTR drops the first six characters of cabin_usu, e.g. 'ABCDEFxyz' becomes 'xyz'.
        strSql = "select usuarios.nome as NVendedor, vc.Id_Chave, vc.CodigoTipoVenda, " &
                    "vc.Situacao, vc.SituacaoNF, vc.DataOperacao, vc.HoraTXT, vc.NomeCliente, vc.TotalVenda, " &
                    "vc.N_CupomFiscal, vc.N_NFe, vc.N_NFServico, SUBSTR(vc.cabin_usu, 7, (length(vc.cabin_usu))) as cabin_usu from vendac vc"
        strSql = strSql & JoinBusca & " Where " & CondigoBusca & " order by vc.DataOperacao, vc.id"

        Varredura = New MySqlDataAdapter(strSql, ADOCom)
        ' All four parameters are bound every time, whether or not their filter put the
        ' placeholder into the SQL.
        Varredura.SelectCommand.Parameters.AddWithValue("@CodigoCliente", txtCliente.Text)
        Varredura.SelectCommand.Parameters.AddWithValue("@CodigoProduto", txtProduto.Text)
        Varredura.SelectCommand.Parameters.AddWithValue("@CodigoVendedor", txtVendedor.Text)
        Varredura.SelectCommand.Parameters.AddWithValue("@Grupo", txtGrupoInterno.Text)

        ' Keeps the grid's predefined columns instead of creating one for each query field.
        grdVendas.AutoGenerateColumns = False

        Varredura.Fill(TableClientes)       ' Preenche a Tabela
        grdVendas.DataSource = TableClientes     ' Exibe os Dados Encontrados no Grid

        ' The detail queries read the vId cell of the current row, so they only run when the grid
        ' has rows; GeraTotal still runs so the labels are reset.
        If grdVendas.Rows.Count > 0 Then

            Procura_VdProd()
            Procura_VdPgto()

        End If

        GeraTotal()

        LblProcessando.Visible = False

    End Sub

    ''' <summary>
    ''' Loads the items of the sale in grdVendas' current row; vendai rows point to their sale as
    ''' 'VDC-' plus Id_Chave, so vId 123 matches 'VDC-123'.
    ''' </summary>
    Private Sub Procura_VdProd()

        LblProcessando.Visible = True

        Application.DoEvents()

        Dim TableClientes As New DataTable
        Dim Varredura As MySqlDataAdapter

        'Id_Referencia
        Dim Id_Ref As String = grdVendas.Rows(grdVendas.CurrentRow.Index).Cells("vId").Value.ToString

        Dim CondigoBusca As String = " vi.Id_Referencia = concat('VDC-', @Id_Ref) "

        Dim JoinBuscaProd As String = ""

        ' Left join, so an item whose product code is missing from produtos is still listed, with
        ' an empty description.
        JoinBuscaProd = JoinBuscaProd & " left join produtos p on p.CodigoProduto = vi.CodigoProduto "

        Dim strSql As String = ""

        strSql = " select vi.CodigoProduto, p.Descricao, vi.Quantidade, vi.Unidade, vi.ValorUnitario, vi.Desconto, vi.Subtotal from vendai vi "
        strSql = strSql & JoinBuscaProd & " Where " & CondigoBusca & " order by p.Descricao"

        Varredura = New MySqlDataAdapter(strSql, ADOCom)
        Varredura.SelectCommand.Parameters.AddWithValue("@Id_Ref", Id_Ref)

        grdVProdutos.AutoGenerateColumns = False

        Varredura.Fill(TableClientes)       ' Preenche a Tabela
        grdVProdutos.DataSource = TableClientes             ' Exibe os Dados Encontrados no Grid

        LblProcessando.Visible = False

    End Sub

    ''' <summary>
    ''' Loads the payments of the current sale through the same 'VDC-' reference, leaving out rows
    ''' described exactly as 'Troco'.
    ''' </summary>
    Private Sub Procura_VdPgto()

        LblProcessando.Visible = True

        Application.DoEvents()

        Dim TableClientes As New DataTable
        Dim Varredura As MySqlDataAdapter

        'Id_Referencia
        Dim Id_Ref As String = grdVendas.Rows(grdVendas.CurrentRow.Index).Cells("vId").Value.ToString

        Dim CondigoBusca As String = " pg.Id_Referencia = concat('VDC-', @Id_Ref) and pg.DescricaoPagamento <> 'Troco'"

        Dim strSql As String = ""

        strSql = " select pg.DescricaoPagamento, pg.Valor from pagamentos pg "
        strSql = strSql & " Where " & CondigoBusca

        Varredura = New MySqlDataAdapter(strSql, ADOCom)
        Varredura.SelectCommand.Parameters.AddWithValue("@Id_Ref", Id_Ref)

        grdVPagto.AutoGenerateColumns = False

        Varredura.Fill(TableClientes)       ' Preenche a Tabela
        grdVPagto.DataSource = TableClientes             ' Exibe os Dados Encontrados no Grid

        LblProcessando.Visible = False

    End Sub

    ''' <summary>
    ''' Walks every grid row once, putting its vTotal into exactly one bucket: net when neither
    ''' canceled nor type 003, otherwise canceled, otherwise returned.
    ''' </summary>
    Private Sub GeraTotal()

        Application.DoEvents()

        Dim TotalVdLiq As Decimal = 0.0
        Dim TotalVdCanc As Decimal = 0.0
        Dim TotalVdEst As Decimal = 0.0

        ' Hidden first and shown again as soon as any row has NFSe text, so the column appears
        ' only when at least one sale has it.
        grdVendas.Columns("NFSe").Visible = False

        Dim GridRow As DataGridViewRow
        For Each GridRow In grdVendas.Rows

            If grdVendas.Rows(GridRow.Index).Cells("Situacao").Value.ToString <> "2" And grdVendas.Rows(GridRow.Index).Cells("CodigoTipoVenda").Value.ToString <> "003" Then

                TotalVdLiq = TotalVdLiq + GridRow.Cells("vTotal").Value

            ElseIf grdVendas.Rows(GridRow.Index).Cells("Situacao").Value.ToString = "2" Then

                TotalVdCanc = TotalVdCanc + GridRow.Cells("vTotal").Value

            ElseIf grdVendas.Rows(GridRow.Index).Cells("CodigoTipoVenda").Value.ToString = "003" Then

                TotalVdEst = TotalVdEst + GridRow.Cells("vTotal").Value

            End If

            If grdVendas.Rows(GridRow.Index).Cells("NFSe").FormattedValue.ToString <> "" Then

                grdVendas.Columns("NFSe").Visible = True

            End If

            If grdVendas.Rows(GridRow.Index).Cells("SituacaoNF").FormattedValue.ToString = "FZ" Then
                ' Only the bound grid value is changed for display; nothing here writes back to
                ' the database.
                grdVendas.Rows(GridRow.Index).Cells("vNFe").Value = "Site Fazenda"
            End If

            If grdVendas.Rows(GridRow.Index).Cells("SituacaoNF").FormattedValue.ToString = "3S" Then
                grdVendas.Rows(GridRow.Index).Cells("vNFe").Value = "Emissão 3ºs"
            End If

        Next

        ' When the search returns no rows, these labels show zero totals.
            LblEst.Text = AFuncoes.FormatMoeda(TotalVdEst * (-1), "")
            ' Example: net 1000, canceled 200, returned 50 gives gross 1,200.00, net 950.00,
            ' canceled -200.00 and a returned total of -50 formatted by FormatMoeda; N2 uses the
            ' current culture's separators.
            LblTotalBruto.Text = String.Format("{0:N2}", (TotalVdLiq + TotalVdCanc))
            LblLiq.Text = String.Format("{0:N2}", (TotalVdLiq - TotalVdEst))
            LblCancel.Text = String.Format("{0:N2}", (TotalVdCanc * (-1)))
            LblCancel.ForeColor = Color.Firebrick
            LblEst.ForeColor = Color.Chocolate

    End Sub

    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' The detail grids are cleared first because Procura_Vendas only reloads them when rows are
    ''' found, so an empty result would otherwise keep the previous sale's items and payments.
    ''' </summary>
    Private Sub PN_BotaoFlat1_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat1.Click

        grdVProdutos.DataSource = Nothing
        grdVPagto.DataSource = Nothing

        Procura_Vendas()

    End Sub

    ''' <summary>
    ''' Shared fonts reused by CellFormatting, so no Font object is created for each cell painted;
    ''' they are released when the form is disposed.
    ''' </summary>
    Private ReadOnly FonteCanceladas As New Font("Segoe UI", 12, FontStyle.Strikeout Or FontStyle.Italic)
    Private ReadOnly FonteEstornos As New Font("Segoe UI", 12)

    Private Sub Fontes_Liberar(sender As Object, e As System.EventArgs) Handles MyBase.Disposed
        FonteCanceladas.Dispose()
        FonteEstornos.Dispose()
    End Sub

    Private Sub grdVendas_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles grdVendas.CellFormatting

        Try

            Dim strSit As String = grdVendas.Rows(e.RowIndex).Cells("Situacao").Value.ToString
            Dim strTipoVd As String = grdVendas.Rows(e.RowIndex).Cells("CodigoTipoVenda").Value.ToString

            If strSit = "2" Then

                e.CellStyle.ForeColor = Color.Firebrick
                e.CellStyle.Font = FonteCanceladas

            End If

            ' Checked after the canceled case, so a canceled return ends up with the return color
            ' and font.
            If strTipoVd = "003" Then

                e.CellStyle.ForeColor = Color.Chocolate
                e.CellStyle.Font = FonteEstornos

            End If

        Catch ex As Exception

            Throw ex

        End Try

    End Sub

    ''' <summary>
    ''' Toggles between the results page (0) and the filter page (1); leaving the filter page reruns
    ''' the search with the new filters.
    ''' </summary>
    Private Sub cmdFiltro_Click(sender As Object, e As EventArgs) Handles cmdFiltro.Click

        If Tab1.SelectedIndex = 0 Then

            Tab1.SelectedIndex = 1

        Else

            Tab1.SelectedIndex = 0
            PN_BotaoFlat1.PerformClick()

        End If

    End Sub

    ''' <summary>
    ''' Resolves txtCliente to a client name in lblCliente; the label is cleared first, so an
    ''' unknown or empty code also turns the client filter off.
    ''' </summary>
    Public Sub Procura_Cliente()

        lblCliente.Text = ""

        If txtCliente.Text = "" Then Exit Sub

        ' Numeric codes are zero-padded to six digits to match the stored format, e.g. "42"
        ' becomes "000042".
        If IsNumeric(txtCliente.Text) Then txtCliente.Text = Format(txtCliente.Text * 1, "000000")

        Dim strSql As String = "Select Clientes.*, nfe_municipios.codigo as CodigoMunicipio from Clientes Left join nfe_municipios on concat(nfe_municipios.siglauf, nfe_municipios.nome) = concat(clientes.uf, clientes.municipio)  Where clientes.Codigo = @Codigo;"
        Dim VarreduraM As New MySqlDataAdapter(strSql, ADOCom)
        VarreduraM.SelectCommand.Parameters.AddWithValue("@Codigo", txtCliente.Text)
        Dim Tabela As New DataTable

        VarreduraM.Fill(Tabela)     ' Preenche a Tabela de Dados

        If Tabela.Rows.Count > 0 Then

            lblCliente.Text = Tabela.Rows(0).Item("Nome").ToString

        End If

    End Sub

    Public Sub Procura_Produto()

        lblProduto.Text = ""

        If txtProduto.Text = "" Then Exit Sub

        ' Same six-digit padding as for clients, e.g. "7" becomes "000007".
        If IsNumeric(txtProduto.Text) Then txtProduto.Text = Format(txtProduto.Text * 1, "000000")

        Dim strSql As String = "select Descricao from produtos Where CodigoProduto = @Codigo;"
        Dim VarreduraM As New MySqlDataAdapter(strSql, ADOCom)
        VarreduraM.SelectCommand.Parameters.AddWithValue("@Codigo", txtProduto.Text)
        Dim Tabela As New DataTable

        VarreduraM.Fill(Tabela)     ' Preenche a Tabela de Dados

        If Tabela.Rows.Count > 0 Then

            lblProduto.Text = Tabela.Rows(0).Item("Descricao").ToString

        End If

    End Sub

    Public Sub Procura_Vendedor()

        lblVendedor.Text = ""

        If txtVendedor.Text = "" Then Exit Sub

        ' Seller codes are padded to three digits, e.g. "7" becomes "007".
        If IsNumeric(txtVendedor.Text) Then txtVendedor.Text = Format(txtVendedor.Text * 1, "000")

        Dim strSql As String = "select nome from usuarios Where codigo = @Codigo;"
        Dim VarreduraM As New MySqlDataAdapter(strSql, ADOCom)
        VarreduraM.SelectCommand.Parameters.AddWithValue("@Codigo", txtVendedor.Text)
        Dim Tabela As New DataTable

        VarreduraM.Fill(Tabela)     ' Preenche a Tabela de Dados

        If Tabela.Rows.Count > 0 Then

            lblVendedor.Text = Tabela.Rows(0).Item("nome").ToString

        End If

    End Sub

    ''' <summary>
    ''' Configures the shared lookup form for the clients table, shows it modally and copies the
    ''' chosen code into txtCliente.
    ''' </summary>
    Private Sub cmdClientesFind_Click(sender As Object, e As EventArgs) Handles cmdClientesFind.Click

        f_FindGeral.LblTitulo.Text = "Pesquisa de Clientes"

        f_FindGeral.varTabela = "clientes"
        f_FindGeral.varCampoCodigo = "Codigo"
        f_FindGeral.varCampoDescricao = "Nome"

        f_FindGeral.ShowDialog()

        txtCliente.Text = f_FindGeral.lblCodigo.Text

        txtCliente.Select()
        ' Focus then moves on to the product field, leaving the client box.
        txtProduto.Focus()

        ' Disposing the default instance means the next lookup gets a fresh form, so title and
        ' table settings do not carry over.
        f_FindGeral.Dispose()

    End Sub

    ''' <summary>
    ''' Same lookup flow as for clients, pointed at the produtos table and filling txtProduto.
    ''' </summary>
    Private Sub PN_BotaoFlat3_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat3.Click

        f_FindGeral.LblTitulo.Text = "Pesquisa de Produtos"

        f_FindGeral.varTabela = "produtos"
        f_FindGeral.varCampoCodigo = "CodigoProduto"
        f_FindGeral.varCampoDescricao = "Descricao"

        f_FindGeral.ShowDialog()

        txtProduto.Text = f_FindGeral.lblCodigo.Text

        txtProduto.Select()
        txtVendedor.Focus()

        f_FindGeral.Dispose()

    End Sub

End Class
