' Builds supplier and product records from an electronic invoice (NF-e) XML file and splits
' invoice expenses and discounts across the rows of the purchase grid. It also computes an ICMS
' difference per row and handles several buttons and fields of the purchase form. Each XML routine
' loads the file, finds the invoice root, and then reads nodes by XPath under that root. Supplier
' and product records are written to MySQL through a data adapter and command builder. The grid
' methods act on grdProd rows that have numeric Quantidade and Total, and they call Calcula_Total
' again after changing values. Most actions end by switching tab1 back to its first page.
Imports System.Math
Imports System.Xml

Partial Public Class f_Compras_Add
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates or reuses a clientes row and fills it from the emitter (emit) block of the invoice.
    ''' A load failure or an unrecognised root shows a message and returns False.
    ''' </summary>
    Private Function Auto_Cadastro_Fornecedor(ByVal varArquivoXML As String, Optional ByVal varSvrBridge As Boolean = False)
        'Carrega o XML
        Dim DocXML As New XmlDocument
        Dim NsXML As New XmlNamespaceManager(DocXML.NameTable)
        ' XPath only matches namespaced NF-e elements through a bound prefix, so every path below
        ' uses "nfe:".
        NsXML.AddNamespace("nfe", "http://www.portalfiscal.inf.br/nfe")

        Try
            DocXML.Load(varArquivoXML)
        Catch ex As Exception
            MsgBox("Não foi possível abrir o arquivo no formato XML de nota fiscal eletrônica." + vbCrLf + _
                   "Solicite outro arquivo.", vbInformation + vbOKOnly, "Aviso")
            Return False
        End Try
        Dim Node As XmlNode
        Dim varRaiz As String

        'Acha o caminho
        varRaiz = "nfe:nfeProc/"
        ' Signed invoices are wrapped in nfeProc, while bare ones start at NFe. varRaiz keeps the
        ' prefix that matched, so every later path is built from it.
        Node = DocXML.SelectSingleNode(varRaiz + "nfe:NFe/nfe:infNFe/nfe:ide", NsXML)
        If Node Is Nothing Then
            varRaiz = ""
            Node = DocXML.SelectSingleNode("nfe:NFe/nfe:infNFe/nfe:ide", NsXML)
        End If

        If Node Is Nothing Then
            MsgBox("XML não reconhecido como Nota Fiscal Eletronica.", vbInformation + vbOKOnly, "Aviso")
            Return False
        End If


        Dim varCodigo As String
        Dim varSQL As String
        Dim Ado As MySql.Data.MySqlClient.MySqlDataAdapter
        Dim rs As DataTable
        Dim Constructor As MySql.Data.MySqlClient.MySqlCommandBuilder
        Dim Linha As DataRow

        Ado = New MySql.Data.MySqlClient.MySqlDataAdapter
        rs = New DataTable
        ' Looks for a row whose Codigo is literally 'NovoNovo'. If one exists, it is reused and
        ' overwritten instead of a new row being inserted.
        varSQL = "Select * from clientes Where Codigo = 'NovoNovo';"
        Ado = New MySql.Data.MySqlClient.MySqlDataAdapter(varSQL, BancoDados.ADOCom)
        rs.Clear()
        ' The command builder derives the INSERT and UPDATE statements from this SELECT, which
        ' Ado.Update uses later.
        Constructor = New MySql.Data.MySqlClient.MySqlCommandBuilder(Ado)
        Ado.Fill(rs)
        If rs.Rows.Count > 0 Then
            Linha = rs.Rows(0)
            varCodigo = Linha.Item("Codigo").ToString
        Else
            ' Multiplying by 1 makes the next code numeric so the six-digit mask applies, e.g. 42
            ' becomes "000042".
            varCodigo = Format(BancoDados.Proximo_Codigo("clientes", "codigo", "", False) * 1, "000000")
            Linha = rs.NewRow
            rs.Rows.Add(Linha)
            Linha.Item("Codigo") = varCodigo
        End If


        Linha.Item("Tipo_FJ") = "J"
        ' These fixed values are stored as they stand on every supplier registered this way.
        Linha.Item("TipoCF") = "|C0||F1|"

        ' A company emitter carries CNPJ and a person carries CPF, so CPF is the fallback path.
        ' The formatted number then has its dots replaced by commas before it is stored.
        Node = DocXML.SelectSingleNode(varRaiz + "nfe:NFe/nfe:infNFe/nfe:emit/nfe:CNPJ", NsXML)
        If Node Is Nothing Then
            Node = DocXML.SelectSingleNode(varRaiz + "nfe:NFe/nfe:infNFe/nfe:emit/nfe:CPF", NsXML)
        End If
        Linha.Item("CPF") = AFuncoes.FormataCPFCNPJ(Node.InnerText, False).Replace(".", ",")

        Node = DocXML.SelectSingleNode(varRaiz + "nfe:NFe/nfe:infNFe/nfe:emit/nfe:xNome", NsXML)
        Linha.Item("Nome") = Node.InnerText

        Node = DocXML.SelectSingleNode(varRaiz + "nfe:NFe/nfe:infNFe/nfe:emit/nfe:xFant", NsXML)
        If IsNothing(Node) = False Then
            Linha.Item("NomeFantasia") = Node.InnerText

        Else
            ' When the invoice has no trade name (xFant), the legal name is copied so the column
            ' is never left empty.
            Linha.Item("NomeFantasia") = Linha.Item("Nome")
        End If
        Node = DocXML.SelectSingleNode(varRaiz + "nfe:NFe/nfe:infNFe/nfe:emit/nfe:enderEmit/nfe:xLgr", NsXML)
        Linha.Item("Endereco") = Node.InnerText

        Node = DocXML.SelectSingleNode(varRaiz + "nfe:NFe/nfe:infNFe/nfe:emit/nfe:enderEmit/nfe:nro", NsXML)
        Linha.Item("Numero") = Node.InnerText

        Node = DocXML.SelectSingleNode(varRaiz + "nfe:NFe/nfe:infNFe/nfe:emit/nfe:enderEmit/nfe:xBairro", NsXML)
        Linha.Item("Bairro") = Node.InnerText

        Node = DocXML.SelectSingleNode(varRaiz + "nfe:NFe/nfe:infNFe/nfe:emit/nfe:enderEmit/nfe:cMun", NsXML)
        Linha.Item("CodMunicipio") = Node.InnerText

        Node = DocXML.SelectSingleNode(varRaiz + "nfe:NFe/nfe:infNFe/nfe:emit/nfe:enderEmit/nfe:xMun", NsXML)
        Linha.Item("Municipio") = Node.InnerText

        Node = DocXML.SelectSingleNode(varRaiz + "nfe:NFe/nfe:infNFe/nfe:emit/nfe:enderEmit/nfe:UF", NsXML)
        Linha.Item("UF") = Node.InnerText

        Node = DocXML.SelectSingleNode(varRaiz + "nfe:NFe/nfe:infNFe/nfe:emit/nfe:enderEmit/nfe:CEP", NsXML)
        Linha.Item("CEP") = Node.InnerText

        Node = DocXML.SelectSingleNode(varRaiz + "nfe:NFe/nfe:infNFe/nfe:emit/nfe:IE", NsXML)
        Linha.Item("InscricaoEstadual") = Node.InnerText

        ' Phone is optional in the emitter address, so the column keeps its previous value when
        ' the node is absent.
        Node = DocXML.SelectSingleNode(varRaiz + "nfe:NFe/nfe:infNFe/nfe:emit/nfe:enderEmit/nfe:fone", NsXML)
        If IsNothing(Node) = False Then
            Linha.Item("Telefone") = Node.InnerText

        End If

        Node = DocXML.SelectSingleNode(varRaiz + "nfe:NFe/nfe:infNFe/nfe:emit/nfe:CRT", NsXML)
        Linha.Item("CRT") = Node.InnerText


        Constructor.GetUpdateCommand()
        ' A row added with NewRow is inserted, and the reused 'NovoNovo' row is updated instead.
        Ado.Update(rs)



        ' Runs after the adapter has saved, because it targets the row by the code just written.
        BancoDados.Comando_SQL("Update clientes set status_rede = '1' where Codigo = '" + varCodigo + "'", False)

    End Function

    ''' <summary>
    ''' Registers the product on the grid's current row directly in the produtos table. It only
    ''' proceeds when that row has no CodigoProduto yet and does have a Descricao.
    ''' </summary>
    Private Sub Auto_Cadastro_Produto(ByVal varArquivoXML As String)
        'Carrega o XML
        If grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodigoProduto").FormattedValue <> "" Or _
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("Descricao").FormattedValue = "" Then

            Exit Sub
        End If

        Dim DocXML As New XmlDocument
        Dim NsXML As New XmlNamespaceManager(DocXML.NameTable)
        NsXML.AddNamespace("nfe", "http://www.portalfiscal.inf.br/nfe")

        Try
            DocXML.Load(varArquivoXML)
        Catch ex As Exception
            MsgBox("Não foi possível abrir o arquivo no formato XML de nota fiscal eletrônica." + vbCrLf + _
                   "Solicite outro arquivo.", vbInformation + vbOKOnly, "Aviso")
            Exit Sub
        End Try
        Dim Node As XmlNode
        Dim varRaiz As String

        'Acha o caminho
        varRaiz = "nfe:nfeProc/"
        Node = DocXML.SelectSingleNode(varRaiz + "nfe:NFe/nfe:infNFe/nfe:ide", NsXML)
        If Node Is Nothing Then
            varRaiz = ""
            Node = DocXML.SelectSingleNode("nfe:NFe/nfe:infNFe/nfe:ide", NsXML)
        End If

        If Node Is Nothing Then
            MsgBox("XML não reconhecido como Nota Fiscal Eletronica.", vbInformation + vbOKOnly, "Aviso")
            Exit Sub
        End If

        Dim varCodigoProd As String
        Dim varDescr As String
        Dim varItem As Integer

        ' The grid row is matched to an invoice item by two values: the supplier's product code
        ' and the description.
        varCodigoProd = grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodigoFornecedor").Value
        varDescr = grdProd.Rows(grdProd.CurrentRow.Index).Cells("Descricao").Value
        varItem = 1
        Do While True
            ' XPath positions start at 1, so det[1] is the first item. When an index past the last
            ' item returns Nothing, no item matched and the routine stops with a message.
            Node = DocXML.SelectSingleNode(varRaiz + "nfe:NFe/nfe:infNFe/nfe:det[" & varItem & "]/nfe:prod/nfe:xProd", NsXML)
            If Node Is Nothing Then
                MsgBox("Não foi possível fazer o auto cadastro do produto.", vbInformation + vbOKOnly, "Aviso")
                Exit Sub
            End If
            LblStatus.Text = Node.InnerText
            ' The item name is shown in LblStatus, and DoEvents lets the label repaint during long
            ' invoices.
            Application.DoEvents()
            ' Both the description (xProd) and the supplier code (cProd) must match. If only the
            ' description is equal, the search moves on to the next item.
            If varDescr = Node.InnerText Then
                Node = DocXML.SelectSingleNode(varRaiz + "nfe:NFe/nfe:infNFe/nfe:det[" & varItem & "]/nfe:prod/nfe:cProd", NsXML)
                If varCodigoProd = Node.InnerText Then
                    Exit Do
                End If
            End If
            varItem += 1
        Loop

        Dim varCodigo As String
        Dim varSQL As String
        Dim Ado As MySql.Data.MySqlClient.MySqlDataAdapter
        Dim rs As DataTable
        Dim Constructor As MySql.Data.MySqlClient.MySqlCommandBuilder
        Dim Linha As DataRow

        Ado = New MySql.Data.MySqlClient.MySqlDataAdapter
        rs = New DataTable
        ' As with suppliers, a row coded 'NovoNovo' is reused if present; otherwise a new row
        ' receives the next six-digit code.
        varSQL = "Select * from produtos Where CodigoProduto = 'NovoNovo';"
        Ado = New MySql.Data.MySqlClient.MySqlDataAdapter(varSQL, BancoDados.ADOCom)
        rs.Clear()
        Constructor = New MySql.Data.MySqlClient.MySqlCommandBuilder(Ado)
        Ado.Fill(rs)
        If rs.Rows.Count > 0 Then
            Linha = rs.Rows(0)
        Else
            varCodigo = Format(BancoDados.Proximo_Codigo("produtos", "codigoproduto", "", False) * 1, "000000")
            Linha = rs.NewRow
            rs.Rows.Add(Linha)
            Linha.Item("CodigoProduto") = varCodigo
        End If

        Node = DocXML.SelectSingleNode(varRaiz + "nfe:NFe/nfe:infNFe/nfe:det[" & varItem & "]/nfe:prod/nfe:cEAN", NsXML)
        ' An empty cEAN leaves CodigoBarras untouched. Otherwise the barcode is stored between
        ' pipe characters, e.g. 789 becomes "|789|".
        If Node.InnerText <> "" Then
            Linha.Item("CodigoBarras") = "|" + Node.InnerText + "|"
        End If
        Linha.Item("Descricao") = varDescr

        ' Price, margin, unit, groups and item type get fixed starting values, because the invoice
        ' item does not supply them here.
        Linha.Item("PrecoVenda") = 0
        Linha.Item("Unidade") = "UN"
        Linha.Item("Margem") = 0
        Linha.Item("Grupo") = "999"
        Linha.Item("TipoItem") = "01"

        Node = DocXML.SelectSingleNode(varRaiz + "nfe:NFe/nfe:infNFe/nfe:det[" & varItem & "]/nfe:prod/nfe:NCM", NsXML)
        Linha.Item("NCM_SH") = Node.InnerText

        Linha.Item("GrupoF") = "999"
        Constructor.GetUpdateCommand()
        Ado.Update(rs)
        ' Writing the stored code back to the grid lets Procura_Produto load the product for this
        ' row.
        grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodigoProduto").Value = Linha.Item("CodigoProduto")
        Procura_Produto()

    End Sub

    ''' <summary>
    ''' Uses the same guard and item search as Auto_Cadastro_Produto. Instead of saving, it opens
    ''' the product form prefilled so the user completes and saves the record there.
    ''' </summary>
    Private Sub Auto_PreCadastro_Produto(ByVal varArquivoXML As String)
        'Carrega o XML
        If grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodigoProduto").FormattedValue <> "" Or _
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("Descricao").FormattedValue = "" Then

            Exit Sub
        End If

        Dim DocXML As New XmlDocument
        Dim NsXML As New XmlNamespaceManager(DocXML.NameTable)
        NsXML.AddNamespace("nfe", "http://www.portalfiscal.inf.br/nfe")

        Try
            DocXML.Load(varArquivoXML)
        Catch ex As Exception
            MsgBox("Não foi possível abrir o arquivo no formato XML de nota fiscal eletrônica." + vbCrLf + _
                   "Solicite outro arquivo.", vbInformation + vbOKOnly, "Aviso")
            Exit Sub
        End Try
        Dim Node As XmlNode
        Dim varRaiz As String

        'Acha o caminho
        varRaiz = "nfe:nfeProc/"
        Node = DocXML.SelectSingleNode(varRaiz + "nfe:NFe/nfe:infNFe/nfe:ide", NsXML)
        If Node Is Nothing Then
            varRaiz = ""
            Node = DocXML.SelectSingleNode("nfe:NFe/nfe:infNFe/nfe:ide", NsXML)
        End If

        If Node Is Nothing Then
            MsgBox("XML não reconhecido como Nota Fiscal Eletronica.", vbInformation + vbOKOnly, "Aviso")
            Exit Sub
        End If

        Dim varCodigoProd As String
        Dim varDescr As String
        Dim varItem As Integer

        varCodigoProd = grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodigoFornecedor").Value
        varDescr = grdProd.Rows(grdProd.CurrentRow.Index).Cells("Descricao").Value
        varItem = 1
        Do While True
            Node = DocXML.SelectSingleNode(varRaiz + "nfe:NFe/nfe:infNFe/nfe:det[" & varItem & "]/nfe:prod/nfe:xProd", NsXML)
            If Node Is Nothing Then
                MsgBox("Não foi possível fazer o auto cadastro do produto.", vbInformation + vbOKOnly, "Aviso")
                Exit Sub
            End If
            LblStatus.Text = Node.InnerText
            Application.DoEvents()
            If varDescr = Node.InnerText Then
                Node = DocXML.SelectSingleNode(varRaiz + "nfe:NFe/nfe:infNFe/nfe:det[" & varItem & "]/nfe:prod/nfe:cProd", NsXML)
                If varCodigoProd = Node.InnerText Then
                    Exit Do
                End If
            End If
            varItem += 1
        Loop

        ' cmdNew is clicked before any field is set, so the prefilled values land on a blank new
        ' record.
        f_Produtos.Show()
        f_Produtos.cmdNew.PerformClick()
        f_Produtos.txtDescricao.Text = varDescr
        f_Produtos.cboUnidade.Text = "UN"
        Node = DocXML.SelectSingleNode(varRaiz + "nfe:NFe/nfe:infNFe/nfe:det[" & varItem & "]/nfe:prod/nfe:cEAN", NsXML)
        If Node.InnerText <> "" Then
            ' Here the barcode is added as plain text in a new barcode grid row, without the pipe
            ' wrapping used when saving directly.
            f_Produtos.grdCodigoBarras.Rows.Add(Node.InnerText)
        End If

        Node = DocXML.SelectSingleNode(varRaiz + "nfe:NFe/nfe:infNFe/nfe:det[" & varItem & "]/nfe:prod/nfe:NCM", NsXML)
        f_Produtos.txtNCM.Text = Node.InnerText
        ' After the NCM text is set, the product form's own lookup runs.
        f_Produtos.Procura_NCM()

    End Sub

    Private Sub cmdVoltarS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdVoltarS.Click
        tab1.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Splits txtDespesasS and txtDescontos across product rows in proportion to each row's Total.
    ''' Calcula_Total runs first so lblTotalProdutos holds the current sum used as the divisor.
    ''' </summary>
    Private Sub cmdCalcS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCalcS.Click
        Dim varLin As Integer
        Calcula_Total(True)


        ' Non-numeric inputs are reset to zero in comma-decimal form, so the CDbl calls below do
        ' not fail.
        If IsNumeric(txtDespesasS.Text) = False Then
            txtDespesasS.Text = "0,00"
        End If

        If IsNumeric(txtDescontos.Text) = False Then
            txtDescontos.Text = "0,00"
        End If

        Dim varPercDes As Double
        Dim varDespesas As Double
        Dim varPercDes2 As Double
        Dim varDescontos As Double

        varPercDes = CDbl(txtDespesasS.Text) / CDbl(lblTotalProdutos.Text)
        varDespesas = CDbl(txtDespesasS.Text)

        varPercDes2 = CDbl(txtDescontos.Text) / CDbl(lblTotalProdutos.Text)
        varDescontos = CDbl(txtDescontos.Text)

        For varLin = 0 To grdProd.RowCount - 1
            If IsNumeric(grdProd.Rows(varLin).Cells("Quantidade").FormattedValue.ToString) And IsNumeric(grdProd.Rows(varLin).Cells("Total").FormattedValue.ToString) Then
                Dim varValorApu As Double
                Dim varValorDesp As Double

                ' Each share is rounded to cents. For example, an expense of 10,00 over three rows
                ' of 10,00 gives 3,33 each, which leaves 0,01 unassigned.
                varValorApu = CDbl(Format(CDbl(grdProd.Rows(varLin).Cells("Total").FormattedValue.ToString) * varPercDes, "0.00"))
                ' When chkDespesaS is checked, the share goes only to DespesaCC. Otherwise it goes
                ' to Despesa, and DespesaCC is cleared.
                If chkDespesaS.Checked = True Then
                    grdProd.Rows(varLin).Cells("DespesaCC").Value = varValorApu
                Else
                    grdProd.Rows(varLin).Cells("Despesa").Value = varValorApu
                    grdProd.Rows(varLin).Cells("DespesaCC").Value = ""
                End If

                ' varDespesas and varDescontos end up holding the rounding remainder, which is
                ' total minus the sum of the rounded shares.
                varDespesas -= varValorApu

                varValorDesp = CDbl(Format(CDbl(grdProd.Rows(varLin).Cells("Total").FormattedValue.ToString) * varPercDes2, "0.00"))
                grdProd.Rows(varLin).Cells("Desconto").Value = varValorDesp
                varDescontos -= varValorDesp

            End If
        Next
        ' Only a positive remainder is added, and only to the first eligible row, so in the
        ' example the first row becomes 3,34.
        If varDespesas * 1 > 0 Then
            For varLin = 0 To grdProd.RowCount - 1
                If IsNumeric(grdProd.Rows(varLin).Cells("Quantidade").FormattedValue.ToString) And IsNumeric(grdProd.Rows(varLin).Cells("Total").FormattedValue.ToString) Then
                    If chkDespesaS.Checked = True Then
                        grdProd.Rows(varLin).Cells("DespesaCC").Value += varDespesas
                    Else
                        grdProd.Rows(varLin).Cells("Despesa").Value += varDespesas
                    End If
                    Exit For
                End If
            Next
        End If

        If varDescontos * 1 > 0 Then
            For varLin = 0 To grdProd.RowCount - 1
                If IsNumeric(grdProd.Rows(varLin).Cells("Quantidade").FormattedValue.ToString) And IsNumeric(grdProd.Rows(varLin).Cells("Total").FormattedValue.ToString) Then
                    grdProd.Rows(varLin).Cells("Desconto").Value += varDescontos

                    Exit For
                End If
            Next
        End If

        ' Totals are recomputed so that the new per-row values reach the form's total labels.
        Calcula_Total(True)
        tab1.SelectedIndex = 0
    End Sub

    Private Sub txtDespesasS_LostFocus(sender As Object, e As System.EventArgs) Handles txtDespesasS.LostFocus
        If IsNumeric(sender.Text) Then
            ' On leaving the field, a numeric entry is rewritten in money format by
            ' AFuncoes.FormatMoeda.
            sender.Text = AFuncoes.FormatMoeda(sender.Text, "")
        End If
    End Sub

    Private Sub txtDespesasS_TextChanged(sender As Object, e As System.EventArgs) Handles txtDespesasS.TextChanged
        Dim mText As TextBox
        mText = sender
        AFuncoes.TextBoxMoeda(mText)
        sender = mText
    End Sub


    Private Sub txtNotaFiscal_LostFocus(sender As Object, e As System.EventArgs) Handles txtNotaFiscal.LostFocus
        ' Runs Procura_NF_Ja_Gravada with True every time the invoice number field loses focus.
        Procura_NF_Ja_Gravada(True)

    End Sub

    Private Sub cmdCadAuto_Click(sender As Object, e As System.EventArgs) Handles cmdCadAuto.Click
        ' ofd1.FileName is the XML last chosen in the open-file dialog, and the product is taken
        ' from the grid's current row.
        Auto_Cadastro_Produto(ofd1.FileName)
    End Sub

    Private Sub cmdTXT_Click(sender As Object, e As System.EventArgs) Handles cmdTXT.Click
        ' Unlocks the tax columns for typing, and Pinta_GrdEdt then colours every column that is
        ' now editable.
        grdProd.Columns("CFOP").ReadOnly = False
        grdProd.Columns("CST_ICMS").ReadOnly = False
        grdProd.Columns("ValorICMSST").ReadOnly = False

        grdProd.Columns("CST_PIS").ReadOnly = False
        grdProd.Columns("ValorIPI").ReadOnly = False
        grdProd.Columns("ValorPIS").ReadOnly = False
        grdProd.Columns("ValorCofins").ReadOnly = False
        grdProd.Columns("ValorICMSNormal").ReadOnly = False
        grdProd.Columns("PercICMSNormal").ReadOnly = False

        tab1.SelectedIndex = 0
        Me.Pinta_GrdEdt()
        MsgBox("Edição manual dos campos : " + vbCrLf + _
               " - CFOP" + vbCrLf + _
               " - CST do ICMS" + vbCrLf + _
               " - valor de ICMS Substituição " + vbCrLf + _
               " - valor de IPI." + vbCrLf + _
               " - CST do PIS/Cofins.", vbInformation + vbOKOnly, "Aviso")

    End Sub

    Private Sub cmdDataEntrada_ValueChanged(sender As Object, e As System.EventArgs) Handles cmdDataEntrada.ValueChanged
        ' The yyyyMM strings have a fixed width, so comparing them as text orders them by month.
        ' Any date in an earlier month is reset to day 01 of the current month.
        If Format(cmdDataEntrada.Value, "yyyyMM") < Format(Date.Now, "yyyyMM") Then
            ' The string is built day-first as "01/MM/yyyy" and read by CDate using the current
            ' culture.
            cmdDataEntrada.Value = CDate("01/" & Format(Date.Now, "MM/yyyy"))
            MsgBox("Não é permitido mês de recebimento diferente do mês corrente.", vbInformation + vbOKOnly, "Aviso")

        End If
    End Sub

    ''' <summary>
    ''' Tints every non-read-only column. It does not reset the colour of columns that are
    ''' read-only.
    ''' </summary>
    Sub Pinta_GrdEdt()
        For Each c As DataGridViewColumn In grdProd.Columns
            If c.ReadOnly = False Then
                c.DefaultCellStyle.BackColor = Color.FromArgb(241, 254, 252)
            End If
        Next
    End Sub

    Private Sub picIcone_Click(sender As Object, e As System.EventArgs) Handles picIcone.Click


    End Sub

    Private Sub cmdCalcICMS_Click(sender As Object, e As System.EventArgs) Handles cmdCalcICMS.Click
        ' When the supplier's state in lblUF equals the company's state, there is no difference to
        ' compute, and the user is told so.
        If lblUF.Text = BancoDados.varVG_Empresa.UF Then
            MsgBox("Fornecedor estadual, não deve calcular diferença de ICMS.", vbInformation + vbOKOnly, "Aviso")
            Exit Sub
        End If
        Calcula_DifICMS()
    End Sub

    ''' <summary>
    ''' Fills DiferencaICMS for eligible rows from their CST and ICMS values. Calcula_Total then
    ''' refreshes the totals.
    ''' </summary>
    Private Sub Calcula_DifICMS()
        If lblUF.Text = BancoDados.varVG_Empresa.UF Then
            Exit Sub
        End If
        ' Setting Checked raises chkDifEstatual_CheckedChanged when the box was unchecked, and
        ' that handler calls this method again.
        chkDifEstatual.Checked = True
        chkDifEstatual.Visible = True

        For varLin = 0 To grdProd.RowCount - 1
            If IsNumeric(grdProd.Rows(varLin).Cells("Quantidade").FormattedValue.ToString) And IsNumeric(grdProd.Rows(varLin).Cells("Total").FormattedValue.ToString) Then

                Dim varCST As String
                ' Rows whose registered product CST ends in "60" are skipped and keep their
                ' current DiferencaICMS.
                varCST = AFuncoes.RigthPN(grdProd.Rows(varLin).Cells("CSTCadProd").FormattedValue.ToString, 2)

                If varCST = "60" Then
                    Continue For
                End If

                ' For a three-character CST_ICMS ending in "00", the difference is the base times
                ' 17.5 minus the row rate, divided by 100. For example, rate 12 and base 200,00
                ' give 200 × 5.5 / 100 = 11,00.
                If Len(grdProd.Rows(varLin).Cells("CST_ICMS").FormattedValue.ToString) = 3 And AFuncoes.RigthPN(grdProd.Rows(varLin).Cells("CST_ICMS").FormattedValue.ToString, 2) = "00" Then

                    Dim varICMS As Double = CDbl(grdProd.Rows(varLin).Cells("PercICMSNormal").FormattedValue.ToString) * 1

                    Dim varDi As Double = 17.5 - varICMS

                    ' A missing or non-numeric base falls back to the row Total before the formula
                    ' uses it.
                    If IsNumeric(grdProd.Rows(varLin).Cells("BaseICMSNormal").FormattedValue) = False Then
                        grdProd.Rows(varLin).Cells("BaseICMSNormal").Value = grdProd.Rows(varLin).Cells("Total").FormattedValue.ToString
                    End If
                    grdProd.Rows(varLin).Cells("DiferencaICMS").Value = Format(grdProd.Rows(varLin).Cells("BaseICMSNormal").FormattedValue * 1 * varDi / 100, "0.00")
                End If
                ' For a CST ending in "20", the difference is Total × 0.175 minus ValorICMSNormal.
                ' For example, Total 100,00 with ValorICMSNormal 7,00 gives 10,50.
                If Len(grdProd.Rows(varLin).Cells("CST_ICMS").FormattedValue.ToString) = 3 And AFuncoes.RigthPN(grdProd.Rows(varLin).Cells("CST_ICMS").FormattedValue.ToString, 2) = "20" Then

                    Dim varICMS As Double = CDbl(grdProd.Rows(varLin).Cells("PercICMSNormal").FormattedValue.ToString) * 1

                    Dim varDi As Double = 17.5 / 100
                    Dim varBaseNormal As Double = grdProd.Rows(varLin).Cells("ValorICMSNormal").FormattedValue * 1
                    grdProd.Rows(varLin).Cells("DiferencaICMS").Value = Format((grdProd.Rows(varLin).Cells("Total").FormattedValue * 1 * varDi) - (varBaseNormal), "0.00")
                End If
            End If
        Next


        Calcula_Total(True)
        tab1.SelectedIndex = 0

    End Sub

    Private Sub cmdVencimentos_Click(sender As Object, e As System.EventArgs) Handles cmdVencimentos.Click
        ' Page 3 acts as a toggle. Each time it is opened, the account code, its description and
        ' the payment type are overwritten with fixed defaults.
        If tab1.SelectedIndex = 3 Then
            tab1.SelectedIndex = 0
        Else
            tab1.SelectedIndex = 3
            txtPContas.Text = "003.01.01"
            lblPlanoContas.Text = "Compra de Mercadorias"
            cboTipo.Text = "Boletos"
        End If

    End Sub

    Private Sub chkDifEstatual_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkDifEstatual.CheckedChanged

        ' Unchecking clears DiferencaICMS on every eligible row and recomputes totals. Checking
        ' runs the calculation again.
        If chkDifEstatual.Checked = False Then
            For varLin = 0 To grdProd.RowCount - 1
                If IsNumeric(grdProd.Rows(varLin).Cells("Quantidade").FormattedValue.ToString) And IsNumeric(grdProd.Rows(varLin).Cells("Total").FormattedValue.ToString) Then
                    grdProd.Rows(varLin).Cells("DiferencaICMS").Value = ""
                End If
            Next
            Calcula_Total(True)

        Else
            Calcula_DifICMS()

        End If
    End Sub

    Private Sub btnMeuXML_Click(sender As Object, e As System.EventArgs) Handles btnMeuXML.Click
        ' Passes the fixed address to Process.Start.
        Process.Start("www.MeuXML.com")
    End Sub

    Private Sub grdProd_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdProd.CellContentClick

    End Sub
End Class
