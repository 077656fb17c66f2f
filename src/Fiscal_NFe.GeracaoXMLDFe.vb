Imports System.IO
Imports System.Xml
Imports System.Globalization
Imports MySql.Data.MySqlClient

Partial Module Fiscal_NFe

#Region "Retorno do conector PN"

    ''' <summary>
    ''' Waits for the PN connector's answer to the request varPathXML placed in Entrada. An error
    ''' file with that name in Entrada\erros ends the wait with False; a Saida\*.xml whose DocNumero
    ''' equals varNumeroDoc ends it with True and fills the codes and CaminhoXML (in varPathXML).
    ''' After varTimeOut seconds the request is removed from Entrada and False is returned.
    ''' </summary>
    Function Verifica_RetornPN(ByRef varNumeroDoc As String,
                          ByVal varTimeOut As Integer,
                          ByRef varPathXML As String,
                          Optional ByRef varTela As String = "",
                          Optional ByRef varNFeCodigoRetorno As String = "",
                          Optional ByRef varArquivoRetorno As String = "",
                          Optional ByRef varMsgErro As Boolean = True,
                          Optional ByRef varNFeDescricaoRetorno As String = "",
                          Optional ByRef varChaveDFe As String = "") As Boolean

        ' The start time drives both the elapsed seconds shown to the user and the timeout check,
        ' so the wait is measured from the moment this function is entered.
        Dim varInicio As DateTime = DateTime.Now
        Dim varMensagem As String
        Dim varXML As New XmlDocument
        Dim varNo As XmlNode
        ' The request name is copied because varPathXML is overwritten with CaminhoXML on success;
        ' the error-file match and the cleanup on timeout both rely on this copy.
        Dim varPedido As String = varPathXML
        ' Only the return code is cleared here; the description, key and answer path keep whatever
        ' the caller passed in until an answer sets them.
        varNFeCodigoRetorno = ""

        ' Both folders are created before the scans because DirectoryInfo.GetFiles throws on a
        ' folder that does not exist, as on a freshly set up connector folder.
        AFuncoes.MKDirSub(varVGPastaMigrate & "Entrada\erros\")
        AFuncoes.MKDirSub(varVGPastaMigrate & "Saida\")

        ' The loop has no exit condition of its own; it leaves through a Return on timeout, on an
        ' error file, on "porData", or on a matching Saida answer.
        Do
            ' For request "NFe-123.xml", number "123" and seven seconds waited, the label reads
            ' "Aguardando retorno NFe-123 123 ...  7".
            varMensagem = "Aguardando retorno " & varPedido.Replace(".xml", "") & " " & varNumeroDoc & " ...  " & CInt(DateDiff(DateInterval.Second, varInicio, DateTime.Now))
            ' varTela picks which screen's label shows progress; "venda" and "venda3" share one
            ' label, and any other value, empty included, updates no label.
            If varTela = "nuvem" Then My.Forms.f_NotasFiscais.LblStatus.Text = varMensagem
            If varTela = "venda" Then My.Forms.f_Vendas_Add.LblStatus.Text = varMensagem
            If varTela = "venda3" Then My.Forms.f_Vendas_Add.LblStatus.Text = varMensagem
            If varTela = "nfselote" Then My.Forms.f_NFSeLote.LblProcessando.Text = varMensagem
            ' DoEvents lets the label repaint and the screen stay responsive, since this wait runs
            ' on the UI thread and blocks it between passes.
            Application.DoEvents()

            ' The test is strictly greater than, so with varTimeOut 30 the wait gives up once 31
            ' whole seconds have passed; with 0 it gives up after the first full second.
            If CInt(DateDiff(DateInterval.Second, varInicio, DateTime.Now)) > varTimeOut Then
                Try
                    ' Deleting the request from Entrada stops the connector from picking it up
                    ' after the caller has given up; a failed delete, as when the connector
                    ' already took the file, is ignored.
                    Kill(Path_Local(varVGPastaMigrate & "Entrada\" & varPedido))
                Catch ex As Exception
                End Try
                ' A timeout shows no message whatever varMsgErro says, and returns with the code
                ' left empty.
                Return False
            End If

            ' Only the error file named after this request belongs to this wait.
            For Each varNFe As FileInfo In New DirectoryInfo(Path_Local(varVGPastaMigrate & "Entrada\erros\")).GetFiles("*.xml")
                ' Names are compared case-insensitively, so "nfe-123.XML" in the error folder
                ' still belongs to request "NFe-123.xml".
                If LCase(varNFe.Name) <> LCase(varPedido) Then Continue For
                Dim varConteudo As String = ""
                ' Up to six reads one second apart, because the connector may still be writing the
                ' file; if all fail, the content stays empty and the wait still ends with False.
                For varTentativa As Integer = 0 To 5
                    Try
                        varConteudo = File.ReadAllText(varNFe.FullName)
                        Exit For
                    Catch ex As Exception
                        Application.DoEvents()
                        Threading.Thread.Sleep(1000)
                    End Try
                Next
                ' The original path is returned unless the rename below succeeds, in which case it
                ' is replaced by the renamed path.
                varArquivoRetorno = varNFe.FullName
                ' The suffix is six date digits, six time digits and the milliseconds without
                ' padding, so it is 13 to 15 digits long and differs between renames a millisecond
                ' apart.
                Dim varNomeNovo As String = Format(DateTime.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & DateTime.Now.Millisecond
                Try
                    ' Renaming to .TXT takes the file out of the *.xml scan, so a later wait for
                    ' the same request name does not find the old error; the file stays in
                    ' Entrada\erros as, for example, "NFe-123-<suffix>.TXT".
                    My.Computer.FileSystem.RenameFile(varNFe.FullName, AFuncoes.LeftPN(varNFe.Name, varNFe.Name.Length - 4) & "-" & varNomeNovo & ".TXT")
                    varArquivoRetorno = varNFe.DirectoryName & "\" & AFuncoes.LeftPN(varNFe.Name, varNFe.Name.Length - 4) & "-" & varNomeNovo & ".TXT"
                Catch ex As Exception
                End Try
                ' The raw connector text for a connection failure is replaced by a fixed two-line
                ' message before it is returned or shown.
                If InStr(varConteudo, "Erro de conexão!") <> 0 Then varConteudo = "Erro de conexão !" & vbCrLf & "Problemas com a comunicação com o servidor da fazenda."
                varNFeDescricaoRetorno = varConteudo
                ' This one known text is turned into code 117 with a fixed description; every
                ' other error file leaves the code empty and returns the file's own text.
                If InStr(varConteudo, "Nenhum documento localizado na base de dados") <> 0 Then
                    varNFeCodigoRetorno = "117"
                    varNFeDescricaoRetorno = "Documento não localizado na base de dados da Sefaz."
                End If
                ' With varMsgErro False the caller gets the description silently and decides what
                ' to show.
                If varMsgErro Then MsgBox(varNFeDescricaoRetorno, MsgBoxStyle.Critical, "Aviso de erro")
                ' The Return inside the loop means the first matching error file ends the wait; no
                ' Saida answer is looked at on this pass.
                Return False
            Next

            ' A "porData" request has no document number to match, so it succeeds as soon as a
            ' pass finds no error file for it, without reading Saida.
            If varNumeroDoc = "porData" Then Return True

            ' All answers in Saida are opened on each pass; those for other documents are skipped
            ' and left in place for their own waits.
            For Each varNFe As FileInfo In New DirectoryInfo(Path_Local(varVGPastaMigrate & "Saida\")).GetFiles("*.xml")
                Dim varCarregado As Boolean = False
                ' Six loads 500 ms apart allow for a file the connector is still writing; the same
                ' XmlDocument is reused, and Load replaces its content.
                For varTentativa As Integer = 0 To 5
                    Try
                        varXML.Load(varNFe.FullName)
                        varCarregado = True
                        Exit For
                    Catch ex As Exception
                        Application.DoEvents()
                        Threading.Thread.Sleep(500)
                    End Try
                Next
                ' An answer that could not be loaded is skipped for this pass and read again on
                ' the next one.
                If Not varCarregado Then Continue For
                varNo = varXML.SelectSingleNode("/Documento")
                ' Files without a Documento root or without DocNumero are ignored as not being
                ' connector answers.
                If varNo Is Nothing OrElse varNo("DocNumero") Is Nothing Then Continue For
                ' Numbers are compared by value, so "000123" matches "123".
                Dim varDocNumero As String = varNo("DocNumero").InnerText
                ' When either side is not numeric the two strings must match exactly, so "NF123"
                ' does not match "nf123".
                If IsNumeric(varDocNumero) And IsNumeric(varNumeroDoc) Then
                    If CDbl(varDocNumero) <> CDbl(varNumeroDoc) Then Continue For
                ElseIf varDocNumero <> varNumeroDoc Then
                    Continue For
                End If

                ' The answer file is not removed here; its path goes back so the caller can read
                ' it or delete it with MigrateExcluirArquivo.
                varArquivoRetorno = varNFe.FullName
                ' Clearing varPathXML first makes an answer without CaminhoXML return an empty
                ' path instead of the request name.
                varPathXML = ""
                If Not varNo("CaminhoXML") Is Nothing Then varPathXML = varNo("CaminhoXML").InnerText
                If Not varNo("DocChaAcesso") Is Nothing Then varChaveDFe = varNo("DocChaAcesso").InnerText
                ' Two answer layouts are read: one with a Situacao child holding SitCodigo and
                ' SitDescricao, and a flat one with DocSitCodigo and DocSitDescricao on Documento.
                Dim varSituacao As XmlNode = varXML.SelectSingleNode("/Documento/Situacao")
                If varSituacao Is Nothing Then
                    If Not varNo("DocSitCodigo") Is Nothing Then varNFeCodigoRetorno = varNo("DocSitCodigo").InnerText
                    If Not varNo("DocSitDescricao") Is Nothing Then varNFeDescricaoRetorno = varNo("DocSitDescricao").InnerText
                    ' An answer without a document path is logged in Retorno.TXT beside the
                    ' program with its code, number, file and screen, for later checking.
                    If varPathXML = "" Then AFuncoes.GravaLogTXT(AFuncoes.App_Path() & "\Retorno.TXT", CStr(DateTime.Now) & " -> Sem arquivo XML : cod.Ret : " & varNFeCodigoRetorno & "  Doc. : " & varNumeroDoc & "  " & varNFe.FullName & " " & varTela)
                    ' For an NFS-e the caller's number becomes NFSeNumero.
                    If Not varNo("DocModelo") Is Nothing AndAlso varNo("DocModelo").InnerText.ToLower() = "nfse" Then
                        Dim varNFSe As XmlNode = varXML.SelectSingleNode("/Documento/NFSe")
                        If Not varNFSe Is Nothing AndAlso Not varNFSe("NFSeNumero") Is Nothing Then varNumeroDoc = varNFSe("NFSeNumero").InnerText
                    End If
                Else
                    ' In the Situacao layout only the code and description are read; the NFS-e
                    ' number is not copied back to varNumeroDoc.
                    If Not varSituacao("SitCodigo") Is Nothing Then varNFeCodigoRetorno = varSituacao("SitCodigo").InnerText
                    If Not varSituacao("SitDescricao") Is Nothing Then varNFeDescricaoRetorno = varSituacao("SitDescricao").InnerText
                End If
                ' True means an answer for this document arrived, not that it was authorised; the
                ' caller must judge varNFeCodigoRetorno, for instance with Mensagem_Retorno.
                Return True
            Next

            ' A 300 ms pause between passes keeps the loop from rescanning the folders without
            ' rest.
            Threading.Thread.Sleep(300)
        Loop

    End Function

#End Region

#Region "Envio de NF-e e NFC-e (layout 4.00)"

    ''' <summary>
    ''' Writes the sale shown under number varNumeroNF as an NF-e (model 55) request: staged in
    ''' C:\PNXML\NFe.xml and copied to the connector as Entrada\NFe-number.xml.
    ''' </summary>
    Public Function Gera_NFe4_XML(ByVal varNumeroNF As String, ByVal varCodigoNF As String) As Boolean
        ' Model 55 always goes out with series "1", since the shared builder uses the configured
        ' series only for model 65.
        Return Gera_DFe4_XML("55", varNumeroNF, varCodigoNF)
    End Function

    ''' <summary>
    ''' Same for the NFC-e (model 65): C:\PNXML\NFCe.xml, copied as Entrada\NFCe-number-serie.xml.
    ''' </summary>
    Public Function Gera_NFCe4_XML(ByVal varNumeroNFCe As String, ByVal varCodigoNF As String) As Boolean
        ' The NFC-e series comes from BancoDados.varGSerieNFCe, falling back to "1" when it is
        ' empty.
        Return Gera_DFe4_XML("65", varNumeroNFCe, varCodigoNF)
    End Function

    ''' <summary>
    ''' The sale is the one open on a sale screen showing this number (its lblID), otherwise the
    ''' vendac row that already carries the number. Items come from vendai, customer from clientes,
    ''' nature from operacoes and payments from pagamentos. cNF is kept in vendac.CodigoNF.
    ''' </summary>
    Private Function Gera_DFe4_XML(ByVal varModelo As String, ByVal varNumero As String, ByVal varCodigoNF As String) As Boolean
        Dim varNFCe As Boolean = (varModelo = "65")
        Dim varSerie As String = "1"
        If varNFCe Then varSerie = BancoDados.varGSerieNFCe
        If varSerie = "" Then varSerie = "1"

        Dim varTelaCPF As String = ""
        Dim varTelaGrid As DataGridView = Nothing
        ' When the sale is found on an open screen, the screen's CPF field and product grid come
        ' back by reference; otherwise they stay empty and Nothing, and later steps use only
        ' database values.
        Dim varVenda As DataRow = Procura_VendaDFe(varNFCe, varNumero, varSerie, varTelaCPF, varTelaGrid)
        If varVenda Is Nothing Then
            MsgBox("Venda não encontrada para o documento : " & varNumero, MsgBoxStyle.Information, "Aviso")
            Return False
        End If
        ' Items and payments are tied to the sale through Id_Referencia, which is "VDC-" followed
        ' by this key.
        Dim varIdChave As String = varVenda("Id_Chave").ToString

        ' The code sent in wins; when it has no digits the one already stored on the sale is used.
        If Somente_Numero(varCodigoNF) = "" Then varCodigoNF = varVenda("CodigoNF").ToString
        ' With no code anywhere a random one is drawn from 10000000 to 99999998, since Random.Next
        ' excludes its upper bound.
        If Somente_Numero(varCodigoNF) = "" Then varCodigoNF = Format(New Random().Next(10000000, 99999999), "00000000")
        ' Format pads to eight digits, so "123" becomes "00000123"; a longer code is not cut.
        varCodigoNF = Format(CDbl(Somente_Numero(varCodigoNF)), "00000000")
        Dim varCmd As New MySqlCommand("Update VendaC set CodigoNF = @CodigoNF Where Id_Chave = @Id_Chave", BancoDados.ADOCom)
        varCmd.Parameters.AddWithValue("@CodigoNF", varCodigoNF)
        varCmd.Parameters.AddWithValue("@Id_Chave", varIdChave)
        ' Saving the code on the sale means a later call without a code sends the same cNF again;
        ' this runs before any file is written, so a database error here stops the whole request.
        varCmd.ExecuteNonQuery()

        '-- cliente, operação, itens e pagamentos ---------------------------------------------
        Dim varCliente As DataRow = Nothing
        Dim dtCli As New DataTable
        ' The municipality is matched on UF followed by city name, so both must be spelled exactly
        ' as in nfe_municipios; with no match CodigoMunicipioNFe is null and cMun is left out of
        ' the recipient's address.
        Dim daCli As New MySqlDataAdapter("Select Clientes.*, nfe_municipios.codigo as CodigoMunicipioNFe from Clientes Left join nfe_municipios on concat(nfe_municipios.siglauf, nfe_municipios.nome) = concat(clientes.uf, clientes.municipio)  Where clientes.Codigo = @Codigo;", BancoDados.ADOCom)
        daCli.SelectCommand.Parameters.AddWithValue("@Codigo", varVenda("CodigoCliente").ToString)
        daCli.Fill(dtCli)
        ' The customer row is used only when the sale names a customer code and the row exists.
        If dtCli.Rows.Count > 0 And varVenda("CodigoCliente").ToString <> "" Then varCliente = dtCli.Rows(0)

        ' Without a matching operation the nature stays "Venda" and the note is an outgoing one
        ' (tpNF 1).
        Dim varNatOp As String = "Venda"
        Dim varTpNF As String = "1"
        Dim dtOp As New DataTable
        Dim daOp As New MySqlDataAdapter("Select * from operacoes Where Codigo = @Codigo", BancoDados.ADOCom)
        daOp.SelectCommand.Parameters.AddWithValue("@Codigo", varVenda("CodigoTipoVenda").ToString)
        daOp.Fill(dtOp)
        If dtOp.Rows.Count > 0 Then
            ' NaturezaOperacao is preferred, then Descricao; when both are empty the default
            ' stays.
            If dtOp.Rows(0)("NaturezaOperacao").ToString <> "" Then
                varNatOp = dtOp.Rows(0)("NaturezaOperacao").ToString
            ElseIf dtOp.Rows(0)("Descricao").ToString <> "" Then
                varNatOp = dtOp.Rows(0)("Descricao").ToString
            End If
            ' Only TipoES "E" turns the note into an incoming one (tpNF 0).
            If dtOp.Rows(0)("TipoES").ToString = "E" Then varTpNF = "0"
        End If

        Dim dtItens As New DataTable
        ' Items are ordered by Item so that the nItem count of 1, 2, 3 lines up with the screen
        ' grid rows read for the NCM; the left joins keep items whose product or fiscal group is
        ' missing, with those columns null.
        Dim daItens As New MySqlDataAdapter("Select VendaI.*, produtos.NCM_SH, produtos.CEST, produtos.ICMS_O, produtos.ICMS_Aliquota, produtos.CodigoBarras, grupo_fiscal.NCM as NCM_GF from VendaI Left join produtos on produtos.CodigoProduto = VendaI.CodigoProduto Left join grupo_fiscal on grupo_fiscal.Codigo = VendaI.GrupoFiscal Where VendaI.Id_Referencia = @Ref Order by VendaI.Item", BancoDados.ADOCom)
        daItens.SelectCommand.Parameters.AddWithValue("@Ref", "VDC-" & varIdChave)
        daItens.Fill(dtItens)
        ' A sale without items stops here with no file written, although the cNF has already been
        ' saved on the sale.
        If dtItens.Rows.Count = 0 Then
            MsgBox("Venda sem itens para o documento : " & varNumero, MsgBoxStyle.Information, "Aviso")
            Return False
        End If

        Dim dtPgtos As New DataTable
        ' Payments may be absent; the pag group then gets a single cash entry for the note total.
        Dim daPgtos As New MySqlDataAdapter("Select * from pagamentos Where Id_Referencia = @Ref", BancoDados.ADOCom)
        daPgtos.SelectCommand.Parameters.AddWithValue("@Ref", "VDC-" & varIdChave)
        daPgtos.Fill(dtPgtos)

        '-- destinatário ------------------------------------------------------------------------
        Dim varDocDest As String = ""
        ' The CPF typed on the screen wins only when the sale came from a screen; otherwise, or
        ' when that field is empty, the customer's CPF field is used.
        If Not varTelaGrid Is Nothing Then varDocDest = Somente_Numero(varTelaCPF)
        If varDocDest = "" And Not varCliente Is Nothing Then varDocDest = Somente_Numero(varCliente("CPF").ToString)
        Dim varDestUF As String = ""
        If Not varCliente Is Nothing Then varDestUF = varCliente("UF").ToString
        Dim varIE As String = ""
        ' The state registration is read only for model 55, so an NFC-e always gets indIEDest 9
        ' and indFinal 1.
        If Not varCliente Is Nothing And Not varNFCe Then varIE = Somente_Numero(varCliente("InscricaoEstadual").ToString)

        '-- chave de acesso ---------------------------------------------------------------------
        Dim varCUF As String = LeftPN(Somente_Numero(varVG_Empresa.CodigoMunicipio), 2)
        ' The number goes out without leading zeros, so "000123" becomes "123".
        Dim varNumeroNF As String = Format(Val(Somente_Numero(varNumero)), "0")
        Dim varChave As String = ""
        ' Without a two-digit cUF no key is built, and cDV below is written empty.
        If varCUF.Length = 2 Then
            ' The key is built from cUF, the current year and month as yyMM, the CNPJ padded to 14
            ' digits, model, series, number, emission type "1" and cNF; only its last digit is
            ' used below, as cDV.
            varChave = DFe_Gera_Chave(varCUF, Format(Date.Now, "yyMM"), Format(CDbl("0" & Somente_Numero(varVG_Empresa.CNPJ)), "00000000000000"), varModelo, varSerie, varNumeroNF, "1", varCodigoNF)
        End If

        ' The key sent to the connector is read per store code; in local mode a fixed value is
        ' used, and tpAmb below becomes 2.
        Dim varChaveAcesso As String = Config_VeltaTia("NFe-ChaveAcesso", "", False, False, varVG_Empresa.CodigoLoja, "")
        If varVeltaTiaLocal = True Then varChaveAcesso = "YOUR_LOCAL_ACCESS_KEY"

        ' The staging file is fixed per model, so each new request of that model overwrites the
        ' last one; the name in Entrada carries the number, and for the NFC-e the series, and is
        ' the request name Verifica_RetornPN waits on.
        Dim varArquivo As String = "C:\PNXML\NFe.xml"
        Dim varNomeArq As String = "NFe-" & varNumero & ".xml"
        If varNFCe Then
            varArquivo = "C:\PNXML\NFCe.xml"
            varNomeArq = "NFCe-" & varNumero & "-" & varSerie & ".xml"
        End If
        Try
            ' MkDir throws when the folder already exists, which is why the error is ignored.
            MkDir(Path_Local("C:\PNXML"))
        Catch ex As Exception
        End Try

        ' Passing Nothing as the encoding makes the writer produce UTF-8.
        Dim xmlTW As New XmlTextWriter(varArquivo, Nothing)
        xmlTW.WriteStartDocument()
        xmlTW.Formatting = Formatting.Indented
        ' Groups are written in this order: header fields, ide, emit, dest, one det per item,
        ' total, transp, pag and infAdic, all under Envio.
        xmlTW.WriteStartElement("Envio")
        xmlTW.WriteElementString("ModeloDocumento", IIf(varNFCe, "NFCe", "NFe"))
        xmlTW.WriteElementString("Versao", "4.00")
        xmlTW.WriteElementString("ChaveParceiro", "YOUR_PARTNER_KEY")
        xmlTW.WriteElementString("ChaveAcesso", varChaveAcesso)

        xmlTW.WriteStartElement("ide")
        xmlTW.WriteElementString("cUF", varCUF)
        xmlTW.WriteElementString("cNF", varCodigoNF)
        xmlTW.WriteElementString("natOp", ASCII_Puro(LeftPN(varNatOp, 60)))
        xmlTW.WriteElementString("mod", varModelo)
        xmlTW.WriteElementString("serie", varSerie)
        xmlTW.WriteElementString("nNF", varNumeroNF)
        ' The time is written with a fixed -03:00 offset, whatever the machine's time zone.
        xmlTW.WriteElementString("dhEmi", Format(Date.Now, "yyyy-MM-dd") & "T" & Format(Date.Now, "HH:mm:ss") & "-03:00")
        xmlTW.WriteElementString("tpNF", varTpNF)
        ' idDest is 2 (interstate) only when the customer's UF is known and differs from the
        ' company's; with no customer it is 1.
        xmlTW.WriteElementString("idDest", IIf(varDestUF <> "" And varDestUF <> varVG_Empresa.UF, "2", "1"))
        xmlTW.WriteElementString("cMunFG", Somente_Numero(varVG_Empresa.CodigoMunicipio))
        ' tpImp 4 is the NFC-e print format and 1 the portrait NF-e print.
        xmlTW.WriteElementString("tpImp", IIf(varNFCe, "4", "1"))
        xmlTW.WriteElementString("tpEmis", "1")
        ' cDV is the last character of the key built above.
        xmlTW.WriteElementString("cDV", RigthPN(varChave, 1))
        ' Local mode sends to the test environment (2), otherwise to production (1).
        xmlTW.WriteElementString("tpAmb", IIf(varVeltaTiaLocal, "2", "1"))
        xmlTW.WriteElementString("finNFe", "1")
        ' indFinal marks a final consumer (1) for every NFC-e and for any recipient without a
        ' state registration.
        xmlTW.WriteElementString("indFinal", IIf(varNFCe Or varIE = "", "1", "0"))
        xmlTW.WriteElementString("indPres", "1")
        xmlTW.WriteElementString("procEmi", "0")
        ' verProc is the program's own assembly version.
        xmlTW.WriteElementString("verProc", My.Application.Info.Version.ToString)
        xmlTW.WriteEndElement()

        xmlTW.WriteStartElement("emit")
        xmlTW.WriteElementString("CNPJ", Somente_Numero(varVG_Empresa.CNPJ))
        xmlTW.WriteElementString("xNome", ASCII_Puro(varVG_Empresa.Nome))
        If varVG_Empresa.NomeFantasia <> "" Then xmlTW.WriteElementString("xFant", ASCII_Puro(varVG_Empresa.NomeFantasia))
        xmlTW.WriteStartElement("enderEmit")
        xmlTW.WriteElementString("xLgr", ASCII_Puro(varVG_Empresa.End_Rua))
        xmlTW.WriteElementString("nro", varVG_Empresa.End_Numero)
        If varVG_Empresa.End_Complemento <> "" Then xmlTW.WriteElementString("xCpl", ASCII_Puro(varVG_Empresa.End_Complemento))
        xmlTW.WriteElementString("xBairro", ASCII_Puro(varVG_Empresa.End_Bairro))
        xmlTW.WriteElementString("cMun", Somente_Numero(varVG_Empresa.CodigoMunicipio))
        xmlTW.WriteElementString("xMun", ASCII_Puro(varVG_Empresa.Municipio))
        xmlTW.WriteElementString("UF", varVG_Empresa.UF)
        xmlTW.WriteElementString("CEP", Somente_Numero(varVG_Empresa.CEP))
        xmlTW.WriteElementString("cPais", "1058")
        xmlTW.WriteElementString("xPais", "BRASIL")
        ' The phone is reduced to digits and cut to 14 characters.
        If Somente_Numero(varVG_Empresa.Telefone) <> "" Then xmlTW.WriteElementString("fone", LeftPN(Somente_Numero(varVG_Empresa.Telefone), 14))
        xmlTW.WriteEndElement()
        xmlTW.WriteElementString("IE", Somente_Numero(varVG_Empresa.InscricaoEstadual))
        ' CRT 1 or 2 also sends the items down the Simples Nacional (CSOSN) branch below.
        xmlTW.WriteElementString("CRT", varVG_Empresa.CRT)
        xmlTW.WriteEndElement()

        ' The NFC-e names the consumer only when a CPF/CNPJ was given.
        If varDocDest <> "" Or (Not varNFCe And Not varCliente Is Nothing) Then
            ' For an NF-e the dest group is written whenever there is a customer, even without a
            ' CPF/CNPJ.
            xmlTW.WriteStartElement("dest")
            ' Fourteen digits are written as CNPJ; any other non-empty length, such as eleven, as
            ' CPF.
            If varDocDest.Length = 14 Then
                xmlTW.WriteElementString("CNPJ", varDocDest)
            ElseIf varDocDest <> "" Then
                xmlTW.WriteElementString("CPF", varDocDest)
            End If
            If Not varCliente Is Nothing Then
                xmlTW.WriteElementString("xNome", ASCII_Puro(varCliente("Nome").ToString))
                If Not varNFCe Then
                    xmlTW.WriteStartElement("enderDest")
                    xmlTW.WriteElementString("xLgr", ASCII_Puro(varCliente("Endereco").ToString))
                    xmlTW.WriteElementString("nro", varCliente("Numero").ToString)
                    If varCliente("Complemento").ToString <> "" Then xmlTW.WriteElementString("xCpl", ASCII_Puro(varCliente("Complemento").ToString))
                    xmlTW.WriteElementString("xBairro", ASCII_Puro(varCliente("Bairro").ToString))
                    ' The stored municipality code is read from its fifth character on and passed
                    ' through DesCripto before it is written.
                    If varCliente("CodigoMunicipioNFe").ToString <> "" Then xmlTW.WriteElementString("cMun", DesCripto(Mid(varCliente("CodigoMunicipioNFe").ToString, 5, 10)))
                    xmlTW.WriteElementString("xMun", ASCII_Puro(varCliente("Municipio").ToString))
                    xmlTW.WriteElementString("UF", varDestUF)
                    xmlTW.WriteElementString("CEP", Somente_Numero(varCliente("CEP").ToString))
                    xmlTW.WriteElementString("cPais", "1058")
                    xmlTW.WriteElementString("xPais", "BRASIL")
                    If Somente_Numero(varCliente("Telefone").ToString) <> "" Then xmlTW.WriteElementString("fone", LeftPN(Somente_Numero(varCliente("Telefone").ToString), 14))
                    xmlTW.WriteEndElement()
                End If
            End If
            ' With a state registration indIEDest is 1; without one it is 9, the non-contributor
            ' value.
            If varIE <> "" Then
                xmlTW.WriteElementString("indIEDest", "1")
                xmlTW.WriteElementString("IE", varIE)
            Else
                xmlTW.WriteElementString("indIEDest", "9")
            End If
            If Not varCliente Is Nothing AndAlso varCliente("E_mail").ToString <> "" Then xmlTW.WriteElementString("email", varCliente("E_mail").ToString)
            xmlTW.WriteEndElement()
        End If

        '-- itens -------------------------------------------------------------------------------
        Dim varSimples As Boolean = (varVG_Empresa.CRT = "1" Or varVG_Empresa.CRT = "2")
        ' These totals feed ICMSTot; tBC and tICMS grow only in the ICMS00 and ICMS90 groups, and
        ' tPIS and tCOFINS take what XML_PISCOFINS returns.
        Dim tProd, tDesc, tBC, tICMS, tPIS, tCOFINS As Double
        ' A discount given on the whole sale (TotalVenda below the items) is spread over the items,
        ' since the layout carries discounts per item.
        Dim varLiquido As Double = 0
        ' The net sum uses the same rounding as each item below; commas become points because Val
        ' reads only a point as the decimal mark, so "1,5" gives 1.5; negative discounts count as
        ' 0.
        For Each varI As DataRow In dtItens.Rows
            varLiquido += Math.Round(Val(varI("Quantidade").ToString.Replace(",", ".")) * Val(varI("ValorUnitario").ToString.Replace(",", ".")), 2) - Math.Max(0, Val(varI("Desconto").ToString.Replace(",", ".")))
        Next
        Dim varRateio As Double = 0
        ' Items netting 100.00 on a sale whose TotalVenda is 95.00 leave 5.00 to spread; a zero
        ' TotalVenda or one above the items spreads nothing.
        If Val(varVenda("TotalVenda").ToString.Replace(",", ".")) > 0 Then varRateio = Math.Round(varLiquido - Val(varVenda("TotalVenda").ToString.Replace(",", ".")), 2)
        If varRateio < 0 Then varRateio = 0
        Dim varRateado As Double = 0
        Dim varItem As Integer = 0
        For Each varI As DataRow In dtItens.Rows
            varItem += 1
            Dim vQtd As Double = Val(varI("Quantidade").ToString.Replace(",", "."))
            Dim vUnit As Double = Val(varI("ValorUnitario").ToString.Replace(",", "."))
            Dim vProd As Double = Math.Round(vQtd * vUnit, 2)
            Dim vDesc As Double = Val(varI("Desconto").ToString.Replace(",", "."))
            If vDesc < 0 Then vDesc = 0
            If varRateio > 0 Then
                ' Each item takes its share of its net value: 60.00 of 100.00 takes 3.00 of 5.00,
                ' and the last item takes what remains, here 2.00, so the shares add up exactly;
                ' spreading 1.00 over three equal items gives 0.33, 0.33 and 0.34.
                Dim vParte As Double = Math.Round(varRateio * (vProd - vDesc) / varLiquido, 2)
                If varItem = dtItens.Rows.Count Then vParte = Math.Round(varRateio - varRateado, 2)
                varRateado += vParte
                vDesc = Math.Round(vDesc + vParte, 2)
            End If
            Dim vBC As Double = Val(varI("BaseCalculoICMS").ToString.Replace(",", "."))
            Dim vICMS As Double = Val(varI("ValorICMS").ToString.Replace(",", "."))
            ' Because tDesc includes the spread amounts, vNF = tProd − tDesc matches the sale's
            ' TotalVenda.
            tProd += vProd : tDesc += vDesc

            ' A sale screen that corrected an item's NCM (return 778) has the newer value in its grid.
            Dim varNCM As String = varI("NCM_SH").ToString
            If varNCM = "" Then varNCM = varI("NCM_GF").ToString
            ' Grid row varItem − 1 is taken as the same item as in the query order; any error
            ' reading the cell, such as no such row or no NCM column, keeps the database value.
            If Not varTelaGrid Is Nothing Then
                Try
                    If varTelaGrid.Rows(varItem - 1).Cells("NCM").FormattedValue.ToString <> "" Then varNCM = varTelaGrid.Rows(varItem - 1).Cells("NCM").FormattedValue.ToString
                Catch ex As Exception
                End Try
            End If
            Dim varEAN As String = Somente_Numero(varI("CodigoBarras").ToString)
            ' A barcode is sent only with 8, 12, 13 or 14 digits; any other length, empty
            ' included, becomes "SEM GTIN", also used for cEANTrib.
            If varEAN.Length <> 8 And varEAN.Length <> 12 And varEAN.Length <> 13 And varEAN.Length <> 14 Then varEAN = "SEM GTIN"
            Dim varUn As String = varI("Unidade").ToString
            If varUn = "" Then varUn = "UN"
            Dim varCFOP As String = Somente_Numero(varI("CFOP").ToString)
            ' Without a CFOP on the item, 6102 is used for a customer in another state and 5102
            ' otherwise.
            If varCFOP = "" Then varCFOP = IIf(varDestUF <> "" And varDestUF <> varVG_Empresa.UF, "6102", "5102")

            xmlTW.WriteStartElement("det")
            ' nItem counts from 1 in query order.
            xmlTW.WriteAttributeString("nItem", varItem)
            xmlTW.WriteStartElement("prod")
            xmlTW.WriteElementString("cProd", varI("CodigoProduto").ToString)
            xmlTW.WriteElementString("cEAN", varEAN)
            ' Description and complement are joined, trimmed and cut to 120 characters before
            ' accents are stripped.
            xmlTW.WriteElementString("xProd", ASCII_Puro(LeftPN(Trim(varI("Descricao").ToString & " " & varI("DescricaoComplemento").ToString), 120)))
            ' The NCM is padded with zeros or cut to eight digits, so "8471" goes out as
            ' "84710000".
            xmlTW.WriteElementString("NCM", LeftPN(Somente_Numero(varNCM) & "00000000", 8))
            If Somente_Numero(varI("CEST").ToString) <> "" Then xmlTW.WriteElementString("CEST", Somente_Numero(varI("CEST").ToString))
            xmlTW.WriteElementString("CFOP", varCFOP)
            xmlTW.WriteElementString("uCom", varUn)
            ' Quantities and unit prices carry four decimals, values two.
            xmlTW.WriteElementString("qCom", XML_Num(vQtd, 4))
            xmlTW.WriteElementString("vUnCom", XML_Num(vUnit, 4))
            xmlTW.WriteElementString("vProd", XML_Num(vProd, 2))
            xmlTW.WriteElementString("cEANTrib", varEAN)
            xmlTW.WriteElementString("uTrib", varUn)
            xmlTW.WriteElementString("qTrib", XML_Num(vQtd, 4))
            xmlTW.WriteElementString("vUnTrib", XML_Num(vUnit, 4))
            ' vDesc, which includes the spread share, appears only when it is above zero.
            If vDesc > 0 Then xmlTW.WriteElementString("vDesc", XML_Num(vDesc, 2))
            xmlTW.WriteElementString("indTot", "1")
            xmlTW.WriteEndElement()

            xmlTW.WriteStartElement("imposto")
            ' CST is kept as origin + CST (3 digits) or origin + CSOSN (4 digits), as Procura_CSTDesc reads it.
            Dim varCST As String = Somente_Numero(varI("CST").ToString)
            ' The product's origin digit is the fallback; a product with no origin gives "0".
            Dim varOrig As String = LeftPN(Somente_Numero(varI("ICMS_O").ToString) & "0", 1)
            ' A three- or four-digit CST carries the origin in front: "020" gives origin 0 and CST
            ' "20", and "0102" gives origin 0 and CSOSN "102"; other lengths keep the default
            ' origin.
            If varCST.Length = 3 Or varCST.Length = 4 Then varOrig = LeftPN(varCST, 1) : varCST = Mid(varCST, 2)
            xmlTW.WriteStartElement("ICMS")
            If varSimples Then
                ' In the Simples branch any code not three digits long becomes 102; only 101, 500
                ' and 900 get their own group, and every other CSOSN is written inside ICMSSN102.
                If varCST.Length <> 3 Then varCST = "102"
                Dim varGrupo As String = "ICMSSN102"
                If varCST = "101" Or varCST = "500" Or varCST = "900" Then varGrupo = "ICMSSN" & varCST
                xmlTW.WriteStartElement(varGrupo)
                xmlTW.WriteElementString("orig", varOrig)
                xmlTW.WriteElementString("CSOSN", varCST)
                If varCST = "101" Then
                    ' The Simples credit fields of CSOSN 101 are sent as zero.
                    xmlTW.WriteElementString("pCredSN", "0.00")
                    xmlTW.WriteElementString("vCredICMSSN", "0.00")
                End If
                xmlTW.WriteEndElement()
            Else
                ' The normal regime uses the last two digits, padding short codes, so "0" becomes
                ' "00".
                varCST = RigthPN("00" & varCST, 2)
                ' 00 goes to ICMS00, 40, 41 and 50 to ICMS40, 60 to ICMS60, and every other CST,
                ' such as 10, 20 or 70, to ICMS90.
                Dim varGrupo As String = "ICMS90"
                If varCST = "00" Then varGrupo = "ICMS00"
                If varCST = "40" Or varCST = "41" Or varCST = "50" Then varGrupo = "ICMS40"
                If varCST = "60" Then varGrupo = "ICMS60"
                xmlTW.WriteStartElement(varGrupo)
                xmlTW.WriteElementString("orig", varOrig)
                xmlTW.WriteElementString("CST", varCST)
                If varGrupo = "ICMS00" Or varGrupo = "ICMS90" Then
                    Dim pICMS As Double = Val(varI("ICMS_Aliquota").ToString.Replace(",", "."))
                    ' When both base and ICMS are known the rate is derived from them, so 18.00 on
                    ' a base of 100.00 gives 18.00; otherwise the product's stored rate is sent.
                    If vBC > 0 And vICMS > 0 Then pICMS = Math.Round(vICMS / vBC * 100, 2)
                    ' modBC 3 sets the base as the value of the operation.
                    xmlTW.WriteElementString("modBC", "3")
                    xmlTW.WriteElementString("vBC", XML_Num(vBC, 2))
                    xmlTW.WriteElementString("pICMS", XML_Num(pICMS, 2))
                    xmlTW.WriteElementString("vICMS", XML_Num(vICMS, 2))
                    tBC += vBC : tICMS += vICMS
                End If
                xmlTW.WriteEndElement()
            End If
            xmlTW.WriteEndElement()

            Dim varBasePIS As Double = Val(varI("BasePIS").ToString.Replace(",", "."))
            ' PIS and COFINS are both written with the item's CST_PIS and the same PIS base; each
            ' returns the value it wrote, 0 for the not-taxed codes, and that is added to the
            ' totals.
            tPIS += XML_PISCOFINS(xmlTW, "PIS", varI("CST_PIS").ToString, varBasePIS, Val(varI("percpis").ToString.Replace(",", ".")), Val(varI("ValorPIS").ToString.Replace(",", ".")))
            tCOFINS += XML_PISCOFINS(xmlTW, "COFINS", varI("CST_PIS").ToString, varBasePIS, Val(varI("perccofins").ToString.Replace(",", ".")), Val(varI("ValorCofins").ToString.Replace(",", ".")))
            xmlTW.WriteEndElement()

            xmlTW.WriteEndElement()
        Next

        ' vNF is the products total less all discounts, rounded to cents.
        Dim vNF As Double = Math.Round(tProd - tDesc, 2)
        xmlTW.WriteStartElement("total")
        xmlTW.WriteStartElement("ICMSTot")
        xmlTW.WriteElementString("vBC", XML_Num(tBC, 2))
        xmlTW.WriteElementString("vICMS", XML_Num(tICMS, 2))
        ' Groups this builder never fills are sent as 0.00.
        xmlTW.WriteElementString("vICMSDeson", "0.00")
        xmlTW.WriteElementString("vFCP", "0.00")
        xmlTW.WriteElementString("vBCST", "0.00")
        xmlTW.WriteElementString("vST", "0.00")
        xmlTW.WriteElementString("vFCPST", "0.00")
        xmlTW.WriteElementString("vFCPSTRet", "0.00")
        xmlTW.WriteElementString("vProd", XML_Num(tProd, 2))
        xmlTW.WriteElementString("vFrete", "0.00")
        xmlTW.WriteElementString("vSeg", "0.00")
        xmlTW.WriteElementString("vDesc", XML_Num(tDesc, 2))
        xmlTW.WriteElementString("vII", "0.00")
        xmlTW.WriteElementString("vIPI", "0.00")
        xmlTW.WriteElementString("vIPIDevol", "0.00")
        xmlTW.WriteElementString("vPIS", XML_Num(tPIS, 2))
        xmlTW.WriteElementString("vCOFINS", XML_Num(tCOFINS, 2))
        xmlTW.WriteElementString("vOutro", "0.00")
        xmlTW.WriteElementString("vNF", XML_Num(vNF, 2))
        xmlTW.WriteEndElement()
        xmlTW.WriteEndElement()

        xmlTW.WriteStartElement("transp")
        ' modFrete 9 declares no transport.
        xmlTW.WriteElementString("modFrete", "9")
        xmlTW.WriteEndElement()

        ' pagamentos: Din = dinheiro, Chq = cheque, Prz/Cre = crediário, Pix, Crt.* = cartão (tipo C/D/P);
        ' o troco fica gravado negativo e sai em vTroco.
        xmlTW.WriteStartElement("pag")
        Dim varPago As Double = 0
        ' Zero and negative payment rows are skipped, so the change stored as a negative row is
        ' never written as a payment.
        For Each varP As DataRow In dtPgtos.Rows
            Dim vPag As Double = Val(varP("Valor").ToString.Replace(",", "."))
            If vPag <= 0 Then Continue For
            Dim varTPag As String = "99"
            ' Codes outside this list, and "Crt" codes, get 99 unless the Case Else test below
            ' matches.
            Select Case varP("CodigoPagamento").ToString
                Case "Din" : varTPag = "01"
                Case "Chq" : varTPag = "02"
                Case "Prz", "Cre" : varTPag = "05"
                Case "Pix" : varTPag = "17"
                Case Else
                    ' Card payments are 04 (debit) when tipocd is "D" in any case, and 03 (credit)
                    ' otherwise.
                    If LeftPN(varP("CodigoPagamento").ToString, 3) = "Crt" Then varTPag = IIf(UCase(varP("tipocd").ToString) = "D", "04", "03")
            End Select
            xmlTW.WriteStartElement("detPag")
            xmlTW.WriteElementString("tPag", varTPag)
            xmlTW.WriteElementString("vPag", XML_Num(vPag, 2))
            xmlTW.WriteEndElement()
            varPago += vPag
        Next
        ' No positive payment gives a single cash entry for vNF; paying more than vNF adds vTroco,
        ' so 100.00 paid on 95.00 gives 5.00, and paying less adds nothing.
        If varPago = 0 Then
            xmlTW.WriteStartElement("detPag")
            xmlTW.WriteElementString("tPag", "01")
            xmlTW.WriteElementString("vPag", XML_Num(vNF, 2))
            xmlTW.WriteEndElement()
        ElseIf varPago > vNF Then
            xmlTW.WriteElementString("vTroco", XML_Num(varPago - vNF, 2))
        End If
        xmlTW.WriteEndElement()

        ' The note is written only when it is not blank; line breaks become spaces and the text is
        ' cut to 2000 characters.
        If Trim(varVenda("Observacao").ToString) <> "" Then
            xmlTW.WriteStartElement("infAdic")
            xmlTW.WriteElementString("infCpl", ASCII_Puro(LeftPN(Trim(varVenda("Observacao").ToString).Replace(vbCrLf, " "), 2000)))
            xmlTW.WriteEndElement()
        End If

        ' WriteFullEndElement closes the Envio root.
        xmlTW.WriteFullEndElement()
        ' The file must be closed before the copy below can read it.
        xmlTW.Close()

        ' Six copies 500 ms apart; overwrite is on, so sending the same document again replaces a
        ' request still waiting in Entrada.
        For i As Integer = 0 To 5
            Try
                AFuncoes.MKDirSub(varVGPastaMigrate & "Entrada\")
                File.Copy(varArquivo, varVGPastaMigrate & "Entrada\" & varNomeArq, True)
            Catch ex As Exception
                Application.DoEvents()
                Threading.Thread.Sleep(500)
                Continue For
            End Try
            ' True means only that the request reached Entrada; the answer is awaited with
            ' Verifica_RetornPN.
            Return True
        Next
        ' After six failed copies the request stays only in the staging file and False is
        ' returned.
        Return False
    End Function

    Private Function Procura_VendaDFe(ByVal varNFCe As Boolean, ByVal varNumero As String, ByVal varSerie As String, ByRef varCPF As String, ByRef varGrid As DataGridView) As DataRow
        Dim varIdChave As String = ""
        ' Only sale screens already made are looked at (m_ fields), so none is created here.
        For Each frm As Form In New Form() {My.Forms.m_f_Vendas_Add, My.Forms.m_f_VendasPI}
            ' A sale screen never opened leaves its field Nothing, and a closed one is disposed;
            ' both are skipped.
            If frm Is Nothing OrElse frm.IsDisposed Then Continue For
            ' Both screen types expose the same controls, read into the same locals.
            Dim vID As String = "", vNum As String = "", vProx As String = "", vCPF As String = "", vGrid As DataGridView = Nothing
            If TypeOf frm Is f_Vendas_Add Then
                Dim f As f_Vendas_Add = DirectCast(frm, f_Vendas_Add)
                vID = f.lblID.Text : vNum = f.LblNumeroDoc.Text : vProx = f.LblProximaNFCe.Text : vCPF = f.txtCPF.Text : vGrid = f.grdProd
            Else
                Dim f As f_VendasPI = DirectCast(frm, f_VendasPI)
                vID = f.lblID.Text : vNum = f.LblNumeroDoc.Text : vProx = f.LblProximaNFCe.Text : vCPF = f.txtCPF.Text : vGrid = f.grdProd
            End If
            ' The number matches by value against either the screen's document number or its next
            ' NFC-e number, so "000123" matches "123"; a screen with an empty lblID is ignored,
            ' and f_Vendas_Add is checked before f_VendasPI.
            If vID <> "" And (Val(vNum) = Val(varNumero) Or Val(vProx) = Val(varNumero)) Then
                varIdChave = vID : varCPF = vCPF : varGrid = vGrid
                Exit For
            End If
        Next

        Dim dt As New DataTable
        Dim da As MySqlDataAdapter
        ' A screen match is looked up by its Id_Chave, without checking the number stored on the
        ' sale.
        If varIdChave <> "" Then
            da = New MySqlDataAdapter("Select * from VendaC Where Id_Chave = @Id_Chave", BancoDados.ADOCom)
            da.SelectCommand.Parameters.AddWithValue("@Id_Chave", varIdChave)
        ElseIf varNFCe Then
            ' An NFC-e is found by coupon number in the same series or with no series recorded;
            ' Order by Id Desc puts the newest sale first.
            da = New MySqlDataAdapter("Select * from VendaC Where N_CupomFiscal = @Numero and (NumeroSerie = @Serie or NumeroSerie is null or NumeroSerie = '') Order by Id Desc", BancoDados.ADOCom)
            da.SelectCommand.Parameters.AddWithValue("@Numero", varNumero)
            da.SelectCommand.Parameters.AddWithValue("@Serie", varSerie)
        Else
            ' An NF-e is found by N_NFe alone, newest first.
            da = New MySqlDataAdapter("Select * from VendaC Where N_NFe = @Numero Order by Id Desc", BancoDados.ADOCom)
            da.SelectCommand.Parameters.AddWithValue("@Numero", varNumero)
        End If
        da.Fill(dt)
        ' Only the first row is used, so with several sales carrying the number the newest wins.
        If dt.Rows.Count = 0 Then Return Nothing
        Return dt.Rows(0)
    End Function

    ''' <summary>
    ''' Writes the PIS or COFINS group for CST_PIS ("01"/"02" rate, "04" to "09" not taxed, other
    ''' codes "outras") and returns the tax value written.
    ''' </summary>
    Private Function XML_PISCOFINS(ByVal xmlTW As XmlTextWriter, ByVal varTributo As String, ByVal varCST As String, ByVal vBC As Double, ByVal pAliq As Double, ByVal vTrib As Double) As Double
        ' The code is cut or padded to two digits, so "1" becomes "01"; "00" then becomes "99".
        varCST = RigthPN("00" & Somente_Numero(varCST), 2)
        If varCST = "00" Then varCST = "99"
        xmlTW.WriteStartElement(varTributo)
        If varCST = "01" Or varCST = "02" Then
            xmlTW.WriteStartElement(varTributo & "Aliq")
        ElseIf varCST >= "04" And varCST <= "09" Then
            xmlTW.WriteStartElement(varTributo & "NT")
            xmlTW.WriteElementString("CST", varCST)
            xmlTW.WriteEndElement()
            xmlTW.WriteEndElement()
            Return 0
        Else
            ' Codes outside 01, 02 and 04 to 09, such as "03" or "49", go to the "Outr" group with
            ' base, rate and value.
            xmlTW.WriteStartElement(varTributo & "Outr")
        End If
        xmlTW.WriteElementString("CST", varCST)
        xmlTW.WriteElementString("vBC", XML_Num(vBC, 2))
        ' Tag names follow the tax, as pPIS and vPIS or pCOFINS and vCOFINS; the rate carries four
        ' decimals.
        xmlTW.WriteElementString("p" & varTributo, XML_Num(pAliq, 4))
        xmlTW.WriteElementString("v" & varTributo, XML_Num(vTrib, 2))
        xmlTW.WriteEndElement()
        xmlTW.WriteEndElement()
        Return vTrib
    End Function

    ' Decimal with a point, as the XML layout asks, whatever the machine's culture.
    Private Function XML_Num(ByVal varValor As Double, ByVal varCasas As Integer) As String
        ' Math.Round rounds halves to even, so 0.125 with two places gives "0.12"; 2.5 gives
        ' "2.50".
        Return Math.Round(varValor, varCasas).ToString("0." & New String("0"c, varCasas), CultureInfo.InvariantCulture)
    End Function

#End Region

#Region "Leitura do XML emitido"

    ''' <summary>
    ''' Reads an issued NF-e/NFC-e (nfeProc or NFe), or a connector answer (Documento, whose
    ''' CaminhoXML is followed). Every value goes back ByRef; missing ones are left as they were:
    ''' date of issue, number (6 digits), series, key (44 digits), products total, note total,
    ''' recipient CNPJ/CPF, ICMS base, ICMS value, "S"/"E" (tpNF), cNF and authorisation protocol.
    ''' </summary>
    Public Sub XML_DadosNF(ByVal varArquivo As String, ByRef varDataEmissao As String, ByRef varNumero As String, ByRef varSerie As String,
                           ByRef varChave As String, ByRef varValorProdutos As String, ByRef varValorNota As String, ByRef varDestinatario As String,
                           ByRef varBaseICMS As String, ByRef varValorICMS As String, ByRef varTipoES As String, ByRef varCodigoNF As String,
                           ByRef varProtocolo As String)
        ' An empty path, a missing file or one that does not load leaves every output as it was.
        Dim vDoc As XmlDocument = XML_Carrega(varArquivo)
        If vDoc Is Nothing Then Exit Sub

        ' A connector answer names the document file; its own number/series/key are the fallback.
        Dim vResp As XmlNode = vDoc.SelectSingleNode("/Documento")
        If Not vResp Is Nothing Then
            ' DocNumero is padded to six digits, so "123" becomes "000123".
            If Not vResp("DocNumero") Is Nothing Then varNumero = Format(Val(vResp("DocNumero").InnerText), "000000")
            If Not vResp("DocSerie") Is Nothing Then varSerie = vResp("DocSerie").InnerText
            If Not vResp("DocChaAcesso") Is Nothing Then varChave = vResp("DocChaAcesso").InnerText
            ' An answer without CaminhoXML updates only number, series and key.
            If vResp("CaminhoXML") Is Nothing Then Exit Sub
            vDoc = XML_Carrega(vResp("CaminhoXML").InnerText)
            If vDoc Is Nothing Then Exit Sub
        End If

        Dim vNS As New XmlNamespaceManager(vDoc.NameTable)
        vNS.AddNamespace("nfe", "http://www.portalfiscal.inf.br/nfe")
        ' The descendant search finds infNFe whether NFe is the root or sits inside nfeProc; a
        ' file in another namespace ends the read here.
        Dim vInf As XmlNode = vDoc.SelectSingleNode("//nfe:NFe/nfe:infNFe", vNS)
        If vInf Is Nothing Then Exit Sub

        ' The helper reads a path relative to infNFe, turning "total/ICMSTot/vProd" into
        ' "nfe:total/nfe:ICMSTot/nfe:vProd", and gives "" when the node is absent.
        Dim vTexto As Func(Of String, String) = Function(varCaminho As String)
                                                     Dim vNo As XmlNode = vInf.SelectSingleNode("nfe:" & varCaminho.Replace("/", "/nfe:"), vNS)
                                                     If vNo Is Nothing Then Return ""
                                                     Return vNo.InnerText
                                                 End Function

        Dim vData As String = vTexto("ide/dhEmi")
        If vData = "" Then vData = vTexto("ide/dEmi")
        ' dhEmi is tried first, then dEmi; .DateTime keeps the clock time written in the file and
        ' drops its offset, and CStr formats it in the machine's culture.
        If vData <> "" Then varDataEmissao = CStr(DateTimeOffset.Parse(vData, CultureInfo.InvariantCulture).DateTime)
        ' Values found in the document replace those taken from the connector answer.
        If vTexto("ide/nNF") <> "" Then varNumero = Format(Val(vTexto("ide/nNF")), "000000")
        If vTexto("ide/serie") <> "" Then varSerie = vTexto("ide/serie")
        ' The key is the Id attribute with its "NFe" prefix removed.
        If Not vInf.Attributes("Id") Is Nothing Then varChave = vInf.Attributes("Id").Value.Replace("NFe", "")
        ' Unlike number, series and cNF, the totals are always overwritten; a missing total gives
        ' "0.00", formatted with the machine's decimal separator.
        varValorProdutos = Format(Val(vTexto("total/ICMSTot/vProd")), "0.00")
        varValorNota = Format(Val(vTexto("total/ICMSTot/vNF")), "0.00")
        ' The recipient is always overwritten, CNPJ first and CPF second, and becomes empty when
        ' the note has no dest.
        varDestinatario = vTexto("dest/CNPJ")
        If varDestinatario = "" Then varDestinatario = vTexto("dest/CPF")
        varBaseICMS = Format(Val(vTexto("total/ICMSTot/vBC")), "0.00")
        varValorICMS = Format(Val(vTexto("total/ICMSTot/vICMS")), "0.00")
        ' Only tpNF 0 gives "E"; any other value, missing included, gives "S".
        varTipoES = IIf(vTexto("ide/tpNF") = "0", "E", "S")
        If vTexto("ide/cNF") <> "" Then varCodigoNF = vTexto("ide/cNF")
        ' The protocol exists only in an authorised nfeProc, so a bare NFe leaves varProtocolo
        ' unchanged.
        Dim vProt As XmlNode = vDoc.SelectSingleNode("//nfe:protNFe/nfe:infProt/nfe:nProt", vNS)
        If Not vProt Is Nothing Then varProtocolo = vProt.InnerText
    End Sub

    ''' <summary>
    ''' Reads an issued NFS-e (or the connector answer that names it): date of issue, NFS-e number
    ''' and verification code. Tags are matched by local name, since each city's layout differs.
    ''' The other five are the RPS number, provider CNPJ, taker CPF/CNPJ, services value and ISS.
    ''' </summary>
    Public Sub XML_DadosNFSe(ByVal varArquivo As String, ByRef varDataEmissao As String, ByRef varNumero As String, ByRef varCodigoVerificacao As String,
                             ByRef varNumeroRPS As String, ByRef varCNPJPrestador As String, ByRef varTomador As String,
                             ByRef varValorServicos As String, ByRef varValorISS As String)
        Dim vDoc As XmlDocument = XML_Carrega(varArquivo)
        If vDoc Is Nothing Then Exit Sub

        Dim vResp As XmlNode = vDoc.SelectSingleNode("/Documento")
        If Not vResp Is Nothing Then
            Dim vNFSe As XmlNode = vDoc.SelectSingleNode("/Documento/NFSe")
            ' The number from the answer's NFSe element is a fallback; the InfNfse number read
            ' below replaces it when present.
            If Not vNFSe Is Nothing AndAlso Not vNFSe("NFSeNumero") Is Nothing Then varNumero = vNFSe("NFSeNumero").InnerText
            If vResp("CaminhoXML") Is Nothing Then Exit Sub
            vDoc = XML_Carrega(vResp("CaminhoXML").InnerText)
            If vDoc Is Nothing Then Exit Sub
        End If

        Dim vTexto As Func(Of String, String) = Function(varTag As String)
                                                     ' The helper takes the first element in document
                                                     ' order with that local name, ignoring namespace and
                                                     ' prefix.
                                                     Dim vNo As XmlNode = vDoc.SelectSingleNode("//*[local-name()='" & varTag & "']")
                                                     If vNo Is Nothing Then Return ""
                                                     Return vNo.InnerText
                                                 End Function

        Dim vData As String = vTexto("DataEmissao")
        If vData <> "" Then
            ' A date that does not parse is ignored and the incoming value kept.
            Try
                varDataEmissao = CStr(DateTimeOffset.Parse(vData, CultureInfo.InvariantCulture).DateTime)
            Catch ex As Exception
            End Try
        End If
        ' Numero is read under InfNfse so it is not confused with the RPS Numero read below.
        Dim vNumero As XmlNode = vDoc.SelectSingleNode("//*[local-name()='InfNfse']/*[local-name()='Numero']")
        If Not vNumero Is Nothing Then varNumero = vNumero.InnerText
        If vTexto("CodigoVerificacao") <> "" Then varCodigoVerificacao = vTexto("CodigoVerificacao")
        Dim vRPS As XmlNode = vDoc.SelectSingleNode("//*[local-name()='IdentificacaoRps']/*[local-name()='Numero']")
        If Not vRPS Is Nothing Then varNumeroRPS = vRPS.InnerText
        ' The first Cnpj anywhere below Prestador or PrestadorServico is taken.
        Dim vPrest As XmlNode = vDoc.SelectSingleNode("//*[local-name()='Prestador' or local-name()='PrestadorServico']//*[local-name()='Cnpj']")
        If Not vPrest Is Nothing Then varCNPJPrestador = vPrest.InnerText
        ' The taker's document is the first Cnpj or Cpf below Tomador or TomadorServico.
        Dim vTom As XmlNode = vDoc.SelectSingleNode("//*[local-name()='Tomador' or local-name()='TomadorServico']//*[local-name()='Cnpj' or local-name()='Cpf']")
        If Not vTom Is Nothing Then varTomador = vTom.InnerText
        ' Values are read with a point decimal and formatted to two places in the machine's
        ' culture.
        If vTexto("ValorServicos") <> "" Then varValorServicos = Format(Val(vTexto("ValorServicos")), "0.00")
        If vTexto("ValorIss") <> "" Then varValorISS = Format(Val(vTexto("ValorIss")), "0.00")
    End Sub

    ' Loads a file the connector may still be writing: six tries, 500 ms apart. Nothing when absent.
    Private Function XML_Carrega(ByVal varArquivo As String) As XmlDocument
        ' An empty or missing path returns Nothing at once, without the retry delay.
        If varArquivo = "" Then Return Nothing
        If Not File.Exists(Path_Local(varArquivo)) Then Return Nothing
        Dim vDoc As New XmlDocument
        ' With no resolver, external DTDs and entities are not fetched while loading.
        vDoc.XmlResolver = Nothing
        For varTentativa As Integer = 0 To 5
            Try
                vDoc.Load(varArquivo)
                Return vDoc
            Catch ex As Exception
                Application.DoEvents()
                Threading.Thread.Sleep(500)
            End Try
        Next
        ' After six failed loads Nothing is returned, so a malformed file costs about three
        ' seconds.
        Return Nothing
    End Function

#End Region

#Region "Arquivos do conector"

    ''' <summary>
    ''' Copies an issued file into the store's document folder (NFe-PatchSave) as
    ''' folder\yyyy-MM\varTipo\varNomeDestino, as the screens that file copies themselves do.
    ''' varPasta replaces the configured folder when given. Nothing happens without either.
    ''' </summary>
    Public Function Guarda_Copia_XML(ByVal varData As Date, ByVal varTipo As String, ByVal varOrigem As String, ByVal varNomeDestino As String, Optional ByVal varPasta As String = "") As Boolean
        ' The configured folder is read only when the caller passes none.
        If varPasta = "" Then varPasta = Config_VeltaTia("NFe-PatchSave", "", False, False, "*", "")
        If varPasta = "" Or varOrigem = "" Or varNomeDestino = "" Then Return False
        If Not File.Exists(Path_Local(varOrigem)) Then Return False
        ' The target is the folder, then the month of varData as yyyy-MM, then varTipo, as in
        ' "<folder>\<yyyy-MM>\NFCe\NFCe-000123-1.xml".
        Dim varDestino As String = varPasta & "\" & Format(varData, "yyyy-MM") & "\" & varTipo & "\"
        Try
            ' CreateDirectory builds every missing level and does nothing when the folder exists.
            Directory.CreateDirectory(Path_Local(varDestino))
            ' An existing copy with the same name is overwritten.
            File.Copy(varOrigem, varDestino & varNomeDestino, True)
        Catch ex As Exception
            ' A failed copy is logged in Nfe-Log.TXT beside the program, with both paths and the
            ' error text.
            AFuncoes.GravaLogTXT(AFuncoes.App_Path() & "\Nfe-Log.TXT", CStr(Date.Now) & " - Erro - Copia XML : " & varOrigem & " -> " & varDestino & varNomeDestino & " : " & ex.Message)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' From a connector answer, the PDF and XML paths of the document: CaminhoPDF/CaminhoXML when
    ''' the answer has them, otherwise the connector's Arquivos\PDF and Arquivos\XML files.
    ''' </summary>
    Public Sub MigrateCaminhoArquivos(ByVal varArquivoRetorno As String, ByRef varArquivoPDF As String, ByRef varArquivoXML As String)
        ' An unreadable answer, or one without a Documento root, leaves both paths as they were.
        Dim vDoc As XmlDocument = XML_Carrega(varArquivoRetorno)
        If vDoc Is Nothing Then Exit Sub
        Dim vNo As XmlNode = vDoc.SelectSingleNode("/Documento")
        If vNo Is Nothing Then Exit Sub
        ' Paths given by the answer replace the incoming values; absent tags keep them.
        If Not vNo("CaminhoXML") Is Nothing Then varArquivoXML = vNo("CaminhoXML").InnerText
        If Not vNo("CaminhoPDF") Is Nothing Then varArquivoPDF = vNo("CaminhoPDF").InnerText
        ' A path is built only when no XML path is known and the answer has a number.
        If varArquivoXML = "" And Not vNo("DocNumero") Is Nothing Then
            ' Same names the connector gives its files: NFe-000123-1.xml / .pdf.
            Dim varModelo As String = ""
            If Not vNo("DocModelo") Is Nothing Then varModelo = vNo("DocModelo").InnerText
            ' "55" and "65" become the connector's NFe and NFCe prefixes; any other model text is
            ' used as it stands.
            If varModelo = "55" Then varModelo = "NFe"
            If varModelo = "65" Then varModelo = "NFCe"
            Dim varSerie As String = "1"
            If Not vNo("DocSerie") Is Nothing Then varSerie = vNo("DocSerie").InnerText
            ' The number is padded to six digits and the series defaults to "1", so number "123"
            ' of model 55 gives Arquivos\XML\NFe-000123-1.xml.
            varArquivoXML = varVGPastaMigrate & "Arquivos\XML\" & varModelo & "-" & vNo("DocNumero").InnerText.PadLeft(6, "0"c) & "-" & varSerie & ".xml"
        End If
        If varArquivoPDF = "" And varArquivoXML <> "" Then
            ' The PDF path mirrors the XML one: \XML\ becomes \PDF\ in either case and the last
            ' four characters become ".pdf", giving Arquivos\PDF\NFe-000123-1.pdf.
            varArquivoPDF = varArquivoXML.Replace("\XML\", "\PDF\").Replace("\xml\", "\pdf\")
            varArquivoPDF = LeftPN(varArquivoPDF, varArquivoPDF.Length - 4) & ".pdf"
        End If
    End Sub

    ''' <summary>
    ''' Removes a connector answer that is not kept (a rejected document).
    ''' </summary>
    Public Sub MigrateExcluirArquivo(ByVal varArquivo As String)
        ' An empty path or a file already gone is not an error; nothing happens.
        If varArquivo = "" Then Exit Sub
        If File.Exists(Path_Local(varArquivo)) Then File.Delete(Path_Local(varArquivo))
    End Sub

    ''' <summary>
    ''' Body of the e-mail that takes the NF-e to the recipient; [DataEmissao] is filled by the
    ''' caller.
    ''' </summary>
    Public Function Texto_Email() As String
        ' Company name, CNPJ, trade name and phone are read from varVG_Empresa at call time and
        ' inserted as stored.
        Return "Prezado cliente," & vbCrLf & vbCrLf &
               "Segue em anexo o DANFE (PDF) e o arquivo XML da Nota Fiscal Eletrônica emitida em [DataEmissao] por " &
               varVG_Empresa.Nome & " - CNPJ " & varVG_Empresa.CNPJ & "." & vbCrLf & vbCrLf &
               "Atenciosamente," & vbCrLf & varVG_Empresa.NomeFantasia & vbCrLf & varVG_Empresa.Telefone
    End Function

    ''' <summary>
    ''' Stand-in for the cash-drawer device: the drawer is driven by the printer hardware, which is
    ''' not reached from here, so the call only leaves a line in Nfe-Log.TXT.
    ''' </summary>
    Public Sub ECF_Abre_Gaveta()
        AFuncoes.GravaLogTXT(AFuncoes.App_Path() & "\Nfe-Log.TXT", CStr(Date.Now) & " - Abrir gaveta")
    End Sub

#End Region

End Module
