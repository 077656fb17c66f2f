' Cancels the sale or fiscal document selected in grdDet and undoes its effects. The click handler
' checks the selection, the open cash register, the server clock and the user's permission.
' Non-fiscal operations go straight to Cancela_Venda. NF-e and NFC-e cancellations are generated
' first, their XML is copied to the migrate Entrada folder, and the return status is awaited;
' vendac is updated only on success. Cancela_Venda reverses stock, posts negative payments and
' flags receivables or credits, and its helpers all read the current grid row, so the selection
' must stay put during the sequence. The remaining handlers rebuild the series filter and import
' XML files for SPED.
Imports System.IO
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports System.Threading
Imports BarcodeLib
Imports System.Management
Imports System.Data.Common
Imports System.Security.Cryptography.X509Certificates
Imports System.Xml
Imports System.Runtime.InteropServices
Imports ZenteVio.BD_Itens
Imports MessagingToolkit.QRCode.Codec
Imports System.Drawing.Imaging
Imports HtmlAgilityPack

Partial Public Class f_NotasFiscais
    Inherits System.Windows.Forms.Form

    Private Sub cmdCancelarNFe_Click(sender As Object, e As EventArgs) Handles cmdCancelarNFe.Click
        Dim varStatus As String
        Dim varNFnr As String
        Dim varNPr As String
        Dim varNrNota As String
        Dim varSQL_Filtro As String
        Dim varSerie As String
        Dim varArquivo As String
        Dim varMotivo As String

        BancoDados.varVeltaTiaLocal = False

        ' An empty Id means no real record is selected, so there is nothing to cancel.
        If grdDet.Rows(grdDet.CurrentRow.Index).Cells("Id").FormattedValue = "" Then
            Exit Sub
        End If

        Dim varId_Chave As String = grdDet.Rows(grdDet.CurrentRow.Index).Cells("Id").FormattedValue
        Dim varPedeSenha As Boolean = True
        ' The register code comes from the PDV-Caixa setting, and the cancellation is refused
        ' unless Verifica_Caixa_Aberto reports that register as open.
        Dim varCaixa As String = Config_VeltaTia("PDV-Caixa", "001", True, False, "*", "")
        Dim varData As Date = Now
        If Verifica_Caixa_Aberto(varPedeSenha, varCaixa, varData, "") = False Then
            Exit Sub
        End If

        ' Situacao "2" is the cancelled state that this file writes into vendac, so a second
        ' cancellation of the same row stops here.
        If grdDet.Rows(grdDet.CurrentRow.Index).Cells("Situacao").FormattedValue = "2" Then
            MsgBox("Esta venda já foi anulada.", MsgBoxStyle.Information, "Aviso")
            Exit Sub
        End If

        Dim vtIP As String = ""
        ' The handler refuses to continue if the clock check fails, because the cancellation
        ' timestamps written later come from the local Now.
        If Confere_Hora_Servidor(vtIP, False) = False Then
            MsgBox("Erro na data/hora do sistema." & vbNewLine & "Não é possível executar esta operação.", MsgBoxStyle.Information, "Aviso")
            Exit Sub
        End If

        Dim varAcao As String = "CancelDocFiscal"
        ' Without the CancelDocFiscal right, another user must authorize through f_Login. Only the
        ' text "OK" in LblOK lets it continue, and the log records the authorizing user's name
        ' with the document Id.
        If Usuario_Acesso(varAcao, 1, varSNO.S, "") = False Then
            f_Login.Login_Autorizar("CancelDocFiscal")
            f_Login.ShowDialog()
            If f_Login.LblOK.Text <> "OK" Then
                MsgBox("Não autorizado.", MsgBoxStyle.Information, "Aviso")
                Exit Sub
            End If
            Dim varComplemento As String = f_Login.LblUsuarioNome.Text & " -> Cancelamento Doc Fiscal : " & varId_Chave
            f_Login.Dispose()
            Grava_Log_M("Venda", "Cancelamento", "", varComplemento)
        End If

        Dim varConfirma As MsgBoxResult
        ' DefaultButton2 makes No the default answer, so pressing Enter does not confirm by
        ' accident.
        varConfirma = MsgBox("Confirma o cancelamento ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "Confirmação")
        If varConfirma = vbNo Then Exit Sub
        ' The button is disabled against repeated clicks, and each return path below re-enables
        ' it.
        cmdCancelarNFe.Enabled = False

        Limpa_Migrate(True, True)


        ' Index 3 and above are non-fiscal operations, so nothing is sent for authorization and
        ' only Cancela_Venda runs. For index 3 the sale can first be reloaded in f_Vendas_Add.
        ' After Procura_Venda loads it by Id, lblID is blanked and LblGravada hidden, so the items
        ' show as an unsaved operation.
        If cboTipoNF.SelectedIndex >= 3 Then
            If cboTipoNF.SelectedIndex = 3 Then
                varConfirma = MsgBox("Deseja editar esta operação ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Confirmação")
                If varConfirma = vbYes Then
                    f_Vendas_Add.Show()
                    f_Vendas_Add.cmdCancelar.PerformClick()
                    f_Vendas_Add.lblID.Text = grdDet.Rows(grdDet.CurrentRow.Index).Cells("Id").FormattedValue
                    f_Vendas_Add.Procura_Venda(False)
                    f_Vendas_Add.lblID.Text = ""
                    f_Vendas_Add.LblGravada.Visible = False
                    f_Vendas_Add.txtObservacao.Enabled = True
                    f_Vendas_Add.txtDesconto.Enabled = True
                    f_Vendas_Add.cmdGravar.Enabled = True
                    f_Vendas_Add.cboVendedor.Enabled = True
                    f_Vendas_Add.varProcurandoVenda = False
                End If
            End If
            Cancela_Venda(varId_Chave)
            Processa_VendasG()
            cmdCancelarNFe.Enabled = True
            Exit Sub
        End If

        ' varNFnr holds the vendac key used by the final Situacao update.
        varNFnr = grdDet.Rows(grdDet.CurrentRow.Index).Cells("Id").FormattedValue

        ' Index 1 is NF-e, numbered from the NFe column. Other fiscal indexes are treated as
        ' NFC-e, which also needs the series. The access key is reduced to digits in both cases.
        If cboTipoNF.SelectedIndex = 1 Then
            varNrNota = grdDet.Rows(grdDet.CurrentRow.Index).Cells("NFe").FormattedValue
            varSQL_Filtro = Somente_Numero(grdDet.Rows(grdDet.CurrentRow.Index).Cells("DocChave").FormattedValue)
            varNPr = grdDet.Rows(grdDet.CurrentRow.Index).Cells("DocProtocolo").FormattedValue
            Gera_Cancelamento_NFe(varNrNota, varSQL_Filtro, varNPr, txtMotivo.Text)
            Grava_Log_M("DocFiscal", "CancelamentoNFe", "", "Cancelamento da NF-e : " & varNrNota)
        Else
            varNrNota = grdDet.Rows(grdDet.CurrentRow.Index).Cells("CupomFiscal").FormattedValue
            varSerie = grdDet.Rows(grdDet.CurrentRow.Index).Cells("Serie").FormattedValue
            varSQL_Filtro = Somente_Numero(grdDet.Rows(grdDet.CurrentRow.Index).Cells("DocChave").FormattedValue)
            varNPr = grdDet.Rows(grdDet.CurrentRow.Index).Cells("DocProtocolo").FormattedValue
            Gera_Cancelamento_NFCe(varNrNota, varSerie, varSQL_Filtro, varNPr, txtMotivo.Text)
            Grava_Log_M("DocFiscal", "CancelamentoNFCe", "", "Cancelamento da NFC-e : " & varNrNota)
        End If

        ' The copy is tried up to six times (x from 0 to 5), 500 ms apart, with DoEvents keeping
        ' the status label live. On failure, GoTo skips Exit For and the loop retries; on success
        ' it exits. If all six attempts fail, processing still goes on to wait for a return.
        For x = 0 To 5
            Try
                File.Copy("C:\PNXML\NFe-Cancel.xml", varVGPastaMigrate & "Entrada\NFe-Cancel-" & varNrNota & ".xml", True)
            Catch ex As Exception
                LblStatus.Text = "Tentando gravar arquivo de cancelamento \Entrada\NFe-Cancel ... " & x
                Application.DoEvents()
                Thread.Sleep(500)
                GoTo ContinuaLoop
            End Try
            Exit For
ContinuaLoop:
        Next

        varArquivo = "NFe-Cancel-" & varNrNota & ".xml"

        Verifica_Retorno(varNrNota, 30, varArquivo, "", varStatus, "", True, varMotivo, "")

        ' Only return codes 101, 135 and 573 count as success. Any other code shows the returned
        ' motive, tries to rename the return file to Err- plus the CNPJ digits, "000", HHmmss and
        ' the note number, and leaves the database untouched.
        If varStatus <> "101" And varStatus <> "135" And varStatus <> "573" Then
            MsgBox(varMotivo, MsgBoxStyle.Critical, "Aviso")
            Try
                My.Computer.FileSystem.RenameFile(varArquivo, "Err-" & Somente_Numero(varVG_Empresa.CNPJ) & "000" & Format(Now, "HHmmss") & varNrNota & ".TXT")
            Catch ex As Exception

            End Try
            LblStatus.Text = ""
            cmdCancelarNFe.Enabled = True
            Exit Sub

        End If
        ' An nfe-standard database gets only Situacao = '2'. Otherwise the update also sets
        ' SituacaoNF 02, return code 101, the current timestamp and the typed reason.
        Dim varSQL As String = "Update vendac set Situacao = '2' Where Id_Chave = '" & Texto_SQL(varNFnr) & "'"
        If varSistemaPadraoBD <> "nfe" Then
            varSQL = "Update vendac set Situacao = '2', SituacaoNF = '02', CodigoRetornoSEFAZ = '101', DataRetornoSEFAZ = '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "',  MotivoCancelamento = '" & Texto_SQL(txtMotivo.Text) & "' Where Id_Chave = '" & Texto_SQL(varNFnr) & "'"
            Comando_SQL(varSQL, False)
        Else
            Comando_SQL(varSQL, False)
        End If

        ' In nfe mode the stock, payments and receivables are left as they are. The guard inside
        ' Cancela_Venda reads the grid cell, which still shows the old Situacao until
        ' Processa_VendasG reloads it, so the update above does not block that call.
        Dim varPadraoBD As String = f_Sobre.lblPadraoBD.Text
        If varPadraoBD = "nfe" Then
        Else
            Cancela_Venda(varId_Chave)
        End If

        MsgBox("Cancelamento realizado com sucesso.", MsgBoxStyle.Critical, "Aviso")
        Processa_VendasG()

        cmdCancelarNFe.Enabled = True
        LblStatus.Text = ""

    End Sub

    ''' <summary>
    ''' Reverses a sale. It marks vendac as cancelled, counter-moves the stock of every VendaI item
    ''' referenced as VDC-Id, posts reversing payments, and then cancels the credit or the
    ''' receivables depending on the grid's Operacao text.
    ''' </summary>
    Private Sub Cancela_Venda(varId As String)
        If varId = "" Then Exit Sub
        If grdDet.Rows(grdDet.CurrentRow.Index).Cells("Situacao").FormattedValue = "2" Then
            Exit Sub
        End If
        Dim varSQL As String = "Update vendac set Situacao = '2' Where Id_Chave = '" & Texto_SQL(varId) & "'"
        Comando_SQL(varSQL, False)

        '-> Atualiza o estoque
        Dim varSQLI As String = "Select * from VendaI Where Id_Referencia = 'VDC-" & Texto_SQL(varId) & "';"
        Dim adpItens As New MySqlDataAdapter(varSQLI, ADOCom)
        Dim dtbItens As New DataTable
        Dim varCodigoProduto As String
        Dim varQuantidade As String
        Dim varTipoES As String
        Dim varProdEstNovoID As String
        adpItens.Fill(dtbItens)
        For i = 0 To dtbItens.Rows.Count - 1
            ' From here varId is reused as each item's key, and the code after the loop reads the
            ' grid again instead of this parameter.
            varId = dtbItens.Rows(i)("Id_Chave")
            varCodigoProduto = dtbItens.Rows(i)("CodigoProduto")
            varQuantidade = dtbItens.Rows(i)("Quantidade")
            varTipoES = dtbItens.Rows(i)("TipoES")
            ' The movement type is flipped. For example, a sold item (S) of "2,5" units becomes E,
            ' the else branch runs, and calc_saldoEstoque gains 2.5 on the original VDI- rows,
            ' whose quantity is then set to 0.
            If varTipoES = "S" Then
                varTipoES = "E"
            Else
                varTipoES = "S"
            End If
            ' Produtos_MovEstoque creates the counter movement and returns its key. That
            ' produtos_movestoquef row is deleted at once, so the balance correction is carried
            ' only by the update of the original rows.
            varProdEstNovoID = Produtos_MovEstoque("VDI-" & varId, Format(Now, "yyyyMMdd"), varVG_Empresa.CodigoLoja, varCodigoProduto, varQuantidade, varTipoES, "", "", 0)
            varSQL = "Delete from produtos_movestoquef Where Id_Chave = '" & Texto_SQL(varProdEstNovoID) & "'"
            Comando_SQL(varSQL, False)
            If varTipoES = "S" Then
                ' The comma is replaced with a point because the quantity is placed as a bare
                ' numeric literal in the SQL.
                varSQL = "update produtos_movestoquef set calc_saldoEstoque = calc_saldoEstoque - " & varQuantidade.Replace(",", ".") & ", quantidade = '0', complemento = concat('* Op. cancelada - ', complemento) Where Id_Referencia = 'VDI-" & Texto_SQL(varId) & "'"
            Else
                varSQL = "update produtos_movestoquef set calc_saldoEstoque = calc_saldoEstoque + " & varQuantidade.Replace(",", ".") & ", quantidade = '0', complemento = concat('* Op. cancelada - ', complemento) Where Id_Referencia = 'VDI-" & Texto_SQL(varId) & "'"
            End If
            Comando_SQL(varSQL, False)
        Next

        '-> Cancela os pagamentos
        Cancela_Pgtos()

        ' Only these two exact Operacao texts trigger further cancellation; any other operation
        ' stops after the payments.
        If grdDet.Rows(grdDet.CurrentRow.Index).Cells("Operacao").FormattedValue = "Estorno de Venda" Then
            Cancela_CreditoConcedido()
        End If

        If grdDet.Rows(grdDet.CurrentRow.Index).Cells("Operacao").FormattedValue = "Venda de Mercadorias" Then
            Cancela_ContasRP()
        End If

    End Sub

    ''' <summary>
    ''' Flags only the first Contas_RP row found for this client, document "NFe-" plus the number,
    ''' and account 003.02.02, setting Situacao 90. With no match, nothing changes.
    ''' </summary>
    Private Sub Cancela_CreditoConcedido()
        '-> Plano 003.02.02 = Atualiza o titulo do movimento como CANCELADO
        Dim varNrNota As String = grdDet.Rows(grdDet.CurrentRow.Index).Cells("NFe").FormattedValue
        Dim varParticipante As String = grdDet.Rows(grdDet.CurrentRow.Index).Cells("CodigoCliente").FormattedValue
        Dim varConta As DataRow
        Dim varSQL As String = "Select * from Contas_RP Where CodigoParticipante = '" & Texto_SQL(varParticipante) & "' and NumeroDocumento = 'NFe-" & Texto_SQL(varNrNota) & "' and CPlanoContas = '003.02.02' ;"
        Dim adpConta As New MySqlDataAdapter(varSQL, ADOCom)
        Dim dtbConta As New DataTable
        ' The command builder derives the UPDATE from the SELECT, which requires the selected
        ' table to expose a primary key.
        Dim cmdConta As MySqlCommandBuilder = New MySqlCommandBuilder(adpConta)
        adpConta.Fill(dtbConta)
        If dtbConta.Rows.Count > 0 Then
            varConta = dtbConta.Rows(0)
        Else
            Exit Sub
        End If

        varConta.Item("Situacao") = "90"
        varConta.Item("Observacao") = "Nota fiscal cancelada."
        cmdConta.GetUpdateCommand()
        adpConta.Update(dtbConta)
    End Sub

    ''' <summary>
    ''' Marks every Contas_RP row referenced as VDC-Id with Situacao 80 and tells the user how many
    ''' were changed. For example, 3 rows produce the message "03 contas...".
    ''' </summary>
    Private Sub Cancela_ContasRP()
        Dim varId As String = "VDC-" & grdDet.Rows(grdDet.CurrentRow.Index).Cells("Id").FormattedValue
        Dim varConta As DataRow
        Dim varNrNota As String = grdDet.Rows(grdDet.CurrentRow.Index).Cells("NFe").FormattedValue
        Dim varParticipante As String = grdDet.Rows(grdDet.CurrentRow.Index).Cells("CodigoCliente").FormattedValue

        Dim varSQL As String = "Select * from Contas_RP Where Id_Referencia = '" & Texto_SQL(varId) & "' "

        Dim adpConta As New MySqlDataAdapter(varSQL, ADOCom)
        Dim dtbConta As New DataTable
        Dim cmdConta As MySqlCommandBuilder = New MySqlCommandBuilder(adpConta)
        adpConta.Fill(dtbConta)
        For x = 0 To dtbConta.Rows.Count - 1
            varConta = dtbConta.Rows(x)
            varConta.Item("Situacao") = "80"
            varConta.Item("Observacao") = "Venda cancelada."
        Next
        cmdConta.GetUpdateCommand()
        adpConta.Update(dtbConta)
        If dtbConta.Rows.Count > 0 Then
            MsgBox(Format(dtbConta.Rows.Count, "00") & " contas referente a esta venda foram canceladas.", MsgBoxStyle.Information, "Aviso")
        End If
    End Sub

    Private Sub Cancela_Pgtos()
        ' The key NovoNovoNovo is used only to load the pagamentos schema into an empty table for
        ' new rows.
        Dim varSQL As String = "Select * from pagamentos Where Id_Chave = 'NovoNovoNovo';"
        Dim adpPgto As New MySqlDataAdapter(varSQL, ADOCom)
        Dim Dtb_Pgto As New DataTable
        Dim cmdPgto As MySqlCommandBuilder = New MySqlCommandBuilder(adpPgto)
        Dim rowPgto As DataRow
        Dim varId As String = "VDC-" & grdDet.Rows(grdDet.CurrentRow.Index).Cells("Id").FormattedValue
        Dim varData As String
        Dim Dtb_Consulta As New DataTable
        Dim adpConsulta As New MySqlDataAdapter("Select * from pagamentos Where Id_Referencia = '" & Texto_SQL(varId) & "' ", ADOCom)
        adpConsulta.Fill(Dtb_Consulta)
        Dim varSequenciaCaixa As String
        Dim varCaixa As String = Config_VeltaTia("PDV-Caixa", "001", True, False, "*", "")
        ' The sequence is passed to Verifica_Caixa_Aberto and then stored on every reversal row.
        ' If the register is closed, no reversal is posted and Caixa_Demonstrativo is left
        ' unchanged.
        If Verifica_Caixa_Aberto(True, varCaixa, Now, varSequenciaCaixa) = False Then
            Exit Sub
        End If
        Dim rand As New Random
        ' Each original payment gets a mirror row with TipoES S, origin Cancelamento, and a
        ' negated value. For example, 50.00 becomes -50.00. It also carries the original's payment
        ' code and description and "PGT-" plus the original key as its reference.
        For i = 0 To Dtb_Consulta.Rows.Count - 1
            adpPgto.Fill(Dtb_Pgto)
            rowPgto = Dtb_Pgto.NewRow()
            Dtb_Pgto.Rows.Add(rowPgto)
            ' Key is yyMMdd, HHmmss, the millisecond and a random 0 to 998, both padded to three
            ' digits.
            varData = Format(Now, "yyMMdd") & Format(TimeOfDay(), "HHmmss") & Format(Now.Millisecond, "000") & Format(rand.Next(0, 999), "000")
            rowPgto.Item("Id_Chave") = varData
            rowPgto.Item("Cabin_Loja") = "000001"
            rowPgto.Item("Cabin_Usu") = f_Principal.lblUsuarioCod.Text & " - " & f_Principal.lblUsuarioNome.Text
            rowPgto.Item("Id_Referencia") = "PGT-" & Dtb_Consulta.Rows(i)("Id_Chave")
            rowPgto.Item("CodigoLoja") = varVG_Empresa.CodigoLoja
            rowPgto.Item("Caixa") = Config_VeltaTia("PDV-Caixa", "001", True, False, "*", "")
            rowPgto.Item("SequenciaCaixa") = varSequenciaCaixa
            rowPgto.Item("TipoES") = "S"
            rowPgto.Item("OrigemPagamento") = "Cancelamento"
            rowPgto.Item("Valor") = CDbl(Dtb_Consulta.Rows(i)("Valor") * -1)
            rowPgto.Item("DataIND") = Format(Now, "yyyyMMdd")
            rowPgto.Item("HoraTXT") = Format(TimeOfDay(), "HH:mm:ss")
            rowPgto.Item("CodigoPagamento") = Dtb_Consulta.Rows(i)("CodigoPagamento")
            rowPgto.Item("DescricaoPagamento") = Dtb_Consulta.Rows(i)("DescricaoPagamento")
            rowPgto.Item("Complemento") = "Cancelamento de Venda"
            cmdPgto.GetUpdateCommand()
            ' Each new row is saved on its own pass, with a key built at that moment.
            adpPgto.Update(Dtb_Pgto)
            BD_Id_Chave("pagamentos", varData)

        Next i
        varId = "Vd-" & grdDet.Rows(grdDet.CurrentRow.Index).Cells("Id").FormattedValue
        ' MySQL evaluates single-table SET assignments left to right, so the old Valor is put into
        ' Complemento before Valor is zeroed. This demonstration row is referenced with the "Vd-"
        ' prefix, not "VDC-".
        varSQL = "Update Caixa_Demonstrativo set Complemento = concat('·Doc. Cancelado· :  R$ ', Valor, Complemento), Valor = '0' Where Id_Referencia = '" & Texto_SQL(varId) & "'"
        Comando_SQL(varSQL, False)

    End Sub

    ''' <summary>
    ''' Changing the start date reloads the grid and rebuilds the series filter. It starts from
    ''' "Todas" and adds each series value once, using FindStringExact to skip values already
    ''' listed.
    ''' </summary>
    Private Sub cmdDataIni_ValueChanged(sender As Object, e As EventArgs) Handles cmdDataIni.ValueChanged
        cboSerie.Items.Clear()
        cboSerie.Items.Add("Todas")
        Processa_VendasG()
        If cboSerie.Visible = True Then
            For d = 0 To grdDet.Rows.Count - 1
                Dim varSerie As String = grdDet.Rows(d).Cells("Serie").FormattedValue.ToString
                Dim varPosicao As Integer = cboSerie.FindStringExact(varSerie)
                If varPosicao = -1 Then
                    cboSerie.Items.Add(varSerie)
                End If
            Next d

        End If
    End Sub

    ''' <summary>
    ''' This mirrors the start-date handler, so both date pickers leave cboSerie in the same state.
    ''' </summary>
    Private Sub cmdDataFim_ValueChanged(sender As Object, e As EventArgs) Handles cmdDataFim.ValueChanged
        cboSerie.Items.Clear()
        cboSerie.Items.Add("Todas")
        Processa_VendasG()
        If cboSerie.Visible = True Then
            For d = 0 To grdDet.Rows.Count - 1
                Dim varSerie As String = grdDet.Rows(d).Cells("Serie").FormattedValue.ToString
                Dim varPosicao As Integer = cboSerie.FindStringExact(varSerie)
                If varPosicao = -1 Then
                    cboSerie.Items.Add(varSerie)
                End If
            Next d

        End If
    End Sub

    Private Sub cmdImportarSPED_Click(sender As Object, e As EventArgs) Handles cmdImportarSPED.Click
        Dim varPastaXML As String
        Dim varSubXMLaProcessado As DirectoryInfo
        varPastaXML = Config_VeltaTia("NFe-PatchSave", "", False, False, "*", "")
        If varPastaXML <> "" Then
            ' With a configured folder, it reads the yyyy-MM subfolder for the month of cmdDtSped,
            ' followed by NFe. Without one, it falls back to Arquivos\XML under the migrate
            ' folder.
            varSubXMLaProcessado = New DirectoryInfo(Path_Local(varPastaXML & "\" & Format(cmdDtSped.Value, "yyyy-MM") & "\" & "NFe" & "\"))
        Else
            varSubXMLaProcessado = New DirectoryInfo(Path_Local(varVGPastaMigrate & "Arquivos\XML"))
        End If

        If Not varSubXMLaProcessado.Exists Then
            MsgBox("Pasta não encontrada: " & varSubXMLaProcessado.FullName, MsgBoxStyle.Information, "Aviso")
            Exit Sub
        End If

        For Each chamada In varSubXMLaProcessado.GetFiles("*.xml")

            ' Sem pasta configurada, Processa_XML lê o nome do arquivo dentro de Arquivos\XML.
            Processa_XML(If(varPastaXML <> "", chamada.FullName, chamada.Name))

        Next

        LblStatus.Text = ""
        MsgBox("Processamento dos XML's ok.", MsgBoxStyle.Information, "Aviso")
    End Sub

    ''' <summary>
    ''' Nothing becomes an empty string, and the rest is escaped by MySqlHelper so it can sit inside
    ''' the single-quoted literals built throughout this file.
    ''' </summary>
    Private Function Texto_SQL(varValor As String) As String
        Return MySqlHelper.EscapeString(If(varValor, ""))
    End Function

End Class
