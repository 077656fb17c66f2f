' Saves the product form to the produtos table and fills the fiscal and grade pickers whose texts
' that save parses. Grava_Registro checks the required fields, loads the row matching lblID
' through a MySqlDataAdapter paired with a MySqlCommandBuilder, copies the form controls into it
' and writes it back with one Update. Along the way it may save subproducts, add a price-history
' row and, for new products, record a zero stock movement. Carrega_CSTs and the Carrega_Grade*
' loaders build combo entries such as "code - description" or "description, 200 spaces, ◘, code",
' and later steps cut the codes back out of those texts. Carrega_GradeItens reads the grade and
' attribute already chosen, so it depends on the two loaders before it. Grava_GradeProdutos
' replaces the product's subprodutos rows with one per filled row of grdGrade, and
' Procura_GradeProdutos reads them back into that grid.
Partial Public Class f_Produtos
    Inherits System.Windows.Forms.Form


    Private Function Grava_Registro(Optional varSvrBridge As Boolean = False) As Boolean

        ' The result stays False on each validation exit. True is returned only after the row and
        ' its side records have been written; exceptions from the database calls propagate to the
        ' caller.
        Grava_Registro = False

        If Me.txtCodigo.Text = "" Then
            MsgBox("É necessário digitar um código para o produto.", vbInformation, "Aviso")
            cmdNew.Select()
            Exit Function
        End If

        If Me.txtDescricao.Text = "" Then
            MsgBox("É necessário digitar uma descrição do produto.", vbInformation, "Aviso")
            txtDescricao.Select()
            Exit Function
        End If

        ' NCM is required only when this configuration entry reads "1" and the product is active,
        ' so inactive products can still be saved without one.
        If Config_VeltaTia("NFCompras-Fiscal", "1", False, False, "*", "") = "1" Then
            If Me.lblNCM.Text = "" And Me.chkAtivo.Checked = True Then
                MsgBox("É necessário selecionar um NCM para este produto.", vbInformation, "Aviso")
                Exit Function
            End If
        End If

        If Not IsNumeric(txtPrecoVenda.Text) Then
            ' The textbox is reset as well as the column, so the numeric comparison with
            ' varPrecoAnterior further down always gets a number.
            txtPrecoVenda.Text = "0,00"
        End If

        Dim sql As String = "Select * from produtos Where CodigoProduto = @CodigoProduto;"
        Dim ADOTabela As New MySql.Data.MySqlClient.MySqlDataAdapter(sql, ADOCom)
        ' The lookup is by lblID, not by txtCodigo. When no row matches, the else branch builds a
        ' new row and marks NovoRegistro, which later triggers the key and stock-movement steps.
        ADOTabela.SelectCommand.Parameters.AddWithValue("@CodigoProduto", lblID.Text)
        Dim ADOTabela_DT As New DataTable
        ' The builder gives the adapter the insert and update commands that ADOTabela.Update uses.
        ' Update picks between them from the row's state, so one path serves both new and existing
        ' products.
        Dim CB As New MySql.Data.MySqlClient.MySqlCommandBuilder(ADOTabela)
        ADOTabela.Fill(ADOTabela_DT)
        Dim NovoRegistro As Boolean = False
        Dim varAleatorio As New Random
        ' The key is a timestamp plus the millisecond and a random number, both unpadded. For
        ' example, millisecond 7 with random 42 appends "742", the same as millisecond 74 with
        ' random 2.
        Dim Id_Chave As String = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Date.Now.Millisecond & varAleatorio.Next(0, 999)
        Dim linha As DataRow

        If ADOTabela_DT.Rows.Count > 0 Then
            linha = ADOTabela_DT.Rows(0)
        Else
            linha = ADOTabela_DT.NewRow
            ADOTabela_DT.Rows.Add(linha)

            linha("Cabin_Usu") = f_Principal.lblUsuarioCod.Text & " - " & f_Principal.lblUsuarioNome.Text
            linha("Id_Chave") = Id_Chave
            linha("CodigoProduto") = txtCodigo.Text
            NovoRegistro = True
        End If


        ' A generated code replaces the typed one after the new row exists but before Update, so
        ' the saved row carries it. For example, "42" is formatted as "000042".
        If txtCodigo.BackColor = Color.LightGoldenrodYellow Then
            txtCodigo.Text = Proximo_Codigo("produtos", "codigoproduto", "", False)
            txtCodigo.Text = Format((txtCodigo.Text * 1), "000000")
            linha("CodigoProduto") = txtCodigo.Text
        End If


        Dim varCodigoBarras As String = ""
        ' Each non-empty barcode is wrapped in its own bars, so "123" and "456" become
        ' "|123||456|". With no barcodes the column holds "".
        For n = 0 To grdCodigoBarras.Rows.Count - 1
            If grdCodigoBarras.Rows(n).Cells("CodigoBarras").FormattedValue.ToString <> "" Then
                varCodigoBarras = varCodigoBarras & "|" & grdCodigoBarras.Rows(n).Cells("CodigoBarras").FormattedValue.ToString & "|"
            End If
        Next
        ' Ativo is stored as 1 or 0, the values the product lists filter on.
        linha("Ativo") = Me.chkAtivo.Checked * -1
        linha("DiscriminarItens") = 0
        linha("CodigoBarras") = varCodigoBarras
        linha("Descricao") = Me.txtDescricao.Text
        linha("UReferencia") = Me.txtReferencia.Text
        linha("Unidade") = Me.cboUnidade.Text
        linha("PrecoVenda") = Me.txtPrecoVenda.Text
        linha("Grupo") = Me.txtGrupoInterno.Text
        If Me.lblFabricante.Text <> "" Then
            linha("GrupoM") = Me.txtFabricante.Text
        Else
            linha("GrupoM") = ""
        End If


        If IsNumeric(Me.txtMargem.Text) Then
            linha("Margem") = Me.txtMargem.Text
        Else
            linha("Margem") = DBNull.Value
        End If

        If IsNumeric(Me.txtComissao.Text) Then
            linha("Comissao") = Me.txtComissao.Text
        Else
            linha("Comissao") = DBNull.Value
        End If

        linha("GrupoF") = Me.txtGrupoFiscal.Text
        If Me.lblNCM.Text <> "" Then
            linha("NCM_SH") = Me.txtNCM.Text
        Else
            linha("NCM_SH") = ""
        End If

        linha("CEST") = Me.txtCEST.Text


        ' A blank lblGrupoFiscal means the product is taxed individually from the combos on this
        ' form. Otherwise only TipoItem and the PIS CST are copied, and only when a choice is
        ' selected, leaving the other tax columns as the row already had them.
        linha("TributacaoIndividual") = "0"

        If Me.lblGrupoFiscal.Text = "" Then
            linha("TipoItem") = LeftPN(Me.cboTipoItem.Text, 2)
            linha("TributacaoIndividual") = "1"
            linha("ICMS_O") = LeftPN(Me.cboOrigem.Text, 1)
            linha("ICMS_ST") = Trim(LeftPN(Me.cboST.Text, 3))
            ' Non-numeric entries are written back as "0,00", so the form shows the value that is
            ' saved.
            If Not IsNumeric(Me.txtICMSBase.Text) Then txtICMSBase.Text = "0,00"
            linha("ICMS_Base") = Me.txtICMSBase.Text
            If Not IsNumeric(Me.txtICMSPerc.Text) Then txtICMSPerc.Text = "0,00"
            linha("ICMS_Aliquota") = Me.txtICMSPerc.Text
            linha("CST_PISs") = Trim(LeftPN(Me.cboPIS_S.Text, 3))
            If IsNumeric(Me.txtMVA.Text) Then
                linha("MVA") = Me.txtMVA.Text
            End If
            ' The ICMS percentage is copied to TributacaoST only for CST 10 or 201, the
            ' substitution codes that Carrega_CSTs offers under each regime.
            If linha("ICMS_ST") = "10" Or linha("ICMS_ST") = "201" Then
                linha("TributacaoST") = Me.txtICMSPerc.Text
            End If
        Else
            If Me.cboTipoItem.SelectedIndex <> -1 Then
                linha("TipoItem") = LeftPN(Me.cboTipoItem.Text, 2)
            End If
            If Me.cboPIS_S.SelectedIndex <> -1 Then
                linha("CST_PISs") = Trim(LeftPN(Me.cboPIS_S.Text, 3))
            End If


        End If

        If linha("TipoItem").ToString = "05" Then
            ' A checked box is True, which VB treats as -1, so multiplying by -1 stores 1;
            ' unchecked stores 0. Grava_SubProdutos runs before this row's Update.
            linha("DiscriminarItens") = Me.chkDiscriminarItens.Checked * -1
            Grava_SubProdutos()
        End If

        If linha("TipoItem").ToString = "11" Then
            ' The text after "◘" is taken, up to 10 characters. If "◘" is absent, InStr returns 0
            ' and Mid starts at the first character. With grade "G01", attribute "A2" and item
            ' "M", CodigoGrade becomes "G01.A2.M".
            Dim varGrade As String = Mid(Me.cboGrade.Text, InStr(Me.cboGrade.Text, "◘") + 1, 10)
            Dim varAtributo As String = Mid(Me.cboAtributo.Text, InStr(Me.cboAtributo.Text, "◘") + 1, 10)
            linha("CodigoGrade") = varGrade & "." & varAtributo & "." & Me.cboItem.Text

            Dim varSufixo As String = " - " & Me.cboItem.Text
            ' The InStr check keeps repeated saves from appending " - M" more than once.
            If InStr(txtDescricao.Text, varSufixo) = 0 Then
                txtDescricao.Text &= varSufixo
            End If

            linha("Descricao") = txtDescricao.Text


        End If

        If Me.txtCNAE.Text <> "" Then
            linha("CNAE") = Me.txtCNAE.Text
        Else
            linha("CNAE") = ""
        End If


        If Me.txtCodigoServico.Text <> "" Then
            linha("CodigoServico") = Me.txtCodigoServico.Text
        Else
            linha("CodigoServico") = ""
        End If

        ' The promotion dates are stored only together with a numeric promotion price. An
        ' unchecked end date stores null, and a non-numeric price clears all three columns.
        If IsNumeric(Me.txtPromocao.Text) Then
            linha("PrecoPromocao") = Me.txtPromocao.Text
            linha("DataEntradaPromocao") = Me.cmdDataINI.Value
            If Me.cmdDataFim.Checked = True Then
                linha("DataFimPromocao") = Me.cmdDataFim.Value
            Else
                linha("DataFimPromocao") = DBNull.Value
            End If
        Else
            linha("PrecoPromocao") = DBNull.Value
            linha("DataEntradaPromocao") = DBNull.Value
            linha("DataFimPromocao") = DBNull.Value
        End If

        ' When this option is not checked, WebPrecoVenda keeps whatever value the row already had.
        If optWebPVendaSC.Checked Then
            linha("WebPrecoVenda") = "-1"
        End If

        If chkNaWeb.Checked = True Then
            linha("NaWeb") = "1"
        Else
            linha("NaWeb") = "0"
        End If

        If IsNumeric(txtL.Text) Then
            linha("DimensaoL") = txtL.Text
        End If

        If IsNumeric(txtA.Text) Then
            linha("DimensaoA") = txtA.Text
        End If

        If IsNumeric(txtP.Text) Then
            linha("DimensaoP") = txtP.Text
        End If

        If IsNumeric(txtPeso.Text) Then
            linha("PesoBruto") = txtPeso.Text
        End If


        linha("observacao") = Me.txtObservacao.Text

        ' Multiplying by 1 makes this a numeric comparison, so "10" and "10,00" count as equal. A
        ' change records the old price on the product and also fills a produtos_precos row, found
        ' by a key from GeraBigKey, through vgADOComLoc.
        If (varPrecoAnterior * 1) <> (txtPrecoVenda.Text * 1) Then
            linha("Data_Alteracao_PrecoVenda") = Format(Date.Now, "yyyy-MM-dd")
            linha("PrecoVendaAnterior") = varPrecoAnterior
            Dim varBk As String = GeraBigKey(vgNTerminal)
            Dim rowLoc As DataRow = vgADOComLoc.FindRow("produtos_precos", "BigKey = '" & varBk & "'")
            rowLoc("CodigoLoja") = vgEmpresaCodigo
            rowLoc("OrigemAlteracao") = "Cadastro Produtos"
            rowLoc("BigKey") = varBk
            rowLoc("CodigoProduto") = txtCodigo.Text
            rowLoc("DataAlteracao") = Date.Now
            rowLoc("PrecoAnterior") = linha("PrecoVendaAnterior")
            rowLoc("PrecoVenda") = linha("PrecoVenda")
            vgADOComLoc.UpdateRow()
        End If

        ' Minimum stock goes to a per-store column, such as "EstMinimo_01" for store "01".
        ' Negative or non-numeric input stores null.
        If IsNumeric(txtMinimo.Text) Then
            If (txtMinimo.Text * 1) >= 0 Then
                linha("EstMinimo_" & varVG_Empresa.CodigoLoja) = Me.txtMinimo.Text
            Else
                linha("EstMinimo_" & varVG_Empresa.CodigoLoja) = DBNull.Value
            End If
        Else
            linha("EstMinimo_" & varVG_Empresa.CodigoLoja) = DBNull.Value
        End If

        CB.GetUpdateCommand()
        ADOTabela.Update(ADOTabela_DT)

        ' Both steps need the product row to be written first. BD_Id_Chave receives the Id_Chave
        ' generated above, and its result names the zero-quantity "Cad-" stock movement, which is
        ' logged only outside the bridge path.
        If NovoRegistro Then
            Dim varKey As String
            If varSvrBridge Then
                varKey = BD_Id_ChaveSvrBridge("Produtos", Id_Chave)
            Else
                varKey = BD_Id_Chave("Produtos", Id_Chave)
                Produtos_MovEstoque("Cad-" & varKey, Format(Now.Date, "yyyyMMdd"), varVG_Empresa.CodigoLoja, txtCodigo.Text, 0, "E", "CadProduto", "Cadastro do Produto", 0)
            End If
        End If

        ' ADOComBridge is closed only when the caller asked for the bridge path.
        If varSvrBridge Then
            ADOComBridge.Close()
        End If

        Return True

    End Function


    Private Sub Carrega_CSTs()
        Me.cboST.Items.Clear()

        ' CRT "1" selects the three-digit CST list; any other value selects the two-digit list.
        ' Grava_Registro parses the code back out of the chosen text.
        If varVG_Empresa.CRT = "1" Then
            Me.cboST.Items.Add("101 - Tributada com permissão de crédito")
            Me.cboST.Items.Add("102 - Tributada sem permissão de crédito")
            Me.cboST.Items.Add("103 - Isenção do ICMS para faixa de receita bruta")
            Me.cboST.Items.Add("201 - Tributada em substituição com permissão de crédito")
            Me.cboST.Items.Add("202 - Tributada em substituição sem permissão de crédito")
            Me.cboST.Items.Add("203 - Isenção de substituição para faixa de receita bruta")
            Me.cboST.Items.Add("300 - Imune")
            Me.cboST.Items.Add("400 - Não tributada")
            Me.cboST.Items.Add("500 - ICMS cobrado anteriormente por substituição")
            Me.cboST.Items.Add("900 - Outros")
        Else
            Me.cboST.Items.Add("00 - Tributada integralmente")
            Me.cboST.Items.Add("10 - Substituição modo Produção")
            Me.cboST.Items.Add("20 - Com redução da base de cálculo")
            Me.cboST.Items.Add("40 - Isenta")
            Me.cboST.Items.Add("41 - Não tributada")
            Me.cboST.Items.Add("60 - Substituição Tributária")
            Me.cboST.Items.Add("90 - Outros")
        End If


        Me.cboPIS_S.Items.Clear()
        ' Codigo is compared as text, so '50' is a string bound, not a number. Each entry reads
        ' "Codigo - Descricao".
        Dim sqlPIS As String = "Select * from sped_piscofins Where TipoPC = 'P' and Codigo < '50' Order by Codigo;"
        Dim ADOTabelaPIS As New MySql.Data.MySqlClient.MySqlDataAdapter(sqlPIS, ADOCom)
        Dim ADOTabelaPIS_DT As New DataTable
        ADOTabelaPIS.Fill(ADOTabelaPIS_DT)
        For i = 0 To ADOTabelaPIS_DT.Rows.Count - 1
            Me.cboPIS_S.Items.Add(ADOTabelaPIS_DT.Rows(i)("Codigo").ToString & " - " & ADOTabelaPIS_DT.Rows(i)("Descricao").ToString)
        Next

    End Sub

    Private Sub Carrega_Grades()
        Me.cboGrade.Items.Clear()

        ' Grouping by CodigoGrade gives one combo entry per grade. The code after "◘" is what
        ' Grava_Registro and the other loaders extract.
        Dim sql As String = "Select * from grades Group by CodigoGrade;"
        Dim ADOTabela As New MySql.Data.MySqlClient.MySqlDataAdapter(sql, ADOCom)
        Dim ADOTabela_DT As New DataTable
        ADOTabela.Fill(ADOTabela_DT)

        For n = 0 To ADOTabela_DT.Rows.Count - 1
            cboGrade.Items.Add(ADOTabela_DT.Rows(n)("DescricaoGrade").ToString & Space(200) & "◘" & ADOTabela_DT.Rows(n)("CodigoGrade").ToString)
        Next
    End Sub

    ''' <summary>
    ''' The first entry containing varNome is selected, even as a substring. When nothing matches,
    ''' the current selection is left as it was.
    ''' </summary>
    Private Sub Procura_Grade(varNome As String)
        For n = 0 To cboGrade.Items.Count - 1
            If cboGrade.Items(n).ToString = "" Then Continue For
            If InStr(cboGrade.Items(n).ToString, varNome) <> 0 Then
                cboGrade.SelectedIndex = n
                Exit For
            End If
        Next
    End Sub

    Private Sub Carrega_GradeAtributos()
        Dim varCodigo As String = Mid(Me.cboGrade.Text, InStr(Me.cboGrade.Text, "◘") + 1, 10)
        Dim sql As String = "Select * from grades where CodigoGrade = @CodigoGrade Group by CodigoAtributo;"
        Dim ADOTabela As New MySql.Data.MySqlClient.MySqlDataAdapter(sql, ADOCom)
        ADOTabela.SelectCommand.Parameters.AddWithValue("@CodigoGrade", varCodigo)
        Dim ADOTabela_DT As New DataTable
        ADOTabela.Fill(ADOTabela_DT)

        cboAtributo.Items.Clear()

        For n = 0 To ADOTabela_DT.Rows.Count - 1
            Me.cboAtributo.Items.Add(ADOTabela_DT.Rows(n)("DescricaoAtributo").ToString & Space(200) & "◘" & ADOTabela_DT.Rows(n)("CodigoAtributo").ToString)
            ' Setting the index inside the loop always leaves the first entry selected, because
            ' each pass sets it to 0 again. With no rows the combo stays empty and nothing is
            ' selected.
            cboAtributo.SelectedIndex = 0
        Next
    End Sub

    Private Sub Carrega_GradeItens()
        Dim varCodigo As String = Mid(Me.cboGrade.Text, InStr(Me.cboGrade.Text, "◘") + 1, 10)
        Dim varCodigoAtributo As String = Mid(Me.cboAtributo.Text, InStr(Me.cboAtributo.Text, "◘") + 1, 10)

        Dim sql As String = "Select * from grades where CodigoGrade = @CodigoGrade and CodigoAtributo = @CodigoAtributo;"
        Dim ADOTabela As New MySql.Data.MySqlClient.MySqlDataAdapter(sql, ADOCom)
        ADOTabela.SelectCommand.Parameters.AddWithValue("@CodigoGrade", varCodigo)
        ADOTabela.SelectCommand.Parameters.AddWithValue("@CodigoAtributo", varCodigoAtributo)
        Dim ADOTabela_DT As New DataTable
        ADOTabela.Fill(ADOTabela_DT)

        Me.cboItem.Items.Clear()

        For n = 0 To ADOTabela_DT.Rows.Count - 1
            Me.cboItem.Items.Add(ADOTabela_DT.Rows(n)("Item").ToString)
            ' As with attributes, the first item ends up selected, and an empty result leaves no
            ' selection.
            cboItem.SelectedIndex = 0
        Next
    End Sub

    Private Sub Procura_GradeProdutos()
        For n = 0 To grdGrade.Rows.Count - 1
            ' One query runs per grid row. Only the first matching subproduct fills the row;
            ' because of the left join, a component missing from produtos leaves its description
            ' null.
            Dim varCodGrade As String = grdGrade.Rows(n).Cells("CodigoGrade").FormattedValue
            Dim sqlG As String = "Select subprodutos.CodigoComponente, produtos.descricao "
            sqlG &= "from subprodutos left join produtos on produtos.codigoproduto = subprodutos.codigocomponente  "
            sqlG &= " where subprodutos.CodigoProduto = @CodigoProduto and subprodutos.CodigoGrade = @CodigoGrade "
            Dim ADOTabelaG As New MySql.Data.MySqlClient.MySqlDataAdapter(sqlG, ADOCom)
            ADOTabelaG.SelectCommand.Parameters.AddWithValue("@CodigoProduto", txtCodigo.Text)
            ADOTabelaG.SelectCommand.Parameters.AddWithValue("@CodigoGrade", varCodGrade)
            Dim ADOTabelaG_DT As New DataTable
            ADOTabelaG.Fill(ADOTabelaG_DT)
            If ADOTabelaG_DT.Rows.Count > 0 Then
                grdGrade.Rows(n).Cells("GradeCodProd").Value = ADOTabelaG_DT.Rows(0)("CodigoComponente")
                grdGrade.Rows(n).Cells("gradeDescricao").Value = ADOTabelaG_DT.Rows(0)("Descricao")
            End If
        Next
    End Sub

    Private Sub Procura_ProdutoGrade()

    End Sub

    Private Sub Grava_GradeProdutos()
        ' Every subprodutos row for this product is deleted first, so after the loop the table
        ' matches the filled rows of grdGrade.
        Comando_SQL("Delete from subprodutos where CodigoProduto = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtCodigo.Text) & "'", False)
        ' One Random serves the whole loop, so successive keys come from one sequence rather than
        ' from new instances that could share a time-based seed.
        Dim varAleatorio As New Random

        For n = 0 To grdGrade.Rows.Count - 1
            If grdGrade.Rows(n).Cells("GradeCodProd").FormattedValue.ToString <> "" Then
                ' This query serves for its schema. When no row carries this key the table comes
                ' back empty, and the else branch builds a fresh row to insert.
                Dim sql1 As String = "Select * from subprodutos Where Id_Chave = 'NovoNovo';"
                Dim ADOTabela As New MySql.Data.MySqlClient.MySqlDataAdapter(sql1, ADOCom)
                Dim ADOTabela_DT As New DataTable
                Dim CB As New MySql.Data.MySqlClient.MySqlCommandBuilder(ADOTabela)
                ADOTabela.Fill(ADOTabela_DT)
                Dim linha As DataRow

                If ADOTabela_DT.Rows.Count > 0 Then
                    linha = ADOTabela_DT.Rows(0)
                Else
                    linha = ADOTabela_DT.NewRow
                    ADOTabela_DT.Rows.Add(linha)

                    linha("Cabin_Usu") = f_Principal.lblUsuarioCod.Text & " - " & f_Principal.lblUsuarioNome.Text
                    linha("Cabin_Loja") = varVG_Empresa.CodigoLoja
                End If

                ' The key scheme of Grava_Registro, with the millisecond and random parts padded to
                ' three digits.
                Dim Id_Chave As String = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Format(Date.Now.Millisecond, "000") & Format(varAleatorio.Next(0, 999), "000")
                linha("Id_Chave") = Id_Chave
                linha("CodigoProduto") = Me.txtCodigo.Text
                linha("CodigoComponente") = grdGrade.Rows(n).Cells("GradeCodProd").FormattedValue.ToString
                linha("CodigoGrade") = grdGrade.Rows(n).Cells("CodigoGrade").FormattedValue.ToString
                CB.GetUpdateCommand()
                ADOTabela.Update(ADOTabela_DT)

                ' Each inserted row's Id_Chave is passed to BD_Id_Chave right after its own
                ' Update, before the next grid row is handled.
                Dim varKey As String = BD_Id_Chave("subprodutos", Id_Chave)

            End If
        Next


    End Sub


End Class
