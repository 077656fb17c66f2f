' Turns NF-e XML files and semicolon-separated product, supplier-mapping and access-key lists into
' a pipe-delimited SPED fiscal text file, and lays out stock inventories as PDF and XLSX. The CSV
' loaders must run before Le_XML_Path, because Le_CSV_Produtos clears the product list and the key
' and mapping lists are read during import. Le_XML_Path turns each document into C100, C170 and
' C190 entries linked by the access key in _Id. It also registers participants, products and
' mappings and sums ICMS credit and debit. GeraSPED reconciles units, then writes the blocks in
' order, keeping the counts for 0990, C990, 9900 and 9999.
Imports System.IO, System.Text
Partial Public Class cSPED

    ''' <summary>
    ''' Writer for the main SPED file. GeraSPED opens it, every Grava_ method writes through it, and
    ''' GeraSPED closes it. Corrige_9999, Grava_Avisos and the export methods each declare a local
    ''' writer with the same name instead of using this one.
    ''' </summary>
    Private varArqTXT As StreamWriter
    ''' <summary>
    ''' Buffer for the record being built. Each record starts by assigning its tag, such as
    ''' "|0150|", and the fields are then appended, so no text carries over from the previous
    ''' record.
    ''' </summary>
    Private varLinha As String = ""
    ''' <summary>
    ''' Warnings and errors gathered during import and generation. Grava_Avisos writes them one per
    ''' line to the -LOG file.
    ''' </summary>
    Public cAvisosErros As List(Of String)

    Public cUnidades As List(Of cUnidade)
    Public cProdutos As List(Of cProduto)
    Public ProdFornList As List(Of cProdForn)
    Public cParticipantes As List(Of cParticipante)
    Public cChavesped As List(Of cChave)
    Public cC100sped As List(Of cC100)
    Public cC170sped As List(Of cC170)
    Private cC170RowIni As Integer = 0
    ''' <summary>
    ''' Marks the first C190 row of the document being imported, so AddC190 merges only within that
    ''' document. During writing it is the next C190 row that Grava_C190 will emit; Grava_BCDEG
    ''' resets it to 0 before block C.
    ''' </summary>
    Private cC190RowIni As Integer = 0
    Public cC190sped As List(Of cC190)
    Public cE210sped As List(Of cE210)

    ''' <summary>
    ''' Own company. Its CNPJ digits are compared with each XML issuer to decide own or third-party
    ''' issue. Its name, registration and municipality fill 0000 and the PDF header.
    ''' </summary>
    Public vEmitente As New cEmitente
    ''' <summary>
    ''' Reference month. 0000, E100 and E200 run from its first day to its last. DataEntrada is
    ''' clamped to its first day, H005 is dated with it, and E116 builds its code from the following
    ''' month.
    ''' </summary>
    Public vDataReferencia As Date
    ''' <summary>
    ''' Turns on C180 and C185 output and their 9900 lines. It also adds the aliquota to 0200 and
    ''' puts own-issue items whose CST ends in 60 into 0200.
    ''' </summary>
    Public vGerarC180C185 As Boolean = False

    ''' <summary>
    ''' Running ICMS totals filled by Le_XML_Path: credit for TipoES "0" and debit otherwise.
    ''' Grava_BCDEG nets them into E110 and E116, and Grava_1000 repeats the same subtraction to
    ''' decide whether E116 gets a 9900 line.
    ''' </summary>
    Private varECreditoICMS As Double = 0.0
    Private varEDebitoICMS As Double = 0.0

    ''' <summary>
    ''' Per-record line counters. varT0999 feeds the provisional 9999 record, and the others feed
    ''' 0990, C990, H990 and the 9900 lines. Only varT0190 is reset (in Pesquisa_0190), so a second
    ''' GeraSPED on the same instance starts from the first run's totals.
    ''' </summary>
    Private varT0150 As Long = 0
    Private varT0190 As Long = 0
    Private varT0200 As Long = 0
    Private varTC100 As Long = 0
    Private varTC170 As Long = 0
    Private varTC175 As Long = 0
    Private varTC180 As Long = 0
    Private varTC185 As Long = 0
    Private varTC190 As Long = 0
    Private varTH010 As Long = 0
    Private varT0999 As Long = 0

    ''' <summary>
    ''' Own company identification. CNPJ and InscricaoEstadual pass through cFormat.Somente_Numero
    ''' before they go into 0000. The PDF header prints them as stored.
    ''' </summary>
    Public Class cEmitente
        Public CodigoMunicipio As String = ""
        Public CNPJ As String = ""
        Public RazaoSocial As String = ""
        Public InscricaoEstadual As String = ""
    End Class
   
    ''' <summary>
    ''' Sets the reference date to now and creates every list empty. The Add and Grava methods can
    ''' then work on the lists without creating them, unless a caller replaces one of the public
    ''' lists.
    ''' </summary>
    Public Sub New()
        vDataReferencia = Date.Now
        cAvisosErros = New List(Of String)
        ProdFornList = New List(Of cProdForn)
        cUnidades = New List(Of cUnidade)
        cProdutos = New List(Of cProduto)
        cParticipantes = New List(Of cParticipante)
        cChavesped = New List(Of cChave)
        cC100sped = New List(Of cC100)
        cC170sped = New List(Of cC170)
        cC190sped = New List(Of cC190)
        cE210sped = New List(Of cE210)
    End Sub

#Region "INCLUIR LISTAS"

    ''' <summary>
    ''' Keeps one participant per CodigoParticipante. A repeat adds nothing, except that the stored
    ''' _Uso becomes True when the newcomer's _Uso is True. Nothing here sets _Uso back to False, so
    ''' one qualifying document is enough for the participant to reach 0150.
    ''' </summary>
    Private Sub AddParticipante(vParticipante As cParticipante)
        For X = 0 To cParticipantes.Count - 1
            If cParticipantes(X).CodigoParticipante = vParticipante.CodigoParticipante Then
                If vParticipante._Uso = True Then cParticipantes(X)._Uso = True
                Exit Sub
            End If
        Next
        cParticipantes.Add(vParticipante)
    End Sub

    ''' <summary>
    ''' Returns the SPD ID of the stored product that matches vProduto, adding vProduto when none
    ''' does. Each stored product is tested in list order against the newcomer's non-empty internal
    ''' code, then barcode, then composite key, and the first hit wins. On a hit the newcomer's
    ''' other fields are discarded and only its _Uso is merged. A new product is numbered from the
    ''' list size because + is evaluated before &amp;: with three products stored it becomes
    ''' SPD.ID-4.
    ''' </summary>
    Private Function AddProduto(vProduto As cProduto) As String
        For X = 0 To cProdutos.Count - 1
            If vProduto.CodigoInterno <> "" Then
                If cProdutos(X).CodigoInterno = vProduto.CodigoInterno Then
                    If vProduto._Uso = True Then cProdutos(X)._Uso = True
                    Return cProdutos(X).CodigoSpdID
                End If
            End If
            If vProduto.CodigoBarras <> "" Then
                If cProdutos(X).CodigoBarras = vProduto.CodigoBarras Then
                    If vProduto._Uso = True Then cProdutos(X)._Uso = True
                    Return cProdutos(X).CodigoSpdID
                End If
            End If
            If vProduto.CodigoFornecedorComposto <> "" Then
                If cProdutos(X).CodigoFornecedorComposto = vProduto.CodigoFornecedorComposto Then
                    If vProduto._Uso = True Then cProdutos(X)._Uso = True
                    Return cProdutos(X).CodigoSpdID
                End If
            End If
        Next
        vProduto.CodigoSpdID = "SPD.ID-" & cProdutos.Count + 1
        cProdutos.Add(vProduto)
        Return vProduto.CodigoSpdID
    End Function

    ''' <summary>
    ''' Returns the first stored product matching any non-blank code, or matching the SPD ID when
    ''' one is given, testing in list order; returns Nothing when none match. Blank arguments are
    ''' never used to match, so GetProduto("", "", "", id) searches by SPD ID alone.
    ''' </summary>
    Private Function GetProduto(vCodigoInterno As String, vCodigoBarras As String, vCodigoFornecedorComposto As String, Optional vCodigoSpdID As String = "") As cProduto
        For X = 0 To cProdutos.Count - 1
            If cProdutos(X).CodigoInterno = vCodigoInterno And Trim(vCodigoInterno) <> "" Then
                Return cProdutos(X)
            End If
            If cProdutos(X).CodigoBarras = vCodigoBarras And Trim(vCodigoBarras) <> "" Then
                Return cProdutos(X)
            End If
            If cProdutos(X).CodigoFornecedorComposto = vCodigoFornecedorComposto And Trim(vCodigoFornecedorComposto) <> "" Then
                Return cProdutos(X)
            End If
            If vCodigoSpdID <> "" And cProdutos(X).CodigoSpdID = vCodigoSpdID Then
                Return cProdutos(X)
            End If
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' Looks up a mapping by exact composite key. A miss logs an error and returns Nothing.
    ''' Grava_C170 depends on a hit, which Le_XML_Path provides by calling AddProdForn for every
    ''' imported line.
    ''' </summary>
    Private Function Get_ProdForn(varCodigoFornecedorComposto As String) As cProdForn
        For Z = 0 To ProdFornList.Count - 1
            If ProdFornList(Z).CodigoFornecedorComposto = varCodigoFornecedorComposto Then
                Return ProdFornList(Z)
            End If
        Next
        cAvisosErros.Add("Erro : prod forn nao encontrado : " & varCodigoFornecedorComposto)
        Return Nothing
    End Function
    ''' <summary>
    ''' Builds a product from an imported line and registers it through AddProduto. The same item
    ''' bought from several suppliers collapses into one product when its internal code, barcode or
    ''' composite key match. The product takes the supplier's unit and the line's converted CST, and
    ''' its _Uso comes from _Uso0200.
    ''' </summary>
    Private Function AddProdC170(vC170 As cC170) As String
        Dim varProduto As New cProduto
        varProduto._Uso = vC170._Uso0200
        varProduto.CodigoInterno = vC170._CodigoInterno
        varProduto.CodigoSpdID = vC170._CodigoSpdID
        varProduto.CodigoBarras = vC170._CodigoBarras
        varProduto.CodigoFornecedorComposto = vC170._CodigoFornecedorComposto
        varProduto.Descricao = vC170._Descricao
        varProduto.Unidade = vC170.Unidade  'Unidade de Entrada
        varProduto.NCM = vC170._NCM
        varProduto.CST = vC170.CST          'CST Origem
        varProduto.AliquotaICMS = vC170.AliquotaICMSNormal
        Return AddProduto(varProduto)
    End Function
    ''' <summary>
    ''' Keeps one mapping per composite key. A duplicate is discarded and the stored mapping is
    ''' returned, so mappings loaded by Le_CSV_ProdForn before the import win over mappings derived
    ''' from XML.
    ''' </summary>
    Private Function AddProdForn(vcProdForn As cProdForn) As cProdForn
        For X = 0 To ProdFornList.Count - 1
            If ProdFornList(X).CodigoFornecedorComposto = vcProdForn.CodigoFornecedorComposto Then
                Return ProdFornList(X)
            End If
        Next
        ProdFornList.Add(vcProdForn)
        Return vcProdForn
    End Function

    ''' <summary>
    ''' Derives a mapping from an imported line. The CNPJ is the text before "(#)": for "111(#)A7",
    ''' InStr returns 4 and Mid takes 3 characters, giving "111". Le_XML_Path, the only caller here,
    ''' always builds the key with "(#)", so the Mid length is never negative.
    ''' </summary>
    Private Function AddProdForn(vC170 As cC170) As cProdForn
        Dim varProdForn As New cProdForn
        varProdForn.CNPJ = Mid(vC170._CodigoFornecedorComposto, 1, InStr(vC170._CodigoFornecedorComposto, "(#)") - 1)
        varProdForn.CodigoFornecedorComposto = vC170._CodigoFornecedorComposto
        varProdForn.CodigoInterno = vC170._CodigoInterno
        varProdForn.CodigoProdutoFornecedor = vC170.CodigoProdutoFornecedor
        varProdForn.UnidadeOrigem = vC170.Unidade
        Return AddProdForn(varProdForn)
    End Function

#End Region

#Region "IMPORTACAO"

    ''' <summary>
    ''' Imports every *.xml file in the folder given by Path_Local(vPath), and returns False only
    ''' when that folder does not exist. A file is skipped without a message when it fails to parse,
    ''' fails cXML.Confere_DFe, or has a key that is not 44 numeric characters. When a key list is
    ''' loaded, a file whose key is not in it is renamed to .txt, so later *.xml scans no longer see
    ''' it. Matched keys are flagged so Grava_C100E can warn about keys that had no file.
    ''' </summary>
    Public Function Le_XML_Path(vPath As String) As Boolean
        Dim varXML As Xml.XmlDocument
        Dim varNFeVeltaTia As NFe_VeltaTia
        Dim cC100Aux As cC100
        Dim cParticipante As cParticipante
        Dim varEncontrouChave As Boolean
        Dim varC170 As cC170
        Dim varChave As String
        Dim varProdForn As cProdForn

        If Directory.Exists(Path_Local(vPath)) = False Then Return False
        Dim di As New IO.DirectoryInfo(Path_Local(vPath))
        Dim diar1 As IO.FileInfo() = di.GetFiles("*.xml")
        Dim dra As IO.FileInfo
        For Each dra In diar1
            varXML = New Xml.XmlDocument
            varChave = ""
            Try
                varXML.Load(dra.FullName)
            Catch ex As Exception
                Continue For
            End Try
            If cXML.Confere_DFe(varXML, varChave) = True Then
                If varChave <> "" And varChave.Length = 44 And IsNumeric(varChave) = True Then
                    varNFeVeltaTia = New NFe_VeltaTia
                    varNFeVeltaTia.Conector.Path_DocumentoXML = dra.FullName
                    varNFeVeltaTia.LeiaXML("")

                    cC100Aux = New cC100
                    cC100Aux._Id = varNFeVeltaTia.NFeIDE.ChaveDocumento
                    cC100Aux.CodigoParticipante = cFormat.Somente_Numero(varNFeVeltaTia.NFeEmitente.CNPJ)
                    ' An empty key list turns filtering off. Keys from the list pass through
                    ' cFormat.Somente_Numero before they are compared with the XML key.
                    If cChavesped.Count > 0 Then
                        varEncontrouChave = False
                        For X = 0 To cChavesped.Count - 1
                            '02.Verifica se a chave do xml tem na lista da chaves
                            If varNFeVeltaTia.NFeIDE.ChaveDocumento = cFormat.Somente_Numero(cChavesped(X).Chave) Then
                                cChavesped(X)._Uso = True
                                varEncontrouChave = True
                                Exit For
                            End If
                        Next
                        If varEncontrouChave = False Then
                            Rename(dra.FullName, dra.FullName.Replace(".xml", ".txt"))
                            Continue For
                        End If
                    End If

                    '03.Verificar tipo 0/1
                    If cC100Aux.CodigoParticipante = cFormat.Somente_Numero(vEmitente.CNPJ) Then
                        ' Own issue: Emitente is "0" and the XML's in/out flag is kept as it is.
                        cC100Aux.Emitente = "0"
                        cC100Aux.TipoES = varNFeVeltaTia.NFeIDE.TipoES
                    Else
                        ' Third-party issue: Emitente is "1" and the direction is flipped, because
                        ' the issuer's output is this company's entry. TipoES "1" becomes "0", and
                        ' any other value, including an empty one, becomes "1".
                        cC100Aux.Emitente = "1"
                        If varNFeVeltaTia.NFeIDE.TipoES = "1" Then
                            cC100Aux.TipoES = "0"
                        Else
                            cC100Aux.TipoES = "1"
                        End If
                    End If
                    ' The model code drives later branches. Model "65" and own model "55"
                    ' documents are written as C190 summaries only; the rest are written with
                    ' their C170 items.
                    cC100Aux.Modelo = varNFeVeltaTia.NFeIDE.TipoDoc
                    cC100Aux._UFEmitente = varNFeVeltaTia.NFeEmitente.UF

                    '04.Verificar/Incluir Participante Emitente
                    cParticipante = New cParticipante
                    cParticipante.CodigoParticipante = cFormat.Somente_Numero(varNFeVeltaTia.NFeEmitente.CNPJ)
                    cParticipante.Nome = varNFeVeltaTia.NFeEmitente.Nome
                    cParticipante.CNPJ = cFormat.Somente_Numero(varNFeVeltaTia.NFeEmitente.CNPJ)
                    cParticipante.InscricaoEstadual = cFormat.Somente_Numero(varNFeVeltaTia.NFeEmitente.InscricaoEstadual)
                    cParticipante.CodigoMunicipio = varNFeVeltaTia.NFeEmitente.CodigoMunicipio
                    cParticipante.Logradouro = varNFeVeltaTia.NFeEmitente.End_Rua
                    cParticipante.Numero = cFormat.Somente_Numero(varNFeVeltaTia.NFeEmitente.End_Numero)
                    cParticipante.Bairro = varNFeVeltaTia.NFeEmitente.End_Bairro
                    ' The issuer is flagged for 0150 on every third-party document, and on own
                    ' model 55 documents whose TipoES is "1". In other cases the flag stays False
                    ' here, but an earlier True flag survives in AddParticipante.
                    If cC100Aux.Emitente = "1" Or (cC100Aux.Modelo = "55" And cC100Aux.TipoES = "1") Then
                        cParticipante._Uso = True
                    End If
                    AddParticipante(cParticipante)

                    '05.Adicionar C100
                    cC100Aux.Serie = varNFeVeltaTia.NFeIDE.SerieNFe
                    cC100Aux.Numero = varNFeVeltaTia.NFeIDE.NumeroNFe
                    cC100Aux.ChaveDFe = varNFeVeltaTia.NFeIDE.ChaveDocumento
                    ' Dates are written as ddMMyyyy digits. DataEntrada starts equal to the
                    ' emission date. A document emitted before the reference month gets 01 plus
                    ' the reference month and year instead, so it falls inside the period. CDate
                    ' parses the "01/MM/yyyy" text with the current culture, which must read the
                    ' day first.
                    cC100Aux.DataEmissao = cFormat.Somente_Numero(Format(CDate(varNFeVeltaTia.NFeIDE.DataHoraEmissao), "ddMMyyyy"))
                    cC100Aux.DataEntrada = cFormat.Somente_Numero(Format(CDate(varNFeVeltaTia.NFeIDE.DataHoraEmissao), "ddMMyyyy"))
                    If CDate(varNFeVeltaTia.NFeIDE.DataHoraEmissao) < CDate("01/" & Format(vDataReferencia, "MM/yyyy")) Then
                        cC100Aux.DataEntrada = "01" & Format(vDataReferencia, "MMyyyy")
                    End If
                    cC100Aux.ValorDocumento = varNFeVeltaTia.NFeTotalizador.ValorTotalNota
                    cC100Aux.BaseCalculo = varNFeVeltaTia.NFeTotalizador.BaseICMS
                    cC100Aux.ValorICMS = varNFeVeltaTia.NFeTotalizador.ValorICMS
                    cC100Aux.BaseST = varNFeVeltaTia.NFeTotalizador.BaseICMSSubs
                    ' FCP ST is folded into ValorST. Multiplying by 1 makes the operand a number,
                    ' so + adds even when the reader returns both values as text.
                    cC100Aux.ValorST = varNFeVeltaTia.NFeTotalizador.ValorICMSSubs + varNFeVeltaTia.NFeTotalizador.ValorFCPST * 1
                    cC100Aux.ValorIPI = varNFeVeltaTia.NFeTotalizador.ValorIPI
                    cC100Aux.ValorDesconto = varNFeVeltaTia.NFeTotalizador.ValorDesconto
                    cC100Aux.ValorDespesas = varNFeVeltaTia.NFeTotalizador.ValorOutrasDespesas
                    cC100Aux.ValorFrete = varNFeVeltaTia.NFeTotalizador.ValorFrete
                    cC100Aux.TipoPagamento = varNFeVeltaTia.NFeIDE.IndPagamento
                    If cC100Aux.TipoPagamento = "" Then
                        cC100Aux.TipoPagamento = "1"
                    End If
                    If cC100sped Is Nothing Then
                        cC100sped = New List(Of cC100)
                    End If
                    cC100sped.Add(cC100Aux)

                    '06.Adicionar C170
                    cC190RowIni = cC190sped.Count
                    ' The line just above set cC190RowIni to the current end of cC190sped, so
                    ' AddC190 merges only among this document's rows. Sequencia numbers the items
                    ' from 1 in XML order. ValorMercacorias accumulates each item's ValorTotal.
                    For X = 0 To varNFeVeltaTia.NFeProdutos.Count - 1
                        'Add Produto no Produto XML
                        varC170 = New cC170
                        varC170._Id = varNFeVeltaTia.NFeIDE.ChaveDocumento
                        varC170._Descricao = varNFeVeltaTia.NFeProdutos(X).Descricao
                        varC170._NCM = varNFeVeltaTia.NFeProdutos(X).NCM
                        varC170.Sequencia = X + 1

                        ' Barcodes are upper-cased and the literal "SEM GTIN" is blanked.
                        ' AddProduto skips empty barcodes, so items without a barcode never match
                        ' each other by barcode.
                        varC170._CodigoBarras = varNFeVeltaTia.NFeProdutos(X).CodigoBarras.ToUpper
                        If varC170._CodigoBarras = "SEM GTIN" Then varC170._CodigoBarras = ""
                        varC170.CodigoProdutoFornecedor = varNFeVeltaTia.NFeProdutos(X).CodigoProduto
                        ' Composite key: issuer CNPJ digits, then "(#)", then the supplier's
                        ' product code. It identifies a supplier's item across documents, and
                        ' Le_CSV_ProdForn builds the same key so its rows join to these lines.
                        varC170._CodigoFornecedorComposto = cFormat.Somente_Numero(varNFeVeltaTia.NFeEmitente.CNPJ) & "(#)" & varNFeVeltaTia.NFeProdutos(X).CodigoProduto
                        varC170.Quantidade = varNFeVeltaTia.NFeProdutos(X).Quantidade
                        varC170.Unidade = varNFeVeltaTia.NFeProdutos(X).Unidade
                        varC170.ValorTotal = varNFeVeltaTia.NFeProdutos(X).ValorTotal
                        varC170.ValorDesconto = varNFeVeltaTia.NFeProdutos(X).Desconto
                        varC170.ValorOutros = varNFeVeltaTia.NFeProdutos(X).OutrasDespesas
                        varC170.ValorFrete = varNFeVeltaTia.NFeProdutos(X).Frete

                        cC100Aux.ValorMercacorias += varNFeVeltaTia.NFeProdutos(X).ValorTotal * 1

                        ' And binds tighter than Or, so the test is Modelo "65" Or (Modelo "55"
                        ' And Emitente "0"). Those documents keep their own codes. Third-party
                        ' lines have their CST, CFOP and PIS/COFINS CST turned into entry-side
                        ' equivalents.
                        If cC100Aux.Modelo = "65" Or cC100Aux.Modelo = "55" And cC100Aux.Emitente = "0" Then
                            'CUPONS e EMISSAO PROPRIO DEVE REVISAR CFOP
                            varC170.CST = varNFeVeltaTia.NFeProdutos(X).CST
                            varC170.CFOP = varNFeVeltaTia.NFeProdutos(X).CFOP
                            varC170.CSTPIS = varNFeVeltaTia.NFeProdutos(X).CSTPIS
                            varC170.CSTCofins = varNFeVeltaTia.NFeProdutos(X).CSTCofins
                        Else
                            'NF-e DE TERCEIROS
                            varC170.CST = Converte_CSOSN_CST(varNFeVeltaTia.NFeProdutos(X).CST)
                            varC170.CFOP = Converte_CFOPs_CFOPe(varNFeVeltaTia.NFeProdutos(X).CFOP)
                            varC170.CSTPIS = Converte_CST_PIS_s_e(varNFeVeltaTia.NFeProdutos(X).CSTPIS)
                            varC170.CSTCofins = Converte_CST_PIS_s_e(varNFeVeltaTia.NFeProdutos(X).CSTCofins)
                        End If

                        'IcMS EMITIDO PROPRIO OU EMITIDO TERCEIROS
                        varC170.BaseCalculoNormal = varNFeVeltaTia.NFeProdutos(X).ICMS_Normal_BaseValor
                        varC170.AliquotaICMSNormal = varNFeVeltaTia.NFeProdutos(X).ICMS_Normal_Perc
                        varC170.ValorICMSNormal = varNFeVeltaTia.NFeProdutos(X).ICMS_Normal_ValorICMS
                        ' Third-party items whose CST ends in 10 lose their own ICMS here. It
                        ' comes off the document base, off the document ICMS and off the credit
                        ' or debit total that matches TipoES. The credit/debit step below then adds
                        ' the XML value back, because it reads NFeProdutos(X) rather than the zeroed
                        ' varC170 fields. With 18.00 of ICMS, that total nets to zero for either
                        ' TipoES. The
                        ' CST must not be empty, because Substring(1) throws on an empty string.
                        If varC170.CST.Substring(1) = "10" And cC100Aux.Emitente = "1" Then
                            cC100Aux.BaseCalculo -= varC170.BaseCalculoNormal
                            cC100Aux.ValorICMS -= varC170.ValorICMSNormal
                            If cC100Aux.TipoES = "0" Then varECreditoICMS -= varC170.ValorICMSNormal Else varEDebitoICMS -= varC170.ValorICMSNormal
                            varC170.BaseCalculoNormal = 0.0
                            varC170.AliquotaICMSNormal = 0.0
                            varC170.ValorICMSNormal = 0.0
                        End If
                        varC170.ValorICMSDesonerado = varNFeVeltaTia.NFeProdutos(X).ICMS_Desonerado
                        varC170.ValorICMSSTRetido = varNFeVeltaTia.NFeProdutos(X).ICMS_ST_ValorRetido

                        ' Every item's ICMS from the XML counts as credit when TipoES is "0" and
                        ' as debit otherwise, whatever the model.
                        If cC100Aux.TipoES = "0" Then
                            varECreditoICMS += varNFeVeltaTia.NFeProdutos(X).ICMS_Normal_ValorICMS * 1
                        Else
                            varEDebitoICMS += varNFeVeltaTia.NFeProdutos(X).ICMS_Normal_ValorICMS * 1
                        End If

                        varC170.BaseCalculoST = varNFeVeltaTia.NFeProdutos(X).ICMS_ST_BaseValor
                        varC170.AliquotaICMSST = varNFeVeltaTia.NFeProdutos(X).ICMS_ST_Perc
                        ' The item's ST value includes its FCP ST, in the same way as the
                        ' document-level ValorST.
                        varC170.ValorICMSST = varNFeVeltaTia.NFeProdutos(X).ICMS_ST_ValorICMS + varNFeVeltaTia.NFeProdutos(X).ICMS_FCPST * 1

                        'PIS
                        varC170.BasePIS = varNFeVeltaTia.NFeProdutos(X).BasePIS
                        varC170.AliquotaPIS = varNFeVeltaTia.NFeProdutos(X).AliquotaPIS
                        varC170.ValorPIS = varNFeVeltaTia.NFeProdutos(X).ValorPIS

                        'COFINS
                        varC170.BaseCofins = varNFeVeltaTia.NFeProdutos(X).BaseCofins
                        varC170.AliquotaCofins = varNFeVeltaTia.NFeProdutos(X).AliquotaCofins
                        varC170.ValorCofins = varNFeVeltaTia.NFeProdutos(X).ValorCofins
                        varC170.ValorIPI = varNFeVeltaTia.NFeProdutos(X).ValorIPI
                        '-----------------------------------------------------------
                        If cC170sped Is Nothing Then
                            cC170sped = New List(Of cC170)
                        End If
                        ' The line is stored before its mapping and product codes are filled. The
                        ' list holds the same object, so the assignments below still reach the
                        ' stored line.
                        cC170sped.Add(varC170)

                        ' Registers or fetches the mapping for this composite key. A mapping
                        ' loaded from CSV supplies the internal code. A new mapping derived from
                        ' XML carries the line's internal code, which is still empty at this
                        ' point.
                        varProdForn = AddProdForn(varC170)
                        varC170._CodigoInterno = varProdForn.CodigoInterno

                        '-----------------------------------------------------------
                        If cC100Aux.Modelo = "65" Or cC100Aux.Modelo = "55" And cC100Aux.Emitente = "0" And cC100Aux.Serie <> "890" Then
                            varC170._Uso0200 = False
                            If vGerarC180C185 = True And varC170.CST.Substring(1) = "60" Then
                                varC170._Uso0200 = True
                            End If
                        Else
                            varC170._Uso0200 = True
                        End If
                        ' Stores the SPD ID of the matched or new product. C170, C185, 0200 and
                        ' H010 fall back to this ID when no internal code exists.
                        varC170._CodigoSpdID = AddProdC170(varC170)

                        '07.Calcular C190
                        AddC190(varNFeVeltaTia.NFeIDE.ChaveDocumento, varC170)
                    Next

                    ' ST totals are collected per issuer UF once all items are read, and only for
                    ' entries.
                    AddE210(cC100Aux)
                Else
                    'ARQUIVO COM NOME DIFERENTE DOS ELETRONICOS
                    Continue For
                End If
            Else
                'ARQUIVO NAO SERVE PARA EXPORTACAO
                Continue For
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Maps a four-character Simples Nacional CSOSN from third-party documents to a three-character
    ''' CST. For example, "0201" becomes "010", whose Substring(1) is "10", which triggers the ICMS
    ''' removal in Le_XML_Path. Codes not listed, including normal CSTs such as "060", are returned
    ''' unchanged.
    ''' </summary>
    Private Function Converte_CSOSN_CST(varCSOSN As String) As String
        'SIMPLES NACIONAL
        '0101 Tributadas pelo Simples Nacional com permissão de crédito - Isenta
        '0102 Tributadas pelo Simples Nacional sem permissão de crédito - Isenta
        'LUCRO NORMAL
        '000
        If varCSOSN = "0101" Then Return "000"
        If varCSOSN = "0102" Then Return "000"
        If varCSOSN = "0103" Then Return "000"
        If varCSOSN = "0201" Then Return "010"
        If varCSOSN = "0202" Then Return "060"
        If varCSOSN = "0203" Then Return "060"
        If varCSOSN = "0400" Then Return "040"
        If varCSOSN = "0500" Then Return "060"
        Return varCSOSN
    End Function

    ''' <summary>
    ''' Turns an issuer's output CFOP into the matching entry CFOP for third-party documents. A
    ''' numeric code whose first character, as taken by LeftPN, is below 4 is already an entry code
    ''' and is returned as is. Otherwise each If may overwrite the result, and the one equal code
    ''' wins: "5102" gives "1102" and "6403" gives "2403". Unlisted codes such as "5656" pass
    ''' through unchanged.
    ''' </summary>
    Private Function Converte_CFOPs_CFOPe(varCFOPs As String) As String
        Dim varRetornar As String = varCFOPs

        If IsNumeric(varCFOPs) = True Then
            If LeftPN(varCFOPs, 1) * 1 < 4 Then
                varRetornar = varCFOPs
                Return varRetornar
            End If
        End If

        '-------VENDAS NO MERCADO INTERNO-----
        'e OUTRAS SAÍDAS NÃO ESPECIFICADAS
        If varCFOPs = "5101" Then varRetornar = "1102" 'Venda de mercadoria adquirida ou recebida de terceiros
        If varCFOPs = "5102" Then varRetornar = "1102" 'Venda de mercadoria adquirida ou recebida de terceiros
        If varCFOPs = "5103" Then varRetornar = "1102" 'Venda de mercadoria adquirida ou recebida de terceiros
        If varCFOPs = "5104" Then varRetornar = "1102" 'Venda de mercadoria adquirida ou recebida de terceiros
        If varCFOPs = "5105" Then varRetornar = "1102" 'Venda de mercadoria adquirida ou recebida de terceiros
        If varCFOPs = "5152" Then varRetornar = "1152" 'Transferência para comercialização

        If varCFOPs = "5401" Then varRetornar = "1403"
        If varCFOPs = "5403" Then varRetornar = "1403"
        If varCFOPs = "5405" Then varRetornar = "1403"
        If varCFOPs = "5411" Then varRetornar = "1403"

        If varCFOPs = "5551" Then varRetornar = "1102"

        If varCFOPs = "5910" Then varRetornar = "1910"
        If varCFOPs = "5916" Then varRetornar = "1916"
        If varCFOPs = "5929" Then varRetornar = "1949"
        If varCFOPs = "5949" Then varRetornar = "1949"

        '-------VENDAS NO MERCADO EXTERNO
        If varCFOPs = "6101" Then varRetornar = "2102" 'Venda de mercadoria adquirida ou recebida de terceiros
        If varCFOPs = "6102" Then varRetornar = "2102" 'Venda de mercadoria adquirida ou recebida de terceiros
        If varCFOPs = "6105" Then varRetornar = "2102" 'Venda de mercadoria adquirida ou recebida de terceiros
        If varCFOPs = "6106" Then varRetornar = "2102" 'Venda de mercadoria adquirida ou recebida de terceiros

        If varCFOPs = "6401" Then varRetornar = "2403"
        If varCFOPs = "6402" Then varRetornar = "2403"
        If varCFOPs = "6403" Then varRetornar = "2403"
        If varCFOPs = "6404" Then varRetornar = "2403"

        If varCFOPs = "6910" Then varRetornar = "2910"
        If varCFOPs = "6911" Then varRetornar = "2403"
        If varCFOPs = "6916" Then varRetornar = "2916"

        If varCFOPs = "6949" Then varRetornar = "2949"

        Return varRetornar
    End Function

    ''' <summary>
    ''' Maps an output-side PIS/COFINS CST to its entry-side code, for example "01" to "50" and "07"
    ''' to "71"; an empty code becomes "73". Any other unlisted code gives an empty string, which
    ''' beeps and is written empty into C170. The result is typed Object but always holds a String.
    ''' </summary>
    Private Function Converte_CST_PIS_s_e(varCSTPIS As String) As Object
        Dim varRetornar As Object = ""

        If varCSTPIS = "" Then 'Sem CST
            varRetornar = "73"
        End If
        If varCSTPIS = "01" Then
            varRetornar = "50"
        End If
        If varCSTPIS = "02" Then
            varRetornar = "50"
        End If
        If varCSTPIS = "03" Then
            varRetornar = "50"
        End If
        If varCSTPIS = "04" Then
            varRetornar = "73"
        End If
        If varCSTPIS = "05" Then
            varRetornar = "73"
        End If
        If varCSTPIS = "06" Then
            varRetornar = "73"
        End If
        If varCSTPIS = "07" Then
            varRetornar = "71"
        End If
        If varCSTPIS = "08" Then
            varRetornar = "74"
        End If
        If varCSTPIS = "09" Then
            varRetornar = "73"
        End If
        If varCSTPIS = "49" Then 'Outras Entradas
            varRetornar = "99"
        End If
        If varCSTPIS = "99" Then 'Outras Saídas
            varRetornar = "99"
        End If
        If varCSTPIS = "50" Then
            varRetornar = "50"
        End If
        If varCSTPIS = "73" Then
            varRetornar = "73"
        End If
        If varRetornar = "" Then Beep()
        Return varRetornar
    End Function

    ''' <summary>
    ''' Soma o ICMS ST dos documentos de entrada (TipoES "0") no E210 da UF do emitente, um E200/E210
    ''' por UF; Grava_E escreve a soma como crédito do período e saldo a transportar.
    ''' </summary>
    Private Sub AddE210(varC100 As cC100)
        ' Outputs and documents with no ST are ignored. Example: two entries from the same UF with
        ' ST 10.00 and 5.50 leave one E210 with SaldoST 15.50. An entry from a second UF adds a
        ' second E200/E210 pair.
        If varC100.TipoES <> "0" Or varC100.ValorST <= 0 Then Exit Sub
        For Each varE210 As cE210 In cE210sped
            If varE210.SiglaUF = varC100._UFEmitente Then
                varE210.SaldoST += varC100.ValorST
                Exit Sub
            End If
        Next
        cE210sped.Add(New cE210 With {.SiglaUF = varC100._UFEmitente, .SaldoST = varC100.ValorST})
    End Sub

    ''' <summary>
    ''' Folds an item into its document's C190 summary, keyed by CST, CFOP and aliquota. The search
    ''' starts at cC190RowIni, so identical keys in different documents stay separate. Desoneration
    ''' is cleared on the item first, so its term in ValorOperacao is always zero.
    ''' </summary>
    Private Sub AddC190(varId As String, varC170 As cC170)
        varC170.ValorICMSDesonerado = 0.0
        Dim varC190 As cC190
        For X = cC190RowIni To cC190sped.Count - 1
            varC190 = cC190sped(X)
            If varC190.CST = varC170.CST And varC190.CFOP = varC170.CFOP And varC190.AliquotaICMS = varC170.AliquotaICMSNormal Then
                ' Example: total 100, ST 10, IPI 5, discount 2, other 1 and freight 3 give an
                ' operation value of 117.
                varC190.ValorOperacao += varC170.ValorTotal * 1 + varC170.ValorICMSST * 1 - varC170.ValorICMSDesonerado * 1 + varC170.ValorIPI * 1 - varC170.ValorDesconto * 1 + varC170.ValorOutros * 1 + varC170.ValorFrete * 1
                varC190.BaseCalculoNormal += varC170.BaseCalculoNormal * 1
                varC190.ValorICMSNormal += varC170.ValorICMSNormal * 1
                varC190.BaseCalculoST += varC170.BaseCalculoST * 1
                varC190.ValorICMSST += varC170.ValorICMSST * 1
                varC190.ValorIPI += varC170.ValorIPI * 1
                ' For CSTs ending in 20 or 70, the untaxed value is recomputed from the running
                ' totals. An operation value of 117 against a base of 80 gives 37. When the base
                ' is at or above the operation value, the previous figure is kept.
                If varC190.CST.Substring(1) = "20" Or varC190.CST.Substring(1) = "70" Then
                    If varC190.ValorOperacao > varC190.BaseCalculoNormal Then
                        varC190.ValorNaoTributado = varC190.ValorOperacao - varC190.BaseCalculoNormal
                    End If
                End If
                Exit Sub
            End If
        Next
        ' No row matched, so a new row starts from this item's values, with the same untaxed-value
        ' rule.
        varC190 = New cC190
        varC190._Id = varId
        varC190.CST = varC170.CST
        varC190.CFOP = varC170.CFOP
        varC190.AliquotaICMS = varC170.AliquotaICMSNormal
        varC190.ValorOperacao = varC170.ValorTotal * 1 + varC170.ValorICMSST * 1 - varC170.ValorICMSDesonerado * 1 + varC170.ValorIPI * 1 - varC170.ValorDesconto * 1 + varC170.ValorOutros * 1 + varC170.ValorFrete * 1
        varC190.BaseCalculoNormal = varC170.BaseCalculoNormal
        varC190.ValorICMSNormal = varC170.ValorICMSNormal
        varC190.BaseCalculoST = varC170.BaseCalculoST
        varC190.ValorICMSST = varC170.ValorICMSST
        varC190.ValorIPI = varC170.ValorIPI
        If varC190.CST.Substring(1) = "20" Or varC190.CST.Substring(1) = "70" Then
            If varC190.ValorOperacao > varC190.BaseCalculoNormal Then
                varC190.ValorNaoTributado = varC190.ValorOperacao - varC190.BaseCalculoNormal
            End If
        End If
        cC190sped.Add(varC190)
    End Sub

    ''' <summary>
    ''' Loads products from a CSV with the fields code; barcode; description; unit; NCM; item type;
    ''' CST; aliquota; stock; cost. A line with fewer than ten fields makes Dados(n) throw. A bad
    ''' item type becomes "00" with a warning, and a non-numeric aliquota, stock or cost becomes
    ''' zero. The method returns False when any CST is not three numeric characters, but that row is
    ''' still loaded.
    ''' </summary>
    Public Function Le_CSV_Produtos(vArquivo As String) As Boolean
        Dim varValidado As Boolean = True
        ' Clearing first restarts SPD numbering at 1, which the counter below depends on. Calling
        ' this after Le_XML_Path drops the products imported from XML.
        cProdutos.Clear()
        Dim Lines = File.ReadAllLines(vArquivo)
        ' Expected SPD number of the next new product, compared through cFormat.Somente_Numero.
        ' Example: lines A, A, B give SPD.ID-1, and the counter moves to 2. The repeated A returns
        ' SPD.ID-1 again, which differs from 2, so a warning is logged and the counter stays at 2.
        ' B then gets SPD.ID-2, which matches.
        Dim varCodigoSpdIDCorreto As Integer = 1
        For Each line In Lines
            Dim Dados = line.Split(";")
            Dim varProduto As New cProduto
            varProduto.CodigoInterno = Dados(0)
            varProduto.CodigoBarras = Dados(1)
            varProduto.Descricao = Dados(2)
            varProduto.Unidade = Dados(3)
            varProduto.NCM = Dados(4)
            varProduto.TipoItem = Dados(5)
            If Not IsNumeric(varProduto.TipoItem) Or Not varProduto.TipoItem.ToString.Length = 2 Then
                cAvisosErros.Add("Aviso : Tipo Item desconhecido - " & vArquivo & " " & varProduto.CodigoInterno & " - " & varProduto.Descricao)
                cAvisosErros.Add("              -> Tipo Item suportados numéricos (00, 01, 02, 04, 05, 06, 07)" & vArquivo & " " & varProduto.CodigoInterno & " - " & varProduto.Descricao)
                varProduto.TipoItem = "00"
            End If
            varProduto.CST = Dados(6)
            If Not IsNumeric(varProduto.CST) Or Not varProduto.CST.ToString.Length = 3 Then
                cAvisosErros.Add("Erro : CST desconhecida - " & vArquivo & " " & varProduto.CodigoInterno & " - " & varProduto.Descricao)
                cAvisosErros.Add("              -> CST's suportadas (000, 010, 020, 040, 041, 051, 060, 070)" & vArquivo & " " & varProduto.CodigoInterno & " - " & varProduto.Descricao)
                varValidado = False
            End If
            If IsNumeric(Dados(7)) Then
                varProduto.AliquotaICMS = Dados(7)
            Else
                varProduto.AliquotaICMS = 0.0
            End If
            If IsNumeric(Dados(8)) Then
                varProduto.Estoque = Dados(8)
            Else
                varProduto.Estoque = 0.0
            End If
            If IsNumeric(Dados(9)) Then
                varProduto.Custo = Dados(9)
            Else
                varProduto.Custo = 0.0
            End If
            Dim varXaux As String = AddProduto(varProduto)
            If cFormat.Somente_Numero(varXaux) <> varCodigoSpdIDCorreto Then
                cAvisosErros.Add("Aviso : Produto não importado corretamente - " & vArquivo & " " & varProduto.CodigoInterno & " - " & varProduto.Descricao)
                If cFormat.Somente_Numero(varXaux) * 1 > varCodigoSpdIDCorreto Then
                    varCodigoSpdIDCorreto = varXaux
                End If
            Else
                varCodigoSpdIDCorreto += 1
            End If
        Next
        Return varValidado
    End Function
    ''' <summary>
    ''' Loads supplier mappings with the fields internal code; barcode; supplier CNPJ; supplier
    ''' product code; multiplier. A row whose CNPJ fails cFormat.Confere_CPF_CNPJ, or that has
    ''' neither internal code nor barcode, is logged and skipped. A missing or non-numeric
    ''' multiplier is caught and leaves the default 1.0, so rows need only four fields. A composite
    ''' key already present keeps its first mapping.
    ''' </summary>
    Public Function Le_CSV_ProdForn(vArquivo As String) As Boolean
        Dim Lines = File.ReadAllLines(vArquivo)
        For Each line In Lines
            Dim Dados = line.Split(";")
            Dim vcProdForn As New cProdForn

            vcProdForn.CodigoInterno = Dados(0)
            vcProdForn.CodigoBarras = Dados(1)
            vcProdForn.CNPJ = cFormat.Somente_Numero(Dados(2))
            If cFormat.Confere_CPF_CNPJ(vcProdForn.CNPJ) = False Then
                cAvisosErros.Add("Erro : CNPJ inválido Prod x forn : " & line)
                Continue For
            End If
            vcProdForn.CodigoProdutoFornecedor = Dados(3)
            Try
                vcProdForn.Multiplicador = Dados(4)
            Catch ex As Exception

            End Try
            vcProdForn.CodigoFornecedorComposto = vcProdForn.CNPJ & "(#)" & vcProdForn.CodigoProdutoFornecedor
            If Trim(vcProdForn.CodigoInterno) <> "" Or Trim(vcProdForn.CodigoBarras) <> "" Then
                AddProdForn(vcProdForn)
            Else
                cAvisosErros.Add("Aviso : Relacionamento  Prod x forn : " & line)
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Loads the access-key filter from the first field of each line, without trimming or removing
    ''' duplicates. A non-empty list makes Le_XML_Path import only the files whose key matches.
    ''' </summary>
    Public Function Le_CSV_Chaves(vArquivo As String) As Boolean
        Dim Lines = File.ReadAllLines(vArquivo)
        For Each line In Lines
            Dim Dados = line.Split(";")
            Dim varchave As New cChave
            varchave.Chave = Dados(0)
            cChavesped.Add(varchave)
        Next
        Return True
    End Function
    Public Function GeraEstoqueCSV(vArquivo As String) As Boolean
        Return True
    End Function

#End Region

#Region "GERACAO SPED"

    ''' <summary>
    ''' Rebuilds the 0190 unit list from the products flagged _Uso, keeping each unit once in
    ''' first-seen order. Units are compared after upper-casing, so "un" and "UN" give a single
    ''' entry.
    ''' </summary>
    Private Sub Pesquisa_0190()
        Dim varCUnidade As cUnidade
        Me.cUnidades.Clear()
        varT0190 = 0
        For X = 0 To cProdutos.Count - 1
            If cProdutos(X)._Uso = True Then
                varCUnidade = New cUnidade
                varCUnidade._Uso = True
                varCUnidade.Unidade = cProdutos(X).Unidade.ToUpper
                Dim varExiste As Boolean = False
                For Z = 0 To cUnidades.Count - 1
                    If cUnidades(Z).Unidade = varCUnidade.Unidade Then
                        varExiste = True
                        Exit For
                    End If
                Next
                If varExiste = False Then
                    cUnidades.Add(varCUnidade)
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Flags every product with positive stock and positive cost as used. That brings it into 0200
    ''' and lets Grava_H list it in H010 and H020.
    ''' </summary>
    Private Sub Pesquisa_H()
        For X = 0 To cProdutos.Count - 1
            If cProdutos(X).Estoque > 0.0 And cProdutos(X).Custo > 0.0 Then
                cProdutos(X)._Uso = True
            End If
        Next
        Return
    End Sub

    ''' <summary>
    ''' Resolves each mapping to a product, first by internal code, barcode and composite key, then
    ''' retrying with the supplier's product code as the internal code. On a hit it copies the SPD
    ''' ID, fills a blank internal code and records the product's unit as the destination. It
    ''' converts the matching C170 lines when the supplier's unit differs. A mapping with no product
    ''' only beeps, and its SPD ID and destination unit stay empty.
    ''' </summary>
    Private Sub Pesquisa_ProdForn()
        For X = 0 To ProdFornList.Count - 1
            Dim varProduto As cProduto
            varProduto = GetProduto(ProdFornList(X).CodigoInterno, ProdFornList(X).CodigoBarras, ProdFornList(X).CodigoFornecedorComposto)
            If IsNothing(varProduto) = False Then
                ProdFornList(X).CodigoSpdID = varProduto.CodigoSpdID
                If ProdFornList(X).CodigoInterno = "" Then ProdFornList(X).CodigoInterno = varProduto.CodigoInterno
                ProdFornList(X).UnidadeDestino = varProduto.Unidade
                If ProdFornList(X).UnidadeOrigem <> varProduto.Unidade Then
                    Atualiza_C170(ProdFornList(X))
                End If
            Else

                varProduto = GetProduto(ProdFornList(X).CodigoProdutoFornecedor, ProdFornList(X).CodigoBarras, ProdFornList(X).CodigoFornecedorComposto)
                If IsNothing(varProduto) = False Then
                    ProdFornList(X).CodigoSpdID = varProduto.CodigoSpdID
                    If ProdFornList(X).CodigoInterno = "" Then ProdFornList(X).CodigoInterno = varProduto.CodigoInterno
                    ProdFornList(X).UnidadeDestino = varProduto.Unidade
                    If ProdFornList(X).UnidadeOrigem <> varProduto.Unidade Then
                        Atualiza_C170(ProdFornList(X))
                    End If
                Else
                    Beep()
                    'aviso de produto nao encontrado
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Every C170 line with this SPD ID and this mapping's composite key is converted. For example,
    ''' 3 boxes with multiplier 12 become 36 of the destination unit.
    ''' </summary>
    Private Sub Atualiza_C170(vcProdForn As cProdForn)
        For X = 0 To cC170sped.Count - 1
            ' Matching the composite key as well leaves out lines of the same product bought from
            ' other suppliers, whose units may differ. Converted lines now carry the destination
            ' unit, so Grava_C170 sees equal units and does not multiply them again.
            If cC170sped(X)._CodigoSpdID = vcProdForn.CodigoSpdID And cC170sped(X)._CodigoFornecedorComposto = vcProdForn.CodigoFornecedorComposto Then
                cC170sped(X).Unidade = vcProdForn.UnidadeDestino
                cC170sped(X).Quantidade = cC170sped(X).Quantidade * vcProdForn.Multiplicador

            End If
        Next
    End Sub

    ''' <summary>
    ''' Fills a PDF inventory template with every product in list order: NCM, description, unit,
    ''' stock, cost, and cost times stock. Continuation pages are cloned from the template and the
    ''' result is saved as a -tmp.pdf copy. That copy is reopened with _ModoDesign off and written
    ''' on before it is saved over vArquivo. Each page holds 50 rows, with its total at the foot and
    ''' the total of earlier pages at the top of each continuation page.
    ''' </summary>
    Public Sub GeraPDFInventario(vArquivo As String)
        Dim varPagina As Integer = 3
        Dim varTotalPaginas As Integer = 1
        Dim varLinhaAtual As Integer = 0
        Dim varLinhas1 As Integer = 50
        Dim varLinhas2 As Integer = 50
        Dim varProdutoIni As Integer = 0
        Dim varFontSize As Integer = 10
        Dim varFonte As New PdfSharp.Drawing.XFont("", 10)
        Dim varPDF As New Veltatia_PDF

        varPDF.PDFLoad(vArquivo)
        varPDF.DocTitulo = "www.inventario.example"
        '01.Definir Linhas por pagina e Quantidade de Paginas
        Dim varLinhasTotal As Integer = 0
        ' For example, 120 products give 120 - 50 = 70, then 20, then -30, so 3 pages.
        varLinhasTotal = cProdutos.Count
        varLinhasTotal -= varLinhas1
        Do While varLinhasTotal > 0
            varTotalPaginas += 1
            varLinhasTotal -= varLinhas2
        Loop
        ' Pages(3), the template's continuation page, is cloned once for each page beyond the
        ' second. With a single page, the last template page is removed instead.
        If varTotalPaginas > 1 Then
            For X = 1 To varTotalPaginas - 2
                varPDF.varDocument.Pages.Add(varPDF.varDocument.Pages(3).Clone)
            Next
        Else
            varPDF.varDocument.Pages.RemoveAt(varPDF.varDocument.Pages.Count - 1)
        End If
        varPDF.PDFSave(vArquivo.ToLower.Replace(".pdf", "-tmp.pdf"))
        varPDF = New Veltatia_PDF
        varPDF.PDFLoad(vArquivo.ToLower.Replace(".pdf", "-tmp.pdf"))
        varPDF._ModoDesign = False
        '02.Carregar Cabeçalhos = 50
        '03.Carregar Rodapes = 756
        '04.Dispor Linhas por pagina

        Dim varTotalPrecendente As Double = 0.0
        ' Each pass prints one page's header and rows. A page break leaves the For through
        ' Continue Do, and the next pass resumes at varProdutoIni, which counts the products
        ' already printed.
        Do While True
            Dim StartLinha As Integer = 0
            Dim varY As Integer = 80
            Dim DeslocaLateralColuna As Integer = 14
            ' varPagina starts at 3, so the first pass draws on page index 2 and prints 2 as the
            ' page number. From the next page on, the total carried from earlier pages is printed
            ' near the top.
            varPDF.PDFSetPage(varPagina - 1)
            If varPagina > 3 Then
                varPDF._PosTop = 135
                varPDF.PDFText._Width = 54
                varPDF.PDFText._Left = 329
                varPDF.PDFText._FontSize = varFontSize
                varPDF.PDFText._Alignment = PdfSharp.Drawing.Layout.XParagraphAlignment.Right
                varPDF.Imprime_Texto(FormatMoeda(varTotalPrecendente))
            End If
            varPDF._PosTop = varY
            varPDF.PDFText._Width = 260
            varPDF.PDFText._Left = 115
            varPDF.PDFText._FontSize = varFontSize
            varPDF.PDFText._Alignment = PdfSharp.Drawing.Layout.XParagraphAlignment.Left
            varPDF.Imprime_Texto(vEmitente.RazaoSocial)

            varPDF._PosTop = varY - 1
            varPDF.PDFText._Width = 75
            varPDF.PDFText._Left = 486
            varPDF.PDFText._Alignment = PdfSharp.Drawing.Layout.XParagraphAlignment.Left
            Dim varTxtDiaMesAno As String = ""
            ' Finds the last day of the reference month by trying days 28 to 40 until IsDate
            ' fails. In a 30-day month, days 28 to 30 pass and 31 stops the loop. The text relies
            ' on the culture reading the day first.
            For varDia = 28 To 40
                If IsDate(varDia & "/" & vDataReferencia.Month & "/" & vDataReferencia.Year) Then
                    varTxtDiaMesAno = varDia & "/" & Format(vDataReferencia.Month, "00") & "/" & vDataReferencia.Year
                Else
                    Exit For
                End If
            Next
            varPDF.Imprime_Texto(varTxtDiaMesAno)
            varY += 18
            varPDF._PosTop = varY
            varPDF.PDFText._Width = 120
            varPDF.PDFText._Left = 82
            varPDF.PDFText._Alignment = PdfSharp.Drawing.Layout.XParagraphAlignment.Left
            varPDF.Imprime_Texto(vEmitente.CNPJ)

            varPDF._PosTop = varY - 2
            varPDF.PDFText._Width = 130
            varPDF.PDFText._Left = 304
            varPDF.PDFText._Alignment = PdfSharp.Drawing.Layout.XParagraphAlignment.Left
            varPDF.Imprime_Texto(vEmitente.InscricaoEstadual)

            varPDF._PosTop = varY - 2
            varPDF.PDFText._Width = 75
            varPDF.PDFText._Left = 487
            varPDF.PDFText._Alignment = PdfSharp.Drawing.Layout.XParagraphAlignment.Left
            varPDF.Imprime_Texto(varPagina - 1)

            varY = 178
            varLinhaAtual = 1
            Dim varTotalPag As Double = 0.0
            For X = varProdutoIni To cProdutos.Count - 1
                'Gerar Linha
                Dim varLinhas As Integer = 1
                varProdutoIni += 1
                DeslocaLateralColuna = 38
                varPDF._PosTop = varY
                varPDF.PDFText._Width = 90
                varPDF.PDFText._Left = DeslocaLateralColuna
                varPDF.PDFText._FontSize = varFontSize
                varPDF.PDFText._Alignment = PdfSharp.Drawing.Layout.XParagraphAlignment.Center
                varPDF.Imprime_Texto(cProdutos(X).NCM)
                DeslocaLateralColuna += 98
                varPDF._PosTop = varY
                varPDF.PDFText._Width = 162
                varPDF.PDFText._Left = DeslocaLateralColuna
                varPDF.PDFText._FontSize = varFontSize
                varPDF.PDFText._Alignment = PdfSharp.Drawing.Layout.XParagraphAlignment.Left
                varPDF.Imprime_Texto(cProdutos(X).Descricao)
                DeslocaLateralColuna += 168
                varPDF._PosTop = varY
                varPDF.PDFText._Width = 40
                varPDF.PDFText._Left = DeslocaLateralColuna
                varPDF.PDFText._FontSize = varFontSize
                varPDF.PDFText._Alignment = PdfSharp.Drawing.Layout.XParagraphAlignment.Center
                varPDF.Imprime_Texto(cProdutos(X).Unidade)
                DeslocaLateralColuna += 46
                varPDF._PosTop = varY
                varPDF.PDFText._Width = 52
                varPDF.PDFText._Left = DeslocaLateralColuna
                varPDF.PDFText._FontSize = varFontSize
                varPDF.PDFText._Alignment = PdfSharp.Drawing.Layout.XParagraphAlignment.Right
                varPDF.Imprime_Texto(cProdutos(X).Estoque)
                DeslocaLateralColuna += 63
                varPDF._PosTop = varY
                varPDF.PDFText._Width = 60
                varPDF.PDFText._Left = DeslocaLateralColuna
                varPDF.PDFText._FontSize = varFontSize
                varPDF.PDFText._Alignment = PdfSharp.Drawing.Layout.XParagraphAlignment.Right
                varPDF.Imprime_Texto(FormatMoeda(cProdutos(X).Custo))
                DeslocaLateralColuna += 76
                varPDF._PosTop = varY
                varPDF.PDFText._Width = 64
                varPDF.PDFText._Left = DeslocaLateralColuna
                varPDF.PDFText._FontSize = varFontSize
                varPDF.PDFText._Alignment = PdfSharp.Drawing.Layout.XParagraphAlignment.Right
                Dim varTotal As Double = 0.0
                ' The row value multiplies the cost after FormatMoeda, and the page total adds the
                ' formatted row value. Totals are therefore sums of the figures as printed.
                varTotal = FormatMoeda(cProdutos(X).Custo) * cProdutos(X).Estoque
                varPDF.Imprime_Texto(FormatMoeda(varTotal))

                varTotalPag += FormatMoeda(varTotal)
                ' Rows advance by the font height, and varLinhas stays 1, so each product takes
                ' one line.
                varY += varFonte.Height * varLinhas

                varLinhaAtual += 1 * varLinhas
                ' varLinhaAtual starts at 1 and grows by one per row, so the 50th row makes it 51
                ' and triggers the break. No break follows the last product, and the For then ends
                ' in Exit Do.
                If varPagina = 3 Then
                    If varLinhaAtual > varLinhas1 And X <> cProdutos.Count - 1 Then
                        'SALTAR PAGINA
                        varPagina += 1
                        ' Before moving to the next page, the page total is printed at y 792 and
                        ' added to the carried total.
                        varPDF._PosTop = 792
                        varPDF.PDFText._Width = 54
                        varPDF.PDFText._Left = 346
                        varPDF.PDFText._FontSize = varFontSize
                        varPDF.PDFText._Alignment = PdfSharp.Drawing.Layout.XParagraphAlignment.Right
                        varPDF.Imprime_Texto(FormatMoeda(varTotalPag))
                        varTotalPrecendente += varTotalPag
                        Continue Do
                    End If
                Else
                    If varLinhaAtual > varLinhas2 And X <> cProdutos.Count - 1 Then
                        'SALTAR PAGINA
                        varPagina += 1
                        varPDF._PosTop = 792
                        varPDF.PDFText._Width = 54
                        varPDF.PDFText._Left = 346
                        varPDF.PDFText._FontSize = varFontSize
                        varPDF.PDFText._Alignment = PdfSharp.Drawing.Layout.XParagraphAlignment.Right
                        varPDF.Imprime_Texto(FormatMoeda(varTotalPag))
                        varTotalPrecendente += varTotalPag
                        Continue Do
                    End If
                End If
            Next
            Exit Do
        Loop

        varPDF.PDFSave(vArquivo)
    End Sub

#End Region

#Region "GERACAO SPED"

    ''' <summary>
    ''' Order matters. Pesquisa_ProdForn fills SPD IDs and destination units before Exporta_ProdForn
    ''' writes them and before any C170 line is written. Pesquisa_H marks stocked products as used
    ''' before Pesquisa_0190 collects units, so their units reach 0190. Output file names are
    ''' derived by replacing ".TXT" in vArquivo, in any letter case.
    ''' </summary>
    Public Function GeraSPED(vArquivo As String) As Boolean
        'Pesquisar
        'UNIDADE DIFERENTE
        Pesquisa_ProdForn()
        ' Runs right after Pesquisa_ProdForn, so the file shows the resolved SPD IDs and
        ' destination units. This file and the -LOG and -0200 files are named by replacing ".TXT"
        ' in any letter case, so vArquivo must contain that text for them to be separate files.
        Exporta_ProdForn(vArquivo)

        'Itens H010 CONTABIL
        Pesquisa_H
        'Unidades utilizadas em 0190
        Pesquisa_0190()

        ' The main file is created only now. Every Grava_ below appends through varArqTXT in block
        ' order. The count lines inside a block depend on counters updated earlier in the run.
        varArqTXT = File.CreateText(vArquivo)

        Grava_0000_PVA()
        Grava_0150()
        Grava_0190()
        Grava_0200()
        Grava_BCDEG()
        Grava_H()
        Grava_K()
        Grava_1000()

        varArqTXT.Flush()
        varArqTXT.Close()
        ' After closing, Corrige_9999 recounts the file's lines and rewrites the final 9999 record
        ' with that number.
        Corrige_9999(vArquivo)
        Grava_Avisos(vArquivo)
        Exporta_0200(vArquivo)
        Return True
    End Function

    ''' <summary>
    ''' Rereads the file, drops its last line, and writes a new 9999 line whose count is the number
    ''' of lines read. That count includes the line being replaced, so it equals the file's line
    ''' count. It exits early when the last line already equals the expected text, and the rewrite
    ''' uses CRLF line endings.
    ''' </summary>
    Private Sub Corrige_9999(vArquivo As String)
        Dim Lines = File.ReadAllLines(vArquivo)
        Dim varTotalLinha As Integer = Lines.Count

        If Lines(Lines.Count - 1) = "|9999|" & varTotalLinha & "|" & vbCrLf Then Exit Sub

        Dim varArqTXT As StreamWriter = File.CreateText(vArquivo)
        For X = 0 To Lines.Count - 2
            varArqTXT.Write(Lines(X) & vbCrLf)
        Next

        varArqTXT.Write("|9999|" & varTotalLinha & "|" & vbCrLf)

        varArqTXT.Flush()
        varArqTXT.Close()
    End Sub

    ''' <summary>
    ''' Writes the four opening records. The period runs from day 01 to the last valid day of the
    ''' reference month, found by trying days 28 to 40, and both dates are ddMMyyyy. The layout
    ''' version code depends on the reference year and defaults to 013. The UF is fixed as RS, and
    ''' 0005 and 0100 carry fixed text.
    ''' </summary>
    Private Sub Grava_0000_PVA()
        Dim varDataInicial As String = ""
        Dim varDataFinal As String = ""

        varDataInicial = "01" & Format(vDataReferencia.Month, "00") & vDataReferencia.Year
        For X = 28 To 40
            If IsDate(X & "/" & vDataReferencia.Month & "/" & vDataReferencia.Year) Then
                varDataFinal = X & Format(vDataReferencia.Month, "00") & vDataReferencia.Year
            Else
                Exit For
            End If
        Next
        Dim varVersaoLA As String = "013"
        If vDataReferencia.Year = 2020 Then varVersaoLA = "014"
        If vDataReferencia.Year = 2021 Then varVersaoLA = "015"
        varArqTXT.WriteLine("|0000|" & varVersaoLA & "|0|" & varDataInicial & "|" & varDataFinal & "|" & vEmitente.RazaoSocial & "|" & cFormat.Somente_Numero(vEmitente.CNPJ) & "||RS|" & cFormat.Somente_Numero(vEmitente.InscricaoEstadual) & "|" & vEmitente.CodigoMunicipio & "|||A|1|")
        varArqTXT.WriteLine("|0001|0|")
        varArqTXT.WriteLine("|0005|" & vEmitente.RazaoSocial & "|99999999|-rua-|||-bairro-|0000000000|0000000000||")
        varArqTXT.WriteLine("|0100|Nome do Contador|12345678909|9SP999999/9-9||99999999|endereco|99||Bairro|9999999999|9999999999|contador@empresa.com.br|9999999|")
        varT0999 += 4
    End Sub

    ''' <summary>
    ''' Writes one 0150 per participant flagged _Uso. Two empty fields follow the CNPJ and one
    ''' follows the municipality code, which keeps the address fields in their positions.
    ''' </summary>
    Private Sub Grava_0150()
        For X = 0 To cParticipantes.Count - 1
            If cParticipantes(X)._Uso = False Then Continue For
            varLinha = "|0150|"
            varLinha &= cParticipantes(X).CodigoParticipante & "|"
            varLinha &= cParticipantes(X).Nome & "|"
            varLinha &= cParticipantes(X).CodigoPais & "|"
            varLinha &= cParticipantes(X).CNPJ & "|"
            varLinha &= "||"
            varLinha &= cParticipantes(X).CodigoMunicipio & "|"

            varLinha &= "|"
            varLinha &= cParticipantes(X).Logradouro & "|"
            varLinha &= cParticipantes(X).Numero & "|"
            varLinha &= cParticipantes(X).Complemento & "|"
            varLinha &= cParticipantes(X).Bairro & "|"
            varArqTXT.Write(varLinha & vbCrLf)
            varT0999 += 1
            varT0150 += 1
        Next
    End Sub

    ''' <summary>
    ''' Writes each collected unit as both code and description. Pipes become slashes so a unit
    ''' cannot split the record. Pesquisa_0190 has already upper-cased the list and removed
    ''' duplicates.
    ''' </summary>
    Private Sub Grava_0190()
        For X = 0 To cUnidades.Count - 1
            If cUnidades(X)._Uso = False Then Continue For
            varLinha = "|0190|"
            varLinha &= cUnidades(X).Unidade.Replace("|", "/") & "|"
            varLinha &= cUnidades(X).Unidade.Replace("|", "/") & "|"
            varArqTXT.Write(varLinha & vbCrLf)
            varT0999 += 1
            varT0190 += 1
        Next
    End Sub

    ''' <summary>
    ''' Writes 0200 for products flagged _Uso, keyed by internal code or, when that is blank, by SPD
    ''' ID. C170, C185 and H010 choose their key the same way, which keeps the records linked. Item
    ''' type is fixed at 00, and the NCM is written as digits, followed later by its first two
    ''' characters. The aliquota appears only when C180/C185 output is on and the product has one.
    ''' </summary>
    Private Sub Grava_0200()
        Dim varNCM As String
        Dim varAliq As String

        For X = 0 To cProdutos.Count - 1
            If cProdutos(X)._Uso = False Then Continue For
            varLinha = "|0200|"
            If cProdutos(X).CodigoInterno <> "" Then
                varLinha &= cProdutos(X).CodigoInterno & "|"
            Else
                varLinha &= cProdutos(X).CodigoSpdID & "|"
            End If

            varLinha &= Trim(ASCII_Puro(cProdutos(X).Descricao.Replace("|", "/"))) & "|"
            varLinha &= "||"
            varLinha &= cProdutos(X).Unidade
            varLinha &= "|00|"
            varLinha &= cFormat.Somente_Numero(cProdutos(X).NCM)
            varNCM = LeftPN(cProdutos(X).NCM, 2)
            varAliq = ""
            If vGerarC180C185 = True Then
                If Not cProdutos(X).AliquotaICMS Is Nothing Then
                    varAliq = Format(cProdutos(X).AliquotaICMS, "0.00")
                End If
            End If
            varLinha &= "||" & varNCM & "||" & varAliq & "||"
            varArqTXT.Write(varLinha & vbCrLf)
            varT0999 += 1
            varT0200 += 1
        Next

        ' 0990 counts block 0: the four opening records, every 0150, 0190 and 0200, and itself.
        ' Example: 3 participants, 2 units and 5 products give 4 + 3 + 2 + 5 + 1 = 15.
        Dim varQuantidadeLinhas As Long = 0
        varQuantidadeLinhas += 4
        varQuantidadeLinhas += varT0150
        varQuantidadeLinhas += varT0190
        varQuantidadeLinhas += varT0200
        varQuantidadeLinhas += 1

        varLinha = "|0990|" & varQuantidadeLinhas & "|"
        varArqTXT.Write(varLinha & vbCrLf)
        varT0999 += 1
    End Sub

    ''' <summary>
    ''' Writes blocks B, C, D, E and G. B, D and G are written empty, and C is empty only when there
    ''' are no documents. E holds the ICMS summary from the credit and debit totals, plus one
    ''' E200/E210 pair per UF with ST. Lines written here with WriteLine do not change varT0999;
    ''' Corrige_9999 later rewrites the 9999 count from the file itself.
    ''' </summary>
    Private Sub Grava_BCDEG()
        Dim varDataInicial As String = ""
        Dim varDataFinal As String = ""

        varDataInicial = "01" & Format(vDataReferencia.Month, "00") & vDataReferencia.Year
        For X = 28 To 40
            If IsDate(X & "/" & vDataReferencia.Month & "/" & vDataReferencia.Year) Then
                varDataFinal = X & Format(vDataReferencia.Month, "00") & vDataReferencia.Year
            Else
                Exit For
            End If
        Next
        ' Reset so Grava_C190 walks cC190sped from the start, taking rows document by document in
        ' the order the C100 records are written.
        cC190RowIni = 0
        'Bloco b vazio
        'Bloco C C100/C190....
        'Bloco D se CTE
        varArqTXT.WriteLine("|B001|1|")
        varArqTXT.WriteLine("|B990|2|")
        If cC100sped.Count = 0 Then
            varArqTXT.WriteLine("|C001|1|")
            varArqTXT.WriteLine("|C990|2|")
        Else
            Grava_C100E()
        End If

        varArqTXT.WriteLine("|D001|1|")
        varArqTXT.WriteLine("|D990|2|")
        varArqTXT.WriteLine("|E001|0|")
        varLinha = "|E100|" & varDataInicial & "|" & varDataFinal & "|"
        varArqTXT.Write(varLinha & vbCrLf)
        varT0999 += 1
        ' Net ICMS is debit minus credit, rounded to two places through Format. Debit 200 and
        ' credit 150 give 50 to pay, and an E116 is written. Debit 100 and credit 150 give -50, so
        ' the creditor balance becomes 50, the amount due 0, and no E116 is written.
        Dim varTotalDebitoGeral As Double = Format(varEDebitoICMS - varECreditoICMS * 1, "0.00")
        Dim varSaldoCredor As Double = 0.0
        If varTotalDebitoGeral < 0.0 Then
            varSaldoCredor = Format(varTotalDebitoGeral * -1, "0.00")
            varTotalDebitoGeral = 0
        End If
        Dim varE110 As Integer = 4
        varLinha = "|E110|" & FormatMoeda(varEDebitoICMS).Replace(".", "") & "|0|0|0|" & FormatMoeda(varECreditoICMS).Replace(".", "") & "|0|0|0|0|" & FormatMoeda(varTotalDebitoGeral).Replace(".", "") & "|0|" & FormatMoeda(varTotalDebitoGeral).Replace(".", "") & "|" & FormatMoeda(varSaldoCredor).Replace(".", "") & "|0|"
        varArqTXT.Write(varLinha & vbCrLf)
        varT0999 += 1

        ' varCodigoPagamento is "10" followed by the next month's MMyyyy. The last E116 field
        ' carries the reference month.
        Dim varVencimento As Date = vDataReferencia.AddMonths(1)
        Dim varCodigoPagamento As String = "10" & Format(varVencimento, "MMyyyy")

        If varTotalDebitoGeral > 0.0 Then
            varLinha = "|E116|000|" & varTotalDebitoGeral & "|" & varCodigoPagamento & "|0285|||||" & Format(vDataReferencia, "MMyyyy") & "|"
            varArqTXT.Write(varLinha & vbCrLf)
            varT0999 += 1
            varE110 += 1
        End If

        For Z = 0 To cE210sped.Count - 1
            varLinha = "|E200|" & cE210sped(Z).SiglaUF & "|" & varDataInicial & "|" & varDataFinal & "|"
            varArqTXT.Write(varLinha & vbCrLf)
            varT0999 += 1
            varLinha = "|E210|1|0|0|0|" & cE210sped(Z).SaldoST & "|0|0|0|0|0|0|0|" & cE210sped(Z).SaldoST & "|0|" 'SALDO DO PERIODO
            varArqTXT.Write(varLinha & vbCrLf)
            varT0999 += 1
        Next
        ' E990 counts E001, E100, E110 and itself, plus one for E116 when written and two lines
        ' per UF.
        varArqTXT.WriteLine("|E990|" & varE110 + cE210sped.Count * 2 & "|")
        varArqTXT.WriteLine("|G001|1|")
        varArqTXT.WriteLine("|G990|2|")
    End Sub
    ''' <summary>
    ''' Writes C001, then each C100 followed by its children. Own coupons and own NF-e get only
    ''' C190, preceded by C185 when enabled; other documents get their C170 items and then C190. An
    ''' own-issue C100 names the participant only for models 55 and 1B and leaves the ST, IPI, PIS
    ''' and COFINS fields empty. A third-party C100 fills every value.
    ''' </summary>
    Private Sub Grava_C100E()
        Dim varId As String

        varLinha = "|C001|0|"
        varArqTXT.Write(varLinha & vbCrLf)
        varT0999 += 1
        For vIndexC100 = 0 To cC100sped.Count - 1
            ' The key is captured before series 890 clears ChaveDFe, because the C170 and C190
            ' rows are found by the key held in their _Id.
            varId = cC100sped(vIndexC100).ChaveDFe
            varLinha = "|C100|" & cC100sped(vIndexC100).TipoES & "|"
            If cC100sped(vIndexC100).Serie = "890" Then
                cC100sped(vIndexC100).Modelo = "1B"
                cC100sped(vIndexC100).ChaveDFe = ""
            End If

            If cC100sped(vIndexC100).Emitente = "0" Then
                varLinha &= cC100sped(vIndexC100).Emitente & "|"
                If cC100sped(vIndexC100).Modelo = "55" Or cC100sped(vIndexC100).Modelo = "1B" Then
                    varLinha &= cC100sped(vIndexC100).CodigoParticipante & "|"
                Else
                    varLinha &= "|"
                End If

                varLinha &= cC100sped(vIndexC100).Modelo & "|"
                varLinha &= cC100sped(vIndexC100).SituacaoDoc & "|"
                varLinha &= cC100sped(vIndexC100).Serie & "|"
                varLinha &= cC100sped(vIndexC100).Numero & "|"
                varLinha &= cC100sped(vIndexC100).ChaveDFe & "|"
                varLinha &= cC100sped(vIndexC100).DataEmissao & "|"
                varLinha &= cC100sped(vIndexC100).DataEntrada & "|"
                varLinha &= FormatMoeda(cC100sped(vIndexC100).ValorDocumento).Replace(".", "") & "|"
                varLinha &= cC100sped(vIndexC100).TipoPagamento & "|"
                varLinha &= FormatMoeda(cC100sped(vIndexC100).ValorDesconto).Replace(".", "") & "|"
                varLinha &= FormatMoeda(cC100sped(vIndexC100).ValorAbatimento).Replace(".", "") & "|"
                varLinha &= FormatMoeda(cC100sped(vIndexC100).ValorMercacorias).Replace(".", "") & "|"
                varLinha &= cC100sped(vIndexC100).TipoFrete & "|"
                varLinha &= FormatMoeda(cC100sped(vIndexC100).ValorFrete).Replace(".", "") & "|"
                varLinha &= "0|"
                varLinha &= FormatMoeda(cC100sped(vIndexC100).ValorDespesas).Replace(".", "") & "|"

                varLinha &= FormatMoeda(cC100sped(vIndexC100).BaseCalculo).Replace(".", "") & "|"
                varLinha &= FormatMoeda(cC100sped(vIndexC100).ValorICMS).Replace(".", "") & "|"
                varLinha &= "|"
                varLinha &= "|"
                varLinha &= "|"
                varLinha &= "|"
                varLinha &= "|"
                varLinha &= "|"
                varLinha &= "|"
            Else
                varLinha &= cC100sped(vIndexC100).Emitente & "|"
                varLinha &= cC100sped(vIndexC100).CodigoParticipante & "|"
                varLinha &= cC100sped(vIndexC100).Modelo & "|"
                varLinha &= cC100sped(vIndexC100).SituacaoDoc & "|"
                varLinha &= cC100sped(vIndexC100).Serie & "|"
                varLinha &= cC100sped(vIndexC100).Numero & "|"
                varLinha &= cC100sped(vIndexC100).ChaveDFe & "|"
                varLinha &= cC100sped(vIndexC100).DataEmissao & "|"
                varLinha &= cC100sped(vIndexC100).DataEntrada & "|"
                varLinha &= FormatMoeda(cC100sped(vIndexC100).ValorDocumento).Replace(".", "") & "|"
                varLinha &= cC100sped(vIndexC100).TipoPagamento & "|"
                varLinha &= FormatMoeda(cC100sped(vIndexC100).ValorDesconto).Replace(".", "") & "|"
                varLinha &= FormatMoeda(cC100sped(vIndexC100).ValorAbatimento).Replace(".", "") & "|"
                varLinha &= FormatMoeda(cC100sped(vIndexC100).ValorMercacorias).Replace(".", "") & "|"
                varLinha &= cC100sped(vIndexC100).TipoFrete & "|"
                varLinha &= cC100sped(vIndexC100).ValorFrete & "|"
                varLinha &= "0|"
                varLinha &= FormatMoeda(cC100sped(vIndexC100).ValorDespesas).Replace(".", "") & "|"
                varLinha &= FormatMoeda(cC100sped(vIndexC100).BaseCalculo).Replace(".", "") & "|"
                varLinha &= FormatMoeda(cC100sped(vIndexC100).ValorICMS).Replace(".", "") & "|"
                varLinha &= FormatMoeda(cC100sped(vIndexC100).BaseST).Replace(".", "") & "|"

                varLinha &= FormatMoeda(cC100sped(vIndexC100).ValorST).Replace(".", "") & "|"
                varLinha &= FormatMoeda(cC100sped(vIndexC100).ValorIPI).Replace(".", "") & "|"
                varLinha &= FormatMoeda(cC100sped(vIndexC100).ValorPIS).Replace(".", "") & "|"
                varLinha &= FormatMoeda(cC100sped(vIndexC100).ValorCofins).Replace(".", "") & "|"
                varLinha &= FormatMoeda(cC100sped(vIndexC100).PISRetido).Replace(".", "") & "|"
                varLinha &= FormatMoeda(cC100sped(vIndexC100).CofinsRetido).Replace(".", "") & "|"
            End If
            varArqTXT.Write(varLinha & vbCrLf)
            varT0999 += 1
            varTC100 += 1
            ' An own series 890 document now has model 1B, so this test sends it to Grava_C170
            ' rather than straight to C190.
            If cC100sped(vIndexC100).Modelo = "65" Or cC100sped(vIndexC100).Modelo = "55" And cC100sped(vIndexC100).Emitente = "0" Then
                Grava_C190(varId, True)
            Else
                Grava_C170(varId)
            End If
        Next
        ' C990 counts C001, itself, and every C100, C170, C180, C185 and C190 written.
        varLinha = "|C990|" & varTC100 + varTC170 + varTC180 + varTC185 + varTC190 + 2 & "|"
        varArqTXT.Write(varLinha & vbCrLf)
        varT0999 += 1

        If cC100sped.Count > 0 Then
            varT0999 -= 4
        End If

        ' Keys from the key list that no imported XML matched are reported as warnings.
        For z = 0 To cChavesped.Count - 1
            If cChavesped(z)._Uso = False Then
                cAvisosErros.Add("Aviso : não encontrado xml referente a chave.csv : " & cChavesped(z).Chave)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Writes every C170 whose _Id equals the document key, in stored order, then that document's
    ''' C190 rows. Each line looks up its mapping by composite key, which every line imported from
    ''' XML has through AddProdForn. The item code is the internal code, taken from the mapping when
    ''' the line has none, or else the SPD ID.
    ''' </summary>
    Private Sub Grava_C170(varId As String)
        Dim varProdForn As cProdForn
        Dim varProduto As cProduto
        For X = 0 To cC170sped.Count - 1
            If cC170sped(X)._Id = varId Then
                cC170RowIni += 1
                varLinha = "|C170|"
                varLinha &= cC170sped(X).Sequencia & "|"
                If cC170sped(X)._Descricao Like "*AMENDOA TORRADA COM SAL*" Then Beep()
                varProdForn = Get_ProdForn(cC170sped(X)._CodigoFornecedorComposto)
                If IsNothing(varProdForn) Then Beep()

                If cC170sped(X)._CodigoInterno = "" And IsNothing(varProdForn) = False Then
                    cC170sped(X)._CodigoInterno = varProdForn.CodigoInterno
                End If
                '-----------------------------------------
                If cC170sped(X)._CodigoInterno <> "" Then
                    varLinha &= cC170sped(X)._CodigoInterno & "|"
                Else
                    varLinha &= cC170sped(X)._CodigoSpdID & "|"
                End If

                '----------------------------------------
                If cC170sped(X).Unidade <> varProdForn.UnidadeDestino And varProdForn.UnidadeDestino <> "" Then
                    cC170sped(X).Unidade = varProdForn.UnidadeDestino
                    cC170sped(X).Quantidade = cC170sped(X).Quantidade * varProdForn.Multiplicador
                Else
                    varProduto = GetProduto("", "", "", cC170sped(X)._CodigoSpdID)
                    If IsNothing(varProduto) = False Then
                        If varProduto.Unidade <> "" Then
                            cC170sped(X).Unidade = varProduto.Unidade
                        End If
                    End If
                End If
                ' A zero quantity is written as 0.001. Grava_C180 divides by this quantity
                ' afterwards, so it is never zero there.
                If cC170sped(X).Quantidade = 0 Then
                    cC170sped(X).Quantidade = 0.001
                End If

                ' An empty field stands between the item code and the quantity. Numbers below are
                ' joined as VB turns them into text, without FormatMoeda.
                varLinha &= "|"
                varLinha &= cC170sped(X).Quantidade & "|"
                varLinha &= cC170sped(X).Unidade & "|"
                varLinha &= cC170sped(X).ValorTotal & "|"
                varLinha &= cC170sped(X).ValorDesconto & "|"
                varLinha &= cC170sped(X).MovimentaEstoque & "|"
                varLinha &= cC170sped(X).CST & "|"
                varLinha &= cC170sped(X).CFOP & "|"
                varLinha &= cC170sped(X).NaturezaOperacao & "|"
                varLinha &= cC170sped(X).BaseCalculoNormal & "|"
                varLinha &= cC170sped(X).AliquotaICMSNormal & "|"
                varLinha &= cC170sped(X).ValorICMSNormal & "|"
                varLinha &= cC170sped(X).BaseCalculoST & "|"
                varLinha &= cC170sped(X).AliquotaICMSST & "|"
                varLinha &= cC170sped(X).ValorICMSST & "|"

                varLinha &= cC170sped(X).PeriodoApuracao & "|"
                varLinha &= cC170sped(X).CSTIPI & "|"
                varLinha &= cC170sped(X).EnquadramentoIPI & "|"
                varLinha &= cC170sped(X).BaseIPI & "|"
                varLinha &= cC170sped(X).AliquotaIPI & "|"
                varLinha &= cC170sped(X).ValorIPI & "|"
                varLinha &= cC170sped(X).CSTPIS & "|"
                varLinha &= cC170sped(X).BasePIS & "|"
                varLinha &= cC170sped(X).AliquotaPIS & "|"
                varLinha &= "|"
                varLinha &= "0|"
                varLinha &= cC170sped(X).ValorPIS & "|"
                varLinha &= cC170sped(X).CSTCofins & "|"
                varLinha &= cC170sped(X).BaseCofins & "|"
                varLinha &= cC170sped(X).AliquotaCofins & "|"
                varLinha &= "|" 'QTD PISST
                varLinha &= "0|"
                varLinha &= cC170sped(X).ValorCofins & "|"
                varLinha &= cC170sped(X).ContaAnalitica & "|"
                varLinha &= cC170sped(X).ValorAbatimento & "|"

                varArqTXT.Write(varLinha & vbCrLf)
                varT0999 += 1
                varTC170 += 1
                ' With C180/C185 output on, each item with CFOP 1403 gets a C180 right after it.
                If vGerarC180C185 = True Then
                    If cC170sped(X).CFOP = "1403" Then
                        Grava_C180(X)
                    End If
                End If
            End If
        Next

        Grava_C190(varId, False)
    End Sub

    ''' <summary>
    ''' Writes a C180 for the C170 at list index varId, which is an index and not a key. The unit
    ''' value is total divided by quantity: 80 over 4 gives 20.00. The next field is that value
    ''' times 0.175, which gives 3.50.
    ''' </summary>
    Private Sub Grava_C180(varId As Integer)
        Dim varValor As Double
        varLinha = "|C180|2|"

        varLinha &= cC170sped(varId).Quantidade & "|"
        varLinha &= cC170sped(varId).Unidade & "|"

        varValor = cC170sped(varId).ValorTotal / cC170sped(varId).Quantidade
        varLinha &= Format(varValor, "0.00") & "|"
        varLinha &= Format(varValor * 0.175, "0.00") & "|"
        varLinha &= "0|"
        varLinha &= "0||||"
        varArqTXT.Write(varLinha & vbCrLf)
        varT0999 += 1
        varTC180 += 1
    End Sub

    ''' <summary>
    ''' Writes a C185 for each item of the document whose CST is exactly "060", in stored order,
    ''' with the item keyed the same way as C170. The unit base is total divided by quantity, passed
    ''' through FormatMoeda. A fixed code field follows the CFOP.
    ''' </summary>
    Private Sub Grava_C185(varIdChave As String)
        For X = 0 To cC170sped.Count - 1
            If cC170sped(X)._Id = varIdChave Then
                If cC170sped(X).CST <> "060" Then
                    Continue For
                End If
                varLinha = "|C185|"
                varLinha &= cC170sped(X).Sequencia & "|"
                If cC170sped(X)._CodigoInterno <> "" Then
                    varLinha &= cC170sped(X)._CodigoInterno & "|"
                Else
                    varLinha &= cC170sped(X)._CodigoSpdID & "|"
                End If
                varLinha &= cC170sped(X).CST & "|"
                varLinha &= cC170sped(X).CFOP & "|" & "RS000|"
                Dim varBaseUn As Double
                varBaseUn = FormatMoeda(cC170sped(X).ValorTotal / cC170sped(X).Quantidade)
                varLinha &= cC170sped(X).Quantidade & "|"
                varLinha &= cC170sped(X).Unidade & "|"
                varLinha &= varBaseUn & "||||||||||"
                varArqTXT.Write(varLinha & vbCrLf)
                varT0999 += 1
                varTC185 += 1
            End If
        Next
    End Sub

    ''' <summary>
    ''' Writes C185 first when asked, then the document's C190 rows from cC190RowIni, stopping at
    ''' the first row with another key. This works because AddC190 appends each document's rows
    ''' together and Grava_C100E visits documents in import order. cC190RowIni moves past each row
    ''' written.
    ''' </summary>
    Private Sub Grava_C190(varId As String, varC100Gerar185 As Boolean)
        If vGerarC180C185 = True And varC100Gerar185 = True Then
            Grava_C185(varId)
        End If
        For X = cC190RowIni To cC190sped.Count - 1
            If cC190sped(X)._Id <> varId Then Exit For
            cC190RowIni += 1
            varLinha = "|C190|"
            varLinha &= cC190sped(X).CST & "|"
            varLinha &= cC190sped(X).CFOP & "|"
            varLinha &= cC190sped(X).AliquotaICMS & "|"
            varLinha &= FormatMoeda(cC190sped(X).ValorOperacao).Replace(".", "") & "|"
            varLinha &= FormatMoeda(cC190sped(X).BaseCalculoNormal).Replace(".", "") & "|"
            varLinha &= FormatMoeda(cC190sped(X).ValorICMSNormal).Replace(".", "") & "|"
            varLinha &= FormatMoeda(cC190sped(X).BaseCalculoST).Replace(".", "") & "|"
            varLinha &= FormatMoeda(cC190sped(X).ValorICMSST).Replace(".", "") & "|"
            varLinha &= FormatMoeda(cC190sped(X).ValorNaoTributado).Replace(".", "") & "|"
            varLinha &= FormatMoeda(cC190sped(X).ValorIPI).Replace(".", "") & "|"
            varLinha &= cC190sped(X).CodigoObservacao & "|"
            varArqTXT.Write(varLinha & vbCrLf)
            varT0999 += 1
            varTC190 += 1
        Next

    End Sub

    ''' <summary>
    ''' Writes block H, dated with the reference date as digits. H005 totals stock times cost over
    ''' every product flagged _Uso. H010 and H020 list only the products with positive stock and
    ''' cost. For CST 000, H020 carries the cost as base and cost × aliquota / 100 as ICMS, so a
    ''' cost of 10.00 at 18 gives 1.80; other CSTs write zeros.
    ''' </summary>
    Private Sub Grava_H()
        Dim varCustoEstoque As Double = 0.0
        Dim varData = Format(vDataReferencia, "dd/MM/yyyy")
        varData = cFormat.Somente_Numero(varData)
        varLinha = "|H001|0|"
        varArqTXT.Write(varLinha & vbCrLf)
        varT0999 += 1

        For vIndexProduto = 0 To cProdutos.Count - 1
            If cProdutos(vIndexProduto)._Uso = False Then Continue For
            varCustoEstoque += cProdutos(vIndexProduto).Estoque * cProdutos(vIndexProduto).Custo
        Next
        varLinha = "|H005|" & varData & "|" & FormatMoeda(varCustoEstoque).Replace(".", "") & "|01|"
        varArqTXT.Write(varLinha & vbCrLf)
        varT0999 += 1

        For vIndexProduto = 0 To cProdutos.Count - 1
            If cProdutos(vIndexProduto)._Uso = True And cProdutos(vIndexProduto).Estoque > 0.0 And cProdutos(vIndexProduto).Custo > 0.0 Then
                Dim varSub As Double = FormatMoeda(cProdutos(vIndexProduto).Estoque * cProdutos(vIndexProduto).Custo)
                varLinha = "|H010|"
                If cProdutos(vIndexProduto).CodigoInterno <> "" Then
                    varLinha &= cProdutos(vIndexProduto).CodigoInterno & "|"
                Else
                    varLinha &= cProdutos(vIndexProduto).CodigoSpdID & "|"
                End If

                varLinha &= cProdutos(vIndexProduto).Unidade & "|"
                varLinha &= Format(cProdutos(vIndexProduto).Estoque, "0.000") & "|"
                varLinha &= FormatMoeda(cProdutos(vIndexProduto).Custo).Replace(".", "") & "|"
                varLinha &= FormatMoeda(varSub).Replace(".", "") & "|"
                varLinha &= "0|||99||"
                varArqTXT.Write(varLinha & vbCrLf)
                varT0999 += 1
                varTH010 += 1

                varLinha = "|H020|" & cProdutos(vIndexProduto).CST & "|"
                If cProdutos(vIndexProduto).CST = "000" Then
                    varLinha &= FormatMoeda(cProdutos(vIndexProduto).Custo).Replace(".", "") & "|" & FormatMoeda(cProdutos(vIndexProduto).Custo * cProdutos(vIndexProduto).AliquotaICMS / 100).Replace(".", "") & "|"
                Else
                    varLinha &= "0|0|"
                End If
                varArqTXT.Write(varLinha & vbCrLf)
                varT0999 += 1
            End If
        Next

        ' H990 counts H001, H005, itself, and one H010/H020 pair per item: 5 items give 5 + 5 + 3
        ' = 13.
        varLinha = "|H990|" & varTH010 + varTH010 + 3 & "|"
        varT0999 += 4
        varArqTXT.Write(varLinha & vbCrLf)
        varT0999 += 1
    End Sub

    ''' <summary>
    ''' Block K is always written empty.
    ''' </summary>
    Private Sub Grava_K()
        varArqTXT.WriteLine("|K001|1|")
        varArqTXT.WriteLine("|K990|2|")
    End Sub

    ''' <summary>
    ''' Writes block 1 with a fixed 1010 of all N, then block 9 with one 9900 per record type. G
    ''' counts the 9900 lines: 37 fixed ones, including the 9900 line for 9900 itself. It adds 2 for
    ''' C180/C185, 1 for E116 and 2 for E200/E210 when those are written. 9990 is G + 3, covering
    ''' 9001, 9990 and 9999.
    ''' </summary>
    Private Sub Grava_1000()
        Dim G As Integer = 37
        varLinha = "|1001|0|"
        varArqTXT.Write(varLinha & vbCrLf)
        varLinha = "|1010|N|N|N|N|N|N|N|N|N|N|N|N|N|"
        varArqTXT.Write(varLinha & vbCrLf)
        varLinha = "|1990|3|"
        varArqTXT.Write(varLinha & vbCrLf)

        varLinha = "|9001|0|"
        varArqTXT.Write(varLinha & vbCrLf)
        varLinha = "|9900|0000|1|"
        varArqTXT.Write(varLinha & vbCrLf)
        varLinha = "|9900|0001|1|"
        varArqTXT.Write(varLinha & vbCrLf)
        varLinha = "|9900|0005|1|"
        varArqTXT.Write(varLinha & vbCrLf)
        varLinha = "|9900|0100|1|"
        varArqTXT.Write(varLinha & vbCrLf)
        varLinha = "|9900|0150|" & varT0150 & "|"
        varArqTXT.Write(varLinha & vbCrLf)
        varLinha = "|9900|0190|" & varT0190 & "|"
        varArqTXT.Write(varLinha & vbCrLf)
        varLinha = "|9900|0200|" & varT0200 & "|"
        varArqTXT.Write(varLinha & vbCrLf)
        varLinha = "|9900|0990|1|"
        varArqTXT.Write(varLinha & vbCrLf)
        varLinha = "|9900|1001|1|"
        varArqTXT.Write(varLinha & vbCrLf)
        varLinha = "|9900|1010|1|"
        varArqTXT.Write(varLinha & vbCrLf)
        varLinha = "|9900|1990|1|"
        varArqTXT.Write(varLinha & vbCrLf)
        varLinha = "|9900|9001|1|"
        varArqTXT.Write(varLinha & vbCrLf)
        varLinha = "|9900|9990|1|"
        varArqTXT.Write(varLinha & vbCrLf)
        varLinha = "|9900|9999|1|"
        varArqTXT.Write(varLinha & vbCrLf)
        varLinha = "|9900|B001|1|"
        varArqTXT.Write(varLinha & vbCrLf)
        varLinha = "|9900|B990|1|"
        varArqTXT.Write(varLinha & vbCrLf)
        varLinha = "|9900|C001|1|"
        varArqTXT.Write(varLinha & vbCrLf)
        varLinha = "|9900|C100|" & varTC100 & "|"
        varArqTXT.Write(varLinha & vbCrLf)
        varLinha = "|9900|C170|" & varTC170 & "|"
        varArqTXT.Write(varLinha & vbCrLf)
        If vGerarC180C185 = True Then
            varLinha = "|9900|C180|" & varTC180 & "|"
            varArqTXT.Write(varLinha & vbCrLf)
            varLinha = "|9900|C185|" & varTC185 & "|"
            varArqTXT.Write(varLinha & vbCrLf)
            G += 2
        End If
        varLinha = "|9900|C190|" & varTC190 & "|"
        varArqTXT.Write(varLinha & vbCrLf)
        varLinha = "|9900|C990|1|"
        varArqTXT.Write(varLinha & vbCrLf)
        varLinha = "|9900|D001|1|"
        varArqTXT.Write(varLinha & vbCrLf)
        varLinha = "|9900|D990|1|"
        varArqTXT.Write(varLinha & vbCrLf)
        varLinha = "|9900|E001|1|"
        varArqTXT.Write(varLinha & vbCrLf)
        varLinha = "|9900|E100|1|"
        varArqTXT.Write(varLinha & vbCrLf)
        varLinha = "|9900|E110|1|"
        varArqTXT.Write(varLinha & vbCrLf)
        Dim varX As Double = Format(varEDebitoICMS - varECreditoICMS * 1, "0.00")
        If varX > 0 Then
            varLinha = "|9900|E116|1|"
            varArqTXT.Write(varLinha & vbCrLf)
            G += 1
        End If

        If cE210sped.Count > 0 Then
            varLinha = "|9900|E200|" & cE210sped.Count & "|"
            varArqTXT.Write(varLinha & vbCrLf)
            varT0999 += 1
            varLinha = "|9900|E210|" & cE210sped.Count & "|"
            varArqTXT.Write(varLinha & vbCrLf)
            varT0999 += 1
            G += 2
        End If
        varLinha = "|9900|E990|1|"
        varArqTXT.Write(varLinha & vbCrLf)
        varLinha = "|9900|G001|1|"
        varArqTXT.Write(varLinha & vbCrLf)
        varLinha = "|9900|G990|1|"
        varArqTXT.Write(varLinha & vbCrLf)
        varLinha = "|9900|H001|1|"
        varArqTXT.Write(varLinha & vbCrLf)
        varLinha = "|9900|H005|1|"
        varArqTXT.Write(varLinha & vbCrLf)
        varLinha = "|9900|H010|" & varTH010 & "|"
        varArqTXT.Write(varLinha & vbCrLf)
        varLinha = "|9900|H020|" & varTH010 & "|"
        varArqTXT.Write(varLinha & vbCrLf)
        varLinha = "|9900|H990|1|"
        varArqTXT.Write(varLinha & vbCrLf)
        varLinha = "|9900|K001|1|"
        varArqTXT.Write(varLinha & vbCrLf)
        varLinha = "|9900|K990|1|"
        varArqTXT.Write(varLinha & vbCrLf)
        varLinha = "|9900|9900|" & G & "|"
        varArqTXT.Write(varLinha & vbCrLf)
        varLinha = "|9990|" & G + 3 & "|"
        varArqTXT.Write(varLinha & vbCrLf)
        varT0999 -= 3
        If varTH010 = 0 Then
            varT0999 -= 4
        End If
        ' Written with the provisional varT0999. Corrige_9999 replaces this line with the file's
        ' actual line count unless the line already matches.
        varLinha = "|9999|" & varT0999 & "|"
        varArqTXT.Write(varLinha & vbCrLf)
    End Sub

    ''' <summary>
    ''' Writes the collected messages to the -LOG file, or one "Sem erros ou avisos." line when
    ''' there are none. Replace with CompareMethod.Text finds ".txt" in any case, so "saida.txt"
    ''' becomes "saida-LOG.TXT".
    ''' </summary>
    Private Sub Grava_Avisos(vArquivo As String)
        vArquivo = Replace(vArquivo, ".TXT", "-LOG.TXT", , , CompareMethod.Text)
        Dim varArqTXT As StreamWriter = File.CreateText(vArquivo)
        For X = 0 To cAvisosErros.Count - 1
            varArqTXT.Write(cAvisosErros(X) & vbCrLf)
        Next
        If cAvisosErros.Count = 0 Then
            varArqTXT.Write("Sem erros ou avisos." & vbCrLf)
        End If
        varArqTXT.Flush()
        varArqTXT.Close()
    End Sub

    ''' <summary>
    ''' Writes every product, used or not, in a 0200-style layout. Each line is prefixed with the
    ''' _Uso flag as text and ends with the supplier composite key.
    ''' </summary>
    Private Sub Exporta_0200(vArquivo As String)
        vArquivo = Replace(vArquivo, ".TXT", "-0200.TXT", , , CompareMethod.Text)
        Dim varArqTXT As StreamWriter = File.CreateText(vArquivo)

        For X = 0 To cProdutos.Count - 1
            varLinha = cProdutos(X)._Uso & "|0200|"
            If cProdutos(X).CodigoInterno <> "" Then
                varLinha &= cProdutos(X).CodigoInterno & "|"
            Else
                varLinha &= cProdutos(X).CodigoSpdID & "|"
            End If

            varLinha &= Trim(ASCII_Puro(cProdutos(X).Descricao.Replace("|", "/"))) & "|"
            varLinha &= "||"
            varLinha &= cProdutos(X).Unidade
            varLinha &= "|00|"
            varLinha &= cFormat.Somente_Numero(cProdutos(X).NCM)
            varLinha &= "||||||" & cProdutos(X).CodigoFornecedorComposto

            varArqTXT.Write(varLinha & vbCrLf)
        Next
        varArqTXT.Flush()
        varArqTXT.Close()
    End Sub

    ''' <summary>
    ''' Writes one line per mapping: SPD ID, source unit, multiplier, destination unit and CNPJ.
    ''' Then come the internal code, barcode and composite key behind the prefixes CI-, CB- and CC-.
    ''' An empty value leaves just its prefix.
    ''' </summary>
    Private Sub Exporta_ProdForn(vArquivo As String)
        vArquivo = Replace(vArquivo, ".TXT", "-ProdForn.TXT", , , CompareMethod.Text)
        Dim varArqTXT As StreamWriter = File.CreateText(vArquivo)

        For X = 0 To ProdFornList.Count - 1
            varLinha = ProdFornList(X).CodigoSpdID
            varLinha &= "|" & ProdFornList(X).UnidadeOrigem
            varLinha &= "|" & ProdFornList(X).Multiplicador
            varLinha &= "|" & ProdFornList(X).UnidadeDestino
            varLinha &= "|" & ProdFornList(X).CNPJ
            varLinha &= "|CI-" & ProdFornList(X).CodigoInterno
            varLinha &= "|CB-" & ProdFornList(X).CodigoBarras
            varLinha &= "|CC-" & ProdFornList(X).CodigoFornecedorComposto
            varArqTXT.Write(varLinha & vbCrLf)
        Next
        varArqTXT.Flush()
        varArqTXT.Close()
    End Sub
    ''' <summary>
    ''' Turns an inventory CSV into a formatted workbook and exits with no output when the file is
    ''' missing. cExcel.CSV2XLSX writes the .xlsx, columns get widths and formats, and column K gets
    ''' =(Ii*Ji) for each data row. One column and five rows are then inserted, which puts the
    ''' titles in row 5 and the subtotal in column L. Row 3 gets a SUM total, header labels and
    ''' fills are applied, and the result is saved with a -F suffix.
    ''' </summary>
    Public Sub Gera_InventarioXLSX(varArquivo As String)
        If IO.File.Exists(Path_Local(varArquivo)) = False Then Exit Sub
        Dim varInfo As New FileInfo(Path_Local(varArquivo))
        Dim varXlsx As String = varInfo.FullName.Replace(varInfo.Extension, ".xlsx")
        cExcel.CSV2XLSX(varArquivo)

        Dim varCExcel As New cExcel
        varCExcel.Open(varXlsx)
        Dim varCelProperty As cExcel.CellProperties

        varCelProperty = New cExcel.CellProperties
        varCelProperty.Width = 12
        varCelProperty.Format = cExcel.CellProperties.CellFormat.Text
        varCelProperty.Alignment = HorizontalAlignment.Center
        varCExcel.ColSetProperty(1, varCelProperty)

        varCelProperty = New cExcel.CellProperties
        varCelProperty.Width = 10
        varCelProperty.Format = cExcel.CellProperties.CellFormat.Text
        varCelProperty.Alignment = HorizontalAlignment.Center
        varCExcel.ColSetProperty(1, varCelProperty)

        varCelProperty = New cExcel.CellProperties
        varCelProperty.Width = 18
        varCelProperty.Format = cExcel.CellProperties.CellFormat.Text
        varCelProperty.Alignment = HorizontalAlignment.Center
        varCExcel.ColSetProperty(2, varCelProperty)

        varCelProperty = New cExcel.CellProperties
        varCelProperty.Width = 40
        varCelProperty.Format = cExcel.CellProperties.CellFormat.Text
        varCExcel.ColSetProperty(3, varCelProperty)

        varCelProperty = New cExcel.CellProperties
        varCelProperty.Width = 8
        varCelProperty.Format = cExcel.CellProperties.CellFormat.Text
        varCelProperty.Alignment = HorizontalAlignment.Center
        varCExcel.ColSetProperty(4, varCelProperty)

        varCelProperty = New cExcel.CellProperties
        varCelProperty.Width = 12
        varCelProperty.Format = cExcel.CellProperties.CellFormat.Text
        varCelProperty.Alignment = HorizontalAlignment.Center
        varCExcel.ColSetProperty(5, varCelProperty)

        varCelProperty = New cExcel.CellProperties
        varCelProperty.Width = 5
        varCelProperty.Format = cExcel.CellProperties.CellFormat.Text
        varCelProperty.Alignment = HorizontalAlignment.Center
        varCExcel.ColSetProperty(6, varCelProperty)

        varCelProperty = New cExcel.CellProperties
        varCelProperty.Width = 8
        varCelProperty.Format = cExcel.CellProperties.CellFormat.Text
        varCelProperty.Alignment = HorizontalAlignment.Center
        varCExcel.ColSetProperty(7, varCelProperty)

        varCelProperty = New cExcel.CellProperties
        varCelProperty.Width = 10
        varCelProperty.Format = cExcel.CellProperties.CellFormat.Numeric
        varCExcel.ColSetProperty(8, varCelProperty)

        varCelProperty = New cExcel.CellProperties
        varCelProperty.Width = 11
        varCExcel.ColSetProperty(9, varCelProperty)

        varCelProperty = New cExcel.CellProperties
        varCelProperty.Width = 12
        varCelProperty.Format = cExcel.CellProperties.CellFormat.Moeda
        varCExcel.ColSetProperty(10, varCelProperty)

        varCelProperty = New cExcel.CellProperties
        varCelProperty.Width = 14
        varCelProperty.Format = cExcel.CellProperties.CellFormat.Moeda
        varCExcel.ColSetProperty(11, varCelProperty)

        For i = 1 To varCExcel.GetLastRow(1) - 1
            varCExcel.CellSetFormula(i, 11, "=(I" & i & "*J" & i & ")")
        Next

        varCExcel.InsertCol(1)
        varCExcel.InsertRow(1)
        varCExcel.InsertRow(1)
        varCExcel.InsertRow(1)
        varCExcel.InsertRow(1)
        varCExcel.InsertRow(1)
        varCExcel.CellSetFormula(3, 12, "=SUM(L6:L" & varCExcel.GetLastRow(1) - 1 + 5 & ")")
        varCExcel.MergeCells("K3:L3")


        '---
        Dim varProperty As New cExcel.CellProperties
        varProperty.Alignment = HorizontalAlignment.Left
        varCExcel.CellSetValue(2, 2, "Empresa :")
        varCExcel.CellSetValue(2, 3, "***Nome da Empresa***")
        varCExcel.MergeCells("C2:L2")
        varCExcel.CellSetProperty(2, 3, varProperty)

        varCExcel.CellSetValue(3, 2, "CNPJ :")
        varCExcel.CellSetValue(3, 3, "00.000.000/0000-00")
        varCExcel.MergeCells("C3:D3")
        varCExcel.CellSetProperty(3, 3, varProperty)

        varCExcel.CellSetValue(3, 5, "Data :")
        varCExcel.CellSetValue(3, 6, DateTime.Now.ToShortDateString)
        varCExcel.MergeCells("F3:G3")
        varCExcel.CellSetProperty(3, 6, varProperty)

        varCExcel.CellSetValue(3, 10, "Valor Total :")

        varProperty = New cExcel.CellProperties
        varProperty.FontSize = 14
        varProperty.FontBold = True

        varCExcel.CellSetProperty(2, 3, varProperty)
        varCExcel.CellSetProperty(3, 3, varProperty)
        varCExcel.CellSetProperty(3, 6, varProperty)
        varCExcel.CellSetProperty(3, 11, varProperty)

        varCExcel.CellSetValue(5, 2, "Código")
        varCExcel.CellSetValue(5, 3, "EAN")
        varCExcel.CellSetValue(5, 4, "Descrição")
        varCExcel.CellSetValue(5, 5, "Unidade")
        varCExcel.CellSetValue(5, 6, "NCM/SH")
        varCExcel.CellSetValue(5, 7, "Tipo")
        varCExcel.CellSetValue(5, 8, "CST")
        varCExcel.CellSetValue(5, 9, "% ICMS")
        varCExcel.CellSetValue(5, 10, "Quantidade")
        varCExcel.CellSetValue(5, 11, "Custo Unit.")
        varCExcel.CellSetValue(5, 12, "Subtotal")
        varProperty = New cExcel.CellProperties
        varProperty.Alignment = HorizontalAlignment.Center
        varCExcel.CellSetProperty(5, 2, varProperty)
        varCExcel.CellSetProperty(5, 5, varProperty)
        varCExcel.CellSetProperty(5, 6, varProperty)
        varCExcel.CellSetProperty(5, 7, varProperty)
        varCExcel.CellSetProperty(5, 8, varProperty)
        varProperty = New cExcel.CellProperties
        varProperty.Alignment = HorizontalAlignment.Right
        varCExcel.CellSetProperty(5, 9, varProperty)
        varCExcel.CellSetProperty(5, 10, varProperty)
        varCExcel.CellSetProperty(5, 11, varProperty)
        varCExcel.CellSetProperty(5, 12, varProperty)

        varProperty = New cExcel.CellProperties
        varProperty.BackColor = Color.FromArgb(198, 224, 180)
        varProperty.FontBold = True
        For z = 2 To 12
            varCExcel.CellSetProperty(5, z, varProperty)
        Next

        varProperty = New cExcel.CellProperties
        ' The same yellow properties fill the row after the data, rows 1 to 4 across columns 1 to
        ' 13, and columns 1 and 13 down to that row, framing the sheet. Columns 1 and 13 are then
        ' narrowed to width 3.
        varProperty.BackColor = Color.FromArgb(255, 242, 204)
        For z = 2 To 12
            varCExcel.CellSetProperty(varCExcel.GetLastRow(1) + 5, z, varProperty)
        Next

        'CERCA
        For x = 1 To 4
            For z = 1 To 13
                varCExcel.CellSetProperty(x, z, varProperty)
            Next
        Next
        For z = 1 To varCExcel.GetLastRow(1) + 5
            varCExcel.CellSetProperty(z, 1, varProperty)
            varCExcel.CellSetProperty(z, 13, varProperty)
        Next

        varProperty = New cExcel.CellProperties
        varProperty.Width = 3
        varCExcel.ColSetProperty(1, varProperty)
        varCExcel.ColSetProperty(13, varProperty)
        varCExcel.Save(varXlsx.Replace(".xlsx", "-F.xlsx"))
    End Sub

#End Region

#Region "CLASSES"

''' <summary>
''' Unit entry for 0190. Only Unidade is written, and Pesquisa_0190 sets _Uso True on creation.
''' </summary>
Public Class cUnidade
    Public _Uso As Boolean = False
    Public Codigo As String = ""
    Public Unidade As String = ""
End Class
''' <summary>
''' Product for 0200 and H010. CodigoSpdID has the form "SPD.ID-n" from AddProduto. _Uso decides
''' whether the product reaches 0200 and H, and the merges here only ever set it to True.
''' AliquotaICMS is nullable, so Grava_0200 can tell a missing rate from zero.
''' </summary>
Public Class cProduto
    Public _Uso As Boolean = False
    Public CodigoSpdID As String = ""
    Public CodigoInterno As String = ""
    Public CodigoBarras As String = ""
    Public CodigoFornecedorComposto As String = ""
    Public Descricao As String = ""
    Public Unidade As String = ""
    Public NCM As String = ""
    Public TipoItem As String = "00"
    Public CST As String = ""
    Public AliquotaICMS As Double?
    Public Estoque As Double = 0.0
    Public Custo As Double = 0.0
End Class

''' <summary>
''' Link between a supplier's product and an own product, keyed by CodigoFornecedorComposto.
''' Multiplicador defaults to 1.0, so quantities stay unchanged unless the CSV gives a multiplier.
''' Pesquisa_ProdForn fills CodigoSpdID and UnidadeDestino.
''' </summary>
Public Class cProdForn
    Public CodigoSpdID As String = ""
    Public CodigoInterno As String = ""
    Public CodigoBarras As String = ""
    Public CodigoFornecedorComposto As String = ""
    Public CNPJ As String = ""
    Public CodigoProdutoFornecedor As String = ""
    Public UnidadeOrigem As String = ""
    Public Multiplicador As Double = 1.0
    Public UnidadeDestino As String = ""
End Class

''' <summary>
''' Entry of the access-key filter. _Uso becomes True when an imported XML carries this key.
''' </summary>
Public Class cChave
    Public _Uso As Boolean = False
    Public Chave As String
    Public Sub New()
    End Sub
End Class

''' <summary>
''' Participant for 0150, keyed by CodigoParticipante, which Le_XML_Path fills with the issuer's
''' CNPJ digits. Only flagged participants are written, and CodigoPais is written with its default
''' when not changed.
''' </summary>
Public Class cParticipante
    Public _Uso As Boolean = False
    Public CodigoParticipante As String = ""
    Public Nome As String = ""
    Public CodigoPais As String = "1058"
    Public CNPJ As String = ""
    Public CPF As String = ""
    Public InscricaoEstadual As String = ""
    Public CodigoMunicipio As String = ""
    Public Suframa As String = ""
    Public Logradouro As String = ""
    Public Numero As String = ""
    Public Complemento As String = ""
    Public Bairro As String = ""
End Class

''' <summary>
''' Document header. Emitente is "0" for own issue and "1" for a third party, and TipoES "0" counts
''' as credit. _Id and ChaveDFe hold the access key. Grava_C100E may blank ChaveDFe and set Modelo
''' to 1B for series 890.
''' </summary>
Public Class cC100
    Public _Id As String
    Public _UFEmitente As String
    Public TipoES As String = ""
    Public Emitente As String = ""
    Public CodigoParticipante As String = ""
    Public SituacaoDoc As String = "00"
    Public Modelo As String
    Public Serie As String = ""
    Public Numero As String = ""
    Public ChaveDFe As String = ""
    Public DataEmissao As String = ""
    Public DataEntrada As String = ""
    Public ValorDocumento As Double = 0.0
    Public TipoPagamento As String = ""
    Public ValorDesconto As Double = 0.0
    Public ValorAbatimento As Double = 0.0
    Public ValorMercacorias As Double = 0.0
    Public TipoFrete As String = "9"
    Public ValorFrete As Double = 0.0
    Public ValorDespesas As Double = 0.0
    Public BaseCalculo As Double = 0.0
    Public ValorICMS As Double = 0.0
    Public BaseST As Double = 0.0
    Public ValorST As Double = 0.0
    Public ValorIPI As Double = 0.0
    Public ValorPIS As Double = 0.0
    Public ValorCofins As Double = 0.0
    Public PISRetido As Double = 0.0
    Public CofinsRetido As Double = 0.0
    Public Sub New()
    End Sub
End Class

''' <summary>
''' Document item. _Id is the parent's access key and Sequencia is its 1-based position. The
''' underscore fields are working data for matching; only _CodigoInterno and _CodigoSpdID are
''' written, as the item code.
''' </summary>
Public Class cC170
    Public _Id As String
    Public Sequencia As Integer
    Public CodigoProdutoFornecedor As String = ""
    Public _CodigoSpdID As String = ""
    Public _Uso0200 As Boolean = False
    Public _CodigoInterno As String = ""
    Public _CodigoBarras As String = ""
    Public _Descricao As String = ""
    Public _NCM As String = ""
    Public _CodigoFornecedorComposto As String = ""
    Public DescricaoComplementar As String = ""
    Public Quantidade As Double = 0.0
    Public Unidade As String = ""
    Public ValorTotal As Double = 0.0
    Public ValorDesconto As Double = 0.0
    Public ValorOutros As Double = 0.0
    Public ValorFrete As Double = 0.0
    Public MovimentaEstoque As String = "0"
    Public CST As String = ""
    Public CFOP As String = ""
    Public NaturezaOperacao As String = ""
    Public BaseCalculoNormal As Double = 0.0
    Public AliquotaICMSNormal As Double = 0.0
    Public ValorICMSNormal As Double = 0.0
    Public ValorICMSDesonerado As Double = 0.0
    Public BaseCalculoST As Double = 0.0
    Public AliquotaICMSST As Double = 0.0
    Public ValorICMSST As Double = 0.0
    Public ValorICMSSTRetido As Double = 0.0
    Public PeriodoApuracao As String = "1"
    Public CSTIPI As String = ""
    Public EnquadramentoIPI As String = ""
    Public BaseIPI As Double = 0.0
    Public AliquotaIPI As Double = 0.0
    Public ValorIPI As Double = 0.0
    Public CSTPIS As String = ""
    Public BasePIS As Double = 0.0
    Public AliquotaPIS As Double = 0.0
    Public QuantidadePIS As Double = 0.0
    Public ValorPIS As Double = 0.0
    Public CSTCofins As String = ""
    Public BaseCofins As Double = 0.0
    Public AliquotaCofins As Double = 0.0
    Public QuantidadeCofins As Double = 0.0
    Public ValorCofins As Double = 0.0
    Public ContaAnalitica As String = ""
    Public ValorAbatimento As Double = 0.0

End Class

''' <summary>
''' Per-document summary keyed by CST, CFOP and aliquota. _Id is the access key that Grava_C190
''' matches.
''' </summary>
Public Class cC190
    Public _Id As String
    Public CST As String = ""
    Public CFOP As String = ""
    Public AliquotaICMS As Double = 0.0
    Public ValorOperacao As Double = 0.0
    Public BaseCalculoNormal As Double = 0.0
    Public ValorICMSNormal As Double = 0.0
    Public BaseCalculoST As Double = 0.0
    Public ValorICMSST As Double = 0.0
    Public ValorNaoTributado As Double = 0.0
    Public ValorIPI As Double = 0.0
    Public CodigoObservacao As String = ""
End Class

''' <summary>
''' SiglaUF names the E200 record, and SaldoST is written twice in E210.
''' </summary>
Public Class cE210
    Public SiglaUF As String = ""
    Public SaldoST As Double = 0.0
End Class

#End Region

End Class
