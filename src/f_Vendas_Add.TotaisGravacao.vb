' Handles the sale screen's side events and the money side of a sale: it totals the product grid,
' spreads extra charges over the items, checks the sale and writes it to the database. Grid edits
' and discount entry call Calcula_Total, which hands this form's controls to the shared
' Calcula_TotalGrade; Calcula_AcrescimoRS fills each item's Acrescimo and re-totals without
' touching item totals. Confere_Dados checks the sale, and Grava_Registro inserts the VendaC
' header, the VendaI items with their stock movements, and the payments from f_Pagamentos, then
' shows LblGravada so a second save is skipped. NFC-e and NF-e numbers come from the database
' maximum plus one, are passed to Config_VeltaTia, and are copied into LblNumeroDoc when the sale
' is saved.
Partial Public Class f_Vendas_Add
    Inherits System.Windows.Forms.Form

#Region "Atributos"

    ''' <summary>
    ''' Customer data the screen keeps in varTyCliente; Grava_Registro copies its address fields
    ''' into VendaC, appending "" so a field that is Nothing is written as an empty string.
    ''' </summary>
    Structure tyClientes
        Dim Nome As String
        Dim NomeFantasia As String
        Dim Telefone As String
        Dim CPF As String
        Dim ContribuinteICMS As String
        Dim InscEst As String
        Dim IM As String
        Dim Endereco As String
        Dim End_Numero As String
        Dim End_Complemento As String
        Dim End_Bairro As String
        Dim End_Municipio As String
        Dim Municipio_Cod As String
        Dim End_UF As String
        Dim End_CEP As String
        Dim E_mail As String
        Dim LimiteCredito As Double
        Dim SubstitutoTrib As Boolean
        Dim PaisOrigem As String
        Dim DocEstrangeiro As String
        ' Cliente vazio, valor inicial de varTyCliente.
        Public Shared ReadOnly Nada As tyClientes
    End Structure

    ''' <summary>
    ''' Settings of the chosen operation, kept in varTyOperacao. In this file TipoCaixa "CR" waives
    ''' the payment check, TipoES gives the items' direction (empty becomes "S"), and MovEstoque
    ''' decides whether stock is moved.
    ''' </summary>
    Public Structure tyOperacao
        Dim Descricao As String
        Dim CFOP_N As String
        Dim CFOP_ST As String
        Dim CFOP_PA_N As String
        Dim CFOP_PA_ST As String
        Dim TipoES As String
        Dim TipoCxES As String
        Dim TipoNF As String
        Dim GeraCaixa As Boolean
        Dim TipoCaixa As String
        Dim CodPlanoContas As String
        Dim MovEstoque As Boolean
        Dim TributaNF As Boolean
        Dim NFReferenciada As Boolean
        Dim TipoPreco As String
        ' Operação vazia, valor inicial de varTyOperacao.
        Public Shared ReadOnly Nada As tyOperacao
    End Structure

#End Region
    ''' <summary>
    ''' Any change of departure time marks the transport data as edited.
    ''' </summary>
    Private Sub cboHoraSaida_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboHoraSaida.SelectedIndexChanged
        varTranspEditado = True
    End Sub

    Private Sub Label9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label9.Click
        Dim Espaco As String
        Espaco = Trim(Mid(txtObservacao.Text, 1, 500))
        Espaco = Espaco.Replace(vbCr, "<br>")
    End Sub

    ''' <summary>
    ''' Toggles the search tab (index 3): from it, the button returns to the main tab; from
    ''' elsewhere it opens it, but only while the current sale totals zero or shows no number.
    ''' </summary>
    Private Sub cmdFindVendas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFindVendas.Click
        If tab1.SelectedIndex = 3 Then
            tab1.SelectedIndex = 0
        Else
            If IsNumeric(lblTotalFinal.Text) Then
                ' A sale already in progress (total above zero) blocks the search, so a loaded
                ' budget cannot overwrite it.
                If CDbl(lblTotalFinal.Text) * 1 > 0 Then
                    MsgBox("Você precisa primeiramente cancelar a operação atual.", MsgBoxStyle.Information, "Aviso")
                    Exit Sub
                End If
            End If

            tab1.SelectedIndex = 3
            txtNumeroOrc.Select()
        End If
    End Sub

    Private Sub cmdFindOrc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFindOrc.Click
        ' Passes "O" for the VendaUltPesquisaOP key, the same key cmdPVenda_Click sets to "P".
        Config_VeltaTia("VendaUltPesquisaOP", "O", True, True, "*", "")
        ' The budget number must be in lblID before Procura_Orcamento, and Vender runs on what was
        ' loaded; Vender is what fills this form, and Grava_Registro later reads the budget number
        ' back from txtNumeroOrc.
        f_Orcamento_Add.lblID.Text = txtNumeroOrc.Text
        f_Orcamento_Add.Procura_Orcamento()
        f_Orcamento_Add.Vender()
        ' Disposing the default instance means the next use of f_Orcamento_Add gets a fresh form
        ' rather than this loaded one.
        f_Orcamento_Add.Dispose()

        tab1.SelectedIndex = 0
    End Sub

    Private Sub txtNumeroOrc_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNumeroOrc.KeyDown
        ' Escape leaves the search tab; Enter runs the search as if the button were clicked.
        If e.KeyCode = Keys.Escape Then
            tab1.SelectedIndex = 0
        End If

        If e.KeyCode = Keys.Enter Then
            cmdFindOrc.PerformClick()
        End If
    End Sub

    Private Sub cmdPVenda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPVenda.Click
        ' Same path as cmdFindOrc_Click, through the pre-sale form; its number comes back in
        ' LblPreVenda for Grava_Registro.
        Config_VeltaTia("VendaUltPesquisaOP", "P", True, True, "*", "")
        f_PVenda.lblID.Text = txtNumeroPV.Text
        f_PVenda.Procura_Orcamento()
        f_PVenda.Vender()
        f_PVenda.Dispose()

        tab1.SelectedIndex = 0
    End Sub

    Private Sub txtNumeroPV_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNumeroPV.KeyDown
        If e.KeyCode = Keys.Escape Then
            tab1.SelectedIndex = 0
        End If

        If e.KeyCode = Keys.Enter Then
            cmdPVenda.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Drags the form by this label. The static values keep the grab point between events: with no
    ''' button down the pointer position is recorded, and with a button down the form moves by the
    ''' difference. Grabbed at (10, 5) and moved to (14, 5), the form shifts 4 pixels right; since
    ''' the label moves with the form, the grab point stays under the pointer.
    ''' </summary>
    Private Sub LblVersaoCO_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblVersaoCO.MouseMove
        Static OldX As Single
        Static OldY As Single
        If e.Button = System.Windows.Forms.MouseButtons.None Then  '' The mouse button isn't down
            OldX = e.X
            OldY = e.Y
        Else
            Me.Left = Me.Left + (e.X - OldX)
            Me.Top = Me.Top + (e.Y - OldY)
        End If
    End Sub

    ''' <summary>
    ''' Two modes. With txtProxNFCe shown (opened by double-clicking LblProximaNFCe) the number
    ''' typed there is saved; otherwise the next number is taken from the highest NumeroNFCe already
    ''' issued in the current series.
    ''' </summary>
    Private Sub cmdNFCePN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNFCePN.Click
        If txtProxNFCe.Visible = True Then
            'Grava o proximo numero do documento
            If varGSerieNFCe = "1" Then
                Call Config_VeltaTia("NFCe-ProximoNumero", LblProximaNFCe.Text, False, True, varVG_Empresa.CodigoLoja, "")
            Else
                Call Config_VeltaTia("NFCe-ProximoNumero", LblProximaNFCe.Text, False, True, varVG_Empresa.CodigoLoja & "." & varGSerieNFCe, "")
            End If


            txtProxNFCe.Visible = False
            MsgBox("Numeração atualizada.", MsgBoxStyle.Information, "Aviso")
        Else
            'Verifica qual é o proximo numero
            Dim Sql As String
            Sql = "Select max(NumeroNFCe) as NDoc from FiscalC Where SerieNFCe = @SerieNFCe;"
            Dim adp As New MySql.Data.MySqlClient.MySqlDataAdapter(Sql, ADOCom)
            adp.SelectCommand.Parameters.AddWithValue("@SerieNFCe", varGSerieNFCe)
            Dim dtb As DataTable
            dtb = New DataTable()
            adp.Fill(dtb)
            ' MAX over an empty table still returns one row holding NULL, so the IsDBNull test is
            ' what catches "no NFC-e issued yet" and shows the error instead.
            If dtb.Rows.Count > 0 AndAlso Not IsDBNull(dtb.Rows(0).Item("NDoc")) Then
                ' Highest number plus one, padded to six digits: a maximum of 123 gives "000124";
                ' numbers past 999999 keep all their digits.
                LblProximaNFCe.Text = Format((CDbl(dtb.Rows(0).Item("NDoc").ToString) * 1) + 1, "000000")

                If varGSerieNFCe = "1" Then
                    Call Config_VeltaTia("NFCe-ProximoNumero", LblProximaNFCe.Text, False, True, varVG_Empresa.CodigoLoja, "")
                Else
                    Call Config_VeltaTia("NFCe-ProximoNumero", LblProximaNFCe.Text, False, True, varVG_Empresa.CodigoLoja & "." & varGSerieNFCe, "")
                End If

                MsgBox("Numeração atualizada.", MsgBoxStyle.Information, "Aviso")
            Else
                MsgBox("Não foi possível verificar a numeração.", MsgBoxStyle.Critical, "Aviso")
            End If
        End If
    End Sub

    Private Sub cmdCancelaPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelaPath.Click
        Call Config_VeltaTia("NFe-PatchSave", "", False, True, "*", "")
        LblCaminhoNFe.Text = ""
    End Sub

    ''' <summary>
    ''' Same numbering refresh for NF-e, from the highest N_NFe in VendaC, with no series filter and
    ''' always under the bare store code.
    ''' </summary>
    Private Sub PN_BotaoFlat1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PN_BotaoFlat1.Click
        'Verifica qual é o proximo numero
        Dim Sql As String
        Sql = "Select max(N_NFe) as NDoc from VendaC ;"
        Dim adp As New MySql.Data.MySqlClient.MySqlDataAdapter(Sql, ADOCom)
        Dim dtb As DataTable
        dtb = New DataTable()
        adp.Fill(dtb)
        If dtb.Rows.Count > 0 AndAlso Not IsDBNull(dtb.Rows(0).Item("NDoc")) Then
            LblProximaNFe.Text = Format((CDbl(dtb.Rows(0).Item("NDoc").ToString) * 1) + 1, "000000")

            Call Config_VeltaTia("NFe-ProximoNumero", LblProximaNFe.Text, False, True, varVG_Empresa.CodigoLoja, "")
            MsgBox("Numeração atualizada.", MsgBoxStyle.Information, "Aviso")
        Else
            MsgBox("Não foi possível verificar a numeração.", MsgBoxStyle.Critical, "Aviso")
        End If
    End Sub

    ''' <summary>
    ''' The seller combo text holds the name before a "◘" separator: "SELLER ◘ 12" gives "SELLER".
    ''' Without the separator InStr returns 0, Mid gets a length of -1 and throws, and the catch
    ''' leaves lblVendedor as it was.
    ''' </summary>
    Private Sub cboVendedor_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboVendedor.TextChanged
        Try
            lblVendedor.Text = Trim(Mid(cboVendedor.Text, 1, InStr(cboVendedor.Text, "◘") - 1))
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
    End Sub

    ''' <summary>
    ''' Sets the internet icon and varInternetOn from Verifica_Internet. When offline mode is
    ''' checked only the icon goes off, and varInternetOn keeps its last value.
    ''' </summary>
    Private Sub Me_Verifica_Internet()
        If chkOffLine.Checked = False Then
            If Verifica_Internet() Then
                picInternet.Image = My.Resources._on
                varInternetOn = True
            Else
                picInternet.Image = My.Resources.off
                varInternetOn = False

            End If
        Else
            picInternet.Image = My.Resources.off
        End If
    End Sub

    Private Sub chkOffLine_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOffLine.CheckedChanged
        picOffLine.Visible = chkOffLine.Checked
    End Sub


    ''' <summary>
    ''' Index 3 references an NF-e by its access key, so the box is widened for the longer key; the
    ''' other kinds take a document number.
    ''' </summary>
    Private Sub cboReferente_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboReferente.SelectedIndexChanged
        If cboReferente.SelectedIndex = 3 Then
            Label19.Text = "Chave da NF-e"
            txtChaveRef.Width = 280
        Else
            Label19.Text = "Número Documento"
            txtChaveRef.Width = 140
        End If
    End Sub

    ''' <summary>
    ''' Only an access key is validated as it is typed: an invalid key turns red, and the normal
    ''' colour is borrowed from txtObservacao.
    ''' </summary>
    Private Sub txtChaveRef_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtChaveRef.TextChanged
        If cboReferente.SelectedIndex = 3 Then
            If Verifica_ChaveNFe(txtChaveRef.Text) = True Then
                txtChaveRef.ForeColor = txtObservacao.ForeColor
            Else
                txtChaveRef.ForeColor = Color.Firebrick
            End If
        Else
            txtChaveRef.ForeColor = txtObservacao.ForeColor
        End If
    End Sub

    Private Sub txtChaveRef_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtChaveRef.LostFocus
        ' Label19's text is set by cboReferente_SelectedIndexChanged, so this test matches
        ' reference index 3; an empty box is not flagged.
        If Label19.Text = "Chave da NF-e" Then
            If Trim(txtChaveRef.Text) <> "" Then
                If Verifica_ChaveNFe(txtChaveRef.Text) = False Then
                    MsgBox("Chave da NF-e inválida.", MsgBoxStyle.Critical, "Aviso")
                End If
            End If
        End If
    End Sub


    Private Sub cboConector_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboConector.SelectedIndexChanged
        ' Runs only while the NF-e settings are on tab 2 and an item is chosen. Mid from character
        ' 8 drops a seven-character prefix and keeps up to nine characters: "Versão 2.5.1" gives
        ' "2.5.1", stored as VersaoInvoicy and shown as "Con.v2.5.1-4.00".
        If tabNFe.SelectedIndex = 2 And sender.Text <> "" Then
            Dim Versao As String
            Versao = Mid(sender.Text, 8, 9)
            Config_VeltaTia("VersaoInvoicy", Versao, True, True, "*", "")
            LblConector.Text = "Con.v" & Versao & "-4.00"
        End If
    End Sub

    Private Sub cboXML_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboXML.SelectedIndexChanged
    End Sub

    Private Sub LblConector_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblConector.Click
        ' Opens the settings tab and then runs the configuration button's handler.
        tab1.SelectedIndex = 1
        cmdConfig.PerformClick()
    End Sub

    Private Sub cboTabela_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTabela.SelectedIndexChanged
        tab1.SelectedIndex = 0
    End Sub

    Private Sub txtDescP_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDescP.KeyDown
        ' Enter applies the typed percentage to every row that has a numeric quantity and unit
        ' price. Promotion rows (Promocao "1") get their discount cleared instead, and
        ' Calcula_Total(True, True) then rebuilds each item total and the discount summary from
        ' the new percentages.
        If e.KeyCode = Keys.Enter Then
            If IsNumeric(txtDescP.Text) Then
                For i = 0 To grdProd.RowCount - 1

                    If IsNumeric(grdProd.Rows(i).Cells("Quantidade").FormattedValue.ToString) And IsNumeric(grdProd.Rows(i).Cells("ValorUnitario").FormattedValue.ToString) Then
                        If grdProd.Rows(i).Cells("Promocao").Value <> "1" Then
                            grdProd.Rows(i).Cells("Desconto").Value = txtDescP.Text
                        Else
                            grdProd.Rows(i).Cells("Desconto").Value = ""
                        End If
                    End If
                Next
                Calcula_Total(True, True)
            End If
        End If
    End Sub

    Private Sub LblProximaNFCe_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblProximaNFCe.DoubleClick
        txtProxNFCe.Visible = True
    End Sub

    Private Sub txtProxNFCe_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtProxNFCe.KeyUp
        ' Shows the typed number padded to six digits ("45" gives "000045"); non-numeric text
        ' leaves the label as it was, and cmdNFCePN_Click saves whatever the label shows.
        If IsNumeric(txtProxNFCe.Text) Then
            LblProximaNFCe.Text = Format(CDbl(txtProxNFCe.Text) * 1, "000000")
        End If
    End Sub

    Private Sub cboVendedor_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboVendedor.KeyDown
        ' Enter on the seller moves focus to the product grid.
        If e.KeyCode = Keys.Enter Then
            grdProd.Select()
        End If
    End Sub

    Private Sub grdVolumes_EditingControlShowing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles grdVolumes.EditingControlShowing
        Dim ColIndex As Integer, CName As String

        ColIndex = Me.grdVolumes.CurrentCell.ColumnIndex
        CName = Me.grdVolumes.Columns(ColIndex).Name

        ' The grid reuses one editing TextBox for every column, so the key filter is removed
        ' before being added (at most one copy) and removed again for other columns, so the weight
        ' restriction does not carry over to them.
        If CName = "PesoL" Or CName = "PesoB" Then
            Dim tB As TextBox

            tB = CType(e.Control, TextBox)
            RemoveHandler tB.KeyPress, AddressOf txtEdit_Keypress
            AddHandler tB.KeyPress, AddressOf txtEdit_Keypress
        Else
            ' Other columns may use a non-TextBox editor, where CType throws; the catch ignores
            ' that case.
            Try
                ' remove handler
                Dim tB As TextBox

                tB = CType(e.Control, TextBox)
                RemoveHandler tB.KeyPress, AddressOf txtEdit_Keypress
            Catch ex As Exception

            End Try
        End If
    End Sub

#Region "Totais, conferência e gravação"

    ''' <summary>
    ''' Passes this form's grid and labels to the shared calculation, which other sale screens call
    ''' with their own controls.
    ''' </summary>
    Public Sub Calcula_Total(ByVal varRecalculaItens As Boolean, ByVal varRecalculaDesconto As Boolean)
        Calcula_TotalGrade(grdProd, varRecalculaItens, varRecalculaDesconto, lblTotalFinal, lblDescontoItens, txtDesconto, lblTotalServicos, lblFTotalBruto, lblTotCusto, lblLucro, lblTribAproximado)
    End Sub

    ''' <summary>
    ''' No Mono a linha nova da grade só vira linha depois do CellEndEdit (até lá suas células leem
    ''' vazias, e o valor digitado nela se perderia para a tela). No CellEndEdit de uma linha nova
    ''' devolve True e roda o tratador depois, com a linha já gravada e a célula atual nela, voltando
    ''' então à linha nova como o Enter faz. No Windows a linha já vira linha ao digitar.
    ''' </summary>
    Friend Shared Function Linha_Nova_Depois(varGrade As DataGridView, e As DataGridViewCellEventArgs, varTratador As DataGridViewCellEventHandler) As Boolean
        ' A row that already exists is handled now by the caller; only the new row is deferred.
        If Not varGrade.Rows(e.RowIndex).IsNewRow Then Return False
        Dim varLinha As DataGridViewRow = varGrade.Rows(e.RowIndex)
        ' BeginInvoke queues the work until CellEndEdit has finished and the grid has committed
        ' the row. The row object is captured, so the deferred code can tell whether it moved or
        ' was dropped in the meantime.
        varGrade.BeginInvoke(New MethodInvoker(Sub()
                                                    ' If the row changed position or is still the
                                                    ' uncommitted placeholder, nothing is done.
                                                    If varLinha.Index <> e.RowIndex OrElse varLinha.IsNewRow Then Exit Sub
                                                    If CStr(varLinha.Cells(e.ColumnIndex).FormattedValue) = "" Then
                                                        ' Nada digitado (uma edição aberta e fechada na linha nova): em branco ela sai, pois no
                                                        ' Windows nem viraria linha; preenchida depois pelo código, fica como está.
                                                        If varLinha.Cells.Cast(Of DataGridViewCell).Any(Function(x) CStr(x.Value) <> "") Then Exit Sub
                                                        ' The current cell is cleared before removal so the
                                                        ' row being removed is not current. Afterwards the
                                                        ' old cell is restored; if it went away with the
                                                        ' row, the same column of the last row (the new row)
                                                        ' is used.
                                                        Dim varCelula As DataGridViewCell = varGrade.CurrentCell
                                                        varGrade.CurrentCell = Nothing
                                                        varGrade.Rows.Remove(varLinha)
                                                        If varCelula Is Nothing OrElse varCelula.RowIndex < 0 Then varCelula = varGrade.Rows(varGrade.Rows.Count - 1).Cells(e.ColumnIndex)
                                                        varGrade.CurrentCell = varCelula
                                                        Exit Sub
                                                    End If
                                                    ' Ir à célula fecha o que a tela abriu no meio tempo (e o CellEndEdit disso pode apagá-la): o valor volta.
                                                    Dim varValor As Object = varLinha.Cells(e.ColumnIndex).Value
                                                    varGrade.CurrentCell = varGrade.Rows(e.RowIndex).Cells(e.ColumnIndex)
                                                    varLinha.Cells(e.ColumnIndex).Value = varValor
                                                    varTratador(varGrade, e)
                                                    ' If the handler left the current cell where it was,
                                                    ' focus moves to the same column of the new row, as
                                                    ' Enter would.
                                                    If varGrade.CurrentCell Is varGrade.Rows(e.RowIndex).Cells(e.ColumnIndex) And varGrade.NewRowIndex >= 0 Then varGrade.CurrentCell = varGrade.Rows(varGrade.NewRowIndex).Cells(e.ColumnIndex)
                                                End Sub))
        Return True
    End Function

    ''' <summary>
    ''' Recalcula os totais de uma grade de produtos das telas de venda (venda, orçamento,
    ''' pré-venda, condicional, troca). Com varRecalculaItens o Total de cada item é refeito
    ''' (Quantidade x ValorUnitario menos o Desconto em %); sem ele o Total já na grade fica
    ''' (Calcula_DescontoRS acerta o arredondamento num item). Com varRecalculaDesconto a soma dos
    ''' descontos dos itens vai para lblDescontoItens e txtDesconto. Colunas e rótulos que a tela
    ''' não tem são deixados de lado.
    ''' </summary>
    Friend Shared Sub Calcula_TotalGrade(grdProd As DataGridView, ByVal varRecalculaItens As Boolean, ByVal varRecalculaDesconto As Boolean,
                                         lblTotalFinal As Label, lblDescontoItens As Label, txtDesconto As TextBox,
                                         Optional lblTotalServicos As Label = Nothing, Optional lblFTotalBruto As Label = Nothing,
                                         Optional lblTotCusto As Label = Nothing, Optional lblLucro As Label = Nothing, Optional lblTribAproximado As Label = Nothing)
        ' Running sums: gross (quantity times price), item totals after discount, services, extra
        ' charges, cost and approximate taxes.
        Dim varBruto As Double = 0, varTotal As Double = 0, varServicos As Double = 0
        Dim varAcrescimo As Double = 0, varCusto As Double = 0, varTributos As Double = 0

        For I As Integer = 0 To grdProd.RowCount - 1
            ' Rows without a numeric quantity and unit price, including the empty new row, count
            ' for nothing.
            If IsNumeric(grdProd.Rows(I).Cells("Quantidade").FormattedValue.ToString) And IsNumeric(grdProd.Rows(I).Cells("ValorUnitario").FormattedValue.ToString) Then
                Dim varQtd As Double = CDbl(grdProd.Rows(I).Cells("Quantidade").FormattedValue.ToString)
                ' Gross per item, rounded to cents: 3 × 10,50 = 31,50.
                Dim varItemBruto As Double = Math.Round(varQtd * CDbl(grdProd.Rows(I).Cells("ValorUnitario").FormattedValue.ToString), 2)
                ' A non-numeric Total is rebuilt even without varRecalculaItens, so a freshly
                ' typed item always gets a total.
                If varRecalculaItens Or Not IsNumeric(grdProd.Rows(I).Cells("Total").FormattedValue.ToString) Then
                    ' O desconto do item é um percentual, gravado com ou sem o sinal "%".
                    Dim varDesconto As String = Replace(grdProd.Rows(I).Cells("Desconto").FormattedValue.ToString, "%", "")
                    Dim varPerc As Double = 0
                    If IsNumeric(varDesconto) Then varPerc = CDbl(varDesconto)
                    ' With a 10% discount, 31,50 − 3,15 = 28,35 is written back as the item total.
                    grdProd.Rows(I).Cells("Total").Value = FormatMoeda(Math.Round(varItemBruto - varItemBruto * varPerc / 100, 2), "")
                End If
                ' The total is read back from the cell, so a kept total, with any rounding fix
                ' from Calcula_DescontoRS, is what is summed.
                Dim varItemTotal As Double = CDbl(grdProd.Rows(I).Cells("Total").FormattedValue.ToString)
                varBruto += varItemBruto
                varTotal += varItemTotal
                If grdProd.Columns.Contains("TipoItem") Then
                    ' Only items of type "09" count as services.
                    If grdProd.Rows(I).Cells("TipoItem").FormattedValue.ToString = "09" Then varServicos += varItemTotal
                End If
                If grdProd.Columns.Contains("Acrescimo") Then
                    If IsNumeric(grdProd.Rows(I).Cells("Acrescimo").FormattedValue.ToString) Then varAcrescimo += CDbl(grdProd.Rows(I).Cells("Acrescimo").FormattedValue.ToString)
                End If
                If grdProd.Columns.Contains("UCusto") Then
                    If IsNumeric(grdProd.Rows(I).Cells("UCusto").FormattedValue.ToString) Then varCusto += varQtd * CDbl(grdProd.Rows(I).Cells("UCusto").FormattedValue.ToString)
                End If
                If grdProd.Columns.Contains("TributacaoMedia") Then
                    ' Taxes are each item's total times its average rate: 28,35 at 12 gives 3,402,
                    ' shown as 3,40.
                    If IsNumeric(grdProd.Rows(I).Cells("TributacaoMedia").FormattedValue.ToString) Then varTributos += varItemTotal * CDbl(grdProd.Rows(I).Cells("TributacaoMedia").FormattedValue.ToString) / 100
                End If
            End If
        Next

        If varRecalculaDesconto Then
            ' The discount summary is gross minus totals: 31,50 − 28,35 = 3,15. Without
            ' varRecalculaDesconto both fields keep the value last shown.
            lblDescontoItens.Text = FormatMoeda(Math.Round(varBruto - varTotal, 2), "")
            If txtDesconto IsNot Nothing Then txtDesconto.Text = lblDescontoItens.Text
        End If
        ' Extra charges are added only to the final total; profit below is item totals minus cost,
        ' without them.
        lblTotalFinal.Text = FormatMoeda(Math.Round(varTotal + varAcrescimo, 2), "")
        If lblFTotalBruto IsNot Nothing Then lblFTotalBruto.Text = FormatMoeda(varBruto, "")
        If lblTotalServicos IsNot Nothing Then lblTotalServicos.Text = FormatMoeda(varServicos, "")
        If lblTotCusto IsNot Nothing Then lblTotCusto.Text = FormatMoeda(Math.Round(varCusto, 2), "")
        If lblLucro IsNot Nothing Then lblLucro.Text = FormatMoeda(Math.Round(varTotal - varCusto, 2), "")
        If lblTribAproximado IsNot Nothing Then lblTribAproximado.Text = FormatMoeda(Math.Round(varTributos, 2), "")
    End Sub

    ''' <summary>
    ''' Reparte o acréscimo (outras despesas, em lblAcrescimo) pelos itens, na proporção do Total
    ''' de cada um; a diferença do arredondamento fica no maior item.
    ''' </summary>
    Public Sub Calcula_AcrescimoRS()
        ' Text that is not a number counts as no extra charge.
        If Not IsNumeric(lblAcrescimo.Text) Then lblAcrescimo.Text = "0,00"
        Dim varAcrescimo As Double = CDbl(lblAcrescimo.Text)
        Dim varTotal As Double = 0, varX As Integer = -1, varXValor As Double = 0

        ' First pass clears every Acrescimo, sums the item totals and finds the row with the
        ' largest total; with ties the first such row wins, because the test is strictly greater.
        For I As Integer = 0 To grdProd.RowCount - 1
            grdProd.Rows(I).Cells("Acrescimo").Value = ""
            If IsNumeric(grdProd.Rows(I).Cells("Quantidade").FormattedValue.ToString) And IsNumeric(grdProd.Rows(I).Cells("Total").FormattedValue.ToString) Then
                varTotal += CDbl(grdProd.Rows(I).Cells("Total").FormattedValue.ToString)
                If CDbl(grdProd.Rows(I).Cells("Total").FormattedValue.ToString) > varXValor Then
                    varX = I
                    varXValor = CDbl(grdProd.Rows(I).Cells("Total").FormattedValue.ToString)
                End If
            End If
        Next

        ' With totals summing to zero nothing is spread and every item's Acrescimo stays empty.
        If varTotal > 0 Then
            Dim varRateado As Double = 0
            For I As Integer = 0 To grdProd.RowCount - 1
                If IsNumeric(grdProd.Rows(I).Cells("Quantidade").FormattedValue.ToString) And IsNumeric(grdProd.Rows(I).Cells("Total").FormattedValue.ToString) Then
                    ' Each share is proportional to the item's total: 10,00 over totals of 30 and
                    ' 70 gives 3,00 and 7,00.
                    Dim varItem As Double = Math.Round(varAcrescimo * CDbl(grdProd.Rows(I).Cells("Total").FormattedValue.ToString) / varTotal, 2)
                    grdProd.Rows(I).Cells("Acrescimo").Value = FormatMoeda(varItem, "")
                    varRateado += varItem
                End If
            Next
            ' Rounding left over goes to the largest item: 10,00 over three items of 10 gives 3,33
            ' each, 9,99 in all, and the first one becomes 3,34.
            If varX >= 0 Then grdProd.Rows(varX).Cells("Acrescimo").Value = FormatMoeda(Math.Round(CDbl(grdProd.Rows(varX).Cells("Acrescimo").FormattedValue.ToString) + varAcrescimo - varRateado, 2), "")
        End If

        lblAcrescimo.Text = FormatMoeda(varAcrescimo, "")
        ' False, False keeps item totals and the discount summary as they are; only the final
        ' total, which includes the charges, changes.
        Calcula_Total(False, False)
    End Sub

    ''' <summary>
    ''' Confere a venda antes de gravar ("G") ou de emitir o documento fiscal ("NF"): produtos
    ''' lançados, operação, pagamento finalizado (venda ainda não gravada) e, para NF-e, operação
    ''' fiscal completa e cliente com CPF/CNPJ.
    ''' </summary>
    Private Function Confere_Dados(ByVal varTipo As String) As Boolean
        ' The result stays False unless every check passes; each failure shows its message and
        ' leaves at once.
        Confere_Dados = False

        Dim varItens As Integer = 0
        For I As Integer = 0 To grdProd.RowCount - 1
            ' Only rows with both a product code and a description count as items.
            If grdProd.Rows(I).Cells("CodigoProduto").FormattedValue.ToString <> "" And grdProd.Rows(I).Cells("Descricao").FormattedValue.ToString <> "" Then varItens += 1
        Next
        If varItens = 0 Then
            MsgBox("Nenhum produto lançado.", MsgBoxStyle.Information, "Aviso")
            Exit Function
        End If

        If lblCodigoOperacao.Text = "" Then
            MsgBox("Operação não informada.", MsgBoxStyle.Information, "Aviso")
            Exit Function
        End If

        ' O pagamento está finalizado quando a tela de pagamentos não tem mais valor a pagar (uma tela
        ' nova mostra "0,00"; a troca a preenche sem mostrá-la). Só a operação de caixa CR dispensa o
        ' pagamento (Procura_Operacao esconde o botão): o botão, numa aba não mostrada, lê invisível.
        If LblGravada.Visible = False And varTyOperacao.TipoCaixa <> "CR" Then
            If f_Pagamentos.lblValorPagar.Text <> "" Then
                MsgBox("Pagamento não finalizado.", MsgBoxStyle.Information, "Aviso")
                Exit Function
            End If
        End If

        ' The fiscal checks apply only to emission with NF-e selected (index 1): Confere_Operacao
        ' must pass, and the customer needs a name and digits in the CPF/CNPJ field.
        If varTipo = "NF" And cboTipoNF.SelectedIndex = 1 Then
            If Confere_Operacao() = False Then Exit Function
            If lblCliente.Text = "" Or Somente_Numero(txtCPF.Text) = "" Then
                MsgBox("Para NF-e é necessário cliente com CPF/CNPJ.", MsgBoxStyle.Information, "Aviso")
                Exit Function
            End If
        End If

        Confere_Dados = True
    End Function

    ''' <summary>
    ''' Grava a venda: cabeçalho em VendaC (lblID recebe o Id_Chave definitivo), itens em VendaI
    ''' (Id_Referencia "VDC-" + Id_Chave) com o movimento de estoque "VDI-" + Id_Chave do item, e os
    ''' pagamentos da tela f_Pagamentos no caixa (Caixa_Diario), nas contas a receber (a prazo) e nos
    ''' recebíveis de cartão. Uma venda já gravada (LblGravada) não é gravada de novo.
    ''' </summary>
    Private Function Grava_Registro(ByVal varSituacaoNF As String) As Boolean
        Grava_Registro = False
        ' A sale already saved counts as success without writing again, so a later retry of
        ' printing does not duplicate it.
        If LblGravada.Visible = True Then Return True

        Dim varT As New Random
        ' Temporary key from date, time, milliseconds and a random number; the row is inserted
        ' under it, and lblID then receives what BD_Id_Chave returns for "VendaC" and that key.
        Dim varID As String = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Date.Now.Millisecond & varT.Next(0, 999)
        Dim varUsuario As String = f_Principal.lblUsuarioCod.Text & " - " & f_Principal.lblUsuarioNome.Text

        ' O documento a emitir leva o próximo número (Imprime_NFCe e Imprime_NFe o leem de LblNumeroDoc).
        If cboTipoNF.SelectedIndex = 0 Then LblNumeroDoc.Text = LblProximaNFCe.Text
        If cboTipoNF.SelectedIndex = 1 Then LblNumeroDoc.Text = LblProximaNFe.Text

        ' The key matches no row, so Fill only brings the VendaC columns; the command builder
        ' turns the one added row into an INSERT.
        Dim da As New MySql.Data.MySqlClient.MySqlDataAdapter("Select * from VendaC Where Id_Chave = 'NovoNovoNovo';", ADOCom)
        Dim ds As New DataTable
        Dim cb As New MySql.Data.MySqlClient.MySqlCommandBuilder(da)
        da.Fill(ds)
        Dim row As DataRow = ds.NewRow
        ds.Rows.Add(row)

        row("Id_Chave") = varID
        row("Cabin_Loja") = varVG_Empresa.CodigoLoja
        row("Cabin_Usu") = varUsuario
        row("CodigoLoja") = varVG_Empresa.CodigoLoja
        row("PDV") = LblCaixa.Text
        row("Situacao") = "1"
        ' A SituacaoNF passed by the caller is overwritten below when Talão Manual, Site Fazenda
        ' or Emissão 3ºs is chosen.
        If varSituacaoNF <> "" Then row("SituacaoNF") = varSituacaoNF
        ' O número da NFC-e fica na venda já ao gravar (Grava_Atualizacao_SEFAZ só o preenche se vazio).
        If cboTipoNF.SelectedIndex = 0 And IsNumeric(LblNumeroDoc.Text) And varVG_Empresa.RegimeApuracao <> "MEI" Then row("N_CupomFiscal") = LblNumeroDoc.Text : row("NumeroSerie") = varGSerieNFCe
        ' Talão Manual: "TM", como a consulta de documentos (f_NotasFiscais) o procura.
        If cboTipoNF.SelectedIndex = 3 Then row("SituacaoNF") = "TM"
        ' "Site Fazenda" e "Emissão 3ºs", como Procura_Venda os lê de volta.
        If cboTipoNF.SelectedIndex = 4 Then row("SituacaoNF") = "FZ"
        If cboTipoNF.SelectedIndex = 5 Then row("SituacaoNF") = "E3"
        row("CodigoTipoVenda") = lblCodigoOperacao.Text
        row("CodigoCliente") = txtCliente.Text
        row("NomeCliente") = lblCliente.Text
        row("Endereco") = varTyCliente.Endereco & ""
        row("Numero") = varTyCliente.End_Numero & ""
        row("Complemento") = varTyCliente.End_Complemento & ""
        row("Bairro") = varTyCliente.End_Bairro & ""
        row("UF") = varTyCliente.End_UF & ""
        row("CEP") = varTyCliente.End_CEP & ""
        row("CodigoVendedor") = lblCodVendedor.Text
        row("CodigoCentroCusto") = txtCCusto.Text
        row("Data") = Format(Date.Now, "yyyy-MM-dd")
        row("DataOperacao") = Format(Date.Now, "yyyy-MM-dd")
        row("DataHora") = Date.Now
        row("DataIND") = Format(Date.Now, "yyyyMMdd")
        row("HoraTXT") = Format(Date.Now, "HH:mm:ss")
        row("Observacao") = txtObservacao.Text
        If IsNumeric(txtDesconto.Text) Then row("Desconto") = CDbl(txtDesconto.Text)
        ' The final total goes in as shown on screen, extra charges included.
        row("TotalVenda") = CDbl(lblTotalFinal.Text)

        cb.GetUpdateCommand()
        da.Update(ds)
        lblID.Text = BD_Id_Chave("VendaC", varID)
        ' An empty key stops the save before any item or payment is written; LblGravada stays
        ' hidden.
        If lblID.Text = "" Then Exit Function

        Dim varTipoES As String = varTyOperacao.TipoES
        If varTipoES = "" Then varTipoES = "S"
        Dim varItem As Integer = 0
        ' Rows missing a code, description, numeric quantity or numeric total are skipped and take
        ' no item number, so Item runs 1, 2, 3 over the rows actually saved.
        For I As Integer = 0 To grdProd.Rows.Count - 1
            If grdProd.Rows(I).Cells("CodigoProduto").FormattedValue.ToString <> "" And grdProd.Rows(I).Cells("Descricao").FormattedValue.ToString <> "" And IsNumeric(grdProd.Rows(I).Cells("Quantidade").FormattedValue.ToString) And IsNumeric(grdProd.Rows(I).Cells("Total").FormattedValue.ToString) Then
                varItem += 1
                Dim daI As New MySql.Data.MySqlClient.MySqlDataAdapter("Select * from VendaI Where Id_Chave = 'NovoNovoNovo';", ADOCom)
                Dim dsI As New DataTable
                Dim cbI As New MySql.Data.MySqlClient.MySqlCommandBuilder(daI)
                daI.Fill(dsI)
                Dim rowI As DataRow = dsI.NewRow
                dsI.Rows.Add(rowI)

                ' Item keys pad milliseconds and the random part to three digits, keeping the same
                ' length.
                Dim varIDI As String = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Format(Date.Now.Millisecond, "000") & Format(varT.Next(0, 999), "000")
                Dim varQtd As Double = CDbl(grdProd.Rows(I).Cells("Quantidade").FormattedValue.ToString)
                Dim varUnitario As Double = 0
                If IsNumeric(grdProd.Rows(I).Cells("ValorUnitario").FormattedValue.ToString) Then varUnitario = CDbl(grdProd.Rows(I).Cells("ValorUnitario").FormattedValue.ToString)
                Dim varSubtotal As Double = CDbl(grdProd.Rows(I).Cells("Total").FormattedValue.ToString)
                Dim varCusto As Double = 0
                If IsNumeric(grdProd.Rows(I).Cells("UCusto").FormattedValue.ToString) Then varCusto = CDbl(grdProd.Rows(I).Cells("UCusto").FormattedValue.ToString)

                rowI("Id_Chave") = varIDI
                rowI("Cabin_Loja") = varVG_Empresa.CodigoLoja
                rowI("Cabin_Usu") = varUsuario
                rowI("Id_Referencia") = "VDC-" & lblID.Text
                rowI("Item") = varItem
                rowI("TipoES") = varTipoES
                rowI("CodigoProduto") = grdProd.Rows(I).Cells("CodigoProduto").FormattedValue.ToString
                rowI("Descricao") = grdProd.Rows(I).Cells("Descricao").FormattedValue.ToString
                rowI("DescricaoComplemento") = grdProd.Rows(I).Cells("Complemento").FormattedValue.ToString
                rowI("Unidade") = grdProd.Rows(I).Cells("Unidade").FormattedValue.ToString
                rowI("Quantidade") = varQtd
                rowI("ValorUnitario") = varUnitario
                ' PDesconto guarda o percentual simples (10 = 10%), como Procura_Venda o lê.
                Dim varPDesconto As String = Replace(grdProd.Rows(I).Cells("Desconto").FormattedValue.ToString, "%", "")
                If IsNumeric(varPDesconto) Then
                    If CDbl(varPDesconto) <> 0 Then rowI("PDesconto") = CDbl(varPDesconto)
                End If
                ' The item discount is stored as money: 3 × 10,50 − 28,35 = 3,15. A zero
                ' percentage leaves PDesconto unset.
                rowI("Desconto") = Math.Round(varQtd * varUnitario - varSubtotal, 2)
                rowI("Subtotal") = varSubtotal
                rowI("CFOP") = grdProd.Rows(I).Cells("CFOP").FormattedValue.ToString
                rowI("CST") = grdProd.Rows(I).Cells("CST").FormattedValue.ToString
                rowI("CST_PIS") = grdProd.Rows(I).Cells("CST_PIS").FormattedValue.ToString
                rowI("GrupoFiscal") = grdProd.Rows(I).Cells("GrupoFiscal").FormattedValue.ToString

                cbI.GetUpdateCommand()
                daI.Update(dsI)
                Dim varIDItem As String = BD_Id_Chave("VendaI", varIDI)

                ' Stock moves only for operations that move stock, under the key "VDI-" plus the
                ' item's database key, in the item's direction and at its unit cost.
                If varTyOperacao.MovEstoque Then
                    Produtos_MovEstoque("VDI-" & varIDItem, Format(Date.Now, "yyyyMMdd"), varVG_Empresa.CodigoLoja, rowI("CodigoProduto").ToString, varQtd, varTipoES,
                                        "Vendas", "Venda : " & lblID.Text & " - " & lblCliente.Text, varCusto)
                End If
            End If
        Next

        ' Orçamento ou pré-venda que esta venda fatura (Vender de f_Orcamento_Add põe o número em
        ' txtNumeroOrc e o de f_PVenda em LblPreVenda).
        If txtNumeroOrc.Text <> "" Then
            ' The budget is marked "Faturado" by its key; pre-sale header and items go to
            ' situation "9", the items found by "VDC-" plus the pre-sale number.
            Dim varCmdOrc As New MySql.Data.MySqlClient.MySqlCommand("Update OrcamentoC set Situacao = 'Faturado' Where Id_Chave = @Id_Chave", ADOCom)
            varCmdOrc.Parameters.AddWithValue("@Id_Chave", txtNumeroOrc.Text)
            varCmdOrc.ExecuteNonQuery()
        End If
        If LblPreVenda.Visible And LblPreVenda.Text <> "" Then
            Dim varCmdPV As New MySql.Data.MySqlClient.MySqlCommand("Update pvendac set Situacao = '9' Where Id_Chave = @Id_Chave", ADOCom)
            varCmdPV.Parameters.AddWithValue("@Id_Chave", LblPreVenda.Text)
            varCmdPV.ExecuteNonQuery()
            varCmdPV = New MySql.Data.MySqlClient.MySqlCommand("Update pvendai set Situacao = '9' Where Id_Referencia = @Id_Referencia", ADOCom)
            varCmdPV.Parameters.AddWithValue("@Id_Referencia", "VDC-" & LblPreVenda.Text)
            varCmdPV.ExecuteNonQuery()
        End If

        ' Pagamentos: cada linha da tela de pagamentos vai para o caixa; o prazo gera as contas a
        ' receber e o cartão os recebíveis da operadora.
        f_Pagamentos.lblDocumento.Text = "VDC-" & lblID.Text
        For x As Integer = 0 To f_Pagamentos.grdPgtos.Rows.Count - 1
            If f_Pagamentos.grdPgtos.Rows(x).Cells("Descricao").FormattedValue.ToString <> "" Then
                Dim varTP As String = f_Pagamentos.grdPgtos.Rows(x).Cells("Codigo").FormattedValue.ToString
                Dim varCD As String = f_Pagamentos.grdPgtos.Rows(x).Cells("CD").FormattedValue.ToString
                Dim varValor As String = f_Pagamentos.grdPgtos.Rows(x).Cells("Valor").FormattedValue.ToString
                Dim varDescricao As String = f_Pagamentos.grdPgtos.Rows(x).Cells("Descricao").FormattedValue.ToString
                ' Cash carries no CD value; every other row keeps the value from its grid row.
                If varTP = "Din" Then varCD = ""
                Caixa_Diario("VDC-" & lblID.Text, LblCaixa.Text, "E", varTP, varCD, lblCliente.Text, varValor, "", varDescricao, "", Date.MinValue, txtCCusto.Text)
                ' Each row of type "Prz" calls Grava_ContaReceber; Grava_CartaoReceber below runs
                ' once per sale, whatever payments exist.
                If varTP = "Prz" Then BD_CReceber.Grava_ContaReceber("VDC-" & lblID.Text, txtCliente.Text, txtCPF.Text)
            End If
        Next
        BD_CReceber.Grava_CartaoReceber("VDC-" & lblID.Text)

        Grava_Log_M("Vendas", "Gravar", lblID.Text, lblTotalFinal.Text)
        ' Showing LblGravada is the saved flag: Grava_Registro returns early on it, and
        ' Confere_Dados then skips the payment check.
        LblGravada.Visible = True
        Grava_Registro = True
    End Function

    ''' <summary>
    ''' NFS-e: a venda fica com o RPS pendente (N_RPS com o número da venda e N_NFServico
    ''' "Pendente"), para a NFS-e ser gerada pelo módulo de NFS-e.
    ''' </summary>
    Private Function Imprime_NFSe() As Boolean
        ' The document type is set even when there is no sale key and the function returns False.
        varSEFAZ_TipoDoc = "NFSe"
        ' Needs a saved sale; the sale key itself becomes the RPS number.
        If lblID.Text = "" Then Return False
        Dim varCMD As New MySql.Data.MySqlClient.MySqlCommand("Update VendaC set N_RPS = @N_RPS, N_NFServico = 'Pendente' Where Id_Chave = @Id_Chave", ADOCom)
        varCMD.Parameters.AddWithValue("@N_RPS", lblID.Text)
        varCMD.Parameters.AddWithValue("@Id_Chave", lblID.Text)
        varCMD.ExecuteNonQuery()
        LblStatus.Text = "RPS pendente : " & lblID.Text
        Return True
    End Function

#End Region


End Class
