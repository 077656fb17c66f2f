' Start-up routines that work through the shared MySQL connection ADOCom. They generate a monthly
' stock inventory, create the day's ReducaoAZ rows after settling due card installments, copy
' three tables into per-month snapshot tables, import NCM codes from a text file and start an
' external program. Store-specific queries filter on varVG_Empresa.CodigoLoja. Progress goes to
' f_Splash.LblStatus, with Application.DoEvents so the splash repaints, and most read failures
' show a MsgBox and end the routine. ReducaoAZ runs BaixaCartoes before its own work.
Imports MySql.Data.MySqlClient

Module RotinasAutomaticas

    ''' <summary>
    ''' Creates an open inventory for this store, dated the last day of the previous month, when
    ''' none is open yet. It holds one line per product that has a stock row for the store, with the
    ''' system quantity and a physical count of zero.
    ''' </summary>
    Sub Estoque_ConfereInventario()

        Dim vgServidor As String
        Dim vgBanco As String

        vgServidor = cConfig_Ini.ConfigGet(App_Path() & "\Veltatia.ini", "Gestor", "IPServidor", "localhost")
        vgBanco = cConfig_Ini.ConfigGet(App_Path() & "\Veltatia.ini", "Gestor", "BDCliente", "veltatia")

        ' The server and database read from the Gestor section, defaulting to localhost and
        ' veltatia, are copied into the Veltatia section of the same file.
        cConfig_Ini.ConfigSet(App_Path() & "\Veltatia.ini", "Veltatia", "IPServidor", vgServidor)
        cConfig_Ini.ConfigSet(App_Path() & "\Veltatia.ini", "Veltatia", "BDCliente", vgBanco)

        ' With varVeltaTiaLocal True, generation goes on only when BaixarDocs in the Gestor
        ' section is something other than "0". A missing key reads as "0" and stops here, after
        ' the settings above were already copied.
        If varVeltaTiaLocal = True Then
            If cConfig_Ini.ConfigGet(App_Path() & "\Veltatia.ini", "Gestor", "BaixarDocs", "0") = "0" Then

                Exit Sub
            End If
        End If

        Dim vSQL As String
        Dim vCommand As MySqlCommand
        Dim vAdapter As MySqlDataAdapter
        Dim vData As DataTable
        Dim vRow As DataRow
        Dim vRand As Random
        Dim vNumeroInicial As String = ""
        Dim vTamanhoRegistro As String

        ' Finds the last day of the previous month: AddMonths(-1) lands in that month, the loop
        ' adds days until the two-digit month changes, and one day back is that month's last day.
        ' From any day of March this gives the last day of February, keeping the current time of
        ' day.
        Dim vDataInventario As DateTime = Now().AddMonths(-1)
        Dim vSegurar As String = Format(vDataInventario, "MM")
        While vSegurar = Format(vDataInventario, "MM")
            vDataInventario = vDataInventario.AddDays(1)
        End While
        vDataInventario = vDataInventario.AddDays(-1)


        Dim vDataInvent As String

        ' Ver se existe inventário gerado
        vSQL = "Select id from produtos_inventario Where Fechado = 'A' and CodigoLoja = @Loja and DataInventario = '" & Format(vDataInventario, "yyyy-MM-dd") & "' ;"
        vAdapter = New MySqlDataAdapter(vSQL, ADOCom)
        vAdapter.SelectCommand.Parameters.AddWithValue("@Loja", varVG_Empresa.CodigoLoja)
        vData = New DataTable
        Try
            vAdapter.Fill(vData)
        Catch ex As Exception
            MsgBox("Não foi possível veriricar seus inventários.", MsgBoxStyle.Information, "Aviso")
            Exit Sub
        End Try

        ' Only an open ('A') inventory for this store and date stops the run here, before anything
        ' is written; one with another Fechado value does not.
        If vData.Rows.Count > 0 Then Exit Sub

        MsgBox("Gerar inventário : " & vDataInventario, MsgBoxStyle.Information, "Aviso")


        Dim vNovoIventario_AList_CodigoBarras As Boolean
        Dim vNovoIventario_AList_Referencia As Boolean
        Dim vNovoIventario_AList_NomeProduto As Boolean
        Dim vNovoIventario_AList_ValorCompra As Boolean
        Dim vNovoIventario_AList_ValorVendas As Boolean


        Try
            '' Gravando data de ontem
            vSQL = "select valor from configpn where codigo like '9998-UltimoDiaInventario'"
            vCommand = New MySqlCommand(vSQL, ADOCom)
            vCommand.ExecuteNonQuery()

            vData = New DataTable
            vAdapter = New MySqlDataAdapter(vSQL, ADOCom)
            vAdapter.Fill(vData)
            ' The configpn key 9998-UltimoDiaInventario must exist. If it does not, Rows(0) throws
            ' and the routine ends in the Catch, which shows the failure.
            vDataInvent = vData.Rows(0)(0).ToString

            ' The previous value was read into vDataInvent before this overwrite. The new one is
            ' stored as dd/MM/yyyy text, unlike the yyyy-MM-dd used in the SQL date comparisons.
            vSQL = "Update configpn set valor = '" & Format(vDataInventario, "dd/MM/yyyy") & "' Where Codigo like '9998-UltimoDiaInventario' "
            vCommand = New MySqlCommand(vSQL, ADOCom)
            vCommand.ExecuteNonQuery()

            '' Gravando Produtos
            vSQL = "select CodigoBarras, Referencia, NomeProduto, ValorCompra, ValorVenda from produtos"
            vCommand = New MySqlCommand(vSQL, ADOCom)
            vCommand.ExecuteNonQuery()

            vData = New DataTable
            vAdapter = New MySqlDataAdapter(vSQL, ADOCom)
            vAdapter.Fill(vData)

            vNovoIventario_AList_CodigoBarras = False
            vNovoIventario_AList_Referencia = False
            vNovoIventario_AList_NomeProduto = False
            vNovoIventario_AList_ValorCompra = False
            vNovoIventario_AList_ValorVendas = False

            ' Each flag ends True when at least one product has a non-empty value in that column.
            ' For ValorVenda, Val must give more than zero, and Val stops at the first character
            ' it can't read, so "12,50" counts as 12 while "0" and "" do not.
            For i As Integer = 0 To vData.Rows.Count - 1
                If vData.Rows(i)("CodigoBarras").ToString <> "" Then
                    vNovoIventario_AList_CodigoBarras = True
                End If
                If vData.Rows(i)("Referencia").ToString <> "" Then
                    vNovoIventario_AList_Referencia = True
                End If
                If vData.Rows(i)("NomeProduto").ToString <> "" Then
                    vNovoIventario_AList_NomeProduto = True
                End If
                If vData.Rows(i)("ValorCompra").ToString <> "" Then
                    vNovoIventario_AList_ValorCompra = True
                End If
                If Val(vData.Rows(i)("ValorVenda").ToString) > 0 Then
                    vNovoIventario_AList_ValorVendas = True
                End If
            Next


            ' The header starts open ('A') and authorized today. The inventory date goes into the
            ' text by replacing the @#DataInventario placeholder before the command is built,
            ' while the store goes in as the @Loja parameter.
            vSQL = "Insert produtos_inventario set CodigoLoja = @Loja, DataInventario = '@#DataInventario'  , Finalidade = 'N' ," _
                & "Fechado = 'A', PorFoto = 'N' , DataAutoriz = '" & Format(Date.Now, "yyyy-MM-dd") & "'   ;"
            vSQL = Replace(vSQL, "@#DataInventario", Format(vDataInventario, "yyyy-MM-dd"))
            vCommand = New MySqlCommand(vSQL, ADOCom)
            vCommand.Parameters.AddWithValue("@Loja", varVG_Empresa.CodigoLoja)
            vCommand.ExecuteNonQuery()

            Dim vAdapterInvent As MySqlDataAdapter
            vSQL = "Select id, CodigoLoja, DataInventario  from produtos_inventario Where Fechado = 'A' and CodigoLoja = @Loja and DataInventario = '@#DataInventario' "
            vSQL = Replace(vSQL, "@#DataInventario", Format(vDataInventario, "yyyy-MM-dd"))
            vCommand = New MySqlCommand(vSQL, ADOCom)
            vCommand.Parameters.AddWithValue("@Loja", varVG_Empresa.CodigoLoja)
            vCommand.ExecuteNonQuery()

            Dim vDataInventa As DataTable
            vAdapterInvent = New MySqlDataAdapter(vCommand)
            vDataInventa = New DataTable
            vAdapterInvent.Fill(vDataInventa)


            ' Rows(0) is taken as the header just inserted, and its Id links every line below to
            ' it.
            Dim vIdInvent As Integer = vDataInventa.Rows(0)("Id")

            ' Although this is a LEFT JOIN, the WHERE on produto_estoque.CodigoLoja keeps only
            ' products with a stock row for this store, giving one result row per stock row.
            vSQL = "Select produtos.CodigoInterno, produtos.CodigoBarras, produtos.Referencia, produtos.NomeProduto, produtos.Categoria, produtos.SubCategoria, produtos.Marca, produtos.ValorCompra, produtos.ValorVenda  , produto_estoque.CodigoLoja, produto_estoque.Quantidade, produto_estoque.TamanhoRegistro from produtos LEFT JOIN produto_estoque ON produtos.Codigo = produto_estoque.CodigoProduto Where produto_estoque.CodigoLoja = @Loja ;"
            vCommand = New MySqlCommand(vSQL, ADOCom)
            vCommand.Parameters.AddWithValue("@Loja", varVG_Empresa.CodigoLoja)
            vCommand.ExecuteNonQuery()

            vData = New DataTable
            vAdapter = New MySqlDataAdapter(vCommand)
            vAdapter.Fill(vData)



            vSQL = vSQL.Replace("??????????", "")

            For i As Integer = 0 To vData.Rows.Count - 1
                ' Lines are inserted one at a time, so a failure partway leaves the earlier lines
                ' for the Catch to remove.
                vSQL = "Insert produtos_inventario_prontos set ID_Inventario = @Id, CodigoInterno = @CodigoInterno " _
               & ", Categoria = @Categoria, SubCategoria = @SubCategoria, Marca = @Marca  " _
                & ", QuantSistema = @QuantSistema, QuantFisica = '0'  "

                vCommand = New MySqlCommand(vSQL, ADOCom)
                vCommand.Parameters.AddWithValue("@Id", vIdInvent.ToString)
                vCommand.Parameters.AddWithValue("@CodigoInterno", vData.Rows(i)("CodigoInterno").ToString)
                vCommand.Parameters.AddWithValue("@Categoria", vData.Rows(i)("Categoria").ToString)
                vCommand.Parameters.AddWithValue("@SubCategoria", vData.Rows(i)("SubCategoria").ToString)
                vCommand.Parameters.AddWithValue("@Marca", vData.Rows(i)("Marca").ToString)

                ' The quantity text has every dot removed and then its commas turned into dots, so
                ' "1.234,50" becomes "1234.50".
                vCommand.Parameters.AddWithValue("@QuantSistema", Replace(Replace(vData.Rows(i)("Quantidade").ToString, ".", ""), ",", "."))

                vCommand.ExecuteNonQuery()
            Next


        Catch ex As Exception
            ' An open inventory left for this date would stop every later run from generating it,
            ' so what this run wrote is removed and the failure shown.
            vCommand = New MySqlCommand("Delete produtos_inventario_prontos from produtos_inventario_prontos join produtos_inventario on produtos_inventario_prontos.ID_Inventario = produtos_inventario.Id Where produtos_inventario.Fechado = 'A' and produtos_inventario.CodigoLoja = @Loja and produtos_inventario.DataInventario = @Data; Delete from produtos_inventario Where Fechado = 'A' and CodigoLoja = @Loja and DataInventario = @Data;", ADOCom)
            ' The deletes touch only open inventories for this store and date, lines first and
            ' then the header. If the failure came before the header was inserted, the check at
            ' the start means there is nothing to remove.
            vCommand.Parameters.AddWithValue("@Loja", varVG_Empresa.CodigoLoja)
            vCommand.Parameters.AddWithValue("@Data", Format(vDataInventario, "yyyy-MM-dd"))
            vCommand.ExecuteNonQuery()
            MsgBox("Não foi possível gerar o inventário : " & vDataInventario & vbCrLf & ex.Message, MsgBoxStyle.Information, "Aviso")
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Adds one ReducaoAZ row for today per configpn key ending in -ProximoNumero, with the key's
    ''' current value as NumeroInicial, after first settling due card installments.
    ''' </summary>
    Sub ReducaoAZ()

        BaixaCartoes()

        Dim vSQL As String
        vSQL = "Select * from ReducaoAZ Where DataZ = '" & Format(Now, "yyyy-MM-dd") & "';"
        Dim vAdapter As MySqlDataAdapter = New MySqlDataAdapter(vSQL, ADOCom)
        Dim vData As DataTable = New DataTable
        Dim vCB As MySqlCommandBuilder = New MySqlCommandBuilder(vAdapter)
        vAdapter.Fill(vData)

        ' Only more than one existing row for today stops the routine; with none or one, the loop
        ' below adds a row per key.
        If vData.Rows.Count > 1 Then
            Exit Sub
        End If

        Dim vSQLConfig As String
        vSQLConfig = "select * from configpn where codigo like '%-ProximoNumero'"
        Dim vAdapterConfig As MySqlDataAdapter = New MySqlDataAdapter(vSQLConfig, ADOCom)
        Dim vDataConfig As DataTable = New DataTable
        Try
            vAdapterConfig.Fill(vDataConfig)
        Catch ex As Exception
            MsgBox("Não foi possível veriricar seus inventários.", MsgBoxStyle.Information, "Aviso")
            Exit Sub
        End Try

        Dim i As Integer
        For i = 0 To vDataConfig.Rows.Count - 1

            Dim vRow As DataRow
            vRow = vData.NewRow
            vData.Rows.Add(vRow)

            vRow("Cabin_Loja") = "000001"
            Dim vRand As Random = New Random
            Dim vTamanhoRegistro As String = Format(Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Date.Now.Millisecond & vRand.Next(0, 999)
            vRow("DataZ") = Format(Now, "yyyy-MM-dd")

            ' TipoDoc is the first four characters of the key with dashes removed, so
            ' "12-ProximoNumero" gives "12-P" and then "12P".
            vRow("TipoDoc") = Mid(vDataConfig.Rows(i)("Codigo").ToString, 1, 4).Replace("-", "")
            vRow("NumeroInicial") = vDataConfig.Rows(i)("Valor").ToString

            ' Serie comes from RigthPN on CodigoLoja only when CodigoLoja contains a dot;
            ' otherwise it is "1".
            If InStr(vDataConfig.Rows(i)("CodigoLoja").ToString, ".") <> 0 Then

                vRow("Serie") = RigthPN(vDataConfig.Rows(i)("CodigoLoja").ToString, 1)
            Else
                vRow("Serie") = "1"
            End If
            vCB.GetUpdateCommand()
            ' Update runs once per key. Each call leaves the saved rows no longer pending, so each
            ' later call inserts only the row just added.
            vAdapter.Update(vData)

            ' The count shown falls from the number of keys down to 1, so three keys show 3, 2, 1.
            f_Splash.LblStatus.Text = "Iniciando dia " & UCase(Format(Now, "MMMM")) & ", guardando informações ... " & vDataConfig.Rows.Count - i
            Application.DoEvents()
        Next


    End Sub

    ''' <summary>
    ''' Settles card installments due by today. Each open one is marked paid on its due date for its
    ''' full installment value, with a cash entry posted first when its card has a cash code.
    ''' </summary>
    Sub BaixaCartoes()
        f_Splash.LblStatus.Text = "Verificando cartões parcelados..."
        Application.DoEvents()


        Dim vSQL As String
        vSQL = "Update contas_rp set keydate = '2017-01-01 00:00:00' where keydate = '0000-00-00 00:00:00' "
        Comando_SQL(vSQL, True)

        ' Selects open (Situacao '00') rows whose participant code starts with 'Crt' and falls due
        ' today or earlier. The card joined is the one whose codigobandeira equals characters 5 to
        ' 13 of that code, so "Crt-0042" matches "0042". With no matching card, codigocaixa and
        ' cartaonome read as empty.
        vSQL = "select contas_rp.*, cartoes.codigocaixa, cartoes.descricao as cartaonome from contas_rp left join Cartoes on Cartoes.codigobandeira = mid(codigoparticipante,5,9)  Where Situacao = '00' and mid(codigoparticipante,1,3) = 'Crt' and vencimento <= '" & Format(Now, "yyyy-MM-dd") & "' "

        Dim vComm As MySqlCommand

        Dim vAdapter As MySqlDataAdapter = New MySqlDataAdapter(vSQL, ADOCom)
        Dim vData As DataTable = New DataTable
        Try
            vAdapter.Fill(vData)

        Catch ex As Exception
            MsgBox("Não foi possível fazer a baixa automática dos cartões.", MsgBoxStyle.Information, "Aviso")
            Exit Sub
        End Try

        For i As Integer = 0 To vData.Rows.Count - 1

            Dim vID As String = ""
            Dim vChave As String = vData.Rows(i)("Id_Chave").ToString
            Dim vCodigoCaixa As String = vData.Rows(i)("CodigoCaixa").ToString
            Dim vCliFor As String = vData.Rows(i)("CodigoParticipante").ToString
            Dim vData1 As Date = vData.Rows(i)("Vencimento").ToString
            Dim vValor As String = vData.Rows(i)("ValorParcela").ToString
            Dim vHistorico As String = "-> Cartão - " & vData.Rows(i)("cartaonome").ToString
            Dim vPlanoContas As String = "004.03.01"
            Dim vDetalhe As String = ""

            f_Splash.LblStatus.Text = "Baixando cartões parcelados do dia... " & vValor
            Application.DoEvents()
            ' Without a cash code no cash entry is posted, yet the update below still marks the
            ' row paid.
            If vCodigoCaixa <> "" Then
                Caixa_Demonstrativo("Crt-" & vChave, vData1, vCodigoCaixa, "E", vCliFor, vHistorico, vID, vDetalhe, vValor, vPlanoContas, "", "")
            End If
            ' Setting Situacao to '90' takes the row out of the '00' filter, so a later run does
            ' not settle it again.
            vComm = New MySqlCommand("Update Contas_RP set Situacao = '90', DataPagamento = Vencimento, ValorRecebido = ValorParcela Where id = @Id ", ADOCom)
            vComm.Parameters.AddWithValue("@Id", vData.Rows(i)("ID").ToString)
            vComm.ExecuteNonQuery()

        Next

    End Sub


    ''' <summary>
    ''' Imports NCM codes into produtos_ncm from a fixed-width text file at a fixed path, with one
    ''' insert per accepted line.
    ''' </summary>
    Sub ImportaNCMs()

        Dim vNCM, vDescricao As String
        For Each vLine As String In System.IO.File.ReadLines("c:\NCM01.TXT")
            vNCM = Mid(vLine, 1, 8)
            ' A line is accepted only when its first 8 characters are numeric and the 10th is "-".
            ' The code is regrouped 4.2.2, so "01012100" becomes "0101.21.00", and the description
            ' is taken from the 12th character on, up to 100 characters.
            If IsNumeric(vNCM) Then
                If Mid(vLine, 10, 1) = "-" Then
                    vNCM = Mid(vNCM, 1, 4) & "." & Mid(vNCM, 5, 2) & "." & Mid(vNCM, 7, 2)
                    ' Apostrophes become acute accents so the description cannot end the quoted
                    ' SQL literal it is pasted into.
                    vDescricao = Mid(vLine, 12, 100).Replace("'", "´")
                    Dim vSQL As String = "INSERT INTO produtos_ncm (Codigo, Descricao) VALUES ('" & vNCM & "','" & vDescricao & "');"
                    Comando_SQL(vSQL, False)
                End If
            End If

        Next
        MsgBox("NCM importados")
    End Sub


    ''' <summary>
    ''' Copies contas_rp, caixas and caixa_demonstrativo into snapshot tables named after the
    ''' previous month. Each table is checked on its own, and a failed check skips on to the next
    ''' table.
    ''' </summary>
    Public Sub FO_ContasRP()
        f_Splash.LblStatus.Text = "Verificando mês de " & UCase(Format(Now, "MMMM")) & " ... contas RP "
        Application.DoEvents()
        ' The name uses the previous month's year and month, so a run in January uses the previous
        ' year and month 12.
        Dim vTable As String = "fo_" & Format(Now.AddMonths(-1), "yyyyMM") & "_contas_rp"

        Dim vSQL As String = "Show tables like '" & vTable & "'"
        Dim vAdapter As MySqlDataAdapter = New MySqlDataAdapter(vSQL, ADOCom)
        Dim vData As DataTable = New DataTable
        Try
            vAdapter.Fill(vData)
        Catch ex As Exception
            MsgBox("Problemas ao gravar cópia.", MsgBoxStyle.Information, "Aviso")
            GoTo VerificaCaixas
        End Try

        ' An existing snapshot means this month was already copied, so each snapshot name is
        ' filled at most once.
        If vData.Rows.Count > 0 Then
            'Nunca excluir dados de backup
        Else
            f_Splash.LblStatus.Text = "Iniciando mês de " & UCase(Format(Now, "MMMM")) & ", guardando informações de suas contas ... 1"
            Application.DoEvents()
            ' CREATE TABLE ... LIKE copies the structure; the INSERT then copies every current row
            ' of contas_rp, not only the previous month's.
            Comando_SQL("Create table " & vTable & " like contas_rp", False)
            f_Splash.LblStatus.Text = "Iniciando mês de " & UCase(Format(Now, "MMMM")) & ", guardando informações de suas contas ... gravando..."
            Application.DoEvents()
            Comando_SQL("INSERT " & vTable & " SELECT * FROM contas_rp", False)

        End If

VerificaCaixas:
        f_Splash.LblStatus.Text = "Verificando mês de " & UCase(Format(Now, "MMMM")) & " ... caixas "
        Application.DoEvents()
        vTable = "fo_" & Format(Now.AddMonths(-1), "yyyyMM") & "_caixas"

        vSQL = "Show tables like '" & vTable & "'"
        vAdapter = New MySqlDataAdapter(vSQL, ADOCom)
        vData = New DataTable
        Try
            vAdapter.Fill(vData)
        Catch ex As Exception
            MsgBox("Problemas ao gravar cópia.", MsgBoxStyle.Information, "Aviso")
            GoTo VerificaDemonstrativo
        End Try

        If vData.Rows.Count > 0 Then
            'Nunca excluir dados de backup
        Else
            f_Splash.LblStatus.Text = "Iniciando mês de " & UCase(Format(Now, "MMMM")) & ", guardando informações de suas contas ... 1"
            Application.DoEvents()
            Comando_SQL("Create table " & vTable & " like caixas", False)
            f_Splash.LblStatus.Text = "Iniciando mês de " & UCase(Format(Now, "MMMM")) & ", guardando informações de suas contas ... gravando..."
            Application.DoEvents()
            Comando_SQL("INSERT " & vTable & " SELECT * FROM caixas", False)

        End If

VerificaDemonstrativo:
        f_Splash.LblStatus.Text = "Verificando mês de " & UCase(Format(Now, "MMMM")) & " ... demonstrativo de caixa "
        Application.DoEvents()
        vTable = "fo_" & Format(Now.AddMonths(-1), "yyyyMM") & "_caixa_demonstrativo"

        vSQL = "Show tables like '" & vTable & "'"
        vAdapter = New MySqlDataAdapter(vSQL, ADOCom)
        vData = New DataTable
        Try
            vAdapter.Fill(vData)
        Catch ex As Exception
            MsgBox("Problemas ao gravar cópia.", MsgBoxStyle.Information, "Aviso")
            Exit Sub
        End Try

        If vData.Rows.Count > 0 Then
            'Nunca excluir dados de backup
        Else

            f_Splash.LblStatus.Text = "Iniciando mês de " & UCase(Format(Now, "MMMM")) & ", guardando informações de seu caixa ... 1"
            Application.DoEvents()
            Comando_SQL("Create table " & vTable & " like caixa_demonstrativo", False)
            f_Splash.LblStatus.Text = "Iniciando mês de " & UCase(Format(Now, "MMMM")) & ", guardando informações de seu caixa ... gravando..."
            Application.DoEvents()
            Comando_SQL("INSERT " & vTable & " SELECT * FROM caixa_demonstrativo", False)

        End If

    End Sub

    ''' <summary>
    ''' Starts the program at the path Path_Local returns for the given one. Any exception while
    ''' starting is swallowed, so the caller carries on.
    ''' </summary>
    Sub ServicoConector5()
        Dim vprocess As New ProcessStartInfo

        Try
            Process.Start(Path_Local("C:\VeltaTia\Sistema\PNConector.exe"))

        Catch ex As Exception

        End Try
    End Sub

End Module
