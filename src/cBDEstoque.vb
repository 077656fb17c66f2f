''' <summary>
''' Keeps per-store stock quantities in the Produtos table consistent with a movement ledger in
''' produtos_movestoquef. Produtos_MovEstoque applies one movement. Kits are expanded recursively
''' into their components. Service items are logged with zero quantity. Any other item has its store
''' column EstQuantidade_&lt;store&gt; updated before a ledger row is added with the resulting
''' balance. Gera_Inventario walks every product, rebuilds a stock count and average cost from the
''' latest inventory plus later ledger rows, and saves them as an open inventory row for the given
''' date. It then replays the whole ledger to log mismatched stored balances and rewrites the store
''' column when it disagrees.
''' </summary>
Public Class cBDEstoque

    ''' <summary>
    ''' TipoES E adds, S subtracts, and C sets the balance to the given quantity. A only records the
    ''' current balance and leaves Produtos untouched. The store code is concatenated into the
    ''' column name, so it must match an existing EstQuantidade_ column.
    ''' </summary>
    Public Shared Sub Produtos_MovEstoque(ByRef vcADOCom As cBancoDados, varIDReferencia As String, varDataMovimento As Date, varCodigoLoja As String, varCodigoProduto As String, varQuantidade As Double, varTipoES As String, varCodigoHistorico As String, varComplemento As String, varCusto As Double)
        Dim vSQL As String = "SELECT TipoItem, EstQuantidade_" & varCodigoLoja & " as Estoque FROM Produtos Where CodigoProduto = '" & varCodigoProduto & "'"
        Dim tProduto As DataTable = vcADOCom.FillTable(vSQL)
        Dim varEstoqueAtual As Double = 0
        ' If the product is not found, Produtos is not updated and varEstoqueAtual stays 0, but a
        ' ledger row is still written below.
        If tProduto.Rows.Count > 0 Then
            ' Type 05 items are built from subproducts. Each component moves by its per-kit
            ' quantity times the moved quantity, e.g. 2 per kit times 3 kits moves 6. The Exit Sub
            ' means the kit itself gets no ledger row.
            If tProduto.Rows(0).Item("TipoItem").ToString = "05" Then
                vSQL = "SELECT * FROM subProdutos Where CodigoProduto = '" & varCodigoProduto & "'"
                Dim vTabela As DataTable = vcADOCom.FillTable(vSQL)
                Dim varCodigosub As String
                Dim varQuantidadeItem As Double
                For i = 0 To vTabela.Rows.Count - 1
                    varCodigosub = vTabela.Rows(i).Item("CodigoComponente").ToString
                    varQuantidadeItem = CDbl(vTabela.Rows(i).Item("Quantidade").ToString) * varQuantidade
                    ' Recursion lets a component that is itself type 05 expand further, and the
                    ' complement records which kit caused the movement.
                    Produtos_MovEstoque(vcADOCom, varIDReferencia, varDataMovimento, varCodigoLoja, varCodigosub, varQuantidadeItem, varTipoES, varCodigoHistorico, varComplemento & " - subprod.:" & varCodigoProduto, varCusto)
                Next
                Exit Sub
            End If
            ' Type 09 items keep no stock: their ledger row carries quantity 0 and Produtos is not
            ' changed.
            If tProduto.Rows(0).Item("TipoItem").ToString = "09" Then
                varQuantidade = CDbl("0")
                varComplemento = "Serviço - " & varComplemento
            Else
                ' A null or non-numeric stored stock is treated as 0 before the movement is
                ' applied.
                If IsNumeric(tProduto.Rows(0).Item("Estoque").ToString) Then
                    varEstoqueAtual = CDbl(tProduto.Rows(0).Item("Estoque").ToString) * 1
                Else
                    varEstoqueAtual = 0
                End If
                ' Any TipoES other than E, S or C leaves the read balance unchanged. For A, that
                ' unchanged balance is what the ledger row records.
                If varTipoES = "E" Then varEstoqueAtual = varEstoqueAtual + varQuantidade
                If varTipoES = "S" Then varEstoqueAtual = varEstoqueAtual - varQuantidade
                If varTipoES = "C" Then varEstoqueAtual = varQuantidade
                If Not (varTipoES = "A") Then
                    ' The balance is written with three decimals and a dot separator, e.g. 12.5
                    ' becomes 12.500 even where the locale uses a decimal comma.
                    vSQL = "Update Produtos set EstQuantidade_" & varCodigoLoja & " = '" & Replace(Format(varEstoqueAtual, "0.000"), ",", ".") & "' Where CodigoProduto = '" & varCodigoProduto & "' "
                    vcADOCom.Comando_SQL(vSQL, False)
                End If
            End If
        End If
        ' The row obtained through the 'Add' key is filled here and saved by UpdateRow.
        ' Calc_SaldoEstoque holds the balance after this movement, which Gera_Inventario later
        ' checks.
        Dim tRowEditor As DataRow = vcADOCom.FindRow("produtos_movestoquef", "Id_Chave = 'Add'")
        tRowEditor("Cabin_Loja") = varCodigoLoja
        tRowEditor("DataMovimento") = varDataMovimento
        tRowEditor("CodigoLoja") = varCodigoLoja
        tRowEditor("ID_Referencia") = varIDReferencia
        tRowEditor("CodigoProduto") = varCodigoProduto
        tRowEditor("Quantidade") = varQuantidade
        tRowEditor("CodigoHistorico") = varCodigoHistorico
        tRowEditor("Complemento") = varComplemento
        tRowEditor("TipoES") = varTipoES
        tRowEditor("CustoFiscal") = CDbl(varCusto)
        tRowEditor("Calc_SaldoEstoque") = varEstoqueAtual
        vcADOCom.UpdateRow()
    End Sub

    ''' <summary>
    ''' The store comes from varVG_Empresa.CodigoLoja rather than a parameter. Progress and every
    ''' difference found are appended to PNLog.txt on the desktop.
    ''' </summary>
    Public Shared Sub Gera_Inventario(ByRef vcADOCom As cBancoDados, varDataInventario As Date)
        Dim varPNLog As String = Now & " ------> Analisando Estoque "
        Dim varArquivoLOG As String = Environment.GetFolderPath(Environment.SpecialFolder.Desktop) & "\PNLog.txt"
        GravaLogTXT(varArquivoLOG, varPNLog)
        Dim vSQL As String = "Select * from produtos Order by CodigoProduto Desc"
        Dim tProdutos As DataTable = vcADOCom.FillTable(vSQL)
        Dim varEstoqueFinal As Double
        Dim vCusto_NotaFiscal As Double
        Dim varDataInventarioReferencia As String
        Dim vRowInventario As DataRow
        For iContProd = 0 To tProdutos.Rows.Count - 1
            If (tProdutos.Rows(iContProd)("CodigoProduto").ToString = "020872") Then
                Beep()
            End If
            ' The default reference date is earlier than any movement, so a product with no
            ' inventory is summed over its whole ledger up to the inventory date, starting from
            ' zero stock.
            varDataInventarioReferencia = "1500-01-01"
            varEstoqueFinal = 0
            vCusto_NotaFiscal = 0
            'Seleciono o último inventário
            vSQL = "Select * from produtos_inventario Where CodigoLoja = '" & varVG_Empresa.CodigoLoja & "' and CodigoProduto = '" & tProdutos.Rows(iContProd)("CodigoProduto") & "' Order by DataInventario Desc, Id Desc Limit 1;"
            Dim tInventario As DataTable = vcADOCom.FillTable(vSQL)
            If tInventario.Rows.Count > 0 Then
                ' The latest inventory sets the starting balance, and only movements dated after
                ' it are replayed below.
                varDataInventarioReferencia = Format(CDate(tInventario.Rows(0)("DataInventario").ToString), "yyyy-MM-dd")
                If IsNumeric(tInventario.Rows(0)("EstoqueContado").ToString) Then
                    varEstoqueFinal = CDbl(tInventario.Rows(0)("EstoqueContado").ToString)
                    ' The starting cost is the product's general invoice cost, replaced by the
                    ' inventory's average cost when that is positive, and then by the inventory's
                    ' Custo_NF when numeric. Custo_NF therefore wins when present. All of this
                    ' happens only when the counted stock is numeric.
                    If IsNumeric(tProdutos.Rows(iContProd)("UCusto_NotaFiscalGeral").ToString) Then vCusto_NotaFiscal = CDbl(tProdutos.Rows(iContProd)("UCusto_NotaFiscalGeral").ToString)
                    If IsNumeric(tInventario.Rows(0)("Calc_CustoMedio").ToString) Then
                        If (CDbl(tInventario.Rows(0)("Calc_CustoMedio").ToString) * 1) > 0 Then vCusto_NotaFiscal = CDbl(tInventario.Rows(0)("Calc_CustoMedio").ToString)
                    End If
                    If IsNumeric(tInventario.Rows(0)("Custo_NF").ToString) Then vCusto_NotaFiscal = CDbl(tInventario.Rows(0)("Custo_NF").ToString)
                Else
                    varEstoqueFinal = 0
                End If
            End If
            'somo as entradas e retiro as saídas a partir da Data desse inventário
            vSQL = "Select id, TipoES, Quantidade, (Quantidade * CustoFiscal) as TotCusto from produtos_movestoquef Where CodigoLoja = '" & varVG_Empresa.CodigoLoja & "' and CodigoProduto = '" & tProdutos.Rows(iContProd)("CodigoProduto") & "' and DataMovimento > '" & varDataInventarioReferencia & "' and DataMovimento < '" & Format(varDataInventario, "yyyy-MM-dd") & "' Order by DataMovimento, Id "
            Dim tEntradas_FMov As DataTable = vcADOCom.FillTable(vSQL)
            For iCont = 0 To tEntradas_FMov.Rows.Count - 1
                If tEntradas_FMov.Rows(iCont)("TipoES").ToString = "E" Then
                    'Soma as entradas ao Estoque Final
                    varEstoqueFinal = varEstoqueFinal + (CDbl(tEntradas_FMov.Rows(iCont)("Quantidade").ToString) * 1)
                    'Custo médio unitário: o saldo anterior ao custo médio mais o custo da entrada, sobre o novo saldo
                    If varEstoqueFinal <> 0 Then vCusto_NotaFiscal = CDbl(Format((vCusto_NotaFiscal * (varEstoqueFinal - CDbl(tEntradas_FMov.Rows(iCont)("Quantidade").ToString)) + CDbl(tEntradas_FMov.Rows(iCont)("TotCusto").ToString)) / varEstoqueFinal, "0.000"))
                End If
                If tEntradas_FMov.Rows(iCont)("TipoES").ToString = "S" Then
                    'Subtrai as saídas do Estoque Final
                    varEstoqueFinal = varEstoqueFinal - (CDbl(tEntradas_FMov.Rows(iCont)("Quantidade").ToString) * 1)
                End If
                ' A count row replaces the running balance. Neither S nor C rows change the
                ' average cost.
                If tEntradas_FMov.Rows(iCont)("TipoES").ToString = "C" Then
                    varEstoqueFinal = CDbl(tEntradas_FMov.Rows(iCont)("Quantidade").ToString) * 1
                End If
            Next
            ' Targets the open ('A') inventory row for this store, product and date, so a rerun on
            ' the same date fills the same row when it exists.
            vSQL = "Select * from produtos_inventario Where Fechado = 'A' and CodigoLoja = '" & varVG_Empresa.CodigoLoja & "' and CodigoProduto = '" & tProdutos.Rows(iContProd)("CodigoProduto").ToString & "' and DataInventario = '" & Format(varDataInventario, "yyyy-MM-dd") & "' ;"
            vRowInventario = vcADOCom.FindRow(vSQL)
            vRowInventario("CodigoLoja") = varVG_Empresa.CodigoLoja
            vRowInventario("DataInventario") = varDataInventario
            ' The date is also stored as an eight-character yyyyMMdd string.
            vRowInventario("DataInventarioIND") = Format(varDataInventario, "yyyyMMdd")
            vRowInventario("Fechado") = "A"
            vRowInventario("CodigoProduto") = tProdutos.Rows(iContProd)("CodigoProduto").ToString
            vRowInventario("Unidade") = tProdutos.Rows(iContProd)("Unidade").ToString
            vRowInventario("EstoqueContado") = varEstoqueFinal * 1
            vRowInventario("Custo_NF") = vCusto_NotaFiscal * 1
            vcADOCom.UpdateRow()

            'CORREÇÃO DOS MOVIMENTOS

            varEstoqueFinal = 0
            ' This second pass replays the product's entire ledger from zero, ignoring
            ' inventories, to check each stored Calc_SaldoEstoque. Mismatches are only logged;
            ' ledger rows are never rewritten.
            vSQL = "Select * from produtos_movestoquef Where CodigoLoja = '" & varVG_Empresa.CodigoLoja & "' and CodigoProduto = '" & tProdutos.Rows(iContProd)("CodigoProduto") & "' Order by DataMovimento, Id "
            Dim tMovimentos As DataTable = vcADOCom.FillTable(vSQL)
            For iCont = 0 To tMovimentos.Rows.Count - 1
                If tMovimentos.Rows(iCont)("TipoES").ToString = "E" Then
                    'Soma as entradas ao Estoque Final
                    varEstoqueFinal = varEstoqueFinal + (CDbl(tMovimentos.Rows(iCont)("Quantidade").ToString) * 1)
                End If
                If tMovimentos.Rows(iCont)("TipoES").ToString = "S" Then
                    'Subtrai as saídas do Estoque Final
                    varEstoqueFinal = varEstoqueFinal - (CDbl(tMovimentos.Rows(iCont)("Quantidade").ToString) * 1)
                End If
                If tMovimentos.Rows(iCont)("TipoES").ToString = "A" Then
                    ' An A row should carry the running balance at its position in the ledger.
                    If Not ((CDbl(tMovimentos.Rows(iCont)("Calc_SaldoEstoque").ToString) * 1) = varEstoqueFinal) Then
                        varPNLog = "Dif. em Mov-A encontrado em : " & tProdutos.Rows(iContProd)("CodigoProduto").ToString
                        varPNLog = varPNLog & " : (err) " & tMovimentos.Rows(iCont)("Calc_SaldoEstoque").ToString
                        varPNLog = varPNLog & " ---> (corr) " & varEstoqueFinal
                        varPNLog = varPNLog + ("   : " & tMovimentos.Rows(iCont)("DataMovimento") & " : " & tMovimentos.Rows(iCont)("ID"))
                        GravaLogTXT(varArquivoLOG, varPNLog)
                    End If
                End If
                If tMovimentos.Rows(iCont)("TipoES").ToString = "C" Then
                    varEstoqueFinal = CDbl(tMovimentos.Rows(iCont)("Quantidade").ToString) * 1
                    If Not ((CDbl(tMovimentos.Rows(iCont)("Calc_SaldoEstoque").ToString) * 1) = varEstoqueFinal) Then
                        varPNLog = "Dif. em Mov-C encontrado em : " & tProdutos.Rows(iContProd)("CodigoProduto").ToString
                        varPNLog = varPNLog & " : (err) " & tMovimentos.Rows(iCont)("Calc_SaldoEstoque").ToString
                        varPNLog = varPNLog & " ---> (corr) " & varEstoqueFinal
                        varPNLog = varPNLog + ("   : " & tMovimentos.Rows(iCont)("DataMovimento") & " : " & tMovimentos.Rows(iCont)("ID"))
                        GravaLogTXT(varArquivoLOG, varPNLog)
                    End If
                End If
                ' This check runs on every row, so a mismatch on an A or C row is logged twice,
                ' once under its own label and once as Mov-G.
                If Not ((CDbl(tMovimentos.Rows(iCont)("Calc_SaldoEstoque").ToString) * 1) = varEstoqueFinal) Then
                    varPNLog = "Dif. em Mov-G encontrado em : " & tProdutos.Rows(iContProd)("CodigoProduto").ToString
                    varPNLog = varPNLog & " : (err) " & tMovimentos.Rows(iCont)("Calc_SaldoEstoque").ToString
                    varPNLog = varPNLog & " ---> (corr) " & varEstoqueFinal
                    varPNLog = varPNLog + ("   : " & tMovimentos.Rows(iCont)("DataMovimento") & " : " & tMovimentos.Rows(iCont)("ID"))
                    GravaLogTXT(varArquivoLOG, varPNLog)
                End If
            Next
            ' The replayed balance is compared with the store column as read at the start of the
            ' run. Only that column is corrected, using the same three-decimal dot format as
            ' Produtos_MovEstoque.
            Dim varEstoqueAtual As String = tProdutos.Rows(iContProd)("EstQuantidade_" & varVG_Empresa.CodigoLoja).ToString
            If IsNumeric(varEstoqueAtual) Then
                If Not ((CDbl(varEstoqueAtual) * 1) = varEstoqueFinal * 1) Then
                    varPNLog = "Dif. SALDO FINAL ME encontrado em : " & tProdutos.Rows(iContProd)("CodigoProduto").ToString
                    varPNLog = varPNLog & " : " & tProdutos.Rows(iContProd)("EstQuantidade_" & varVG_Empresa.CodigoLoja).ToString
                    varPNLog = varPNLog & " ---> " & varEstoqueFinal
                    varPNLog = varPNLog & "   : " & tProdutos.Rows(iContProd)("Descricao").ToString
                    GravaLogTXT(varArquivoLOG, varPNLog)
                    Dim varIDLastRegistro As Long = Comando_SQL("Update produtos set EstQuantidade_" & varVG_Empresa.CodigoLoja & " = '" & Format(varEstoqueFinal, "0.000").Replace(",", ".") & "' Where CodigoProduto = '" & tProdutos.Rows(iContProd)("CodigoProduto") & "'", False)
                    ' Only a positive return value from the update is logged.
                    If varIDLastRegistro > 0 Then
                        varPNLog = "Corrigido por Mov-e : " & varIDLastRegistro
                        GravaLogTXT(varArquivoLOG, varPNLog)
                    End If
                End If
            End If
        Next iContProd

    End Sub

End Class
