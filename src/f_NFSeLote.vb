' Holds a form that checks the rows selected in grdLote and hands them to
' Fiscal_NFSe.Gera_NFSeLote_XML for NFS-e issue, then records the outcome per grid row. The click
' handler validates the rows first and keeps the grid and button disabled during generation,
' restoring them in a Finally. Atualiza_Situacao and Grava_NumeroRPS are public and take a grid
' row index. Both copy that row's RPS and Situacao into the contas_rp record keyed by its
' Id_Conta. Atualiza_Situacao also shifts the counter labels and writes a VendaC header plus one
' VendaI item through Grava_Venda. The product lookup fills the service description, CNAE and
' municipal code, and the title bar drags the form.
Partial Public Class f_NFSeLote
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cursor offset inside barTitulo, captured while no button is down and kept fixed during a
    ''' drag.
    ''' </summary>
    Private varMouseX, varMouseY As Single

    Private Sub barTitulo_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles barTitulo.MouseMove
        If e.Button = Windows.Forms.MouseButtons.None Then
            varMouseX = e.X
            varMouseY = e.Y
        Else
            ' e.X is relative to barTitulo, which moves with the form, so the offset stays
            ' constant through the drag: stored 100, event at 130 moves the form 30 right, and the
            ' next event reads about 100 again.
            Me.Left = Me.Left + (e.X - varMouseX)
            Me.Top = Me.Top + (e.Y - varMouseY)
        End If
    End Sub
    Private Sub f_NFSeLote_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Layout is reset when varShow is set or the width has drifted from 1350. Or evaluates
        ' both sides. With f_Principal at top 50 and height 900, the form lands at top 210 with
        ' height 700.
        If varShow = True Or Me.Width <> 1350 Then
            varShow = False
            Me.Width = 1350
            Me.Top = f_Principal.Top + 160
            Me.Left = f_Principal.Left + 25
            Me.Height = f_Principal.Height - 200
        End If
    End Sub
    Private Sub f_NFSeLote_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then
            ' The handler is attached to Me, so sender is this form. Enter moves focus forward
            ' through tab stops, wrapping at the end, and Handled stops the key from reaching the
            ' control.
            Dim frm As Control = DirectCast(sender, Control)
            frm.SelectNextControl(Me.ActiveControl, True, True, True, True)
            e.Handled = True
        End If
        If e.KeyChar = Chr(27) Then
        End If
    End Sub
    Private Sub f_NFSeLote_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FuncoesForm.Skin_Form(Me, 4)
        LblStatus.ForeColor = Color.Yellow
        ' A 1x1 item size shrinks the tab headers to nothing, so pages change only through code
        ' such as cmdFiltros.
        tab1.ItemSize = New System.Drawing.Size(1, 1)

        Configura_Sistema()

    End Sub
    Private Sub Configura_Sistema()
        ' The branches below key off the database profile name shown on f_Sobre: "nfe", "silver"
        ' or "gold".
        Dim varBanco As String = f_Sobre.lblPadraoBD.Text

        If varBanco = "nfe" Then
        Else
        End If

        If varBanco <> "silver" And varBanco <> "gold" Then

        End If

        If varBanco = "gold" Or varBanco = "silver" Then

        End If

        If varBanco = "silver" Then

        End If
    End Sub

    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click
        FuncoesForm.Efect_Form(Me, "OpacyOff", "D")
    End Sub

    Private Sub cmdNotasLote_Click(sender As Object, e As EventArgs) Handles cmdNotasLote.Click
        Dim varBackUp As String

        ' An empty save path aborts before any grid row is examined.
        varBackUp = BancoDados.Config_VeltaTia("NFe-PatchSave", "", False, False, "*", "")
        If varBackUp = "" Then
            MsgBox("Seu sistema não está configurado para guardar os XMLs. (path)", MsgBoxStyle.Information, "Aviso")
            Exit Sub
        End If

        If txtServico.Text = "" Then
            MsgBox("Preencha a descrição do serviço.", MsgBoxStyle.Information, "Aviso")
            txtServico.Select()
            Exit Sub
        End If

        Dim vrTemItem As Boolean = False

        ' Row checks run in order. RPS-Pendente aborts the whole batch, NFS-e deselects the row,
        ' and a missing Numero or CodMunicipio aborts. An abort leaves any NFS-e rows handled
        ' earlier already deselected.
        For g As Integer = 0 To grdLote.Rows.Count - 1
            ' Reads the checkbox through its formatted text, "True" or "False".
            If CBool(grdLote.Rows(g).Cells("Seleciona").FormattedValue.ToString) = False Then
                Continue For
            End If

            'não deve gerar uma nova nota se o retorno desta fora um RPS_Ok
            If grdLote.Rows(g).Cells("Situacao").FormattedValue.ToString = "RPS-Pendente" Then
                MsgBox("RPS-Pendente não deve gerar nova NFS-e, atualize o status ou cancele-a primeiramente.", MsgBoxStyle.Information, "Aviso")
                Exit Sub
            End If

            'não deve gerar uma nova nota se o retorno desta fora um RPS_Ok
            If grdLote.Rows(g).Cells("Situacao").FormattedValue.ToString = "NFS-e" Then
                ' A row already issued as NFS-e does not stop the batch. It is deselected, and the
                ' message stays up for 3000 ms. The remaining checks are skipped for it.
                LblProcessando.Text = "NFS-e já emitida : " + grdLote.Rows(g).Cells("RPS").FormattedValue.ToString

                grdLote.Rows(g).Cells("Seleciona").Value = False

                AFuncoes.TempoMilisec(3000, True)
                LblProcessando.Text = ""
                Continue For

            End If

            If grdLote.Rows(g).Cells("Numero").FormattedValue.ToString = "" Then
                MsgBox("Erro no número do endereço do cliente.", MsgBoxStyle.Information, "Aviso")
                grdLote.Rows(g).Cells("Cliente").Style.Font = New Font("Segoe UI", 10, FontStyle.Bold)
                grdLote.Rows(g).Cells("Cliente").Style.BackColor = Color.Goldenrod
                ' Scrolls to five rows above the offending row so it isn't pinned at the top: row
                ' 20 shows from row 15. Rows 0 to 10 scroll straight to themselves. Changing g is
                ' harmless because Exit Sub follows.
                If g > 10 Then g = g - 5
                grdLote.FirstDisplayedScrollingRowIndex = g
                Exit Sub
            End If

            If grdLote.Rows(g).Cells("CodMunicipio").FormattedValue.ToString = "" Then
                MsgBox("Erro no município.", MsgBoxStyle.Information, "Aviso")
                Exit Sub
            End If

            ' Set only by a selected row that passed every check.
            vrTemItem = True

        Next

        ' Reached when nothing was selected or every selected row was already an NFS-e.
        If vrTemItem = False Then
            LblProcessando.Text = "Não existe NFS-e's selecionadas para gerar."
            Exit Sub
        End If

        ' Disabled so the selection can't change or the button be clicked again while generation
        ' runs. Finally re-enables them even when it throws, and the exception still propagates
        ' since there is no Catch.
        grdLote.Enabled = False
        cmdNotasLote.Enabled = False

        Try
            Call Fiscal_NFSe.Gera_NFSeLote_XML()

            ' Reached only if generation returned without throwing.
            LblProcessando.Text = "Lotes enviados.     " & DateTime.Now
        Finally
            grdLote.Enabled = True
            cmdNotasLote.Enabled = True
        End Try

    End Sub

    Public Sub Atualiza_Situacao(ByVal varRPSrow As Integer)
        ' Multiplying label text by 1 coerces it to a number, so "10" becomes 9, and non-numeric
        ' text throws. The counters change before the lookup, so they stay changed even when no
        ' contas_rp row is found and the sale is never written.
        LblTotNEnv.Text = (LblTotNEnv.Text * 1) - 1
        LblTotPendentes.Text = (LblTotPendentes.Text * 1) + 1
        LblProximos.Text = (LblProximos.Text * 1) - 1

        Dim varTipoDocumento As String = grdLote.Rows(varRPSrow).Cells("Situacao").FormattedValue.ToString
        Dim varNumeroDocumento As String = grdLote.Rows(varRPSrow).Cells("RPS").FormattedValue.ToString

        Dim vSQL As String = "Select * from contas_rp Where Id_Chave = @Id_Chave;"
        Dim vAda As New MySql.Data.MySqlClient.MySqlDataAdapter(vSQL, BancoDados.ADOCom)
        vAda.SelectCommand.Parameters.AddWithValue("@Id_Chave", grdLote.Rows(varRPSrow).Cells("Id_Conta").FormattedValue.ToString)
        Dim vTable As New DataTable
        ' The command builder derives the UPDATE from this SELECT's schema, so the result must
        ' carry the table's key columns.
        Dim vCmd As New MySql.Data.MySqlClient.MySqlCommandBuilder(vAda)
        vAda.Fill(vTable)
        Dim vRow As DataRow

        If vTable.Rows.Count > 0 Then
            vRow = vTable.Rows(0)
        Else
            MsgBox("erro")
            Exit Sub
        End If

        vRow("NumeroDocumento") = varNumeroDocumento
        vRow("TipoDocumento") = varTipoDocumento

        'Atualiza tabela
        vCmd.GetUpdateCommand()
        ' Only the two modified columns of the one fetched row are written.
        vAda.Update(vTable)

        'grava movimento
        Call Grava_Venda(varRPSrow)
    End Sub

    ''' <summary>
    ''' Writes a VendaC header, then one VendaI item linked to it. Returns True on every path that
    ''' doesn't throw.
    ''' </summary>
    Private Function Grava_Venda(ByVal varRPSrow As Integer) As Boolean
        Dim varNumeroDocumento As String = grdLote.Rows(varRPSrow).Cells("RPS").FormattedValue.ToString
        Dim varNomeSistema As String = f_Sobre.lblPadraoBD.Text

        ' The 'Add' key serves to fetch the table's schema. If no row has that key a new one is
        ' added and stamped with user and store. If one does, it is reused and overwritten.
        Dim vSQL As String = "Select * from VendaC Where Id_Chave = 'Add';"
        Dim vAda As New MySql.Data.MySqlClient.MySqlDataAdapter(vSQL, BancoDados.ADOCom)
        Dim vTable As New DataTable
        Dim vCmd As New MySql.Data.MySqlClient.MySqlCommandBuilder(vAda)
        vAda.Fill(vTable)
        Dim vRow As DataRow

        If vTable.Rows.Count > 0 Then
            vRow = vTable.Rows(0)
        Else
            vRow = vTable.NewRow
            vTable.Rows.Add(vRow)
            vRow("Cabin_Usu") = f_Principal.lblUsuarioCod.Text & " - " & f_Principal.lblUsuarioNome.Text
            vRow("Cabin_Loja") = varVG_Empresa.CodigoLoja
        End If

        ' Static keeps a single Random across calls instead of creating one per call.
        Static varRand As New Random
        Dim varChave As String

        ' The key is yyMMdd, then HHmmss, then milliseconds and a random 0 to 998, both padded to
        ' three digits. Milliseconds 7 and random 42 add "007042".
        varChave = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Format(Date.Now.Millisecond, "000") & Format(varRand.Next(0, 999), "000")

        vRow("Id_Chave") = varChave
        ' Id and Id_Conta are joined with no separator after the "NFs-" prefix.
        vRow("Id_Referencia") = "NFs-" & grdLote.Rows(varRPSrow).Cells("Id").FormattedValue.ToString & grdLote.Rows(varRPSrow).Cells("Id_Conta").FormattedValue.ToString
        vRow("CodigoLoja") = varVG_Empresa.CodigoLoja
        vRow("CodigoCliente") = grdLote.Rows(varRPSrow).Cells("CodigoCliente").FormattedValue.ToString
        vRow("NomeCliente") = grdLote.Rows(varRPSrow).Cells("Cliente").FormattedValue.ToString
        vRow("DataOperacao") = Format(Date.Now, "yyyy-MM-dd")
        vRow("Data") = Format(Date.Now, "yyyy-MM-dd")
        vRow("DataIND") = Format(Date.Now, "yyyyMMdd")
        vRow("HoraTXT") = Format(TimeOfDay, "HH:mm:ss")
        vRow("CodigoVendedor") = f_Principal.lblUsuarioCod.Text
        vRow("Situacao") = "0"
        vRow("SituacaoNF") = "NT"
        vRow("N_RPS") = varNumeroDocumento
        vRow("N_NFServico") = "Pendente"
        vRow("CodigoTipoVenda") = "001"
        ' Copies the value assigned above, so CodigoCliente must be set first.
        vRow("CodigoDestinatario") = vRow("CodigoCliente")
        vRow("Desconto") = 0
        ' "R$" is removed before the value is passed to FormatMoeda.
        vRow("TotalVenda") = FormatMoeda(grdLote.Rows(varRPSrow).Cells("Valor").FormattedValue.ToString.Replace("R$", ""), "")
        vRow("observacao") = ""

        'Atualiza tabela
        vCmd.GetUpdateCommand()
        vAda.Update(vTable)

        '======================================================
        'Grava os itens da venda
        Dim eBD_Id_Chave As String

        ' The header must already be saved, at the Update above, for this lookup of its stored key
        ' to feed the item's "VDC-" reference.
        eBD_Id_Chave = BancoDados.BD_Id_Chave("VendaC", varChave)

        Dim vrSequencia As Integer = 1

        Dim vrPDesconto As Double
        Dim vrValorDescontar As Double


        ' The 'NovoNovoNovo' key serves only to load the schema, and a new item row is always
        ' added below.
        vSQL = "Select * from VendaI Where Id_Chave = 'NovoNovoNovo';"
        vAda = New MySql.Data.MySqlClient.MySqlDataAdapter(vSQL, BancoDados.ADOCom)
        vTable = New DataTable
        vCmd = New MySql.Data.MySqlClient.MySqlCommandBuilder(vAda)
        vAda.Fill(vTable)

        vRow = vTable.NewRow
        vTable.Rows.Add(vRow)

        varChave = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Format(Date.Now.Millisecond, "000") & Format(varRand.Next(0, 999), "000")

        vRow("Id_Chave") = varChave
        vRow("Cabin_Loja") = varVG_Empresa.CodigoLoja
        vRow("Cabin_Usu") = f_Principal.lblUsuarioCod.Text & " - " & f_Principal.lblUsuarioNome.Text
        vRow("Id_Referencia") = "VDC-" & eBD_Id_Chave
        vRow("CodigoProduto") = "000030"
        vRow("Quantidade") = "1"
        vRow("Item") = vrSequencia
        vRow("DescricaoComplemento") = "NFS-Lote"
        vRow("TipoES") = "S"
        vRow("Unidade") = "UN"
        vRow("Tabela") = ""

        vrPDesconto = 0

        ' Quantity 1 and zero discount make Subtotal equal to ValorUnitario, both taken from the
        ' grid's Valor.
        vRow("ValorUnitario") = CDbl(grdLote.Rows(varRPSrow).Cells("Valor").FormattedValue.ToString)
        vRow("PDesconto") = "0"
        vRow("Desconto") = "0"

        vRow("Subtotal") = CDbl(grdLote.Rows(varRPSrow).Cells("Valor").FormattedValue.ToString)
        vRow("GrupoFiscal") = ""
        vRow("CST") = ""
        vRow("ValorICMS") = "0"
        vRow("Tributacao") = "0"
        vRow("CST_PIS") = ""

        vCmd.GetUpdateCommand()
        vAda.Update(vTable)
        '======================================================

        Return True

    End Function

    ''' <summary>
    ''' Performs the same contas_rp write as Atualiza_Situacao, without touching the counters or
    ''' writing a sale.
    ''' </summary>
    Public Sub Grava_NumeroRPS(ByVal varRPSrow As Integer)
        Dim vSQL As String = "Select * from contas_rp Where Id_Chave = @Id_Chave;"
        Dim vAda As New MySql.Data.MySqlClient.MySqlDataAdapter(vSQL, BancoDados.ADOCom)
        vAda.SelectCommand.Parameters.AddWithValue("@Id_Chave", grdLote.Rows(varRPSrow).Cells("Id_Conta").FormattedValue.ToString)
        Dim vTable As New DataTable
        Dim vCmd As New MySql.Data.MySqlClient.MySqlCommandBuilder(vAda)
        vAda.Fill(vTable)
        Dim vRow As DataRow

        If vTable.Rows.Count > 0 Then
            vRow = vTable.Rows(0)
        Else
            MsgBox("erro")
            Exit Sub
        End If

        vRow("NumeroDocumento") = grdLote.Rows(varRPSrow).Cells("RPS").FormattedValue.ToString
        vRow("TipoDocumento") = grdLote.Rows(varRPSrow).Cells("Situacao").FormattedValue.ToString

        'Atualiza tabela
        vCmd.GetUpdateCommand()
        vAda.Update(vTable)
    End Sub

    Private Sub chkTodas_CheckedChanged(sender As Object, e As EventArgs) Handles chkTodas.CheckedChanged
        For g As Integer = 0 To grdLote.RowCount - 1
            ' Overwrites every row's selection, including rows the user set individually.
            grdLote.Rows(g).Cells("Seleciona").Value = chkTodas.Checked
        Next
    End Sub
    Public Sub Procura_Produto()
        ' Cleared first so a failed or empty lookup leaves no stale service data.
        txtServico.Text = ""
        lblCNAE.Text = ""
        lblCodPrefeitura.Text = ""

        Dim varIdProduto As String
        varIdProduto = txtProduto.Text
        If IsNumeric(varIdProduto) = True Then
            ' Numeric codes are zero-padded to six digits, so "30" becomes "000030". Other text is
            ' searched exactly as typed.
            varIdProduto = Format((varIdProduto * 1), "000000")
        End If

        txtProduto.Text = varIdProduto

        If varIdProduto = "" Then Exit Sub

        Dim vrSQL As String = "Select produtos.* from produtos Where CodigoProduto = @CodigoProduto;"
        Dim myAdapter As New MySql.Data.MySqlClient.MySqlDataAdapter(vrSQL, ADOCom)
        myAdapter.SelectCommand.Parameters.AddWithValue("@CodigoProduto", varIdProduto)
        Dim Table As New DataTable

        myAdapter.Fill(Table)
        If Table.Rows.Count > 0 Then
            txtServico.Text = Table.Rows(0).Item("Descricao").ToString
            lblCNAE.Text = Table.Rows(0).Item("CNAE").ToString
            lblCodPrefeitura.Text = Table.Rows(0).Item("CodigoServico").ToString

        End If

    End Sub
    Private Sub txtProduto_LostFocus(sender As Object, e As EventArgs) Handles txtProduto.LostFocus
        Procura_Produto()
    End Sub

    Private Sub cmdFiltros_Click(sender As Object, e As EventArgs) Handles cmdFiltros.Click
        ' Toggles between the two tab pages. Returning to page 0 also runs cmdPesquisa's click.
        If tab1.SelectedIndex = 0 Then
            tab1.SelectedIndex = 1
        Else
            tab1.SelectedIndex = 0
            cmdPesquisa.PerformClick()
        End If
    End Sub
End Class
