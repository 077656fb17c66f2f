' Builds the SPED grids for block 0 participants, units and products, the block H inventory and
' the C100 purchase notes, reading MySQL tables through ADOCom. Most loops update LblStatus and
' call Application.DoEvents on each row so the form keeps repainting. Pesquisa_0150 and
' Pesquisa_0200 fill grd150 and grd200. Pesquisa_H and Pesquisa_C100E then tick rows in those
' grids, and Check_0190 ticks units in grd190, so those marks are only correct when the grids are
' already filled. Running Pesquisa_0150 or Pesquisa_0200 again clears their marks. Unit codes are
' shared across grids through ConfereUnidade and a leading "C".
Imports MySql.Data.MySqlClient

Partial Public Class f_SPED
    Inherits Form


    ''' <summary>
    ''' Rebuilds grd150 from the clients that have a non-empty id and Nome, one grid row per table
    ''' row. Legal entities (Tipo_FJ exactly "J") get their digits in the CNPJ column and two
    ''' checks; everyone else gets the CPF column with no check.
    ''' </summary>
    Private Sub Pesquisa_0150()

        'Pesquisa e preenche o grid dos clientes

        LblStatus.Text = "Pesquisando participantes ... "
        ' Lets the status label repaint before the query blocks the form.
        Application.DoEvents()

        Dim DtTbl As New DataTable
        Dim DRow As DataRow
        Dim cmd As MySqlDataAdapter

        ' Monta a condicao da pesquisa
        Dim Condicao As String = " Where clientes.id <> '' and clientes.Nome <> '' "

        ' Query para pesquisar os dados
        cmd = New MySqlDataAdapter("Select clientes.* from clientes " & Condicao, ADOCom)
        cmd.Fill(DtTbl)

        grd150.Rows.Clear()

        Dim i As Integer

        For i = 0 To DtTbl.Rows.Count - 1

            LblStatus.Text = "Pesquisando participantes ... " & DtTbl.Rows(i)("Codigo").ToString
            Application.DoEvents()

            ' After Rows.Clear the row just added has index i, and the Cells assignments below
            ' rely on that.
            grd150.Rows.Add()
            grd150.Rows(i).Cells("Codigo").Value = DtTbl.Rows(i)("Codigo").ToString
            grd150.Rows(i).Cells("Nome").Value = Trim(ASCII_Puro(DtTbl.Rows(i)("Nome").ToString))
            grd150.Rows(i).Cells("Pais").Value = "1058"

            If DtTbl.Rows(i)("Tipo_FJ").ToString = "J" Then

                grd150.Rows(i).Cells("CNPJ").Value = Somente_Numero(DtTbl.Rows(i)("CPF").ToString)

                ' Confere o numero para ver se é valido
                If Confere_CNPJ(DtTbl.Rows(i)("CPF").ToString) = False Then
                    ' Confere_CNPJ receives the raw column text, while the length test below uses
                    ' the digits already stored in the grid. Each failed check adds its own line
                    ' to lstErros, so one client can be listed twice, and the row is kept either
                    ' way.
                    LblErros.Visible = True
                    lstErros.Items.Add("- Erro no CNPJ x do participante : " & DtTbl.Rows(i)("Nome").ToString)
                End If

                ' VERIFICA SE AS INFORMACOES ESTAO COMPLETAS
                ' Confere o tamanho do numero
                If grd150.Rows(i).Cells("CNPJ").FormattedValue.ToString.Length <> 14 Then
                    LblErros.Visible = True
                    lstErros.Items.Add("- Erro no CNPJ do participante : " & DtTbl.Rows(i)("Nome").ToString)
                End If

            Else

                grd150.Rows(i).Cells("CPF").Value = Somente_Numero(DtTbl.Rows(i)("CPF").ToString)

            End If

            ' Consulta o codigo IBGE do municipio
            Dim DtTblC As New DataTable
            ' Runs one lookup per client, matching Nome and SiglaUF exactly through parameters
            ' rather than concatenated text. Only the first returned row is used.
            Dim cmdC As New MySqlDataAdapter("Select nfe_municipios.codigo as CodMunicipio from nfe_municipios Where Nome = @Nome and SiglaUF = @SiglaUF", ADOCom)
            cmdC.SelectCommand.Parameters.AddWithValue("@Nome", DtTbl.Rows(i)("Municipio").ToString)
            cmdC.SelectCommand.Parameters.AddWithValue("@SiglaUF", DtTbl.Rows(i)("UF").ToString)
            cmdC.Fill(DtTblC)

            If DtTblC.Rows.Count > 0 Then
                ' DesCripto receives characters 5 through 14 of CodMunicipio, or fewer if the code
                ' is shorter. A client with no matching municipality gets 9999999 instead.
                grd150.Rows(i).Cells("Municipio").Value = DesCripto(Mid(DtTblC.Rows(0)("CodMunicipio").ToString, 5, 10))
            Else
                grd150.Rows(i).Cells("Municipio").Value = "9999999"
            End If

            ' Text address fields go through ASCII_Puro and Trim, while Numero keeps only what
            ' Somente_Numero returns.
            grd150.Rows(i).Cells("Endereco").Value = Trim(ASCII_Puro(DtTbl.Rows(i)("Endereco").ToString))
            grd150.Rows(i).Cells("Numero").Value = Somente_Numero(DtTbl.Rows(i)("Numero").ToString)
            grd150.Rows(i).Cells("Complemento").Value = Trim(ASCII_Puro(DtTbl.Rows(i)("Complemento").ToString))
            grd150.Rows(i).Cells("Bairro").Value = Trim(ASCII_Puro(DtTbl.Rows(i)("Bairro").ToString))
        Next

    End Sub


    ''' <summary>
    ''' Builds the fixed nine-row unit table without touching the database. The codes are the same
    ''' list ConfereUnidade accepts, and the "C" prefix matches the one Pesquisa_0200 and Pesquisa_H
    ''' put on product units, so Check_0190 can compare the two grids by plain equality.
    ''' </summary>
    Private Sub Pesquisa_0190()

        ' REGISTRO 0190: UNIDADES DE MEDIDA

        LblStatus.Text = "Pesquisando participantes ... "
        Application.DoEvents()

        grd190.Rows.Clear()

        Dim Unidade As String
        Dim i As Integer

        ' Every i from 0 to 8 assigns Unidade before it is read. For example, i = 8 gives the code
        ' CPÇ with the description PÇ.
        For i = 0 To 8

            If i = 0 Then Unidade = "UN"
            If i = 1 Then Unidade = "KG"
            If i = 2 Then Unidade = "MT"
            If i = 3 Then Unidade = "M2"
            If i = 4 Then Unidade = "M3"
            If i = 5 Then Unidade = "LT"
            If i = 6 Then Unidade = "CX"
            If i = 7 Then Unidade = "FD"
            If i = 8 Then Unidade = "PÇ"

            grd190.Rows.Add()
            grd190.Rows(i).Cells("CodigoUnidade").Value = "C" & Unidade
            grd190.Rows(i).Cells("Descricao").Value = Unidade

        Next

    End Sub


    ''' <summary>
    ''' Rebuilds grd200 from the products that have a non-empty id and Descricao, with grid row i
    ''' mirroring DtTbl row i. Clearing the grid also drops any chk200 marks that Check_0200 set
    ''' earlier.
    ''' </summary>
    Friend Sub Pesquisa_0200()

        ' PESQUISA E PREENCHE O GRID DOS PRODUTOS

        LblStatus.Text = "Pesquisando produtos ... "
        Application.DoEvents()

        Dim DtTbl As New DataTable
        Dim DRow As DataRow
        Dim cmd As MySqlDataAdapter

        ' Monta a condicao da pesquisa
        Dim Condicao As String = " Where id <> '' and Descricao <> '' "

        ' Query para pesquisar os dados
        cmd = New MySqlDataAdapter("Select * from produtos " & Condicao, ADOCom)
        cmd.Fill(DtTbl)

        grd200.Rows.Clear()

        Dim i As Integer

        For i = 0 To DtTbl.Rows.Count - 1

            LblStatus.Text = "Pesquisando produtos ... " & DtTbl.Rows(i)("CodigoProduto").ToString
            Application.DoEvents()

            grd200.Rows.Add()

            ' Codigo do produto
            grd200.Rows(i).Cells("CodigoProduto").Value = DtTbl.Rows(i)("CodigoProduto").ToString

            ' Pipes become slashes so the description cannot split a field in the pipe-delimited
            ' SPED record.
            grd200.Rows(i).Cells("Produto").Value = Trim(DtTbl.Rows(i)("Descricao").ToString).Replace("|", "/")
            ' ConfereUnidade turns anything outside the nine known units into UN. For example,
            ' "KG" gives CKG and "PC" gives CUN.
            grd200.Rows(i).Cells("Unidade").Value = "C" & ConfereUnidade(DtTbl.Rows(i)("Unidade").ToString)

            ' Tipo de item
            If DtTbl.Rows(i)("TipoItem").ToString <> "" Then
                grd200.Rows(i).Cells("TipoItem").Value = DtTbl.Rows(i)("TipoItem").ToString
            Else
                grd200.Rows(i).Cells("TipoItem").Value = "00"
            End If

            grd200.Rows(i).Cells("NCM").Value = Somente_Numero(DtTbl.Rows(i)("NCM_SH").ToString)
            ' Only the exact text NAO in ISENTOPIS paints the NCM cell black; any other value,
            ' including an empty one, paints it white.
            If DtTbl.Rows(i)("ISENTOPIS").ToString = "NAO" Then
                grd200.Rows(i).Cells("NCM").Style.BackColor = System.Drawing.Color.Black
            Else
                grd200.Rows(i).Cells("NCM").Style.BackColor = System.Drawing.Color.White
            End If

        Next

    End Sub

    ''' <summary>
    ''' Loads the inventory counted on the last day of the month chosen in cmdDataEstoque into
    ''' grdH010. It also ticks each listed product in grd200 and sums the stock value into
    ''' lblTotalEstoque.
    ''' </summary>
    Private Sub Pesquisa_H()

        ' BLOCO H
        LblProcessando.Visible = True

        Application.DoEvents()

        ' The total is reset before the lookup. An empty inventory therefore shows 0, while
        ' grdH010 keeps its old rows, because the early exit comes before the Clear.
        lblTotalEstoque.Text = "0"

        Dim DtTbl As New DataTable
        Dim cmd As MySqlDataAdapter

        Dim varData As Date
        Dim varDiaX As Integer
        Dim varInventario As Integer
        Dim varAjuste As String

        ' Encontra qual a data valida
        varDiaX = 28
        ' Starts at day 28, which is always valid, and keeps the last date that parses, which is
        ' the month's last day. For February 2023, 28 is accepted and 29 fails, so varData is
        ' 28/02/2023; April ends at 30. The text is day/month/year, so this relies on a day-first
        ' date culture.
        Do While IsDate(varDiaX & "/" & cmdDataEstoque.Value.Month & "/" & cmdDataEstoque.Value.Year) = True

            varData = varDiaX & "/" & Format(cmdDataEstoque.Value.Month, "00") & "/" & cmdDataEstoque.Value.Year
            varDiaX = varDiaX + 1

        Loop

        ' Monta a condicao da pesquisa
        '==============================================================
        Dim Condicao As String = " Where produtos_inventario.Id <> '' "

        ' Transforma para pesquisar de acordo
        Dim dataM As String = Format(varData, "yyyy-MM-dd")
        ' DataInventario is compared as yyyy-MM-dd text, and only items with a positive counted
        ' stock are read.
        Condicao = Condicao & " and DataInventario = '" & dataM & "' and EstoqueContado > 0 "
        '---------------------------------------------------------------------------------------------
        Condicao = Condicao & " Order by produtos.descricao "
        ' Query para pesquisar os dados
        cmd = New MySqlDataAdapter("Select produtos_inventario.*, produtos.grupof, produtos.descricao, " & _
                                   "(produtos_inventario.estoquecontado * produtos_inventario.custo_nf) as custototal  " & _
                                   "from produtos_inventario " & _
                                   "left join produtos on produtos.codigoproduto = produtos_inventario.codigoproduto " & Condicao, ADOCom)
        cmd.Fill(DtTbl)

        If DtTbl.Rows.Count = 0 Then
            MsgBox("Não existe inventário em : " & varData, MsgBoxStyle.Information, "Aviso")
            Exit Sub
        End If

        LblStatus.Text = "Pesquisando produtos ... "
        Application.DoEvents()

        grdH010.Rows.Clear()

        Dim i As Integer

        For i = 0 To DtTbl.Rows.Count - 1

            ' The status counts down the rows still to process, from DtTbl.Rows.Count to 1.
            LblStatus.Text = "Pesquisando produtos ... " & DtTbl.Rows.Count - i & " " & DtTbl.Rows(i)("CodigoProduto").ToString
            ' Check_0200 next ticks the product in grd200, which only works if Pesquisa_0200 has
            ' already filled that grid.
            Application.DoEvents()

            ' Marca no 0200 os produtos que estao no H
            Check_0200(DtTbl.Rows(i)("CodigoProduto").ToString)

            grdH010.Rows.Add()
            ' The CST defaults to 000 and becomes 040 for GrupoF 006 or 060 for GrupoF 004. A
            ' product missing from produtos has no GrupoF through the left join, so it keeps 000.
            grdH010.Rows(i).Cells("H000").Value = "000"

            ' Apresenta o CST correto
            If DtTbl.Rows(i)("GrupoF").ToString = "006" Then grdH010.Rows(i).Cells("H000").Value = "040"
            If DtTbl.Rows(i)("GrupoF").ToString = "004" Then grdH010.Rows(i).Cells("H000").Value = "060"

            grdH010.Rows(i).Cells("HCodigo").Value = DtTbl.Rows(i)("CodigoProduto").ToString
            grdH010.Rows(i).Cells("HUnidade").Value = "C" & ConfereUnidade(DtTbl.Rows(i)("Unidade").ToString)

            grdH010.Rows(i).Cells("HQuantidade").Value = DtTbl.Rows(i)("EstoqueContado").ToString
            grdH010.Rows(i).Cells("HValorUnitario").Value = DtTbl.Rows(i)("Custo_NF").ToString
            ' The two texts are multiplied as numbers and formatted with two decimals, so Custo_NF
            ' 2.5 and EstoqueContado 4 give 10.00. The same product is added to lblTotalEstoque
            ' below, where + on the label text adds numerically and keeps a running sum.
            grdH010.Rows(i).Cells("HValorTotal").Value = Format(DtTbl.Rows(i)("Custo_NF").ToString * DtTbl.Rows(i)("EstoqueContado").ToString, "0.00")

            ' Calcula o estoque dos produtos apurados
            lblTotalEstoque.Text += Format(DtTbl.Rows(i)("Custo_NF").ToString * DtTbl.Rows(i)("EstoqueContado").ToString, "0.00") * 1

            ' Propriedade
            grdH010.Rows(i).Cells("HPropriedade").Value = "0"
            grdH010.Rows(i).Cells("HContaAnalitica").Value = "99"

        Next

    End Sub

    ''' <summary>
    ''' Blank input becomes UN first. Otherwise varUnidade is returned when it occurs in
    ''' varUntValidas followed by a comma, and UN is returned when it does not. "CX" finds "CX," and
    ''' is returned as is, while " KG" with a leading space, or "PC", falls back to UN. The input is
    ''' returned untrimmed.
    ''' </summary>
    Friend Function ConfereUnidade(varUnidade As String) As String

        ' Confere se esta preenchida
        If Trim(varUnidade) = "" Then varUnidade = "UN"

        Dim varUntValidas As String = "UN,KG,MT,M2,M3,LT,CX,FD,PÇ,"
        If InStr(varUntValidas, varUnidade & ",") <> 0 Then
            Return varUnidade
        Else
            Return "UN"
        End If

    End Function

    ''' <summary>
    ''' For each product row already ticked in grd200, ticks the first grd190 row whose
    ''' CodigoUnidade equals the product's unit. This relies on both grids holding the same
    ''' C-prefixed codes.
    ''' </summary>
    Private Sub Check_0190()

        ' Vai procurar todas as unidades dos produtos desta pesquisa
        Dim varUnidade As String

        Dim varLinha As Integer
        For varLinha = 0 To grd200.Rows.Count - 1

            If grd200.Rows(varLinha).Cells("chk200").FormattedValue = True Then

                varUnidade = grd200.Rows(varLinha).Cells("Unidade").FormattedValue

                ' Vai encontrar a linha da unidade para marcar
                Dim varLinha_0190 As Integer
                For varLinha_0190 = 0 To grd190.Rows.Count - 1
                    If grd190.Rows(varLinha_0190).Cells("CodigoUnidade").FormattedValue = varUnidade Then
                        grd190.Rows(varLinha_0190).Cells("chk190").Value = True
                        Exit For
                    End If
                Next
            End If

            ' The status updates on every product row, whether ticked or not.
            LblStatus.Text = "Gravando ... " & varLinha
            Application.DoEvents()

        Next

    End Sub


    ''' <summary>
    ''' Ticks chk200 on the first grd200 row whose CodigoProduto text equals varCodProduto. Nothing
    ''' changes if no row matches.
    ''' </summary>
    Friend Sub Check_0200(varCodProduto As String)

        ' Vai marcar o produto no 0200
        Dim varLinha As Integer

        For varLinha = 0 To grd200.Rows.Count - 1

            If grd200.Rows(varLinha).Cells("CodigoProduto").FormattedValue = varCodProduto Then
                grd200.Rows(varLinha).Cells("chk200").Value = True
                Exit For
            End If

        Next

    End Sub

    ''' <summary>
    ''' Reads the purchase notes whose DataEntrada falls in the month chosen in cmdMesAno and writes
    ''' one grdC100E row and one grdNFeEnt row per note. A second pass then ticks each note's
    ''' participant in grd150 and loads its items through Pesquisa_C170E.
    ''' </summary>
    Friend Sub Pesquisa_C100E()
        ' Pesquisa NFes de entrada

        LblStatus.Text = "Pesquisando compras ... "
        Application.DoEvents()

        grdNFeEnt.Rows.Clear()
        LblQtdEnt.Text = "0"
        LblTotalEnt.Text = "0"

        Dim DtTbl As New DataTable
        Dim DRow As DataRow
        Dim cmd As MySqlDataAdapter

        ' Monta a condicao da pesquisa
        Dim Condicao As String = " Where fiscalc.id <> '' "
        ' The first seven characters of DataEntrada are matched against yyyy-MM, so March 2024
        ' selects the rows starting with 2024-03.
        Condicao = Condicao & " and mid(DataEntrada, 1, 7) = '" & Format(cmdMesAno.Value, "yyyy-MM") & "' "
        Condicao = Condicao & " Order by DataEntrada, NumeroNFe"

        ' Query para pesquisar os dados
        cmd = New MySqlDataAdapter("Select fiscalc.*, Clientes.CPF as Forn_CNPJ, Clientes.nome as fornecedor, clientes.uf as UF_Forn " & _
                                   "from fiscalc " & _
                                   "left join Clientes on clientes.codigo = fiscalc.codigoparticipante " & Condicao, ADOCom)
        cmd.Fill(DtTbl)

        ' Limpa o grid
        grdE210.Rows.Clear()

        Dim i As Integer
        ' x advances once per table row, so grdC100E row x always equals DtTbl row i. The item
        ' pass below reads DtTbl by grid row index and depends on this.
        Dim x As Integer = 0
        ' Por enquanto vai estar limpando o grid
        grdC100E.Rows.Clear()
        Dim varChv As String

        For i = 0 To DtTbl.Rows.Count - 1

            LblStatus.Text = "Pesquisando compras ... " & DtTbl.Rows(i)("CodigoParticipante").ToString
            Application.DoEvents()

            grdC100E.Rows.Add()
            grdC100E.Rows(x).Cells("EId_Chave").Value = DtTbl.Rows(i)("Id_Chave").ToString
            grdC100E.Rows(x).Cells("EEmitente").Value = "1"
            grdC100E.Rows(x).Cells("EParticipante").Value = DtTbl.Rows(i)("CodigoParticipante").ToString


            ' Tipo da NFe
            If Somente_Numero(DtTbl.Rows(i)("ChaveNFe").ToString) = "" Then
                ' A key with no digits means model 01, otherwise 55. The supplier check further
                ' down can still change either value.
                grdC100E.Rows(x).Cells("ETipoNF").Value = "01"
            Else
                grdC100E.Rows(x).Cells("ETipoNF").Value = "55"
            End If

            ' The series below is taken from positions 23 to 25 of the key digits and is empty
            ' when the note has no key.
            grdC100E.Rows(x).Cells("ESituacao").Value = "00"

            ' Serie
            grdC100E.Rows(x).Cells("ESerie").Value = Mid(Somente_Numero(DtTbl.Rows(i)("ChaveNFe").ToString), 23, 3)

            ' Numero da NFe
            grdC100E.Rows(x).Cells("ENumero").Value = DtTbl.Rows(i)("NumeroNFe").ToString
            ' Chave da NFe
            grdC100E.Rows(x).Cells("EChave").Value = Somente_Numero(DtTbl.Rows(i)("ChaveNFe").ToString)

            If grdC100E.Rows(x).Cells("ENumero").FormattedValue * 1 = 379 Then
                Beep()
            End If

            ' Muda o modelo quando a chave nao contem o CNPJ do fornecedor
            If InStr(Somente_Numero(DtTbl.Rows(i)("ChaveNFe").ToString), Somente_Numero(DtTbl.Rows(i)("Forn_CNPJ").ToString)) = 0 Then
                ' Reached when the supplier's document digits do not occur in the key digits,
                ' which includes a note with no key whose supplier has a document. The model
                ' becomes 1B and the key is cleared. An empty supplier document with a non-empty
                ' key does not reach this.
                grdC100E.Rows(x).Cells("ETipoNF").Value = "1B"
                grdC100E.Rows(x).Cells("EChave").Value = ""
            End If

            ' Data de emissão e entrada
            grdC100E.Rows(x).Cells("EDataEmissao").Value = Format(CDate(DtTbl.Rows(i)("DataEmissao").ToString), "ddMMyyyy")
            ' CDate parses the stored date text with the current culture before it is rewritten as
            ' ddMMyyyy.
            grdC100E.Rows(x).Cells("EDataEntrada").Value = Format(CDate(DtTbl.Rows(i)("DataEntrada").ToString), "ddMMyyyy")

            grdC100E.Rows(x).Cells("EValorTotal").Value = DtTbl.Rows(i)("TotalNotaFiscal").ToString
            grdC100E.Rows(x).Cells("EPagamento").Value = DtTbl.Rows(i)("TipoPgto").ToString
            ' Payment type 9 is written as 2; every other value is copied as read.
            If grdC100E.Rows(x).Cells("EPagamento").Value = "9" Then grdC100E.Rows(x).Cells("EPagamento").Value = "2"

            grdC100E.Rows(x).Cells("EDesconto").Value = DtTbl.Rows(i)("ValorDesconto").ToString
            grdC100E.Rows(x).Cells("EAbatimento").Value = "0"
            grdC100E.Rows(x).Cells("EValorProdutos").Value = DtTbl.Rows(i)("ValorProdutos").ToString
            grdC100E.Rows(x).Cells("ETipoFrete").Value = "9"
            grdC100E.Rows(x).Cells("EValorFrete").Value = "0"
            grdC100E.Rows(x).Cells("EValorSeguro").Value = "0"

            ' Tax substitution is folded into other expenses, while the ST base and value columns
            ' are written as zero. The right side is numeric, so + adds: expenses "10" and ST "5"
            ' give 15. The expenses field must hold a number, and an ST that is not numeric counts as zero.
            grdC100E.Rows(x).Cells("EValorDespesas").Value = DtTbl.Rows(i)("ValorDespesas").ToString + If(IsNumeric(DtTbl.Rows(i)("ValorST").ToString), DtTbl.Rows(i)("ValorST").ToString * 1, 0)

            grdC100E.Rows(x).Cells("EBaseICMSN").Value = DtTbl.Rows(i)("BaseCalculoICMS").ToString
            grdC100E.Rows(x).Cells("EValorICMSN").Value = DtTbl.Rows(i)("ValorICMS").ToString

            ' Não altera os valores do ST
            grdC100E.Rows(x).Cells("EBaseICMSST").Value = 0
            grdC100E.Rows(x).Cells("EValorICMSST").Value = 0

            ' A ValorIPI that is empty or not numeric is written as 0.
            If IsNumeric(DtTbl.Rows(i)("ValorIPI").ToString) = True Then
                grdC100E.Rows(x).Cells("EValorIPI").Value = DtTbl.Rows(i)("ValorIPI").ToString
            Else
                grdC100E.Rows(x).Cells("EValorIPI").Value = "0"
            End If

            ' Não altera os valores do Impostos
            grdC100E.Rows(x).Cells("EValorPIS").Value = "0"
            grdC100E.Rows(x).Cells("EValorCofins").Value = "0"

            ' Não Gerar ZERO nestes casos
            grdC100E.Rows(x).Cells("EValorPISST").Value = ""
            grdC100E.Rows(x).Cells("EValorCofinsST").Value = ""


            ' Verifica o valor do ICMS e o do ST
            If IsNumeric(DtTbl.Rows(i)("ValorICMS").ToString) = True Then lblICMSCredito.Text += (DtTbl.Rows(i)("ValorICMS").ToString * 1)

            If DtTbl.Rows(i)("ValorST").ToString <> "" Then

                ' preenche o ST
                If DtTbl.Rows(i)("ValorST").ToString * 1 > 0 Then

                    Dim varLinha As Integer = Find_Row(grdE210, "E210UF", DtTbl.Rows(i)("UF_Forn").ToString, True)

                    If grdE210.Rows(varLinha).Cells("E210Valor").FormattedValue = "" Then grdE210.Rows(varLinha).Cells("E210Valor").Value = "0"

                    grdE210.Rows(varLinha).Cells("E210Valor").Value += 0

                End If
            End If

            ' Preenche o numero da nfe de entrada
            grdNFeEnt.Rows.Add("")
            grdNFeEnt.Rows(grdNFeEnt.Rows.Count - 1).Cells("NFeEntNumero").Value = DtTbl.Rows(i)("NumeroNFe").ToString
            grdNFeEnt.Rows(grdNFeEnt.Rows.Count - 1).Cells("NFeEntrFornecedor").Value = DtTbl.Rows(i)("Fornecedor").ToString
            grdNFeEnt.Rows(grdNFeEnt.Rows.Count - 1).Cells("NFeEntValorTotal").Value = DtTbl.Rows(i)("TotalNotaFiscal").ToString * 1
            grdNFeEnt.Rows(grdNFeEnt.Rows.Count - 1).Cells("NFeEntData").Value = Format(CDate(DtTbl.Rows(i)("DataEmissao").ToString), "dd/MM/yyyy")

            ' Both counters are re-read from their label text on each pass. The
            ' thousands-separated format is applied only after the loop, so the running total
            ' stays plain numeric text while it is still being added to.
            LblQtdEnt.Text = LblQtdEnt.Text * 1 + 1
            LblTotalEnt.Text = LblTotalEnt.Text * 1 + (DtTbl.Rows(i)("TotalNotaFiscal").ToString * 1)

            ' Aumenta o Loop
            x = x + 1

        Next

        LblTotalEnt.Text = Format(LblTotalEnt.Text * 1, "#,##0.00")


        ' Preenche os itens
        Do

            ' The block makes one pass and ends at Exit Do. Continue Do restarts the scan from row
            ' 0 only if grdC100E has become shorter than the current index.
            varChv = ""
            Dim varLinha As Integer

            For varLinha = 0 To grdC100E.Rows.Count - 1

                If varLinha > grdC100E.Rows.Count - 1 Then
                    Continue Do
                End If

                ' EParticipante holds CodigoParticipante, which is matched against the Codigo
                ' column that Pesquisa_0150 filled. The first matching row gets chk150 ticked.
                varChv = grdC100E.Rows(varLinha).Cells("EParticipante").FormattedValue

                ' Procura o participante correto
                Dim varLinha_150 As Integer
                For varLinha_150 = 0 To grd150.Rows.Count - 1

                    If grd150.Rows(varLinha_150).Cells("Codigo").FormattedValue = varChv Then

                        grd150.Rows(varLinha_150).Cells("chk150").Value = True

                        ' Marca o tipo do participante
                        If InStr(Somente_Numero(DtTbl.Rows(varLinha)("ChaveNFe").ToString), Somente_Numero(grd150.Rows(varLinha_150).Cells("CNPJ").FormattedValue)) = 0 Then
                        End If
                        Exit For
                    End If

                Next

                ' Pesquisa o Item
                grdC100E.CurrentCell = grdC100E.Rows(varLinha).Cells(1)
                ' Pesquisa_C170E is called once per note row, after grdC100E's current cell has
                ' been moved to that row.
                Pesquisa_C170E()

            Next

            Exit Do

        Loop

    End Sub

End Class
