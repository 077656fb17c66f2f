' Bulk-loads data into this form's MySQL tables: products from one spreadsheet, receivable entries
' and missing clients from another, products from an NF-e XML file, plus a cleanup pass over
' Clientes. The spreadsheet routines open the workbook through Excel interop and walk rows from 2
' until a key cell fails to read. In a Finally block they close the workbook without saving and
' quit Excel. Products and clients are looked up by code, and a MySqlCommandBuilder turns each
' newly added DataRow into an INSERT on Update. All routines share ADOCom and show progress in
' LblStatus, calling Application.DoEvents so the form repaints during long loops.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports MySql.Data.MySqlClient
Imports Microsoft.Office.Interop
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Security
Imports ZenteVio.Funcoes_Auxiliares
Imports System.Environment 'Para usar o enter do Windows
Imports System.Windows.Forms

Partial Public Class f_2014
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared by every key built in PN_BotaoFlat20_Click, so keys generated within the same
    ''' millisecond get their random suffixes from one sequence instead of from freshly seeded
    ''' instances.
    ''' </summary>
    Private Shared ReadOnly numeroGerador As New Random()

    Private Sub PN_BotaoFlat19_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat19.Click
        Dim xlApp As New Excel.Application
        xlApp.Visible = False
        ' The workbook is opened before the Try, so a failure to open it skips the Finally cleanup
        ' and leaves the hidden Excel instance running.
        Dim xlWorkBook As Excel.Workbook = xlApp.Workbooks.Open("C:\Intel\epapro.xls")
        Try
        Dim xlWorkSheet1 As Excel.Worksheet = xlWorkBook.Worksheets(1)

        Dim varEcoluna As String
        varEcoluna = "1"
        Dim varLinhaTitulo As Integer
        ' Scans the header row for the supplier column; if no header matches, varLinhaTitulo stays
        ' 0 and the read at the supplier step throws and is swallowed, leaving varFornecedor
        ' empty.
        For i = 1 To 999
            Dim varNomeColuna = Convert.ToString(xlWorkSheet1.Cells(1, i).value)
            If varNomeColuna = "COD_FORNEC,C,13" Then
                varLinhaTitulo = i
                Exit For
            End If
        Next
        Dim varFornecedor As String

        'Processar as linhas da Planilha
        Dim var_Stoque_Copia As String
        Dim var_Codigo As String
        Dim varCodigoBarras As String
        Dim varDescricao As String
        Dim varPrecoVenda As String
        Dim varSigla As String
        Dim varGrupo As String
        Dim varGrupoM As String
        Dim varNCM As String
        Dim varTributacao As String
        Dim varTipoItem As String
        Dim varEstQuant As String

        ' The upper bound only caps the loop; the real end is the first row whose code cell cannot
        ' be read.
        For i = 2 To 999999
            LblStatus.Text = "Processando ... " & i
            Application.DoEvents()

            'Carrega Codigo
            Try
                ' An empty cell gives a value of Nothing, so ToString throws; the Catch treats
                ' that as the end of the data, shows the message and leaves the loop.
                var_Codigo = Trim(xlWorkSheet1.Cells(i, 5).value.ToString())
            Catch ex As Exception
                MsgBox(ex.Message)
                Beep()
                Exit For
            End Try

            'Carrega Grupo
            varGrupo = ""
            ' Optional columns are read inside their own empty Catch blocks, so an empty cell just
            ' leaves the field as the empty string set just above.
            Try
                varGrupo = Trim(xlWorkSheet1.Cells(i, 2).value.ToString())
            Catch ex As Exception
            End Try

            'Carrega Codigo Barras
            varCodigoBarras = ""
            Try
                varCodigoBarras = xlWorkSheet1.Cells(i, 6).value.ToString()
            Catch ex As Exception
            End Try

            varDescricao = ""
            Try
                varDescricao = xlWorkSheet1.Cells(i, 7).value.ToString()
            Catch ex As Exception
            End Try
            If varDescricao = "CARREGADOR DC5V" Then
                Beep()
            End If

            'Carrega Tributacao
            varTributacao = ""
            Try
                ' Only the first three characters of column 12 are kept as the tax code.
                varTributacao = Mid(xlWorkSheet1.Cells(i, 12).value.ToString(), 1, 3)
            Catch ex As Exception
            End Try

            'Carrega Preco
            varPrecoVenda = ""
            Try
                varPrecoVenda = xlWorkSheet1.Cells(i, 24).value.ToString()
            Catch ex As Exception
            End Try

            'Carrega Estoque
            varEstQuant = ""
            Try
                varEstQuant = xlWorkSheet1.Cells(i, 43).value.ToString()
            Catch ex As Exception
            End Try

            'Carrega Fornecedor
            varFornecedor = ""
            Try
                varFornecedor = xlWorkSheet1.Cells(i, varLinhaTitulo).value.ToString()
            Catch ex As Exception

            End Try

            'Carrega MArca
            For j = 1 To 999
                If Convert.ToString(xlWorkSheet1.Cells(1, j).value) = "MARCA,C,15" Then
                    Try
                        varGrupoM = Trim(xlWorkSheet1.Cells(i, j).value.ToString())
                        If varGrupoM <> "" Then
                            ' A numeric brand is padded to three digits (7 becomes "007"); text
                            ' becomes empty; an empty cell throws inside the Try and is stored as
                            ' "999".
                            If IsNumeric(varGrupoM) Then
                                varGrupoM = Format(varGrupoM * 1, "000")
                            Else
                                varGrupoM = ""
                            End If
                        End If
                    Catch ex As Exception
                        varGrupoM = "999"
                    End Try
                    Exit For
                End If
            Next

            If var_Codigo <> "" Then
                ' Pads the code to six digits, e.g. "123" becomes "000123", so it matches the
                ' stored CodigoProduto; a non-numeric code throws here, and the exception leaves
                ' the routine through the Finally block.
                var_Codigo = Format(var_Codigo * 1, "000000")
                If varEcoluna * 1 < var_Codigo * 1 Then
                    varEcoluna = var_Codigo * 1
                End If
            Else
            End If
            If varGrupo <> "" Then
                varGrupo = Format(varGrupo * 1, "000")
            End If


            ' A fresh adapter per row selects the product by its padded code; the command builder
            ' attached to it supplies the INSERT used for new products.
            Dim T_S_Produtos As New DataTable
            Dim A_S_Produtos As New MySqlDataAdapter("Select * from produtos where CodigoProduto = @CodigoProduto", ADOCom)
            A_S_Produtos.SelectCommand.Parameters.AddWithValue("@CodigoProduto", var_Codigo)
            Dim C_S_Produtos As New MySqlCommandBuilder(A_S_Produtos)
            A_S_Produtos.Fill(T_S_Produtos)
            Dim L_S_Produtos As DataRow
            If T_S_Produtos.Rows.Count > 0 Then
                L_S_Produtos = T_S_Produtos.Rows(0)

                ' Both prices are turned into numbers by multiplying by 1, so only a change in
                ' value, not in formatting, produces a log line.
                If varPrecoVenda <> "" AndAlso (varPrecoVenda * 1 <> L_S_Produtos("PrecoVenda").ToString() * 1) Then
                    ' For an existing product the price change is only written as UPDATE text to a
                    ' log through GravaLogTXT, with commas turned into dots for the SQL literal;
                    ' nothing in the database changes here.
                    Dim VarNovaLinha As String = "Update produtos set PrecoVenda = '" & varPrecoVenda.Replace(",", ".") & "' Where Id = '" & L_S_Produtos("Id").ToString & "'; "
                    GravaLogTXT("C:\Intel\Precos.txt", VarNovaLinha)
                End If

            Else
                ' The row is added to the empty table before its fields are set, so Update sees it
                ' as Added and issues an INSERT.
                L_S_Produtos = T_S_Produtos.NewRow
                T_S_Produtos.Rows.Add(L_S_Produtos)
                L_S_Produtos("CodigoProduto") = var_Codigo
                ' The barcode is stored wrapped in pipe characters, e.g. 789 becomes "|789|".
                L_S_Produtos("CodigoBarras") = "|" & varCodigoBarras & "|"
                L_S_Produtos("Descricao") = varDescricao
                L_S_Produtos("Grupo") = varGrupo
                L_S_Produtos("Unidade") = "UN"
                L_S_Produtos("NCM_SH") = "0000.00.00"
                L_S_Produtos("GrupoM") = varGrupoM
                L_S_Produtos("TributacaoIndividual") = "0"
                L_S_Produtos("TipoItem") = "00"
                L_S_Produtos("PrecoVenda") = varPrecoVenda
                L_S_Produtos("Tributacao") = varTributacao
                L_S_Produtos("EstQuantidade_000001") = varEstQuant

                Dim VarNovaLinha As String = "produtos = '" & var_Codigo & " - " & varDescricao
                GravaLogTXT("C:\Intel\ProdInc.txt", VarNovaLinha)
                ' Makes the builder generate its commands before Update; only the new row reaches
                ' the database.
                C_S_Produtos.GetUpdateCommand()
                A_S_Produtos.Update(T_S_Produtos)
            End If

        Next

        Finally
        ' Runs whether the loop ends normally or through an exception, so Excel is not left
        ' running; the status "OK" below is set only after a normal finish.
        xlWorkBook.Close(Excel.XlSaveAction.xlDoNotSaveChanges)
        xlApp.Quit()
        End Try
        LblStatus.Text = "OK"

    End Sub


    Private Sub Processa_XMLExt(varArquivoXML As String)
        Dim objDoc As New Xml.XmlDocument
        ' With no resolver the document cannot pull in external DTDs or entities while loading.
        objDoc.XmlResolver = Nothing
        Dim objNS As New Xml.XmlNamespaceManager(objDoc.NameTable)

        ' NF-e elements sit in a default namespace, so the XPath queries need this prefix mapping
        ' to match anything.
        objNS.AddNamespace("nfe", "http://www.portalfiscal.inf.br/nfe")

        Dim objNode As Xml.XmlNode

        Dim varPre As String
        Dim varSerie As String
        Dim varNota As String
        Dim varValorTotal As String

        Try
            objDoc.Load(varArquivoXML)
        Catch exc As Exception
            MsgBox("Não foi possível abrir o arquivo no formato XML de nota fiscal eletrônica." & vbCrLf & "Solicite outro arquivo.", MsgBoxStyle.Information, "Arquivo corrompido")
            Exit Sub
        End Try

        'Identifica se a NF-e tem o prefixo
        varPre = "nfe:nfeProc/"
        objNode = objDoc.SelectSingleNode(varPre & "nfe:NFe/nfe:infNFe/nfe:ide", objNS)
        If objNode Is Nothing Then
            varPre = ""
            objNode = objDoc.SelectSingleNode("nfe:NFe/nfe:infNFe/nfe:ide", objNS)
        End If
        If objNode Is Nothing Then
            MsgBox("XML não reconhecido como Nota Fiscal Eletronica.", MsgBoxStyle.Information, "Aviso")
            Exit Sub
        End If

        ' Series and number are taken by child position inside ide, so they depend on the element
        ' order of the file.
        varSerie = objNode.ChildNodes(6).InnerText
        varNota = objNode.ChildNodes(5).InnerText

        '### Data Emissão
        objNode = objDoc.SelectSingleNode(varPre & "nfe:NFe/nfe:infNFe/nfe:ide/nfe:dhEmi", objNS)
        If objNode Is Nothing Then
            objNode = objDoc.SelectSingleNode(varPre & "nfe:NFe/nfe:infNFe/nfe:ide/nfe:dEmi", objNS)
        End If

        ' ### TIPO NF --> Entrada/Saida
        objNode = objDoc.SelectSingleNode(varPre & "nfe:NFe/nfe:infNFe/nfe:ide/nfe:tpNF", objNS)
        Dim varTipoNF As String = objNode.InnerText

        If varTipoNF = "0" Then 'ENTRADA
        End If


        '# #Carrega chave da NFe
        objNode = objDoc.SelectSingleNode(varPre & "nfe:NFe/nfe:infNFe", objNS)
        ' The access key is read from the first attribute of infNFe, or from the second when the
        ' first does not contain "nfe" in any case.
        Dim varChave As String = objNode.Attributes(0).InnerText

        If InStr(LCase(varChave), "nfe") = 0 Then
            varChave = objNode.Attributes(1).InnerText
        End If
        Application.DoEvents()

        'Valor da nota
        objNode = objDoc.SelectSingleNode(varPre & "nfe:NFe/nfe:infNFe/nfe:total/nfe:ICMSTot/nfe:vNF", objNS)
        varValorTotal = objNode.InnerText

        ' XPath indexes are 1-based; det[1], det[2] and so on are read until one has no xProd,
        ' which ends the routine.
        Dim varItemDet As Integer = 1
        While True
            objNode = objDoc.SelectSingleNode(varPre & "nfe:NFe/nfe:infNFe/nfe:det[" & varItemDet & "]/nfe:prod/nfe:xProd", objNS)
            If objNode Is Nothing Then
                Exit Sub
            End If

            '### Carrega Descrição
            LblStatus.Text = objNode.InnerText
            Application.DoEvents()
            Dim varDescricao As String = objNode.InnerText

            objNode = objDoc.SelectSingleNode(varPre & "nfe:NFe/nfe:infNFe/nfe:det[" & varItemDet & "]/nfe:prod/nfe:cProd", objNS)
            Dim varCodigo As String = objNode.InnerText

            'varCodigoBarras
            objNode = objDoc.SelectSingleNode(varPre & "nfe:NFe/nfe:infNFe/nfe:det[" & varItemDet & "]/nfe:prod/nfe:cEAN", objNS)
            Dim varCodigoBarras As String = objNode.InnerText

            objNode = objDoc.SelectSingleNode(varPre & "nfe:NFe/nfe:infNFe/nfe:det[" & varItemDet & "]/nfe:prod/nfe:NCM", objNS)
            Dim varNCM As String = objNode.InnerText

            objNode = objDoc.SelectSingleNode(varPre & "nfe:NFe/nfe:infNFe/nfe:det[" & varItemDet & "]/nfe:prod/nfe:vUnCom", objNS)
            ' The dot decimal is swapped for a comma and multiplied by 1, which parses correctly
            ' under a comma-decimal culture: "12.50" becomes 12.5, stored back as text.
            Dim varValorVenda As String = objNode.InnerText.Replace(".", ",") * 1

            objNode = objDoc.SelectSingleNode(varPre & "nfe:NFe/nfe:infNFe/nfe:det[" & varItemDet & "]/nfe:prod/nfe:uCom", objNS)
            Dim varUC As String = objNode.InnerText

            objNode = objDoc.SelectSingleNode(varPre & "nfe:NFe/nfe:infNFe/nfe:det[" & varItemDet & "]/nfe:prod/nfe:CEST", objNS)
            ' Each of these lookups assumes the element exists; a missing node such as an item
            ' without CEST makes InnerText throw a NullReferenceException that is not caught here.
            Dim varCEST As String = objNode.InnerText

            'Busca informações do item Icms
            objNode = objDoc.SelectSingleNode(varPre & "nfe:NFe/nfe:infNFe/nfe:det[" & varItemDet & "]/nfe:imposto/nfe:ICMS", objNS)
            ' The first child's element name decides the regime: "ICMSSN102" counts as Simples
            ' Nacional ("SN"), anything else such as "ICMS00" as "EG".
            Dim varTipoICMS As String = objNode.ChildNodes(0).Name

            'Verifica se eh SimplesNacional
            If UCase(LeftPN(varTipoICMS, 6)) = "ICMSSN" Then
                varTipoICMS = "SN"
            Else
                varTipoICMS = "EG"
            End If
            Dim varTributação As String
            If varTipoICMS = "EG" Then
                ' InnerText joins the texts of all children of the ICMS group; the first 3
                ' characters are kept for EG and 4 for SN, so orig "0" with CST "00" gives "000",
                ' and orig "0" with CSOSN "102" gives "0102".
                varTributação = LeftPN(objNode.InnerText, 3)
            Else
                varTributação = LeftPN(objNode.InnerText, 4)
            End If
            objNode = objDoc.SelectSingleNode(varPre & "nfe:NFe/nfe:infNFe/nfe:det[" & varItemDet & "]/nfe:imposto/nfe:PIS", objNS)
            Dim varStTributarioPIS As String
            If IsNothing(objNode) = False Then
                ' Takes the CST element of the first child of PIS; when PIS is absent the variable
                ' is never assigned.
                varStTributarioPIS = objNode.ChildNodes(0)("CST").InnerText
            End If

            Dim T_S_Produtos As New DataTable
            Dim A_S_Produtos As New MySqlDataAdapter("Select * from produtos where CodigoProduto = @CodigoProduto", ADOCom)
            A_S_Produtos.SelectCommand.Parameters.AddWithValue("@CodigoProduto", varCodigo)
            Dim C_S_Produtos As New MySqlCommandBuilder(A_S_Produtos)
            A_S_Produtos.Fill(T_S_Produtos)
            Dim L_S_Produtos As DataRow
            ' Products whose code already exists are left unchanged; only unknown codes are
            ' inserted.
            If T_S_Produtos.Rows.Count > 0 Then
            Else
                L_S_Produtos = T_S_Produtos.NewRow
                T_S_Produtos.Rows.Add(L_S_Produtos)
                L_S_Produtos("CodigoProduto") = varCodigo
                L_S_Produtos("Descricao") = varDescricao
                L_S_Produtos("Unidade") = varUC
                L_S_Produtos("NCM_SH") = PNFormataNCM(varNCM)

                'Para identificar melhor
                L_S_Produtos("CEST") = varCEST
                L_S_Produtos("CST_PISs") = varStTributarioPIS
                L_S_Produtos("Tributacao") = varTributação
                L_S_Produtos("PrecoVenda") = varValorVenda

                C_S_Produtos.GetUpdateCommand()
                A_S_Produtos.Update(T_S_Produtos)

                objNode = objDoc.SelectSingleNode(varPre & "nfe:NFe/nfe:infNFe/nfe:det[" & varItemDet & "]/nfe:prod/nfe:CFOP", objNS)
            End If

            varItemDet = varItemDet + 1
        End While

    End Sub

    Private Sub PN_BotaoFlat20_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat20.Click

        Dim xlApp As New Excel.Application
        xlApp.Visible = False
        ' As in the product import, the workbook is opened before the Try, so an open failure is
        ' not covered by the Finally cleanup.
        Dim xlWorkBook As Excel.Workbook = xlApp.Workbooks.Open("M:\Tordaza\contas.XLSx")
        Try
        Dim xlWorkSheet1 As Excel.Worksheet = xlWorkBook.Worksheets(1)

        'Processar as linhas da Planilha
        Dim VarCodParticipante As String
        Dim varNome As String
        Dim varVencimento As String
        Dim varValor As String

        For i = 2 To 999999
            LblStatus.Text = "Processando ... " & i
            Application.DoEvents()

            'Carrega Codigo Interno da Conta
            Try
                ' Pads the participant code to six digits; an empty or non-numeric cell throws,
                ' which ends the import with a message.
                VarCodParticipante = Format(xlWorkSheet1.Cells(i, 7).value.ToString() * 1, "000000")
            Catch ex As Exception
                MsgBox(ex.Message)
                Beep()
                Exit For
            End Try

            'Carrega Nome
            varNome = ""
            ' Name, value and due date are read without a guard, so an empty cell here throws and
            ' aborts the whole import through the Finally block.
            varNome = xlWorkSheet1.Cells(i, 8).value.ToString()

            'Carrega Valor
            varValor = ""
            varValor = xlWorkSheet1.Cells(i, 14).value.ToString()

            'Carrega Vencimento
            varVencimento = ""
            varVencimento = xlWorkSheet1.Cells(i, 13).value.ToString()
            ' Parses the cell as a date and rewrites it as day/month/year text before it is stored
            ' in Vencimento.
            varVencimento = Format(CDate(varVencimento), "dd/MM/yyyy")


            ' The query serves to give DT the columns of Contas_RP so that a new row can be added
            ' and turned into an INSERT.
            Dim varsql As String = "Select * from Contas_RP Where Id_Chave = 'NovoNovoNovo';"
            Dim DT As New DataTable
            Dim Ad As New MySqlDataAdapter(varsql, ADOCom)
            Dim CB As New MySqlCommandBuilder(Ad)
            Ad.Fill(DT)
            Dim Linha As DataRow = DT.NewRow
            DT.Rows.Add(Linha)

            Dim numero As Random = numeroGerador
            Dim VarChave As String

            ' The key is six date digits, six time digits, three millisecond digits and a random
            ' 0–998 padded to three digits, so its length is always 18.
            VarChave = Format(Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Format(Now.Millisecond, "000") & Format(numero.Next(0, 999), "000")
            VarChave = Format(Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Format(Now.Millisecond, "000") & Format(numero.Next(0, 999), "000")
            Linha("Id_Chave") = VarChave
            Linha("Id_Referencia") = "IMP-"
            Linha("CodigoParticipante") = VarCodParticipante
            Linha("DataFaturaIND") = Format(Now, "yyyyMMdd")
            Linha("DataFaturamento") = Now()
            Linha("TipoOC") = "C"
            Linha("TipoRP") = "R"
            Linha("Vencimento") = varVencimento
            Linha("Situacao") = "00"
            ' CDbl parses the value with the current culture, so the decimal separator in the
            ' sheet must match it.
            Linha("ValorParcela") = CDbl(varValor)
            Linha("Observacao") = ""

            CB.GetUpdateCommand()
            Ad.Update(DT)
            ' Called after the insert, with the table name and the newly generated key.
            BD_Id_Chave("Contas_RP", VarChave)


            Dim varsql2 As String = "Select * from Clientes Where Codigo = @Codigo;"
            Dim DT2 As New DataTable
            Dim Ad2 As New MySqlDataAdapter(varsql2, ADOCom)
            Ad2.SelectCommand.Parameters.AddWithValue("@Codigo", VarCodParticipante)
            Dim CB2 As New MySqlCommandBuilder(Ad2)
            Ad2.Fill(DT2)
            Dim Linha2 As DataRow
            ' A client is created only when no row has this code; its key is built like the entry
            ' key but draws its own random suffix.
            If DT2.Rows.Count > 0 Then
            Else
                Linha2 = DT2.NewRow
                DT2.Rows.Add(Linha2)

                Dim VarChaveClientes As String
                VarChaveClientes = Format(Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Format(Now.Millisecond, "000") & Format(numero.Next(0, 999), "000")

                Linha2("Id_Chave") = VarChaveClientes
                Linha2("Codigo") = VarCodParticipante
                Linha2("Nome") = varNome

                CB2.GetUpdateCommand()
                Ad2.Update(DT2)
            End If

        Next

        Finally
        xlWorkBook.Close(Excel.XlSaveAction.xlDoNotSaveChanges)
        xlApp.Quit()
        End Try

    End Sub

    Private Sub PN_BotaoFlat21_Click(sender As Object, e As EventArgs) Handles PN_BotaoFlat21.Click
        'Pega todos os clientes % ordem de codigo e CPF
        Dim varSql As String = "Select * from Clientes Where Nome <> '' Order by Codigo, CPF"
        Dim DT As New DataTable
        Dim AD As New MySqlDataAdapter(varSql, ADOCom)
        AD.Fill(DT)

        Dim varCodigo As String
        Dim Varnome As String

        For i = 0 To DT.Rows.Count - 1
            LblStatus.Text = DT.Rows(i)("Codigo").ToString()
            Application.DoEvents()

            'Controle 2 - Deletar clientes duplicados, com os mesmos nomes
            If varCodigo <> DT.Rows(i)("Codigo").ToString() Then
                varCodigo = DT.Rows(i)("Codigo").ToString()
                Varnome = DT.Rows(i)("Nome").ToString()
            Else
                'Verifica se o nome eh igual
                If Varnome = DT.Rows(i)("Nome").ToString() Then
                    Dim varsqlDel As String = "Delete from clientes where id = " & DT.Rows(i)("id").ToString
                    Comando_SQL(varsqlDel, False)
                Else
                    Dim varsqlDel As String = "Delete from clientes where id = " & DT.Rows(i)("id").ToString
                    Comando_SQL(varsqlDel, False)
                End If

            End If

            'Controle 3 - CPFs indicados como Fisica quando eh Juridica
            If Len(DT.Rows(i)("CPF").ToString()) >= 18 Then
                Dim cmda As New MySqlCommand("Update Clientes set Tipo_FJ = 'J' Where Id = @Id ", ADOCom)
                cmda.Parameters.AddWithValue("@Id", DT.Rows(i)("Id").ToString())
                cmda.ExecuteNonQuery()
            End If


            'Controle 4 - Arredondamentos em CPFs de clientes
            Dim cmd As New MySqlCommand("Update Clientes set CPF = @CPF Where Id = @Id ", ADOCom)
            cmd.Parameters.AddWithValue("@CPF", DT.Rows(i)("CPF").ToString().Replace(",", "."))
            cmd.Parameters.AddWithValue("@Id", DT.Rows(i)("Id").ToString())
            cmd.ExecuteNonQuery()

        Next
        LblStatus.Text = "OK"
        Application.DoEvents()

    End Sub

End Class
