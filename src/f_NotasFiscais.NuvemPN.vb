' Fiscal-documents screen logic. One path fetches a single document's authorization result from
' the cloud issuer, records the outcome and files its XML (and, for NFe, its PDF) under a
' configured folder. The other handlers act on the selected grid row: opening or editing the sale
' in f_Vendas_Add, cancelling it locally, and filtering the grid for SPED. The download path
' shares form-level varSEFAZ_ values with Grava_Atualizacao_SEFAZ. It must run in order: generate
' the query file, check the return with Verifica_Retorno, read the data back from the XML, then
' copy and register the files.
Imports MySql.Data.MySqlClient

Partial Public Class f_NotasFiscais
    Inherits System.Windows.Forms.Form

    Private Sub cmdNuvemPN_Click(sender As Object, e As EventArgs) Handles cmdNuvemPN.Click
        ' These values are cleared first so that a result from an earlier download cannot reach
        ' Grava_Atualizacao_SEFAZ.
        varSEFAZ_TipoDoc = ""
        varSEFAZ_Retorno = ""
        varSEFAZ_Situacao = ""
        varSEFAZ_Mensagem = ""
        varSEFAZ_cNF = ""

        ' An empty setting stops the process before any status change, cleanup or query is made.
        Dim varNFeXMLPatch As String = BancoDados.Config_VeltaTia("NFe-PatchSave", "", False, False, "*", "")
        If varNFeXMLPatch = "" Then
            MsgBox("Seu sistema não está configurado para guardar os XMLs.", MsgBoxStyle.Information, "Aviso")
            Exit Sub
        End If

        LblStatus.Text = "Baixando XML ... " & txtNumeroIni.Text
        ' DoEvents lets the label repaint before the blocking work that follows.
        Application.DoEvents()

        Fiscal_NFe.Limpa_Migrate(True, True)
        Dim varNumeroPadrao As String = txtNumeroIni.Text
        ' Drops everything from the first dot and pads to six digits, so "123.0" becomes "000123".
        ' Outside month mode, text that is not numeric throws here.
        If cboTipoB.Text <> "por Mês" AndAlso InStr(varNumeroPadrao, ".") <> 0 Then varNumeroPadrao = Format(Mid(varNumeroPadrao, 1, InStr(varNumeroPadrao, ".") - 1) * 1, "000000")
        ' This pads plain numbers as well, so "45" becomes "000045".
        If cboTipoB.Text <> "por Mês" Then varNumeroPadrao = Format(varNumeroPadrao * 1, "000000")
        Dim varXMLConsulta As String

        If cboTipoB.Text = "por Nota Fiscal" Then
            varXMLConsulta = "Consulta-" & varNumeroPadrao & ".xml"
            Fiscal_NFe.Gera_Consulta_NFeNum(varNumeroPadrao, "", "", "")
        End If

        If cboTipoB.Text = "por Cupom Fiscal" Then
            varXMLConsulta = "Consulta-" & varNumeroPadrao & ".xml"
            ' Stored cupom numbers shorter than six digits that start with the typed prefix are
            ' left-padded in the table, so "45" is stored as "000045". The query itself is built
            ' from the raw text.
            BancoDados.Comando_SQL("update vendaC set n_Cupomfiscal = RIGHT(concat('000000',n_Cupomfiscal),6) where LENGTH(n_Cupomfiscal) < 6 and vendaC.n_Cupomfiscal like '" & MySqlHelper.EscapeString(Split(txtNumeroIni.Text, ".")(0)) & "%' ", False)
            Fiscal_NFe.Gera_Consulta_NFCeNum(txtNumeroIni.Text, "", "", "")
        End If

        If cboTipoB.Text = "por NF Serviços" Then
            ' NFSe uses the typed number unpadded, both in the file name and in the query.
            varXMLConsulta = "Consulta-" & txtNumeroIni.Text & ".xml"
            Fiscal_NFSe.Gera_Consulta_NFSeNum(txtNumeroIni.Text)
        End If

        If cboTipoB.Text = "por Mês" Then
            ' Month mode hands everything to Baixar_Notas_Mes and returns, so it skips the log and
            ' the return check.
            Baixar_Notas_Mes(Format(cmdMesAno.Value, "yyyyMM"))
            LblStatus.Text = "OK. Notas processadas."
            Exit Sub
        End If

        Dim varModoNFe As String = ""
        varSEFAZ_TipoDoc = ""
        If cboTipoB.Text = "por Nota Fiscal" Then varModoNFe = "NFe" : varSEFAZ_TipoDoc = "NFe"
        If cboTipoB.Text = "por Cupom Fiscal" Then varModoNFe = "NFCe" : varSEFAZ_TipoDoc = "NFCe"
        ' For NFSe, varSEFAZ_TipoDoc stays empty.
        If cboTipoB.Text = "por NF Serviços" Then varModoNFe = "NFSe"
        BancoDados.Grava_Log_M("Nuvem-Baixar", varModoNFe, txtNumeroIni.Text, "Enviando..")

        If varModoNFe <> "" Then
            'Pega retorno do emissor
            Dim varArquivoRetorno As String = "" : Dim varMsgRejeicao As String = ""

            Dim varTimeOut As Integer = 60
            Dim varPatchImport As String = "nuvem"
            Dim varMsgErro As Boolean = False
            Dim varRetornoAux As String = ""
            ' The code then reads varNFeCodigoRetorno, varArquivoRetorno and varMsgRejeicao as the
            ' results of this call. A False result is handled by the Else branch below.
            If Fiscal_NFe.Verifica_Retorno(varNumeroPadrao, varTimeOut, varXMLConsulta, varPatchImport, varNFeCodigoRetorno, varArquivoRetorno, varMsgErro, varMsgRejeicao, varRetornoAux) = True Then
                varSEFAZ_Retorno = varNFeCodigoRetorno
                ' Only codes 100 and 110 count as success. Any other code is recorded as a
                ' rejection with situation "09", except 101, which is recorded as "02". The
                ' outcome is saved and the user is alerted before leaving.
                If varNFeCodigoRetorno <> "100" And varNFeCodigoRetorno <> "110" Then
                    LogNFeTXT("Nuvem-Erro", txtNumeroIni.Text, varNFeCodigoRetorno)
                    Fiscal_NFe.MigrateExcluirArquivo(varArquivoRetorno)
                    LblStatus.Text = "Não autorizada : " & varMsgRejeicao & "  " & Now
                    varSEFAZ_Situacao = "09"
                    If varMsgRejeicao <> "" Then varSEFAZ_Mensagem = varMsgRejeicao
                    If varNFeCodigoRetorno = "101" Then varSEFAZ_Situacao = "02"
                    If varNFeCodigoRetorno = "110" Then varSEFAZ_Situacao = "04"
                    Grava_Atualizacao_SEFAZ()
                    MsgBox(varMsgRejeicao, MsgBoxStyle.Critical, "Aviso de rejeição")
                    Exit Sub
                Else
                    varSEFAZ_Situacao = "00"
                    ' After success, 100 maps to situation "00" and 110 maps to "04", and any
                    ' earlier message is cleared.
                    If varNFeCodigoRetorno = "110" Then varSEFAZ_Situacao = "04"
                    varSEFAZ_Mensagem = ""
                End If
                Dim varChaveAcesso As String
                Dim varArqXML As String
                Dim varArqPDF As String
                ' Reads the access key and cNF from the query XML. varSEFAZ_cNF is filled for the
                ' SEFAZ record.
                Fiscal_NFe.XML_DadosNF(varXMLConsulta, "", "", "", varChaveAcesso, "", "", "", "", "", "", varSEFAZ_cNF, "")
                lblChave.Text = "NFCe-" & varChaveAcesso

                ' Gets the PDF and XML paths of the issuer's return, and the return XML is
                ' registered in the database right away.
                Fiscal_NFe.MigrateCaminhoArquivos(varArquivoRetorno, varArqPDF, varArqXML)

                Verifica_XML_BD(varArqXML, True, False)
            Else
                LblStatus.Text = "Retorno não processado. " & txtNumeroIni.Text & "  " & Now
                ' Only a 117 code (plain or prefixed "Erro-") is stored, with situation "NT" and
                ' the rejection text. Other unprocessed returns just update the label.
                If varNFeCodigoRetorno = "Erro-117" Or varNFeCodigoRetorno = "117" Then varSEFAZ_Retorno = "117" : varSEFAZ_Situacao = "NT" : varSEFAZ_Mensagem = varMsgRejeicao : Grava_Atualizacao_SEFAZ() : LblStatus.Text = varMsgRejeicao
                Exit Sub
            End If

            Dim varDataEmissao2 As Date
            Dim varNumeroRPS2 As String
            Dim varCodigoVerificacao2 As String
            ' The emission date, number and verification code read here build the destination
            ' folder and file names. An NFSe with no number aborts, because the name could not be
            ' formed.
            If cboTipoB.Text = "por NF Serviços" Then
                Fiscal_NFe.XML_DadosNFSe(varXMLConsulta, varDataEmissao2, varNumeroRPS2, varCodigoVerificacao2, "", "", "", "", "")
                If varNumeroRPS2 = "" Then
                    MsgBox("Não foi possível atualizar a NFS-e, tente novamente mais tarde.", MsgBoxStyle.Information, "Aviso")
                    Exit Sub
                End If
            Else
                Fiscal_NFe.XML_DadosNF(varXMLConsulta, varDataEmissao2, varNumeroRPS2, varCodigoVerificacao2, "", "", "", "", "", "", "", "", "")
            End If

            'Copiar cópia para o patch guardar..
            LblStatus.Text = "Guardando cópia de sua NF-e ..."
            Application.DoEvents()

            ' Errors are swallowed, so a folder that already exists does not stop the copy. The
            ' month folder is created before its type subfolder.
            Try
                MkDir(Path_Local(varNFeXMLPatch & "\" & Format(varDataEmissao2, "yyyy-MM")))
            Catch ex As Exception
            End Try

            Try
                MkDir(Path_Local(varNFeXMLPatch & "\" & Format(varDataEmissao2, "yyyy-MM") & "\" & varModoNFe))
            Catch ex As Exception
            End Try

            Try
                Dim destinationArquivo As String

                ' For NFe number "123" and code "ABC" this gives "NFe-000123-ABC.xml". A number
                ' that is not numeric throws and ends in the Catch below.
                destinationArquivo = varModoNFe & "-" & Format(varNumeroRPS2 * 1, "000000") & "-" & varCodigoVerificacao2 & ".xml"
                If varNFeCodigoRetorno = "101" Then destinationArquivo = destinationArquivo.Replace(varModoNFe, "Cancel")
                ' For code 110 the prefix becomes "CancelD", so the example becomes
                ' "CancelD-000123-ABC.xml".
                If varNFeCodigoRetorno = "110" Then destinationArquivo = destinationArquivo.Replace(varModoNFe, "CancelD")
                FileCopy(varXMLConsulta, varNFeXMLPatch & "\" & Format(varDataEmissao2, "yyyy-MM") & "\" & varModoNFe & "\" & destinationArquivo)

                ' It is the filed copy, not the query file, that gets registered in the database.
                If cboTipoB.Text = "por NF Serviços" Then
                    Verifica_XMLNFSe_BD(varNFeXMLPatch & "\" & Format(varDataEmissao2, "yyyy-MM") & "\" & varModoNFe & "\" & destinationArquivo)
                Else
                    Verifica_XML_BD(varNFeXMLPatch & "\" & Format(varDataEmissao2, "yyyy-MM") & "\" & varModoNFe & "\" & destinationArquivo, True, False)
                End If

                destinationArquivo = varModoNFe & "-" & Format(varNumeroRPS2 * 1, "000000") & "-" & varCodigoVerificacao2 & ".pdf"
                ' Lowercasing lets Replace("xml", "pdf") change the extension, so
                ' "Consulta-000123.xml" becomes "consulta-000123.pdf". The PDF name keeps the mode
                ' prefix even when the XML was renamed for cancellation.
                varXMLConsulta = LCase(varXMLConsulta)
                If varModoNFe = "NFe" Then
                    FileCopy(varXMLConsulta.Replace("xml", "pdf"), varNFeXMLPatch & "\" & Format(varDataEmissao2, "yyyy-MM") & "\" & varModoNFe & "\" & destinationArquivo)
                End If
            Catch ex As Exception
                ' A failure anywhere in naming, copying or registering is reported here, and the
                ' folders created above remain.
                MsgBox("Não foi possível copiar os arquivos desta NF-e para o caminho." & vbNewLine & varNFeXMLPatch & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Aviso")
            End Try
        End If

        LblStatus.Text = "Processo realizado. " & Now
    End Sub

    Private Sub cmdEditar_Click(sender As Object, e As EventArgs) Handles cmdEditar.Click
        ' Same flow as cmdAbrir_Click, but it asks for confirmation first and calls Procura_Venda
        ' with True.
        Dim varResp = MsgBox("Ao editar esta operação será aproveitado somente os produtos lançados." & vbNewLine & "Após confirmado, será gerada uma NOVA operação." & vbNewLine & "Confirma esta edição ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirmação de nova operação")
        If varResp = MsgBoxResult.No Then Exit Sub
        ' The button is disabled to block repeat clicks while the sale opens. Every early exit
        ' re-enables it.
        sender.Enabled = False
        If grdDet.Rows.Count = 0 Then sender.Enabled = True : Exit Sub
        ' A blank Id means the row has no sale to open.
        If grdDet.Rows(grdDet.CurrentRow.Index).Cells("Id").FormattedValue = "" Then sender.Enabled = True : Exit Sub
        f_Vendas_Add.Show()
        f_Vendas_Add.Select()
        ' The Id is set after Show, so that Procura_Venda can read it from lblID.
        f_Vendas_Add.lblID.Text = grdDet.Rows(grdDet.CurrentRow.Index).Cells("Id").FormattedValue
        f_Vendas_Add.Procura_Venda(True)
        ' After TempoMilisec the other form is selected again so that it stays in front.
        TempoMilisec(500, True)
        f_Vendas_Add.Select()
        sender.Enabled = True
        f_Vendas_Add.Select()
    End Sub

    ''' <summary>
    ''' Opens the selected row's sale in f_Vendas_Add, calling Procura_Venda with False.
    ''' </summary>
    Private Sub cmdAbrir_Click(sender As Object, e As EventArgs) Handles cmdAbrir.Click
        sender.Enabled = False
        If grdDet.Rows.Count = 0 Then sender.Enabled = True : Exit Sub
        If grdDet.Rows(grdDet.CurrentRow.Index).Cells("Id").FormattedValue = "" Then sender.Enabled = True : Exit Sub
        f_Vendas_Add.Show()
        f_Vendas_Add.Select()
        f_Vendas_Add.lblID.Text = grdDet.Rows(grdDet.CurrentRow.Index).Cells("Id").FormattedValue
        f_Vendas_Add.Procura_Venda(False)
        TempoMilisec(500, True)
        f_Vendas_Add.Select()
        sender.Enabled = True
        f_Vendas_Add.Select()
    End Sub

    Private Sub chkContAutorizadas_CheckedChanged(sender As Object, e As EventArgs) Handles chkContAutorizadas.CheckedChanged
        Dim varTab1 As New DataTable
        ' On every toggle, checked or not, the contingency grid is rebound to VendaC rows whose Id
        ' equals the literal 'Nada'.
        Dim varAdapter1 As New MySqlDataAdapter("Select VendaC.* from VendaC Where Id = 'Nada' Group by vendac.id Order by DataRetornoSefaz ", ADOCom)
        varAdapter1.Fill(varTab1)
        grdContig.AutoGenerateColumns = False
        grdContig.DataSource = varTab1
        grdContig.Refresh()
    End Sub

    ''' <summary>
    ''' varTel is set after Show so the search form knows which screen it was opened from.
    ''' </summary>
    Private Sub cmdFindGF_Click(sender As Object, e As EventArgs) Handles cmdFindGF.Click
        f_GrupoFiscal_Find.Show()
        f_GrupoFiscal_Find.varTela = "notasfiscais"
        f_GrupoFiscal_Find.Select()
    End Sub

    Private Sub txtGrupoFiscal_LostFocus(sender As Object, e As EventArgs) Handles txtGrupoFiscal.LostFocus
        Procura_GrupoF()
    End Sub
    ''' <summary>
    ''' The label is cleared first, so an empty or unknown code leaves it blank. Numeric codes are
    ''' padded to three digits ("7" becomes "007"), while any other text is searched as typed,
    ''' through a parameter.
    ''' </summary>
    Public Sub Procura_GrupoF()
        lblGrupoFiscal.Text = ""
        If txtGrupoFiscal.Text = "" Then Exit Sub
        If IsNumeric(txtGrupoFiscal.Text) = True Then txtGrupoFiscal.Text = Format(txtGrupoFiscal.Text * 1, "000")
        Dim SQLComand As String = "Select * from grupo_fiscal Where Codigo = @Codigo;"
        Dim Adapter As New MySqlDataAdapter(SQLComand, ADOCom)
        Adapter.SelectCommand.Parameters.AddWithValue("@Codigo", txtGrupoFiscal.Text)
        Dim tabGrupo As New DataTable
        Adapter.Fill(tabGrupo)
        If tabGrupo.Rows.Count > 0 Then lblGrupoFiscal.Text = tabGrupo.Rows(0)("Descricao").ToString()
    End Sub

    Private Sub cmdCancelExtra_Click(sender As Object, e As EventArgs) Handles cmdCancelExtra.Click
        ' This does not check that the grid has a current row. A situation of "2" blocks
        ' cancelling again.
        If grdDet.Rows(grdDet.CurrentRow.Index).Cells("Situacao").FormattedValue = "2" Then
            MsgBox("Esta operação já está cancelada.", MsgBoxStyle.Information, "Aviso")
            Exit Sub
        End If
        ' DefaultButton2 makes No the default answer.
        Dim varResp1 = MsgBox("Confirma o cancelamento LOCAL desta operação ?" & vbNewLine & grdDet.Rows(grdDet.CurrentRow.Index).Cells("TotalVenda").FormattedValue, MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Confiramção de cancelamento")
        If varResp1 = MsgBoxResult.No Then Exit Sub
        Dim varObsCabec = ""
        ' The log text joins NFe, cupom, RPS and NFSe numbers, each followed by " - ", so the
        ' logged entry identifies every document number of the sale.
        varObsCabec += grdDet.Rows(grdDet.CurrentRow.Index).Cells("NFe").FormattedValue & " - "
        varObsCabec += grdDet.Rows(grdDet.CurrentRow.Index).Cells("CupomFiscal").FormattedValue & " - "
        varObsCabec += grdDet.Rows(grdDet.CurrentRow.Index).Cells("RPS").FormattedValue & " - "
        varObsCabec += grdDet.Rows(grdDet.CurrentRow.Index).Cells("NFSe").FormattedValue & " - "
        BancoDados.Grava_Log_M("DocFiscais", "CancelamentoInterno", grdDet.Rows(grdDet.CurrentRow.Index).Cells("Id").FormattedValue, "Cancelamento interno :" & varObsCabec)

        Dim varChaveCupom As String = grdDet.Rows(grdDet.CurrentRow.Index).Cells("Id").FormattedValue
        ' Cancela_Venda runs first, then the row's SituacaoNF is set to '02' by Id_Chave. The grid
        ' is reloaded through Processa_VendasG.
        Cancela_Venda(varChaveCupom)
        Dim varSQLx = "Update vendac set SituacaoNF = '02' Where Id_Chave = '" & MySqlHelper.EscapeString(If(varChaveCupom, "")) & "'"
        BancoDados.Comando_SQL(varSQLx, False)
        cmdCancelExtra.Visible = False : LblCancelLocal.Visible = False
        Processa_VendasG()
    End Sub

    Private Sub cmdFiltrarSPED_Click(sender As Object, e As EventArgs) Handles cmdFiltrarSPED.Click
        Dim varTab1 As New DataTable
        Dim varQuery1 As String
        ' cboTipoNF index 0 selects cupons, 1 selects NFe, 2 selects RPS, and each of these
        ' excludes situation '99' while keeping NULL. Index 3 selects only situation 'TM'.
        If cboTipoNF.SelectedIndex = 0 Then varQuery1 = " Where CodigoLoja = @CodigoLoja and VendaC.N_CupomFiscal <> '' and (SituacaoNF <> '99' or SituacaoNF is null)"
        If cboTipoNF.SelectedIndex = 1 Then varQuery1 = " Where CodigoLoja = @CodigoLoja and VendaC.N_NFe <> '' and (SituacaoNF <> '99' or SituacaoNF is null) "
        If cboTipoNF.SelectedIndex = 2 Then varQuery1 = " Where CodigoLoja = @CodigoLoja and VendaC.N_RPS <> '' and (SituacaoNF <> '99' or SituacaoNF is null) "
        If cboTipoNF.SelectedIndex = 3 Then varQuery1 = " Where CodigoLoja = @CodigoLoja and VendaC.SituacaoNF = 'TM' "
        ' DataIND is compared as yyyyMMdd text, so the string order matches date order.
        If cmdDataIni.Checked = True Then varQuery1 &= " and DataIND >= '" & Format(cmdDataIni.Value, "yyyyMMdd") & "'  "
        If cmdDataFim.Checked = True Then varQuery1 &= " and DataIND <= '" & Format(cmdDataFim.Value, "yyyyMMdd") & "'  "
        ' All three parameters are always added, but only those whose placeholders made it into
        ' the SQL have any effect.
        If IsNumeric(cboSerie.Text) = True Then varQuery1 &= " and VendaC.NumeroSerie = @NumeroSerie "

        ' This keeps documents neither authorized (100) nor cancelled (101). In SQL, rows with a
        ' NULL CodigoRetornoSefaz also drop out, because <> against NULL is never true.
        varQuery1 &= " and VendaC.CodigoRetornoSefaz <> '100' "
        varQuery1 &= " and VendaC.CodigoRetornoSefaz <> '101' "

        ' The operation filter applies only when an operation is chosen and its code is not "000".
        If lblOperacao.Text <> "" And lblCodigoOperacao.Text <> "000" Then varQuery1 &= " and CodigoTipoVenda = @CodigoTipoVenda "

        varQuery1 &= " Order by DataIND, HoraTXT "

        Dim varCompl1 As String = " left join operacoes on vendac.codigotipovenda = operacoes.codigo "
        Dim varQuery2 = "Select VendaC.*, VendaC.Data as DataE, operacoes.descricao as operacao, operacoes.tipoes, Clientes.nome as cliente, Clientes.e_mail as email from VendaC left join Clientes on clientes.codigo = vendac.codigocliente " & varCompl1 & varQuery1
        Dim varAdapter1 As New MySqlDataAdapter(varQuery2, ADOCom)
        varAdapter1.SelectCommand.Parameters.AddWithValue("@CodigoLoja", varVG_Empresa.CodigoLoja & "")
        varAdapter1.SelectCommand.Parameters.AddWithValue("@NumeroSerie", cboSerie.Text & "")
        varAdapter1.SelectCommand.Parameters.AddWithValue("@CodigoTipoVenda", lblCodigoOperacao.Text & "")
        varAdapter1.Fill(varTab1)
        grdDet.AutoGenerateColumns = False
        ' The grid stays hidden while it is rebound and painted by PintaGrd, then it is shown.
        grdDet.Visible = False
        grdDet.DataSource = varTab1
        grdDet.Refresh()
        PintaGrd()
        grdDet.Visible = True
        cmdCancelExtra.Visible = False : LblCancelLocal.Visible = False
        ' The handler is called directly so the controls that depend on the selection refresh for
        ' the new rows.
        grdDet_SelectionChanged(grdDet, System.EventArgs.Empty)
        tab1.SelectedIndex = 0
        lblSPED.Visible = True
    End Sub

End Class
