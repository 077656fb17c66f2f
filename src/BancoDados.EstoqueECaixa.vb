' Stores stock movements, cash-register entries and log records in MySQL through the shared
' connection ADOCom, and checks the server clock and the terminal's release status. The writers
' share one pattern: fill a DataTable from a query that only brings back the table layout, add a
' new row, let a MySqlCommandBuilder generate the INSERT, and, in most of them, call BD_Id_Chave
' with the time-based key they generated. Caixa_Diario relies on Verifica_Caixa_Aberto both to
' block postings to a closed register and to get the register's current sequence.
' Produtos_MovEstoque calls itself once for each component of a combo product.
' Confere_Hora_Servidor writes to both Grava_Log_M and Grava_Log_Net when it finds a clock gap.
Imports HtmlAgilityPack
Imports System.Drawing.Printing
Imports System.Net.Mail
Imports System.Data.SqlClient
Imports System.IO.Ports
Imports MessagingToolkit.QRCode.Codec

Partial Module BancoDados

    ''' <summary>
    ''' Takes the latest UPDATE_TIME of any table in the schema as the server's time. It returns
    ''' False only when that time is more than two hours ahead of the local clock, and passes the
    ''' time back through varHoraServidor. An empty result or a query error that is not a lost
    ''' connection leaves the table empty, so the function returns True.
    ''' </summary>
    Function Confere_Hora_Servidor(Optional ByRef varHoraServidor As String = "",
                                   Optional varCorrigeSistema As Boolean = False) As Boolean

        ' Schema name from the ini file, "veltatia" when the key is missing.
        Dim varDB As String = cConfig_Ini.ConfigGet((AFuncoes.App_Path & "\Veltatia.ini"), "Gestor", "BDCliente", "veltatia")

        Dim Comando As String = "SELECT max(UPDATE_TIME) as hora FROM information_schema.tables WHERE  TABLE_SCHEMA = @Schema"

        ' The schema is passed as a parameter. Only the statement text is fixed.
        Dim ADOTabela As MySql.Data.MySqlClient.MySqlDataAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter(Comando, ADOCom)
        ADOTabela.SelectCommand.Parameters.AddWithValue("@Schema", varDB)
        Dim BDTabela As New DataTable

        Try
            ADOTabela.Fill(BDTabela)
        Catch ex As Exception
            ' A lost connection ends the whole application with End after the log write. Any other
            ' error only shows a message and then falls through to the empty-table path.
            If InStr(ex.Message.ToLower, "unable to connect to any of the specified mysql hosts") Then
                MsgBox("Houve perda na conexão com o servidor." & vbCrLf &
                       "Verifique os equipamentos da rede : cabos, switch's, etc.", vbCritical, "Aviso de erro")
                Grava_Log_Net("Rede", "Conexao", "", "Conexão perdida.")
                End
            Else
                MsgBox("Erro com servidor : " & vbCrLf & ex.Message, vbCritical, "Aviso de erro")
            End If
        End Try

        If BDTabela.Rows.Count > 0 Then
            ' MAX over no tables, or over tables with no UPDATE_TIME, comes back as a null.
            ' ToString turns that into "", so no time is compared.
            If BDTabela.Rows(0)("Hora").ToString <> "" Then

                Dim varHora As Date
                Dim varPC As String

                ' The text is converted to Date implicitly, using the current culture's date
                ' format.
                varHora = BDTabela.Rows(0)("Hora").ToString

                varHoraServidor = varHora

                ' DateDiff counts hour boundaries crossed from now to the server time, so it is
                ' positive only when the server is ahead. For example, local 10:59 and server
                ' 13:00 gives 3, which fails the check. A local clock that is ahead never fails
                ' here.
                If DateDiff(DateInterval.Hour, Date.Now, varHora) > 2 Then
                    If varCorrigeSistema Then
                        System.Diagnostics.Process.Start("timedate.cpl")
                    End If

                    Try
                        ' If the computer name lookup throws, varPC stays Nothing and both log
                        ' calls still run with it.
                        varPC = cWinInfo.GetNomeComputador()
                    Catch ex As Exception

                    End Try

                    Grava_Log_M("HoraServidor", varPC, "", varHoraServidor)

                    ' ConectaBancoWebPN runs between the local log and the network log, so the
                    ' network write happens after it.
                    ConectaBancoWebPN("modelo", False)

                    Grava_Log_Net("HoraServidor", varPC, "", varHoraServidor)

                    Return False

                End If
            End If
        End If

        Return True

    End Function

    ''' <summary>
    ''' Reports the terminal's release state from the text of f_Terminal.LblTipoLib. varTipoSit
    ''' lists which states to check as letters, and only "S" and "L" are tested. When neither case
    ''' matches, the function reaches its end without a Return and yields Nothing.
    ''' </summary>
    Function Situacao_Terminal(Optional varMensagem As Boolean = False,
                               Optional varTipoSit As String = "",
                               Optional TipoRetorno As String = "Status") As String

        ' Empty and "All" both widen the check to every letter.
        If varTipoSit = "" Then varTipoSit = "SDCLPF"
        If varTipoSit = "All" Then varTipoSit = "SDCLPF"

        If f_Terminal.LblTipoLib.Text = "Cliente não registrado." Then
            If InStr(varTipoSit, "S") Then
                If varMensagem Then
                    MsgBox("Sua empresa não está cadastrada ou liberada para uso completo do sistema." & vbCrLf &
                           "Solicite sua liberação para não aparecer mais esta mensagem.", vbInformation, "Aviso")
                End If
                ' With TipoRetorno "Status" the caller gets a state word. Any other value gets
                ' "0".
                If TipoRetorno = "Status" Then
                    Return "SemCNPJ"
                End If
                Return "0"
            End If
        End If

        If f_Terminal.LblTipoLib.Text = "Liberando" Then
            If InStr(varTipoSit, "L") Then
                If varMensagem And varSistemaVersao <> "cusco" And varSistemaPadraoBD <> "interno" And varSistemaVersao <> "prime" Then
                End If
                If TipoRetorno = "Status" Then
                    Return "Liberando"
                End If
                Return "0"
            End If
        End If

    End Function


#Region "Produtos"


    ''' <summary>
    ''' Posts one stock movement for a product in one store and updates that store's stock column.
    ''' The column name is built as "EstQuantidade_" plus the store code, so varCodigoLoja must
    ''' match an existing column suffix. varTipoES means E add, S subtract, C set to an absolute
    ''' count, and A record without changing stock. The function returns the key from BD_Id_Chave,
    ''' except for combos, which return nothing.
    ''' </summary>
    Function Produtos_MovEstoque(varIDReferencia As String, varDataMovimentoIND As String,
                                 varCodigoLoja As String, varCodigoProduto As String, varQuantidade As Double,
                                 varTipoES As String, varCodigoHistorico As String, varComplemento As String,
                                 varCusto As Double)


        If varCodigoProduto = "035430" Then
            Beep()
        End If

        Dim Comando As String

        Comando = "SELECT TipoItem, EstQuantidade_" & varCodigoLoja & " as Estoque" &
                " FROM Produtos Where CodigoProduto = @CodigoProduto"

        Dim ADOTabela As MySql.Data.MySqlClient.MySqlDataAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter(Comando, ADOCom)
        ADOTabela.SelectCommand.Parameters.AddWithValue("@CodigoProduto", varCodigoProduto)
        Dim BDTabela As New DataTable

        ADOTabela.Fill(BDTabela)

        Dim varEstoque As Double = 0
        Static varSubCodigoProduto As System.Random

        If BDTabela.Rows.Count > 0 Then
            ' A combo has no stock of its own. Each subProdutos component is moved instead, at its
            ' quantity times the moved quantity. For example, a component of 2 per combo with 3
            ' combos sold moves 6. The recursive calls' keys are discarded, and no movement row is
            ' written for the combo itself.
            If BDTabela.Rows(0)("TipoItem").ToString = "05" Then      ' comboS
                Comando = "SELECT * FROM subProdutos Where CodigoProduto = @CodigoProduto"

                Dim ADOTabelaSub As MySql.Data.MySqlClient.MySqlDataAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter(Comando, ADOCom)
                ADOTabelaSub.SelectCommand.Parameters.AddWithValue("@CodigoProduto", varCodigoProduto)
                Dim BDTabelaSub As New DataTable
                Dim varSubCodigoComponente As String
                Dim varSubQuantidade As Double
                ADOTabelaSub.Fill(BDTabelaSub)

                For i As Integer = 0 To BDTabelaSub.Rows.Count - 1

                    varSubCodigoComponente = BDTabelaSub.Rows(i)("CodigoComponente").ToString
                    varSubQuantidade = BDTabelaSub.Rows(i)("Quantidade").ToString * varQuantidade

                    Produtos_MovEstoque(varIDReferencia, varDataMovimentoIND, varCodigoLoja,
                                        varSubCodigoComponente, varSubQuantidade, varTipoES, varCodigoHistorico,
                                        varComplemento & " - subprod.:" & varCodigoProduto, varCusto)

                Next

                Exit Function

            End If

            If BDTabela.Rows(0)("TipoItem").ToString = "09" Then      ' serviço
                ' A service still gets a movement row, but with zero quantity, a "Serviço - "
                ' prefixed complement and no stock update. Calc_SaldoEstoque stays 0.
                varQuantidade = 0
                varComplemento = "Serviço - " & varComplemento

            Else

                ' A null or non-numeric stock cell counts as 0, so the arithmetic starts from
                ' zero.
                If IsNumeric(BDTabela.Rows(0)("Estoque").ToString) Then
                    varEstoque = BDTabela.Rows(0)("Estoque").ToString * 1
                Else
                    varEstoque = 0
                End If

                If varTipoES = "E" Then
                    varEstoque = varEstoque + varQuantidade
                End If
                If varTipoES = "S" Then
                    varEstoque = varEstoque - varQuantidade
                End If
                If varTipoES = "C" Then
                    ' "C" replaces the balance, for example a counted 7 becomes the new stock
                    ' whatever it was before.
                    varEstoque = varQuantidade
                End If

                ' Every value other than "A" rewrites the column. An unrecognised letter rewrites
                ' it with the unchanged balance. "A" still records the movement row, with the
                ' current balance as Calc_SaldoEstoque.
                If varTipoES <> "A" Then
                    Comando = "Update Produtos set " &
                    "EstQuantidade_" & varCodigoLoja & " = @Estoque " &
                    "Where CodigoProduto = @CodigoProduto "

                    Dim ADOCommand As New MySql.Data.MySqlClient.MySqlCommand(Comando, ADOCom)
                    ' Three decimals are formatted and any comma is swapped for a dot. In a
                    ' comma-decimal culture 12.5 becomes "12,500" and then "12.500".
                    ADOCommand.Parameters.AddWithValue("@Estoque", Replace(Format(varEstoque, "0.000"), ",", "."))
                    ADOCommand.Parameters.AddWithValue("@CodigoProduto", varCodigoProduto)
                    ADOCommand.ExecuteNonQuery()
                End If

            End If

        End If

        ' The Random is Static, so it is created once and shared by every call, including the
        ' recursive ones.
        If varSubCodigoProduto Is Nothing Then varSubCodigoProduto = New System.Random

        ' The key is six date digits, six time digits, then the millisecond and a random 0 to 998,
        ' both padded to three digits, so it is always 18 characters.
        Dim varCodigoTabela As String = Format(Date.Now, "yyMMdd") &
                Format(TimeOfDay, "HHmmss") &
                Date.Now.Millisecond.ToString("000") &
                varSubCodigoProduto.Next(0, 999).ToString("000")

        ' This query exists to load the table layout for the command builder. Keys built here are
        ' digits only, so a row comes back only if a stored key carries the "NNN" prefix.
        Comando = "Select * from produtos_movestoquef Where Id_Chave = 'NNN" & varCodigoTabela & "';"

        Dim ADODTabela As MySql.Data.MySqlClient.MySqlDataAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter(Comando, ADOCom)
        Dim BDDTabela As DataTable = New DataTable
        Dim BDRTabela As DataRow
        Dim ADODCB As MySql.Data.MySqlClient.MySqlCommandBuilder = New MySql.Data.MySqlClient.MySqlCommandBuilder(ADODTabela)

        ADODTabela.Fill(BDDTabela)
        ' If a row did come back, it is overwritten in place and keeps its original Cabin_Usu and
        ' Cabin_Loja. Only a new row gets the current user and store.
        If BDDTabela.Rows.Count > 0 Then
            BDRTabela = BDDTabela.Rows(0)
        Else
            BDRTabela = BDDTabela.NewRow
            BDDTabela.Rows.Add(BDRTabela)
            BDRTabela("Cabin_Usu") = f_Principal.lblUsuarioCod.Text & " - " & f_Principal.lblUsuarioNome.Text
            BDRTabela("Cabin_Loja") = varCodigoLoja
        End If

        BDRTabela("Id_Chave") = varCodigoTabela
        BDRTabela("DataMovimento") = AFuncoes.FormataDataIND(varDataMovimentoIND)
        BDRTabela("DataMovimentoIND") = varDataMovimentoIND
        BDRTabela("CodigoLoja") = varCodigoLoja
        BDRTabela("ID_Referencia") = varIDReferencia
        BDRTabela("CodigoProduto") = varCodigoProduto
        BDRTabela("Quantidade") = varQuantidade
        BDRTabela("CodigoHistorico") = varCodigoHistorico
        BDRTabela("Complemento") = varComplemento
        BDRTabela("TipoES") = varTipoES
        BDRTabela("CustoFiscal") = varCusto
        ' The balance stored is the one computed above. It is 0 when the product was not found or
        ' is a service.
        BDRTabela("Calc_SaldoEstoque") = varEstoque

        ' The builder's commands must be generated before Update, which then inserts an added row
        ' or updates a loaded one.
        ADODCB.GetUpdateCommand()

        ADODTabela.Update(BDDTabela)

        Dim varIDChave As String = BD_Id_Chave("produtos_movestoquef", varCodigoTabela)

        Return varIDChave

    End Function


#End Region

#Region "Caixas Operações"

    ''' <summary>
    ''' Writes one cash entry to pagamentos for a register. It does nothing if Verifica_Caixa_Aberto
    ''' reports the register closed. The origin comes from the reference prefix or from
    ''' varOrigemPgto, and the description comes from pagamentos_formas. varValor arrives as text
    ''' and is stored as a Double. The function has no Return, so it yields Nothing.
    ''' </summary>
    Function Caixa_Diario(varIdReferencia As String,
                          varCaixa As String,
                          varTipoES As String,
                          varCodigoPgto As String,
                          varTipoCD As String,
                          varComplemento As String,
                          varValor As String,
                          Optional ByVal varDocumentoOrigem As String = "",
                          Optional ByVal varDescricaoPgto As String = "",
                          Optional ByVal varOrigemPgto As String = "",
                          Optional ByVal varDataHora As DateTime = Nothing,
                          Optional ByVal varCentroCusto As String = "")

        ' An omitted DateTime is midnight of year 1, whose time formats as "000000". Any value at
        ' exactly 00:00:00 is treated the same way and replaced by the current time.
        If Format(varDataHora, "HHmmss") = "000000" Then
            varDataHora = Date.Now
        End If

        Dim varSequenciaCaixa As String

        If Not Verifica_Caixa_Aberto(True, varCaixa, varDataHora, varSequenciaCaixa) Then
            Exit Function
        End If

        ' When opening is not required, the sequence comes back empty, so it defaults to "1".
        If Not IsNumeric(varSequenciaCaixa) Then
            varSequenciaCaixa = "1"
        End If

        Dim varOrigem As String = ""
        If LeftPN(varIdReferencia, 3) = "VDC" Then varOrigem = "Venda"
        If LeftPN(varIdReferencia, 3) = "CRc" Then varOrigem = "C.Receber"
        If LeftPN(varIdReferencia, 3) = "CPg" Then varOrigem = "C.Pagar"

        ' An explicit origin overrides the prefix, and only its first word is kept. For example,
        ' "Venda Balcão" becomes "Venda".
        If varOrigemPgto <> "" Then
            varOrigem = varOrigemPgto
            If InStr(varOrigemPgto, " ") Then
                varOrigem = Mid(varOrigem, 1, InStr(varOrigemPgto, " ") - 1)
            End If
        End If

        If varCodigoPgto = "Crt." Then varCodigoPgto = "Crt"


        ' Change entries and card codes skip the lookup. Cards get the fixed description "Cartão"
        ' further down.
        If varDescricaoPgto <> "Troco" And Not Mid(varCodigoPgto, 1, 3) = "Crt" Then

            Dim ComandoForma As String = "Select * from pagamentos_formas Where CodigoPagamento = @CodigoPagamento;"
            Dim ADTabela As New MySql.Data.MySqlClient.MySqlDataAdapter(ComandoForma, ADOCom)
            ADTabela.SelectCommand.Parameters.AddWithValue("@CodigoPagamento", varCodigoPgto)
            Dim BDFTabela As New DataTable

            ADTabela.Fill(BDFTabela)
            If BDFTabela.Rows.Count > 0 Then
                varDescricaoPgto = BDFTabela.Rows(0)("Descricao").ToString
            End If

        End If

        ' An unknown origin or payment only warns the user. The entry is still written, with an
        ' empty field.
        If varOrigem = "" Then
            MsgBox("Origem de pagamento não conhecida : " & varIdReferencia, MsgBoxStyle.Information, "Aviso")
        End If
        If varDescricaoPgto = "" Then

            If Mid(varCodigoPgto, 1, 3) = "Crt" Then
                varDescricaoPgto = "Cartão"
            Else
                MsgBox("Pagamento não conhecido : " & varCodigoPgto, MsgBoxStyle.Information, "Aviso")
            End If
        End If

        Static varCodigoTabela As New System.Random

        ' This unpadded key only feeds the lookup query below. The stored key is rebuilt with
        ' padding after the new row is added.
        Dim varCodigoPagto As String = Format(Date.Now, "yyMMdd") &
                Format(TimeOfDay, "HHmmss") &
                Date.Now.Millisecond &
                varCodigoTabela.Next(0, 999)

        Dim Comando As String = "Select * from pagamentos Where Id_Chave = 'NNN" & varCodigoPagto & "';"

        Dim ADODTabela As New MySql.Data.MySqlClient.MySqlDataAdapter(Comando, ADOCom)
        Dim BDDTabela As DataTable = New DataTable
        Dim BDRTabela As DataRow
        Dim ADODCB As MySql.Data.MySqlClient.MySqlCommandBuilder = New MySql.Data.MySqlClient.MySqlCommandBuilder(ADODTabela)


        ADODTabela.Fill(BDDTabela)

        BDRTabela = BDDTabela.NewRow
        BDDTabela.Rows.Add(BDRTabela)

        varCodigoPagto = Format(Date.Now, "yyMMdd") &
                Format(TimeOfDay, "HHmmss") &
                Date.Now.Millisecond.ToString("000") &
                varCodigoTabela.Next(0, 999).ToString("000")

        BDRTabela("Id_Chave") = varCodigoPagto
        BDRTabela("Cabin_Usu") = f_Principal.lblUsuarioCod.Text & " - " & f_Principal.lblUsuarioNome.Text
        BDRTabela("Cabin_Loja") = varVG_Empresa.CodigoLoja
        BDRTabela("Id_Referencia") = varIdReferencia
        BDRTabela("CodigoLoja") = varVG_Empresa.CodigoLoja
        BDRTabela("Caixa") = varCaixa
        BDRTabela("SequenciaCaixa") = varSequenciaCaixa
        BDRTabela("TipoES") = varTipoES
        BDRTabela("OrigemPagamento") = varOrigem
        BDRTabela("CentroCusto") = varCentroCusto
        BDRTabela("DataIND") = Format(varDataHora, "yyyyMMdd")
        BDRTabela("HoraTXT") = Format(varDataHora, "HH:mm:ss")
        BDRTabela("DataMovimento") = varDataHora
        BDRTabela("CodigoPagamento") = varCodigoPgto
        BDRTabela("TipoCD") = varTipoCD
        BDRTabela("DescricaoPagamento") = varDescricaoPgto
        BDRTabela("Complemento") = varComplemento
        BDRTabela("DocumentoOrigem") = varDocumentoOrigem
        ' Outgoing amounts are stored negative. For example, "50" with TipoES "S" is saved as -50,
        ' while an already negative value is left as it is.
        If varTipoES = "S" And varValor > 0 Then
            varValor = varValor * -1
        End If
        BDRTabela("Valor") = CDbl(varValor)

        ADODCB.GetUpdateCommand()

        ADODTabela.Update(BDDTabela)

        Dim varIDChave As String = BD_Id_Chave("pagamentos", varCodigoPagto)


    End Function

    ''' <summary>
    ''' Decides whether a register is open from its most recent opening or closing entry in
    ''' pagamentos. On an open register it also returns that entry's SequenciaCaixa through
    ''' varSequenciaCaixa, which Caixa_Diario then stamps on each entry.
    ''' </summary>
    Function Verifica_Caixa_Aberto(varMsg As Boolean, varCaixa As String, varDataHora As DateTime,
                                   Optional ByRef varSequenciaCaixa As String = "") As Boolean

        ' With the PDV-ExigeAbertura setting at "0", every register counts as open and the
        ' sequence is left untouched.
        If Config_VeltaTia("PDV-ExigeAbertura", "0", False, False, "*", "") = "0" Then
            Return True
        End If

        Dim Comando As String

        Comando = "Select * from pagamentos Where CodigoLoja = @CodigoLoja and Caixa = @Caixa AND (OrigemPagamento = 'Abertura' OR OrigemPagamento = 'Encerramento') Order by Id Desc limit 5"
        ''pode ficar fechado toda uma noite e hora invertidas entao tem que pegar tudo.
        Dim ADOTabela As MySql.Data.MySqlClient.MySqlDataAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter(Comando, ADOCom)
        ADOTabela.SelectCommand.Parameters.AddWithValue("@CodigoLoja", varVG_Empresa.CodigoLoja)
        ADOTabela.SelectCommand.Parameters.AddWithValue("@Caixa", varCaixa)
        Dim BDTabela As New DataTable
        ADOTabela.Fill(BDTabela)
        ' The query returns only Abertura and Encerramento rows, newest Id first, so the first row
        ' always decides and the loop never reaches a second one.
        For X = 0 To BDTabela.Rows.Count - 1
            If BDTabela.Rows(X)("OrigemPagamento").ToString = "Abertura" Then

                varSequenciaCaixa = BDTabela.Rows(X)("SequenciaCaixa").ToString

                Return True

            End If
            If BDTabela.Rows(X)("OrigemPagamento").ToString = "Encerramento" Then

                varSequenciaCaixa = BDTabela.Rows(X)("SequenciaCaixa").ToString

                If varMsg Then
                    MsgBox("É necessário realizar a abertura do caixa.", vbCritical, "Aviso")
                End If
                Return False

            End If
        Next

        ' A register with no opening or closing entry at all is treated as closed.
        If varMsg Then
            MsgBox("Não foi possível identificar abertura deste caixa : " & varCaixa, vbCritical, "Aviso")
        End If
        Return False

    End Function

    ''' <summary>
    ''' Writes one entry to Caixa_Demonstrativo. When varExtratoBanco is given, the function first
    ''' checks for that statement reference, so importing the same bank line twice adds only one
    ''' row. Like Caixa_Diario, it stores outgoing values as negative numbers and returns nothing.
    ''' </summary>
    Function Caixa_Demonstrativo(varIdReferencia As String, varDataLancamento As DateTime,
                                 varCaixa As String, varTipoES As String,
                                 varCodigoParticipante As String, varNomeParticipante As String, varDocumento As String,
                                 varComplemento As String, varValor As String,
                                 Optional varPlanoContas As String = "", Optional varCentroCusto As String = "",
                                 Optional ByVal varExtratoBanco As String = "")

        Static varCodigoTabela As New System.Random

        Dim varCodigoPagto As String = Format(Date.Now, "yyMMdd") &
                Format(TimeOfDay, "HHmmss") &
                Date.Now.Millisecond &
                varCodigoTabela.Next(0, 999)

        If varExtratoBanco <> "" Then
            Dim varComando2 As String = "Select * from Caixa_Demonstrativo Where ExtratoBanco = @ExtratoBanco;"
            Dim varADOTabela2 As New MySql.Data.MySqlClient.MySqlDataAdapter(varComando2, ADOCom)
            varADOTabela2.SelectCommand.Parameters.AddWithValue("@ExtratoBanco", varExtratoBanco)
            Dim varBDTabela2 As New DataTable
            varADOTabela2.Fill(varBDTabela2)
            ' A duplicate statement line exits silently, with no message or log.
            If varBDTabela2.Rows.Count > 0 Then
                Exit Function
            End If
        End If

        ' The key 'NovoNovoNovo' only pulls the column layout for the command builder. The new row
        ' is added by hand below.
        Dim Comando As String = "Select * from Caixa_Demonstrativo Where Id_Chave = 'NovoNovoNovo';"

        Dim ADODTabela As New MySql.Data.MySqlClient.MySqlDataAdapter(Comando, ADOCom)
        Dim BDDTabela As DataTable = New DataTable
        Dim BDRTabela As DataRow
        Dim ADODCB As MySql.Data.MySqlClient.MySqlCommandBuilder = New MySql.Data.MySqlClient.MySqlCommandBuilder(ADODTabela)

        ' Without an explicit direction, the account plan prefix decides: "003" means outgoing and
        ' "004" means incoming. Any other plan leaves TipoES empty, and then the value is never
        ' negated.
        If varTipoES = "" Then
            If Mid(varPlanoContas, 1, 3) = "003" Then varTipoES = "S"
            If Mid(varPlanoContas, 1, 3) = "004" Then varTipoES = "E"
        End If

        ADODTabela.Fill(BDDTabela)
        BDRTabela = BDDTabela.NewRow
        BDDTabela.Rows.Add(BDRTabela)

        varCodigoPagto = Format(Date.Now, "yyMMdd") &
                Format(TimeOfDay, "HHmmss") &
                Date.Now.Millisecond.ToString("000") &
                varCodigoTabela.Next(0, 999).ToString("000")

        BDRTabela("Id_Chave") = varCodigoPagto
        BDRTabela("Id_Referencia") = varIdReferencia
        BDRTabela("CodigoLoja") = varVG_Empresa.CodigoLoja
        BDRTabela("CodigoCaixa") = varCaixa
        BDRTabela("Data") = varDataLancamento
        BDRTabela("DataIND") = Format(varDataLancamento, "yyyyMMdd")

        BDRTabela("CodigoParticipante") = varCodigoParticipante
        BDRTabela("NomeParticipante") = varNomeParticipante

        BDRTabela("CodigoHistorico") = varPlanoContas
        BDRTabela("CentroCusto") = varCentroCusto
        BDRTabela("Complemento") = varComplemento
        BDRTabela("NumeroDocumento") = varDocumento
        BDRTabela("ExtratoBanco") = varExtratoBanco
        BDRTabela("TipoES") = varTipoES
        If varTipoES = "S" And varValor > 0 Then
            varValor = varValor * -1
        End If
        BDRTabela("Valor") = CDbl(varValor)

        ADODCB.GetUpdateCommand()

        ADODTabela.Update(BDDTabela)

        Dim varIDChave As String = BD_Id_Chave("Caixa_Demonstrativo", varCodigoPagto)

    End Function


#End Region

#Region "Agil Log"

    ''' <summary>
    ''' Adds an audit row to loghs with the screen, function, record and text given, stamped with
    ''' the current user, store, computer name and the local date and time.
    ''' </summary>
    Function Grava_Log_M(varTela As String, varFuncao As String, varRegistro As String, varHistorico As String)

        Static varCodigoTabela As New System.Random

        ' The first key is unpadded and unused. The stored key is rebuilt after the row is added.
        Dim varCodigoLog As String = Format(Date.Now, "yyMMdd") &
                Format(TimeOfDay, "HHmmss") &
                Date.Now.Millisecond &
                varCodigoTabela.Next(0, 999)

        Dim Comando As String = "Select * from loghs Where Id_Chave = 'NovoNovoNovo';"

        Dim ADODTabela As New MySql.Data.MySqlClient.MySqlDataAdapter(Comando, ADOCom)
        Dim BDDTabela As DataTable = New DataTable
        Dim BDRTabela As DataRow
        Dim ADODCB As MySql.Data.MySqlClient.MySqlCommandBuilder = New MySql.Data.MySqlClient.MySqlCommandBuilder(ADODTabela)

        ADODTabela.Fill(BDDTabela)
        BDRTabela = BDDTabela.NewRow
        BDDTabela.Rows.Add(BDRTabela)

        varCodigoLog = Format(Date.Now, "yyMMdd") &
                Format(TimeOfDay, "HHmmss") &
                Date.Now.Millisecond.ToString("000") &
                varCodigoTabela.Next(0, 999).ToString("000")

        BDRTabela("Id_Chave") = varCodigoLog
        BDRTabela("Cabin_Usu") = f_Principal.lblUsuarioCod.Text & " - " & f_Principal.lblUsuarioNome.Text
        BDRTabela("Cabin_Loja") = varVG_Empresa.CodigoLoja
        BDRTabela("Cabin_Comp") = cWinInfo.GetNomeComputador()
        BDRTabela("Data") = Format(Date.Now, "yyyy-MM-dd")
        BDRTabela("Hora") = Format(TimeOfDay, "HH:mm:ss")
        BDRTabela("Tela") = varTela
        BDRTabela("Funcao") = varFuncao
        BDRTabela("Registro") = varRegistro
        BDRTabela("Historico") = varHistorico

        ADODCB.GetUpdateCommand()

        ADODTabela.Update(BDDTabela)

        Dim varIDChave As String = BD_Id_Chave("loghs", varCodigoLog)

    End Function

    ''' <summary>
    ''' Adds a row to logus for a module, screen and event. Unlike the other writers it sets no
    ''' Id_Chave and does not call BD_Id_Chave.
    ''' </summary>
    Function Grava_Log_US(varModulo As String, varTela As String, varEvento As String, Optional varHistorico As String = "")

        Dim Comando As String = "Select * from logus Where Id = '0';"

        Dim ADODTabela As New MySql.Data.MySqlClient.MySqlDataAdapter(Comando, ADOCom)
        Dim BDDTabela As DataTable = New DataTable
        Dim BDRTabela As DataRow
        Dim ADODCB As MySql.Data.MySqlClient.MySqlCommandBuilder = New MySql.Data.MySqlClient.MySqlCommandBuilder(ADODTabela)

        ' ConectaBanco is called after the adapter is built but before Fill, so the fill and the
        ' insert run after it.
        ConectaBanco(15)

        ADODTabela.Fill(BDDTabela)
        BDRTabela = BDDTabela.NewRow
        BDDTabela.Rows.Add(BDRTabela)

        BDRTabela("Cabin_Usu") = f_Principal.lblUsuarioCod.Text & " - " & f_Principal.lblUsuarioNome.Text
        BDRTabela("Cabin_Loja") = varVG_Empresa.CodigoLoja
        BDRTabela("Cabin_Comp") = cWinInfo.GetNomeComputador()
        BDRTabela("Data") = Format(Date.Now, "yyyy-MM-dd")
        BDRTabela("Hora") = Format(TimeOfDay, "HH:mm:ss")
        BDRTabela("Modulo") = varModulo
        BDRTabela("Tela") = varTela
        BDRTabela("Evento") = varEvento
        BDRTabela("Historico") = varHistorico

        ADODCB.GetUpdateCommand()

        ADODTabela.Update(BDDTabela)

    End Function


#End Region


End Module
