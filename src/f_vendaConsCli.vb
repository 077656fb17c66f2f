' Lets a user pick one customer and list that customer's sales in grdVendas, with totals, a points
' figure, and a way to mark chosen sales with a date stamp; a second view ranks customers by
' summed sales. A customer code is resolved through Procura_Cliente, either typed, picked in
' f_FindGeral, found by CPF or double-clicked in the ranking, and a non-empty lblCliente is what
' allows Procura_VdVend to run from the search button. Procura_VdVend fills the grid and then
' calls GeraTotal for the labels. Checkbox edits in the grid are committed at once so Calcula_Sel
' can recount the selection. Tab1 has its headers shrunk away, so pages change only through the
' buttons.
Imports MySql.Data.MySqlClient
Imports System.Windows.Forms.DataVisualization.Charting

Public Class f_vendaConsCli

    ''' <summary>
    ''' Forces the size and position reset on the first activation; after that the reset runs only
    ''' if the width has changed.
    ''' </summary>
    Dim varShow As Boolean = True
    ''' <summary>
    ''' Mouse position inside barTitulo at the moment the drag began, kept between MouseMove events.
    ''' </summary>
    Dim PosFormX As Single
    Dim PosFormY As Single
    ''' <summary>
    ''' One shared instance of each grid font, reused by every CellFormatting call so no font is
    ''' built per cell; all three are released in Fontes_Liberar.
    ''' </summary>
    Private ReadOnly fonteRND As New Font("Segoe UI", 12, FontStyle.Italic)
    Private ReadOnly fonteCancelada As New Font("Segoe UI", 12, FontStyle.Strikeout Or FontStyle.Italic)
    Private ReadOnly fonteEstorno As New Font("Segoe UI", 12)

    Private Sub Fontes_Liberar(sender As Object, e As EventArgs) Handles MyBase.Disposed
        fonteRND.Dispose()
        fonteCancelada.Dispose()
        fonteEstorno.Dispose()
    End Sub

    Private Sub f_vendaConsCli_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' With "prime", the filter and minimise buttons and three grid columns are hidden.
        ' vCliente is widened by the widths of vNfe and vendedor, which can still be read after
        ' hiding, so the row keeps its overall width.
        If varSistemaVersao = "prime" Then
            cmdFiltro.Visible = False
            cmdMinimizar.Visible = False
            grdVendas.Columns("vNfe").Visible = False
            grdVendas.Columns("vendedor").Visible = False
            grdVendas.Columns("vUsuario").Visible = False
            With grdVendas.Columns("vCliente")
                .Width = .Width + (grdVendas.Columns("vNfe").Width + grdVendas.Columns("vendedor").Width)
            End With
        End If

        Skin_Form(Me, 11)

        ' A 1x1 item size hides the tab headers.
        Tab1.ItemSize = New Size(1, 1)

        ' The search starts three months back by default, e.g. opened on 15 June the start date is
        ' 15 March.
        cmdDataIni.Value = Date.Now.AddMonths(-3)

        Label6.ForeColor = Color.DimGray
        Label1.ForeColor = Color.Firebrick
        Label3.ForeColor = Color.Chocolate

        With grdVendas
            'background grid
            .BackgroundColor = Me.BackColor
            .DefaultCellStyle.BackColor = Me.BackColor
            .DefaultCellStyle.ForeColor = Label6.ForeColor
            ' Selection fore colour equals the normal one, so only the light blue selection
            ' background marks the chosen row.
            .DefaultCellStyle.SelectionForeColor = Label6.ForeColor

            .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor

            .CellBorderStyle = DataGridViewCellBorderStyle.SingleHorizontal
            .RowsDefaultCellStyle.SelectionBackColor = Color.FromArgb(205, 230, 240)

            'cabecalho
            .ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Single
            .ColumnHeadersDefaultCellStyle.BackColor = Color.LightGray
            .ColumnHeadersDefaultCellStyle.ForeColor = Label6.ForeColor
            .ColumnHeadersDefaultCellStyle.SelectionForeColor = Color.FromArgb(130, 110, 80)
        End With

        With grdTopClientes
            'background grid
            .BackgroundColor = Me.BackColor
            .DefaultCellStyle.BackColor = Me.BackColor
            .DefaultCellStyle.ForeColor = Label6.ForeColor
            .DefaultCellStyle.SelectionForeColor = Label6.ForeColor

            .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor

            .CellBorderStyle = DataGridViewCellBorderStyle.SingleHorizontal
            .RowsDefaultCellStyle.SelectionBackColor = Color.FromArgb(205, 230, 240)

            'cabecalho
            .ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Single
            .ColumnHeadersDefaultCellStyle.BackColor = Color.LightGray
            .ColumnHeadersDefaultCellStyle.ForeColor = Label6.ForeColor
            .ColumnHeadersDefaultCellStyle.SelectionForeColor = Color.FromArgb(130, 110, 80)
        End With

    End Sub

    Private Sub barTitulo_MouseMove(sender As Object, e As MouseEventArgs) Handles barTitulo.MouseMove
        ' With no button held, only the grab point is recorded. While a button is held, the form
        ' moves by the offset from that point, so the spot grabbed stays under the cursor.
        If e.Button = Windows.Forms.MouseButtons.None Then
            PosFormX = e.X
            PosFormY = e.Y
            Exit Sub
        End If
        Me.Left = Me.Left + (e.X - PosFormX)
        Me.Top = Me.Top + (e.Y - PosFormY)
    End Sub

    Private Sub f_vendaConsCli_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        ' On the first activation, or whenever the width is no longer 1275, the form is reset to
        ' 1275 wide and placed 150 below and 10 right of f_Principal.
        If varShow = True Or Not Me.Width = 1275 Then
            varShow = False
            Me.Width = 1275
            Me.Top = f_Principal.Top + 150
            Me.Left = f_Principal.Left + 10
        End If
    End Sub

    Private Sub f_vendaConsCli_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        ' Enter behaves like Tab: focus moves to the next tab-stop control, wrapping at the end.
        ' The key is marked handled so no beep or newline follows.
        If e.KeyChar = Chr(13) Then

            Dim car As Control = sender
            car.SelectNextControl(Me.ActiveControl, True, True, True, True)
            e.Handled = True

        End If

        If e.KeyChar = Chr(27) Then

        End If

    End Sub

    Private Sub Procura_TopClientes()

        LblProcessando.Visible = True
        Application.DoEvents()

        Dim tab As New DataTable
        Dim Adapter As MySql.Data.MySqlClient.MySqlDataAdapter
        Dim Where, From As String

        From = ""

        ' Starts with both type codes '001' and '003' and then removes '003' below, so the ranking
        ' sums only the '001' sales that are not in Situacao '2'. Sales without a store code are
        ' counted for every store.
        Where = "  (vc.SituacaoNF <> '99' or vc.SituacaoNF is null) and (vc.CodigoTipoVenda = '001' or vc.CodigoTipoVenda = '003') and " &
                "(vc.CodigoLoja is null or vc.CodigoLoja = @CodigoLoja)"

        If cmdDataIni.Checked Then Where = Where & " and vc.DataOperacao >= @DataIni  "
        If cmdDataFim.Checked Then Where = Where & " and vc.DataOperacao <= @DataFim  "

        Where = Where & "  and vc.CodigoTipoVenda <> '003' "

        Where = Where & "  and vc.Situacao <> '2' "

        ' The ranking follows the same ControleRND filter as the sales list. The mark button and
        ' its label are shown only when unmarked sales are listed.
        If chkPremiadas.Checked = False Then
            Where = Where & "  and vc.ControleRND is null "
            cmdPremiado.Visible = True
            Label2.Visible = True
        Else
            Where = Where & "  and vc.ControleRND is not null "
            cmdPremiado.Visible = False
            Label2.Visible = False
        End If

        ' Although clientes is left joined, this comparison is not true for a NULL name, so sales
        ' with no matching client record drop out of the ranking.
        Where = Where & "  and clientes.nome <> '' "

        From = From & " Left Join clientes on clientes.codigo =  vc.codigocliente "

        Dim mySqlx As String = ""
        mySqlx = "select vc.codigocliente, vc.NomeCliente as NCliente, sum(vc.TotalVenda) as TotalVenda, clientes.* from vendac vc"
        ' Grouped per customer code and sorted by the summed TotalVenda, largest first, so the top
        ' row is the biggest buyer in the period.
        mySqlx = mySqlx & From & " Where " & Where & " group by vc.codigocliente order by sum(vc.TotalVenda) desc "

        Adapter = New MySql.Data.MySqlClient.MySqlDataAdapter(mySqlx, BancoDados.ADOCom)
        ' All three parameters are always added; the date ones are used only when the matching
        ' date box is checked. Dates go as yyyy-MM-dd text.
        Adapter.SelectCommand.Parameters.AddWithValue("@CodigoLoja", CStr(BancoDados.varVG_Empresa.CodigoLoja))
        Adapter.SelectCommand.Parameters.AddWithValue("@DataIni", Format(cmdDataIni.Value, "yyyy-MM-dd"))
        Adapter.SelectCommand.Parameters.AddWithValue("@DataFim", Format(cmdDataFim.Value, "yyyy-MM-dd"))


        ' Turning off column generation keeps the grid to its own predefined columns instead of
        ' one column per field of clientes.*.
        grdTopClientes.AutoGenerateColumns = False
        Adapter.Fill(tab)
        grdTopClientes.DataSource = tab

        LblProcessando.Visible = False

    End Sub

    Private Sub Procura_VdVend()

        ' Labels are reset before the query so an empty result leaves zeros instead of the
        ' previous customer's totals.
        LblPontos.Text = "0"

        LblTotalBruto.Text = "0,00"
        LblLiq.Text = "0,00"
        LblCancel.Text = "0,00"
        LblEst.Text = "0,00"

        LblProcessando.Visible = True
        Application.DoEvents()

        Dim tab As New DataTable
        Dim Adapter As MySql.Data.MySqlClient.MySqlDataAdapter
        Dim Where, From As String

        From = ""

        Where = "  (vc.SituacaoNF <> '99' or vc.SituacaoNF is null) and (vc.CodigoTipoVenda = '001' or vc.CodigoTipoVenda = '003') and " &
                "(vc.CodigoLoja is null or vc.CodigoLoja = @CodigoLoja)"
        Where = Where & " and vc.DataOperacao >= '2018-05-01' "


        If cmdDataIni.Checked Then Where = Where & " and vc.DataOperacao >= @DataIni  "
        If cmdDataFim.Checked Then Where = Where & " and vc.DataOperacao <= @DataFim  "

        ' The customer filter depends on lblCliente, which Procura_Cliente fills only when the
        ' code in txtCliente exists. The parameter value still comes from txtCliente.
        If lblCliente.Text <> "" Then
            Where = Where & "  and vc.CodigoCliente = @CodigoCliente"
        End If

        ' Joins Situacao and type code into one string, so unchecking chbVendas removes only rows
        ' with Situacao '0' and type '001' ('0' & '001' = '0001').
        If Not chbVendas.Checked Then Where = Where & "  and concat(vc.Situacao, vc.CodigoTipoVenda) <> '0001'"
        If Not chbEstornos.Checked Then Where = Where & "  and vc.CodigoTipoVenda <> '003' "
        If Not chbCanceladas.Checked Then Where = Where & "  and vc.Situacao <> '2' "

        If chkPremiadas.Checked = False Then
            Where = Where & "  and vc.ControleRND is null "
            cmdPremiado.Visible = True
            Label2.Visible = True
        Else
            Where = Where & "  and vc.ControleRND is not null "
            cmdPremiado.Visible = False
            Label2.Visible = False
        End If

        From = From & " Left Join usuarios on usuarios.codigo =  vc.codigovendedor "

        Dim mySqlx As String = ""
        ' SUBSTR starts at character 7 (SQL counts from 1), so cabin_usu is shown without its
        ' first six characters.
        mySqlx = "select usuarios.nome as NVendedor, vc.Id_Chave, vc.Id, vc.controlernd, vc.CodigoTipoVenda, vc.Situacao, vc.DataOperacao, vc.HoraTXT, vc.NomeCliente, vc.TotalVenda, vc.N_CupomFiscal, vc.N_NFe, SUBSTR(vc.cabin_usu, 7, (length(vc.cabin_usu))) as cabin_usu from vendac vc"
        mySqlx = mySqlx & From & " Where " & Where & " order by vc.DataOperacao"

        Adapter = New MySql.Data.MySqlClient.MySqlDataAdapter(mySqlx, BancoDados.ADOCom)
        Adapter.SelectCommand.Parameters.AddWithValue("@CodigoLoja", CStr(BancoDados.varVG_Empresa.CodigoLoja))
        Adapter.SelectCommand.Parameters.AddWithValue("@DataIni", Format(cmdDataIni.Value, "yyyy-MM-dd"))
        Adapter.SelectCommand.Parameters.AddWithValue("@DataFim", Format(cmdDataFim.Value, "yyyy-MM-dd"))
        Adapter.SelectCommand.Parameters.AddWithValue("@CodigoCliente", txtCliente.Text)


        grdVendas.AutoGenerateColumns = False
        Adapter.Fill(tab)
        grdVendas.DataSource = tab

        ' Totals are computed from the grid rows, so this must run after DataSource is set.
        GeraTotal()

        LblProcessando.Visible = False

    End Sub

    Private Sub GeraTotalx()


        Dim LiqTot, BrutoTot, EstornoTot As Decimal

        LiqTot = 0
        BrutoTot = 0
        EstornoTot = 0

        For Each row As DataGridViewRow In Me.grdVendas.Rows
            If (grdVendas.Rows(row.Index).Cells("Situacao").Value.ToString() <> "2" And grdVendas.Rows(row.Index).Cells("CodigoTipoVenda").Value.ToString() <> "003") Then
                LiqTot = LiqTot + row.Cells("vTotal").Value
            ElseIf (grdVendas.Rows(row.Index).Cells("Situacao").Value.ToString() = "2") Then
                BrutoTot = BrutoTot + row.Cells("vTotal").Value
            ElseIf (grdVendas.Rows(row.Index).Cells("CodigoTipoVenda").Value.ToString() = "003") Then
                EstornoTot = EstornoTot + row.Cells("vTotal").Value
            End If
        Next

        If grdVendas.Rows.Count > 0 Then
            LblTotalBruto.Text = String.Format("{0:N2}", LiqTot + BrutoTot + EstornoTot)
            LblLiq.Text = String.Format("{0:N2}", LiqTot)
            LblCancel.Text = String.Format("{0:N2}", BrutoTot * -1)
            LblCancel.ForeColor = Color.Firebrick
            LblEst.Text = FormatMoeda(CStr(EstornoTot), "")
            LblEst.ForeColor = Color.Chocolate
        End If

        LblPontos.Text = Int(LblLiq.Text / 10)

    End Sub

    ''' <summary>
    ''' Sorts each grid row into one bucket. Rows outside Situacao '2' and type '003' go to LiqTot.
    ''' Otherwise Situacao '2' wins, so a row with both values is counted as cancelled, not in
    ''' EstornoTot. Example: rows 100 (normal), 30 (Situacao '2') and 20 ('003') give a gross of
    ''' 130, a net of 100 − 20 = 80, cancelled −30, the third label −20 and 8 points.
    ''' </summary>
    Private Sub GeraTotal()

        Application.DoEvents()

        Dim LiqTot, BrutoTot, EstornoTot As Decimal

        LiqTot = 0
        BrutoTot = 0
        EstornoTot = 0

        For Each row As DataGridViewRow In Me.grdVendas.Rows
            If (grdVendas.Rows(row.Index).Cells("Situacao").Value.ToString() <> "2" And grdVendas.Rows(row.Index).Cells("CodigoTipoVenda").Value.ToString() <> "003") Then
                LiqTot = LiqTot + row.Cells("vTotal").Value
            ElseIf (grdVendas.Rows(row.Index).Cells("Situacao").Value.ToString() = "2") Then
                BrutoTot = BrutoTot + row.Cells("vTotal").Value
            ElseIf (grdVendas.Rows(row.Index).Cells("CodigoTipoVenda").Value.ToString() = "003") Then
                EstornoTot = EstornoTot + row.Cells("vTotal").Value
            End If
        Next

        If grdVendas.Rows.Count > 0 Then
            LblEst.Text = FormatMoeda(CStr(EstornoTot * -1), "")
            LblTotalBruto.Text = String.Format("{0:N2}", LiqTot + BrutoTot)
            LblLiq.Text = String.Format("{0:N2}", LiqTot - EstornoTot)
            LblCancel.Text = String.Format("{0:N2}", BrutoTot * -1)
            LblCancel.ForeColor = Color.Firebrick
            LblEst.ForeColor = Color.Chocolate
        End If

        ' Points are the whole tens of the net figure, read back from the formatted label text.
        ' The conversion therefore relies on the current culture's number format; "80,00" gives
        ' Int(8) = 8.
        LblPontos.Text = Int(LblLiq.Text / 10)

    End Sub


    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Refuses to search until Procura_Cliente has filled lblCliente, then sends focus back to the
    ''' code box.
    ''' </summary>
    Private Sub PN_BotaoFlat1_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat1.Click
        If lblCliente.Text = "" Then
            MsgBox("Selecione um cliente.", vbInformation, "Aviso")
            txtCliente.Select()
            Exit Sub
        End If
        Procura_VdVend()
    End Sub

    Private Sub grdVendas_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles grdVendas.CellFormatting
        Try
            ' Every cell in a row gets the same style, taken from its Situacao, type and
            ' ControleRND values; a NULL ControleRND reads as "". The checks run in order and
            ' later ones override, so a marked '003' row ends up Chocolate in fonteEstorno.
            Dim varSitu As String = grdVendas.Rows(e.RowIndex).Cells("Situacao").Value.ToString()
            Dim varTIpoV As String = grdVendas.Rows(e.RowIndex).Cells("CodigoTipoVenda").Value.ToString()

            Dim varRNDsTR As String = grdVendas.Rows(e.RowIndex).Cells("ControleRND").Value.ToString()


            If varRNDsTR <> "" Then
                e.CellStyle.ForeColor = Color.DarkGreen
                e.CellStyle.Font = fonteRND
            End If


            If varSitu = "2" Then
                e.CellStyle.ForeColor = Color.Firebrick
                e.CellStyle.Font = fonteCancelada
            End If

            If varTIpoV = "003" Then
                e.CellStyle.ForeColor = Color.Chocolate
                e.CellStyle.Font = fonteEstorno
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub cmdFiltro_Click(sender As Object, e As EventArgs) Handles cmdFiltro.Click

        ' Toggles between the sales page and the filter page. Coming back from filters re-runs the
        ' search through the search button, including its customer check.
        If Tab1.SelectedIndex = 0 Then
            Tab1.SelectedIndex = 1
        Else
            Tab1.SelectedIndex = 0
            PN_BotaoFlat1.PerformClick()
        End If

    End Sub

    Public Sub Procura_Cliente()

        ' The label is cleared first, so an unknown or empty code leaves it blank and the search
        ' button stays blocked.
        lblCliente.Text = ""
        If txtCliente.Text = "" Then Exit Sub

        ' Numeric codes are padded to six digits before lookup, e.g. "42" becomes "000042".
        If IsNumeric(txtCliente.Text) Then txtCliente.Text = Format(txtCliente.Text * 1, "000000")

        ' The municipality join only adds CodigoMunicipio; just the Nome of the first row found is
        ' used here.
        Dim Sql = "Select Clientes.*, nfe_municipios.codigo as CodigoMunicipio from Clientes Left join nfe_municipios on concat(nfe_municipios.siglauf, nfe_municipios.nome) = concat(clientes.uf, clientes.municipio)  Where clientes.Codigo = @Codigo;"
        Dim Adapter As MySql.Data.MySqlClient.MySqlDataAdapter

        Adapter = New MySql.Data.MySqlClient.MySqlDataAdapter(Sql, BancoDados.ADOCom)
        Adapter.SelectCommand.Parameters.AddWithValue("@Codigo", txtCliente.Text)
        Dim tabela As DataTable = New DataTable
        Adapter.Fill(tabela)

        If tabela.Rows.Count > 0 Then
            lblCliente.Text = tabela.Rows(0).Item("Nome").ToString
        End If

    End Sub

    Private Sub cmdClientesFind_Click(sender As Object, e As EventArgs) Handles cmdClientesFind.Click

        f_FindGeral.LblTitulo.Text = "Pesquisa de Clientes"
        f_FindGeral.varTabela = "clientes"
        f_FindGeral.varCampoCodigo = "Codigo"
        f_FindGeral.varCampoDescricao = "Nome"
        ' Modal pick: the chosen code is read from the dialog's label after it closes. Disposing
        ' the default instance means the next search opens a fresh one.
        f_FindGeral.ShowDialog()
        txtCliente.Text = f_FindGeral.lblCodigo.Text
        ' Focus returns to the code box, so leaving it later fires LostFocus and resolves the
        ' name.
        txtCliente.Select()
        f_FindGeral.Dispose()

    End Sub

    Private Sub txtCliente_LostFocus(sender As Object, e As EventArgs) Handles txtCliente.LostFocus
        Procura_Cliente()
    End Sub

    Private Sub txtCliente_MouseUp(sender As Object, e As MouseEventArgs) Handles txtCliente.MouseUp
        sender.SelectAll()
    End Sub

    ''' <summary>
    ''' Counts the ticked rows first and requires at least three. Each ticked row that has no
    ''' ControleRND yet gets today's date as yyyyMMdd; rows already marked are skipped. The reload
    ''' then drops the newly marked rows while only unmarked sales are listed.
    ''' </summary>
    Private Sub cmdPremiado_Click(sender As Object, e As EventArgs) Handles cmdPremiado.Click

        Dim vLimitr As Int16 = 0
        For row As Int32 = 0 To grdVendas.RowCount - 1
            If CBool(grdVendas.Rows(row).Cells("Selecionar").FormattedValue.ToString()) = True Then
                vLimitr += 1
            End If
        Next
        If vLimitr < 3 Then
            MsgBox("É necessário pelo menos 3 vendas para efeturar a premiação.", vbInformation, "Aviso")
        Else
            For row As Int32 = 0 To grdVendas.RowCount - 1
                If CBool(grdVendas.Rows(row).Cells("Selecionar").FormattedValue.ToString()) = True Then
                    If grdVendas.Rows(row).Cells("ControleRND").FormattedValue.ToString() = "" Then
                        Dim vXID As String = grdVendas.Rows(row).Cells("vID").FormattedValue.ToString()

                        Dim mSqlSub As String = "update vendac set controlernd = '" & Format(Now, "yyyyMMdd") & "' where id = '" & vXID & "'"
                        Comando_SQL(mSqlSub, False)

                    End If

                End If
            Next
            Procura_VdVend()
        End If

    End Sub

    ''' <summary>
    ''' Toggles between the sales page and the ranking page (index 2). The ranking is queried again
    ''' each time it is opened.
    ''' </summary>
    Private Sub PN_BotaoFlat2_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat2.Click

        If Tab1.SelectedIndex = 0 Then
            Tab1.SelectedIndex = 2
            Procura_TopClientes()
        Else
            Tab1.SelectedIndex = 0
        End If

    End Sub

    Private Sub grdTopClientes_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdTopClientes.CellDoubleClick
        Try
            Tab1.SelectedIndex = 0
            ' Errors while jumping to the client's sales are shown in a message and the grid stays
            ' as it was.
            txtCliente.Text = sender.Rows(sender.CurrentRow.Index).Cells("CodCliente").FormattedValue.ToString()
            ' Resolves the name before the sales search so lblCliente is set and the customer
            ' filter applies.
            Procura_Cliente()
            Procura_VdVend()
        Catch ex As Exception
            LblProcessando.Visible = False
            MsgBox(ex.Message, vbExclamation, "Aviso")
        End Try
    End Sub

    ''' <summary>
    ''' Ticks or unticks every row. Each change raises CellValueChanged, so Calcula_Sel runs once
    ''' per row.
    ''' </summary>
    Private Sub chkTodas_CheckedChanged(sender As Object, e As EventArgs) Handles chkTodas.CheckedChanged

        For row As Int32 = 0 To grdVendas.RowCount - 1
            grdVendas.Rows(row).Cells("Selecionar").Value = chkTodas.Checked
        Next


    End Sub

    ''' <summary>
    ''' Sums the ticked rows that are neither Situacao '2' nor type '003' and shows whole tens, e.g.
    ''' 25 + 37.5 = 62.5 gives 6.
    ''' </summary>
    Private Sub Calcula_Sel()
        Dim vTotx As Double
        vTotx = 0
        For row As Int32 = 0 To grdVendas.RowCount - 1
            If CBool(grdVendas.Rows(row).Cells("Selecionar").FormattedValue.ToString()) = True Then
                If grdVendas.Rows(row).Cells("Situacao").Value.ToString() <> "2" And grdVendas.Rows(row).Cells("CodigoTipoVenda").Value.ToString() <> "003" Then
                    vTotx = vTotx + (grdVendas.Rows(row).Cells("vTotal").Value.ToString() * 1)
                End If
            End If
        Next

        LblSelecionado.Text = Int(vTotx / 10)

    End Sub

    Private Sub grdVendas_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles grdVendas.CellValueChanged
        Calcula_Sel()
    End Sub

    Private Sub grdVendas_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdVendas.CellClick
        Calcula_Sel()
    End Sub

    Private Sub grdVendas_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdVendas.CellContentClick
        ' A checkbox click stays in edit mode until committed. Committing here raises
        ' CellValueChanged at once, so the selection total follows each click.
        sender.CommitEdit(DataGridViewDataErrorContexts.Commit)
    End Sub

    Private Sub Procura_ClientePCPF()
        ' The CPF text is kept in x because every field is cleared first, so a CPF with no match
        ' leaves the form with no customer.
        Dim x As String = txtCPF.Text
        lblCliente.Text = ""
        txtCPF.Text = ""
        txtCliente.Text = ""

        If Trim(x) = "" Then Exit Sub

        Dim Sql As String
        Dim Adapter As MySqlDataAdapter
        Dim tabela As DataTable

        x = AFuncoes.FormataCPFCNPJ(x, True)
        ' Dots from the formatted value are turned into commas, and that text is both shown and
        ' used as the lookup key.
        txtCPF.Text = x.Replace(".", ",")

        Sql = "Select codigo from clientes where CPF = @CPF "

        Adapter = New MySqlDataAdapter(Sql, BancoDados.ADOCom)
        Adapter.SelectCommand.Parameters.AddWithValue("@CPF", txtCPF.Text)
        tabela = New DataTable
        Adapter.Fill(tabela)
        If tabela.Rows.Count > 0 Then
            ' A match fills txtCliente with the client's code and resolves the name the same way
            ' as a typed code.
            txtCliente.Text = tabela.Rows(0).Item("codigo").ToString
            Procura_Cliente()
        End If
    End Sub

    Private Sub txtCPF_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCPF.KeyPress
        ' Enter and leaving the field both run the CPF lookup.
        If e.KeyChar = Chr(13) Then
            Procura_ClientePCPF()
        End If
    End Sub

    Private Sub txtCPF_LostFocus(sender As Object, e As EventArgs) Handles txtCPF.LostFocus
        Procura_ClientePCPF()
    End Sub
End Class
