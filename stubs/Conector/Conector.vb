' Substituto (stand-in) do Conector fiscal (PNConector.exe), o programa de fora que no Windows assina os documentos
' fiscais e fala com a SEFAZ e as prefeituras. Este não assina nada e não fala com ninguém: vigia a pasta do Conector
' que o programa usa (varVGPastaMigrate, C:\VeltaTia\Conector\) e responde a cada pedido de Entrada como o programa
' lê as respostas (Fiscal_NFe.Verifica_RetornPN): Saida\<nome do pedido> com <Documento> (DocNumero, DocModelo,
' DocSerie, DocChaAcesso, DocSitCodigo, DocSitDescricao, CaminhoXML e, na NFS-e, NFSe/NFSeNumero), o documento com o
' protocolo em Arquivos\XML\, e Entrada\erros\<nome do pedido> com a mensagem quando o pedido não pode ser atendido.
' Na NF-e/NFC-e autorizada grava também o PDF que a venda espera, Arquivos\PDF\<nfe|nfce>-<número>-1.pdf: uma página simples com
' o que autorizou (modelo, número, série, chave, protocolo, emitente, total); o leiaute do DANFE não é refeito aqui.
' Tudo vem do pedido e dos documentos que ele mesmo autorizou antes (Arquivos\XML\).
' Uso: mono Conector.exe [pasta do conector, padrão C:\VeltaTia\Conector\] [pid]  (com pid, termina junto com ele)
Imports System.Globalization
Imports System.Security.Cryptography
Imports System.Text

Module Conector

    Const NS_NFE As String = "http://www.portalfiscal.inf.br/nfe"
    Const NAO_LOCALIZADO As String = "Nenhum documento localizado na base de dados"
    Dim varPasta As String      ' a pasta como o programa a escreve (vai em CaminhoXML)

    Sub Main(ByVal args As String())
        varPasta = "C:\VeltaTia\Conector\"
        If args.Length > 0 Then varPasta = args(0)
        If Right(varPasta, 1) <> "\" Then varPasta &= "\"
        Dim varPid As Integer = 0
        If args.Length > 1 Then varPid = Val(args(1))
        For Each varSub As String In {"Entrada\erros", "Entrada\Proc", "Saida", "Arquivos\XML", "Arquivos\PDF", "Logs"}
            Directory.CreateDirectory(Local(varSub))
        Next
        Grava_Log("Conector (substituto, sem SEFAZ) vigiando " & varPasta & "Entrada")
        Do
            If varPid > 0 AndAlso Not Processo_Vivo(varPid) Then Exit Do
            Dim varPedidos = New DirectoryInfo(Local("Entrada")).GetFiles().Where(Function(f) LCase(f.Extension) = ".xml").OrderBy(Function(f) f.LastWriteTime)
            For Each varPedido As FileInfo In varPedidos
                If Not Processa(varPedido) Then Exit Sub
            Next
            Threading.Thread.Sleep(300)
        Loop
    End Sub

    ' Caminho dentro da pasta do conector como este sistema o encontra (no Mono "C:\x" é a pasta "C:/x" da pasta atual).
    Function Local(ByVal varSub As String) As String
        Dim varCaminho As String = varPasta & varSub
        If Path.DirectorySeparatorChar = "\"c Then Return varCaminho
        Return Path.GetFullPath(varCaminho.Replace("\", "/"))
    End Function

    Function Processo_Vivo(ByVal varPid As Integer) As Boolean
        Try
            Return Not Process.GetProcessById(varPid).HasExited
        Catch ex As Exception
            Return False
        End Try
    End Function

    ' Atende um pedido; False só para "Fechar".
    Function Processa(ByVal varPedido As FileInfo) As Boolean
        Dim varDoc As New XmlDocument
        Try
            varDoc.Load(varPedido.FullName)
        Catch ex As Exception
            ' o programa pode estar ainda copiando o arquivo: tenta de novo na próxima volta
            If (Date.Now - varPedido.LastWriteTime).TotalSeconds < 3 Then Return True
            Grava_Erro(varPedido.Name, "Pedido ilegível : " & ex.Message)
            Move_Proc(varPedido)
            Return True
        End Try
        Dim varRaiz As XmlElement = varDoc.DocumentElement
        Try
            Select Case varRaiz.Name
                Case "Envio"
                    If UCase(Texto(varRaiz, "ModeloDocumento")) = "NFSE" Then Autoriza_NFSe(varRaiz, varPedido.Name) Else Autoriza_DFe(varRaiz, varPedido.Name)
                Case "Consultar"
                    Consulta(varRaiz, varPedido.Name)
                Case "EnvioEvento"
                    Evento(varRaiz, varPedido.Name)
                Case "Versao", "LogEnviar"
                    Grava_Log(varPedido.Name & " : Conector substituto, sem SEFAZ (nada a enviar)")
                Case "Fechar"
                    Grava_Log(varPedido.Name & " : encerrado")
                    Move_Proc(varPedido)
                    Return False
                Case Else
                    Throw New ApplicationException("Pedido desconhecido : <" & varRaiz.Name & ">")
            End Select
        Catch ex As Exception
            Grava_Erro(varPedido.Name, ex.Message)
        End Try
        Move_Proc(varPedido)
        Return True
    End Function

#Region "NF-e e NFC-e"

    ' Autoriza o documento do pedido: o nfeProc (o pedido com a chave e o protocolo) em Arquivos\XML\ e a resposta.
    Sub Autoriza_DFe(ByVal varRaiz As XmlElement, ByVal varNome As String)
        Dim varModelo As String = Texto(varRaiz, "ide/mod")
        If varModelo = "" Then varModelo = IIf(UCase(Texto(varRaiz, "ModeloDocumento")) = "NFCE", "65", "55")
        Dim varSerie As String = Exige(Texto(varRaiz, "ide/serie"), "ide/serie")
        Dim varNumero As String = Exige(Texto(varRaiz, "ide/nNF"), "ide/nNF")
        Dim varChave As String = Chave_Pedido(varRaiz)
        ' A 44-digit key that the request already carries is used as it is, and its check digit is
        ' not checked. SEFAZ refuses a wrong check digit with rejection 253, which this code
        ' raises only for a key it builds itself.
        If varChave.Length <> 44 Then
            Dim varCNPJ As String = Somente_Numero(Texto(varRaiz, "emit/CNPJ") & Texto(varRaiz, "emit/CPF"))
            Dim varEmissao As String = Exige(Texto(varRaiz, "ide/dhEmi"), "ide/dhEmi")
            Dim varTpEmis As String = Texto(varRaiz, "ide/tpEmis")
            If varTpEmis = "" Then varTpEmis = "1"
            varChave = Monta_Chave(Exige(Texto(varRaiz, "ide/cUF"), "ide/cUF"), Mid(varEmissao, 3, 2) & Mid(varEmissao, 6, 2), Exige(varCNPJ, "emit/CNPJ"),
                                   varModelo, varSerie, varNumero, varTpEmis, Exige(Texto(varRaiz, "ide/cNF"), "ide/cNF"))
            If Texto(varRaiz, "ide/cDV") <> "" And Texto(varRaiz, "ide/cDV") <> Right(varChave, 1) Then
                Throw New ApplicationException("Rejeição 253 : dígito verificador da chave de acesso (ide/cDV " & Texto(varRaiz, "ide/cDV") & ") inválido, a chave dá " & Right(varChave, 1))
            End If
        End If
        ' The protocol is "1", then the key's first two digits, then the clock to the second, 15
        ' characters in all. SEFAZ assigns nProt itself. Here, two authorizations in the same
        ' second whose keys start alike get the same protocol.
        Dim varProtocolo As String = "1" & Left(varChave, 2) & Format(Date.Now, "yyMMddHHmmss")
        Dim varData As String = DataHora()

        Dim varXML As New XmlDocument
        Dim varProc As XmlElement = Elemento(varXML, varXML, "nfeProc", "", "versao", "4.00")
        Dim varNFe As XmlElement = Elemento(varXML, varProc, "NFe", "")
        Dim varInf As XmlElement = Elemento(varXML, varNFe, "infNFe", "", "Id", "NFe" & varChave, "versao", "4.00")
        For Each varFilho As XmlNode In varRaiz.ChildNodes
            If varFilho.NodeType <> XmlNodeType.Element Then Continue For
            If {"ModeloDocumento", "Versao", "ChaveParceiro", "ChaveAcesso", "DocChaAcesso", "chNFe"}.Contains(varFilho.LocalName) Then Continue For
            varInf.AppendChild(Copia_NS(varFilho, varXML))
        Next
        Dim varDV As XmlNode = varInf.SelectSingleNode("*[local-name()='ide']/*[local-name()='cDV']")
        If Not varDV Is Nothing Then varDV.InnerText = Right(varChave, 1)
        Dim varProt As XmlElement = Elemento(varXML, Elemento(varXML, varProc, "protNFe", "", "versao", "4.00"), "infProt", "")
        Elemento(varXML, varProt, "tpAmb", Texto(varRaiz, "ide/tpAmb"))
        Elemento(varXML, varProt, "verAplic", "ZenteVio-Conector")
        Elemento(varXML, varProt, "chNFe", varChave)
        Elemento(varXML, varProt, "dhRecbto", varData)
        Elemento(varXML, varProt, "nProt", varProtocolo)
        Elemento(varXML, varProt, "cStat", "100")
        Elemento(varXML, varProt, "xMotivo", "Autorizado o uso da NF-e")
        ' A stored document with the same model, number and series is replaced. So a number sent
        ' again is authorized again with cStat 100, while SEFAZ refuses a number it has already
        ' authorized.
        Dim varArquivo As String = Nome_Doc(varModelo, varNumero, varSerie)
        Grava_XML(varXML, "Arquivos\XML\" & varArquivo)
        ' O PDF no nome que a venda aguarda (f_Vendas_Add.Imprime_NFe): o nome do documento em minúsculas com "-1.pdf".
        Grava_PDF("Arquivos\PDF\" & LCase(Nome_Doc(varModelo, varNumero, "1")).Replace(".xml", ".pdf"), {
            IIf(varModelo = "65", "NFC-e", "NF-e") & " autorizada pelo Conector substituto (sem SEFAZ; não é o leiaute do DANFE)",
            "Modelo: " & varModelo & "    Número: " & varNumero & "    Série: " & varSerie,
            "Chave de acesso: " & varChave,
            "Protocolo: " & varProtocolo & "    em " & varData,
            "Emitente: " & Texto(varRaiz, "emit/xNome") & "    CNPJ/CPF: " & Texto(varRaiz, "emit/CNPJ") & Texto(varRaiz, "emit/CPF"),
            "Valor total: " & Texto(varRaiz, "total/ICMSTot/vNF")})

        Grava_Resposta(varNome, varModelo, varNumero, varSerie, varChave, varProtocolo, varData, "100", "Autorizado o uso da NF-e", varArquivo)
    End Sub

    ' Chave que o pedido já traz (infNFe Id, chNFe ou DocChaAcesso).
    Function Chave_Pedido(ByVal varRaiz As XmlElement) As String
        Dim varInf As XmlNode = varRaiz.SelectSingleNode("//*[local-name()='infNFe']/@Id")
        If Not varInf Is Nothing Then Return Somente_Numero(varInf.Value)
        Return Somente_Numero(Texto(varRaiz, "chNFe") & Texto(varRaiz, "DocChaAcesso"))
    End Function

    ' Chave de acesso do leiaute da NF-e: cUF, AAMM, CNPJ, mod, série, número, tpEmis, cNF e o dígito módulo 11
    ' (pesos 2 a 9 da direita para a esquerda; resto 0 ou 1 dá dígito 0).
    Function Monta_Chave(ByVal varUF As String, ByVal varAAMM As String, ByVal varCNPJ As String, ByVal varModelo As String, ByVal varSerie As String,
                         ByVal varNumero As String, ByVal varTpEmis As String, ByVal varCodigo As String) As String
        Dim varX As String = varUF.PadLeft(2, "0"c) & varAAMM & varCNPJ.PadLeft(14, "0"c) & varModelo.PadLeft(2, "0"c) & Somente_Numero(varSerie).PadLeft(3, "0"c) &
                             Somente_Numero(varNumero).PadLeft(9, "0"c) & varTpEmis & Somente_Numero(varCodigo).PadLeft(8, "0"c)
        If varX.Length <> 43 Or Somente_Numero(varX) <> varX Then Throw New ApplicationException("Chave de acesso inválida (cUF, dhEmi, CNPJ, série, número ou cNF) : " & varX)
        Dim varSoma As Integer = 0, varPeso As Integer = 2
        For i As Integer = 43 To 1 Step -1
            varSoma += Val(Mid(varX, i, 1)) * varPeso
            varPeso = IIf(varPeso = 9, 2, varPeso + 1)
        Next
        Dim varResto As Integer = varSoma Mod 11
        Return varX & IIf(varResto < 2, 0, 11 - varResto)
    End Function

    Function Nome_Doc(ByVal varModelo As String, ByVal varNumero As String, ByVal varSerie As String) As String
        Dim varSigla As String = "NFe"
        If varModelo = "65" Then varSigla = "NFCe"
        If UCase(varModelo) = "NFSE" Then varSigla = "NFSe"
        Return varSigla & "-" & Somente_Numero(varNumero).PadLeft(6, "0"c) & "-" & varSerie & ".xml"
    End Function

#End Region

#Region "NFS-e"

    ' Autoriza o RPS do pedido: número da NFS-e seguinte ao maior já dado (o mesmo RPS de novo recebe o seu de volta).
    Sub Autoriza_NFSe(ByVal varRaiz As XmlElement, ByVal varNome As String)
        Dim varRPS As String = Exige(Texto(varRaiz, "InfRps/IdentificacaoRps/Numero"), "IdentificacaoRps/Numero")
        Dim varSerie As String = Texto(varRaiz, "InfRps/IdentificacaoRps/Serie")
        If varSerie = "" Then varSerie = "1"
        Dim varNumero As Integer = 0
        ' The NFS-e number is one more than the highest one stored in Arquivos\XML, so with none
        ' stored it is 1. An RPS seen before gets back the number it got then. A municipality
        ' assigns these numbers itself.
        For Each varNFSe As XmlDocument In Documentos_NFSe()
            If Val(Texto(varNFSe.DocumentElement, "Nfse/InfNfse/Numero")) > varNumero Then varNumero = Val(Texto(varNFSe.DocumentElement, "Nfse/InfNfse/Numero"))
        Next
        varNumero += 1
        Dim varAnterior As XmlDocument = Procura_NFSe(varRPS, False)
        If Not varAnterior Is Nothing Then varNumero = Val(Texto(varAnterior.DocumentElement, "Nfse/InfNfse/Numero"))
        Dim varCNPJ As String = Texto(varRaiz, "InfRps/Prestador/Cnpj")
        Dim varData As String = DataHora()
        ' The verification code is the first 8 hex digits of an MD5 over CNPJ, RPS, series, number
        ' and RPS issue date, so the same request gives the same code. A municipality issues this
        ' code itself.
        Dim varVerificacao As String = Left(Hash(varCNPJ & "|" & varRPS & "|" & varSerie & "|" & varNumero & "|" & Texto(varRaiz, "InfRps/DataEmissao")), 8)

        Dim varXML As New XmlDocument
        Dim varNS As String = "http://www.abrasf.org.br/nfse.xsd"
        Dim varComp As XmlElement = varXML.CreateElement("CompNfse", varNS)
        varXML.AppendChild(varComp)
        Dim varNota As XmlElement = varXML.CreateElement("Nfse", varNS)
        varComp.AppendChild(varNota)
        Dim varInf As XmlElement = varXML.CreateElement("InfNfse", varNS)
        varNota.AppendChild(varInf)
        For Each varCampo As String() In {New String() {"Numero", CStr(varNumero)}, New String() {"CodigoVerificacao", varVerificacao}, New String() {"DataEmissao", varData}}
            varInf.AppendChild(varXML.CreateElement(varCampo(0), varNS)).InnerText = varCampo(1)
        Next
        Dim varInfRps As XmlNode = varRaiz.SelectSingleNode("*[local-name()='InfRps']")
        For Each varFilho As XmlNode In varInfRps.ChildNodes
            If varFilho.NodeType <> XmlNodeType.Element Then Continue For
            Dim varCopia As XmlNode = Copia_NS(varFilho, varXML, varNS, IIf(varFilho.LocalName = "DataEmissao", "DataEmissaoRps", varFilho.LocalName))
            varInf.AppendChild(varCopia)
        Next
        Dim varArquivo As String = Nome_Doc("NFSe", varRPS, varSerie)
        Grava_XML(varXML, "Arquivos\XML\" & varArquivo)
        Grava_Resposta(varNome, "NFSe", varRPS, varSerie, "", "", varData, "100", "NFS-e autorizada", varArquivo, CStr(varNumero), varVerificacao)
    End Sub

    Function Documentos_NFSe() As List(Of XmlDocument)
        Dim varLista As New List(Of XmlDocument)
        For Each varArq As FileInfo In New DirectoryInfo(Local("Arquivos\XML")).GetFiles("NFSe-*.xml")
            Dim varDoc As New XmlDocument
            varDoc.Load(varArq.FullName)
            If varDoc.DocumentElement.LocalName = "CompNfse" Then varLista.Add(varDoc)
        Next
        Return varLista
    End Function

    ' A NFS-e do RPS de número varNumero (ou, com varPorNFSe, a de número de NFS-e varNumero).
    Function Procura_NFSe(ByVal varNumero As String, ByVal varPorNFSe As Boolean) As XmlDocument
        For Each varNFSe As XmlDocument In Documentos_NFSe()
            Dim varCampo As String = IIf(varPorNFSe, "Nfse/InfNfse/Numero", "Nfse/InfNfse/IdentificacaoRps/Numero")
            If Val(Texto(varNFSe.DocumentElement, varCampo)) = Val(varNumero) And Somente_Numero(varNumero) <> "" Then Return varNFSe
        Next
        Return Nothing
    End Function

#End Region

#Region "Consultas e eventos"

    ' Situação de um documento que este conector autorizou: por número (e série, chave ou cNF quando vêm) ou por período.
    Sub Consulta(ByVal varRaiz As XmlElement, ByVal varNome As String)
        Dim varCons As XmlElement = varRaiz.SelectSingleNode("*[local-name()='Consulta']")
        If varCons Is Nothing Then Throw New ApplicationException("Pedido de consulta sem <Consulta>")
        Dim varTipo As String = UCase(Texto(varCons, "ModeloDocumento"))
        Dim varModelo As String = IIf(varTipo = "NFCE", "65", "55")
        Dim varSerie As String = Texto(varCons, "Serie")
        If varSerie = "" Then varSerie = "1"

        If Texto(varCons, "DataEmissaoInicial") <> "" Then
            Dim varIni As Date = Date.Parse(Texto(varCons, "DataEmissaoInicial"), CultureInfo.InvariantCulture)
            Dim varFim As Date = Date.Parse(Texto(varCons, "DataEmissaoFinal"), CultureInfo.InvariantCulture)
            Dim varAchou As Boolean = False
            For Each varArq As FileInfo In New DirectoryInfo(Local("Arquivos\XML")).GetFiles(IIf(varModelo = "65", "NFCe-*.xml", "NFe-*.xml"))
                Dim varDoc As New XmlDocument
                varDoc.Load(varArq.FullName)
                If varDoc.DocumentElement.LocalName <> "nfeProc" Then Continue For
                Dim varEmissao As Date = DateTimeOffset.Parse(Texto(varDoc.DocumentElement, "NFe/infNFe/ide/dhEmi"), CultureInfo.InvariantCulture).DateTime
                If varEmissao < varIni Or varEmissao > varFim Then Continue For
                varAchou = True
                Responde_DFe(Path.GetFileNameWithoutExtension(varNome) & "-" & Path.GetFileNameWithoutExtension(varArq.Name) & ".xml", varDoc, varModelo, varArq.Name, Texto(varDoc.DocumentElement, "NFe/infNFe/ide/nNF"))
            Next
            If Not varAchou Then Throw New ApplicationException(NAO_LOCALIZADO)
            Return
        End If

        Dim varNumero As String = Exige(Texto(varCons, "NumeroInicial"), "NumeroInicial")
        If varTipo = "NFSE" Then
            Dim varNFSe As XmlDocument = Procura_NFSe(varNumero, False)
            If varNFSe Is Nothing Then varNFSe = Procura_NFSe(varNumero, True)
            If varNFSe Is Nothing Then Throw New ApplicationException(NAO_LOCALIZADO)
            Dim varInf As XmlElement = varNFSe.DocumentElement
            Dim varRPS As String = Texto(varInf, "Nfse/InfNfse/IdentificacaoRps/Numero")
            Grava_Resposta(varNome, "NFSe", varNumero, varSerie, "", "", Texto(varInf, "Nfse/InfNfse/DataEmissao"), "100", "NFS-e autorizada",
                           Nome_Doc("NFSe", varRPS, Texto(varInf, "Nfse/InfNfse/IdentificacaoRps/Serie")), Texto(varInf, "Nfse/InfNfse/Numero"), Texto(varInf, "Nfse/InfNfse/CodigoVerificacao"))
            Return
        End If

        Dim varArquivo As String = Nome_Doc(varModelo, varNumero, varSerie)
        If Not File.Exists(Local("Arquivos\XML\" & varArquivo)) Then Throw New ApplicationException(NAO_LOCALIZADO)
        Dim varDFe As New XmlDocument
        varDFe.Load(Local("Arquivos\XML\" & varArquivo))
        Dim varChave As String = Texto(varDFe.DocumentElement, "protNFe/infProt/chNFe")
        If Somente_Numero(Texto(varCons, "DocChaAcesso")) <> "" And Somente_Numero(Texto(varCons, "DocChaAcesso")) <> varChave Then Throw New ApplicationException(NAO_LOCALIZADO)
        If Somente_Numero(Texto(varCons, "cNF")) <> "" And Val(Texto(varCons, "cNF")) <> Val(Texto(varDFe.DocumentElement, "NFe/infNFe/ide/cNF")) Then Throw New ApplicationException(NAO_LOCALIZADO)
        Responde_DFe(varNome, varDFe, varModelo, varArquivo, varNumero)
    End Sub

    ' Resposta de consulta de um nfeProc guardado: 100, ou 101 quando cancelado aqui.
    Sub Responde_DFe(ByVal varNome As String, ByVal varDFe As XmlDocument, ByVal varModelo As String, ByVal varArquivo As String, ByVal varNumero As String)
        Dim varRaiz As XmlElement = varDFe.DocumentElement
        Dim varChave As String = Texto(varRaiz, "protNFe/infProt/chNFe")
        Dim varSerie As String = Texto(varRaiz, "NFe/infNFe/ide/serie")
        Dim varCanc As String = Local("Arquivos\XML\" & varArquivo.Replace(".xml", "-Canc.xml"))
        If File.Exists(varCanc) Then
            Dim varEvento As New XmlDocument
            varEvento.Load(varCanc)
            If Texto(varEvento.DocumentElement, "evento/infEvento/chNFe") = varChave Then
                Grava_Resposta(varNome, varModelo, varNumero, varSerie, varChave, Texto(varEvento.DocumentElement, "retEvento/infEvento/nProt"),
                               Texto(varEvento.DocumentElement, "retEvento/infEvento/dhRegEvento"), "101", "Cancelamento de NF-e homologado", varArquivo)
                Return
            End If
        End If
        Grava_Resposta(varNome, varModelo, varNumero, varSerie, varChave, Texto(varRaiz, "protNFe/infProt/nProt"), Texto(varRaiz, "protNFe/infProt/dhRecbto"),
                       "100", "Autorizado o uso da NF-e", varArquivo)
    End Sub

    ' Eventos (cancelamento 110111, manifestação 210200 ...): o procEventoNFe em Arquivos\XML\ e a resposta 135.
    Sub Evento(ByVal varRaiz As XmlElement, ByVal varNome As String)
        Dim varEv As XmlElement = varRaiz.SelectSingleNode("*[local-name()='Evento']")
        If varEv Is Nothing Then Throw New ApplicationException("Pedido de evento sem <Evento>")
        Dim varTipoDoc As String = UCase(Texto(varRaiz, "ModeloDocumento"))
        Dim varModelo As String = IIf(varTipoDoc = "NFCE", "65", IIf(varTipoDoc = "NFSE", "NFSe", "55"))
        Dim varTipo As String = Exige(Texto(varEv, "EveInf/EveTp") & Texto(varEv, "EveTp"), "EveTp")
        Dim varNumero As String = Exige(Texto(varEv, "NtfNumero") & Texto(varEv, "NFSeNumero"), "NtfNumero")
        Dim varSerie As String = Texto(varEv, "NtfSerie")
        If varSerie = "" Then varSerie = "1"
        Dim varChave As String = Somente_Numero(Texto(varEv, "DocChaAcesso") & Texto(varEv, "ChaAcesso"))
        Dim varArquivo As String = Nome_Doc(varModelo, varNumero, varSerie)
        If varModelo = "NFSe" Then
            Dim varNFSe As XmlDocument = Procura_NFSe(varNumero, True)
            If varNFSe Is Nothing Then Throw New ApplicationException(NAO_LOCALIZADO)
            varArquivo = Nome_Doc("NFSe", Texto(varNFSe.DocumentElement, "Nfse/InfNfse/IdentificacaoRps/Numero"), Texto(varNFSe.DocumentElement, "Nfse/InfNfse/IdentificacaoRps/Serie"))
        ElseIf varChave = "" Then
            If Not File.Exists(Local("Arquivos\XML\" & varArquivo)) Then Throw New ApplicationException(NAO_LOCALIZADO)
            Dim varDFe As New XmlDocument
            varDFe.Load(Local("Arquivos\XML\" & varArquivo))
            varChave = Texto(varDFe.DocumentElement, "protNFe/infProt/chNFe")
        End If
        Dim varArqEvento As String = varArquivo.Replace(".xml", IIf(varTipo = "110111", "-Canc.xml", "-" & varTipo & ".xml"))
        If varTipo = "110111" AndAlso File.Exists(Local("Arquivos\XML\" & varArqEvento)) Then
            Dim varAnterior As New XmlDocument
            varAnterior.Load(Local("Arquivos\XML\" & varArqEvento))
            If Texto(varAnterior.DocumentElement, "evento/infEvento/chNFe") = varChave Then
                Grava_Resposta(varNome, varModelo, varNumero, varSerie, varChave, "", DataHora(), "573", "Rejeição: Duplicidade de evento", varArqEvento)
                Return
            End If
        End If
        ' After the lookup above, any event type is answered with cStat 135 and stored; the only
        ' refusal is a repeated cancellation of the same key. SEFAZ also refuses events on its own
        ' rules, for example a cancellation past its deadline.
        Dim varProtocolo As String = "1" & Left(varChave & "00", 2) & Format(Date.Now, "yyMMddHHmmss")
        Dim varData As String = DataHora()

        Dim varXML As New XmlDocument
        Dim varProc As XmlElement = Elemento(varXML, varXML, "procEventoNFe", "", "versao", "1.00")
        Dim varInf As XmlElement = Elemento(varXML, Elemento(varXML, varProc, "evento", "", "versao", "1.00"), "infEvento", "", "Id", "ID" & varTipo & varChave & "01")
        Elemento(varXML, varInf, "cOrgao", Left(varChave, 2))
        Elemento(varXML, varInf, "tpAmb", Texto(varEv, "tpAmb"))
        Elemento(varXML, varInf, "CNPJ", Texto(varEv, "NtfCnpjEmissor") & Texto(varEv, "CNPJ"))
        Elemento(varXML, varInf, "chNFe", varChave)
        Elemento(varXML, varInf, "dhEvento", Texto(varEv, "EveInf/EveDh") & Texto(varEv, "EveInf/EveFusoHorario"))
        Elemento(varXML, varInf, "tpEvento", varTipo)
        Elemento(varXML, varInf, "nSeqEvento", Texto(varEv, "EveInf/EvenSeq"))
        Elemento(varXML, varInf, "verEvento", "1.00")
        Dim varDet As XmlElement = Elemento(varXML, varInf, "detEvento", "", "versao", "1.00")
        Elemento(varXML, varDet, "descEvento", Texto(varEv, "EveInf/Evedet/EveDesc"))
        If Texto(varEv, "EveInf/Evedet/EvenProt") <> "" Then Elemento(varXML, varDet, "nProt", Texto(varEv, "EveInf/Evedet/EvenProt"))
        If Texto(varEv, "EveInf/Evedet/EvexJust") & Texto(varEv, "EveMotivo") <> "" Then Elemento(varXML, varDet, "xJust", Texto(varEv, "EveInf/Evedet/EvexJust") & Texto(varEv, "EveMotivo"))
        Dim varRet As XmlElement = Elemento(varXML, Elemento(varXML, varProc, "retEvento", "", "versao", "1.00"), "infEvento", "")
        Elemento(varXML, varRet, "tpAmb", Texto(varEv, "tpAmb"))
        Elemento(varXML, varRet, "verAplic", "ZenteVio-Conector")
        Elemento(varXML, varRet, "cStat", "135")
        Elemento(varXML, varRet, "xMotivo", "Evento registrado e vinculado a NF-e")
        Elemento(varXML, varRet, "chNFe", varChave)
        Elemento(varXML, varRet, "tpEvento", varTipo)
        Elemento(varXML, varRet, "dhRegEvento", varData)
        Elemento(varXML, varRet, "nProt", varProtocolo)
        Grava_XML(varXML, "Arquivos\XML\" & varArqEvento)
        Grava_Resposta(varNome, varModelo, varNumero, varSerie, varChave, varProtocolo, varData, "135", "Evento registrado e vinculado a NF-e", varArqEvento,
                       IIf(varModelo = "NFSe", varNumero, ""))
    End Sub

#End Region

#Region "Arquivos"

    ' Saida\<nome do pedido>: <Documento> como Verifica_RetornPN lê (DocSitCodigo na raiz; CaminhoXML com o caminho
    ' completo na forma do programa; na NFS-e o bloco NFSe).
    Sub Grava_Resposta(ByVal varNome As String, ByVal varModelo As String, ByVal varNumero As String, ByVal varSerie As String, ByVal varChave As String,
                       ByVal varProtocolo As String, ByVal varData As String, ByVal varCodigo As String, ByVal varDescricao As String, ByVal varArquivo As String,
                       Optional ByVal varNFSeNumero As String = "", Optional ByVal varNFSeVerificacao As String = "")
        Dim varXML As New XmlDocument
        Dim varDoc As XmlElement = Elemento(varXML, varXML, "Documento", "")
        Elemento(varXML, varDoc, "DocModelo", varModelo)
        Elemento(varXML, varDoc, "DocNumero", varNumero)
        Elemento(varXML, varDoc, "DocSerie", varSerie)
        If varChave <> "" Then Elemento(varXML, varDoc, "DocChaAcesso", varChave)
        If varProtocolo <> "" Then Elemento(varXML, varDoc, "DocProtocolo", varProtocolo)
        Elemento(varXML, varDoc, "DocDhRecbto", varData)
        Elemento(varXML, varDoc, "DocSitCodigo", varCodigo)
        Elemento(varXML, varDoc, "DocSitDescricao", varDescricao)
        Elemento(varXML, varDoc, "CaminhoXML", varPasta & "Arquivos\XML\" & varArquivo)
        If varNFSeNumero <> "" Then
            Dim varNFSe As XmlElement = Elemento(varXML, varDoc, "NFSe", "")
            Elemento(varXML, varNFSe, "NFSeNumero", varNFSeNumero)
            If varNFSeVerificacao <> "" Then Elemento(varXML, varNFSe, "NFSeCodigoVerificacao", varNFSeVerificacao)
        End If
        Grava_XML(varXML, "Saida\" & varNome)
        Grava_Log(varNome & " : " & varCodigo & " " & varDescricao & " (" & varArquivo & ")")
    End Sub

    ' Entrada\erros\<nome do pedido> com a mensagem (o caminho de erro do próprio programa).
    Sub Grava_Erro(ByVal varNome As String, ByVal varMensagem As String)
        File.WriteAllText(Local("Entrada\erros\" & varNome & ".tmp"), varMensagem, New UTF8Encoding(False))
        Substitui(Local("Entrada\erros\" & varNome & ".tmp"), Local("Entrada\erros\" & varNome))
        Grava_Log(varNome & " : erro : " & varMensagem)
    End Sub

    ' Grava por um arquivo temporário, para o programa nunca ler um XML pela metade.
    Sub Grava_XML(ByVal varXML As XmlDocument, ByVal varSub As String)
        varXML.InsertBefore(varXML.CreateXmlDeclaration("1.0", "UTF-8", Nothing), varXML.DocumentElement)
        Using varEscritor As New XmlTextWriter(Local(varSub & ".tmp"), New UTF8Encoding(False))
            varEscritor.Formatting = Formatting.Indented
            varXML.Save(varEscritor)
        End Using
        Substitui(Local(varSub & ".tmp"), Local(varSub))
    End Sub

    ' Um PDF de uma página com as linhas dadas, escrito à mão (Helvetica em WinAnsi; objetos, xref e trailer).
    Sub Grava_PDF(ByVal varSub As String, ByVal varLinhas As String())
        Dim varTexto As New StringBuilder("BT /F1 11 Tf 16 TL 50 790 Td")
        For Each varLinha As String In varLinhas
            varTexto.Append(" (" & varLinha.Replace("\", "\\").Replace("(", "\(").Replace(")", "\)") & ") Tj T*")
        Next
        varTexto.Append(" ET")
        Dim varObjetos As String() = {"<< /Type /Catalog /Pages 2 0 R >>", "<< /Type /Pages /Kids [3 0 R] /Count 1 >>",
            "<< /Type /Page /Parent 2 0 R /MediaBox [0 0 595 842] /Resources << /Font << /F1 4 0 R >> >> /Contents 5 0 R >>",
            "<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica /Encoding /WinAnsiEncoding >>",
            "<< /Length " & varTexto.Length & " >>" & vbLf & "stream" & vbLf & varTexto.ToString & vbLf & "endstream"}
        Dim varPDF As New StringBuilder("%PDF-1.4" & vbLf)
        Dim varPosicoes As New List(Of Integer)
        For i As Integer = 0 To varObjetos.Length - 1
            varPosicoes.Add(varPDF.Length)
            varPDF.Append((i + 1) & " 0 obj" & vbLf & varObjetos(i) & vbLf & "endobj" & vbLf)
        Next
        Dim varXref As Integer = varPDF.Length
        varPDF.Append("xref" & vbLf & "0 " & (varObjetos.Length + 1) & vbLf & "0000000000 65535 f " & vbLf)
        For Each varPosicao As Integer In varPosicoes
            varPDF.Append(varPosicao.ToString("0000000000") & " 00000 n " & vbLf)
        Next
        varPDF.Append("trailer" & vbLf & "<< /Size " & (varObjetos.Length + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & varXref & vbLf & "%%EOF" & vbLf)
        ' Latin-1: um byte por caractere, então as posições acima são as do arquivo.
        File.WriteAllBytes(Local(varSub & ".tmp"), Encoding.GetEncoding("ISO-8859-1").GetBytes(varPDF.ToString))
        Substitui(Local(varSub & ".tmp"), Local(varSub))
    End Sub

    Sub Substitui(ByVal varDe As String, ByVal varPara As String)
        If File.Exists(varPara) Then File.Delete(varPara)
        File.Move(varDe, varPara)
    End Sub

    Sub Move_Proc(ByVal varPedido As FileInfo)
        Try
            Substitui(varPedido.FullName, Local("Entrada\Proc\" & varPedido.Name))
        Catch ex As Exception
            ' o programa pode já ter apagado o pedido (fim da espera)
        End Try
    End Sub

    Sub Grava_Log(ByVal varTexto As String)
        Try
            File.AppendAllText(Local("Logs\" & Format(Date.Now, "yyyy-MM") & ".txt"), "[" & Format(Date.Now, "dd/MM/yyyy HH:mm:ss") & "] " & varTexto & vbCrLf)
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "XML"

    ' Texto do caminho "a/b/c" abaixo de varNo, pelos nomes locais (com ou sem namespace); "" quando falta.
    Function Texto(ByVal varNo As XmlNode, ByVal varCaminho As String) As String
        For Each varParte As String In varCaminho.Split("/"c)
            If varNo Is Nothing Then Return ""
            varNo = varNo.SelectSingleNode("*[local-name()='" & varParte & "']")
        Next
        If varNo Is Nothing Then Return ""
        Return varNo.InnerText.Trim
    End Function

    Function Exige(ByVal varValor As String, ByVal varCampo As String) As String
        If varValor = "" Then Throw New ApplicationException("Pedido sem " & varCampo & " : o documento não pode ser montado.")
        Return varValor
    End Function

    ' Novo elemento no namespace da NF-e (os nomes de Documento ficam sem namespace), com atributos nome/valor.
    Function Elemento(ByVal varXML As XmlDocument, ByVal varPai As XmlNode, ByVal varNome As String, ByVal varTexto As String, ParamArray varAtributos() As String) As XmlElement
        Dim varNS As String = NS_NFE
        If varPai Is varXML AndAlso varNome = "Documento" Then varNS = ""
        If Not varPai Is varXML AndAlso varPai.NamespaceURI = "" Then varNS = ""
        Dim varNovo As XmlElement = varXML.CreateElement(varNome, varNS)
        For i As Integer = 0 To varAtributos.Length - 2 Step 2
            varNovo.SetAttribute(varAtributos(i), varAtributos(i + 1))
        Next
        If varTexto <> "" Then varNovo.InnerText = varTexto
        varPai.AppendChild(varNovo)
        Return varNovo
    End Function

    ' Cópia de um elemento do pedido (sem namespace) no namespace do documento.
    Function Copia_NS(ByVal varOrigem As XmlNode, ByVal varXML As XmlDocument, Optional ByVal varNS As String = NS_NFE, Optional ByVal varNome As String = "") As XmlNode
        If varOrigem.NodeType <> XmlNodeType.Element Then Return varXML.ImportNode(varOrigem, True)
        If varNome = "" Then varNome = varOrigem.LocalName
        Dim varNovo As XmlElement = varXML.CreateElement(varNome, varNS)
        For Each varAtr As XmlAttribute In varOrigem.Attributes
            If varAtr.Prefix <> "xmlns" And varAtr.Name <> "xmlns" Then varNovo.SetAttribute(varAtr.LocalName, varAtr.Value)
        Next
        For Each varFilho As XmlNode In varOrigem.ChildNodes
            varNovo.AppendChild(Copia_NS(varFilho, varXML, varNS))
        Next
        Return varNovo
    End Function

    Function Somente_Numero(ByVal varTexto As String) As String
        Return New String(varTexto.Where(Function(c) Char.IsDigit(c)).ToArray())
    End Function

    Function DataHora() As String
        Return DateTimeOffset.Now.ToString("yyyy-MM-dd'T'HH:mm:sszzz", CultureInfo.InvariantCulture)
    End Function

    Function Hash(ByVal varTexto As String) As String
        Return BitConverter.ToString(MD5.Create().ComputeHash(Encoding.UTF8.GetBytes(varTexto))).Replace("-", "")
    End Function

#End Region

End Module
