' Declares entry points of DarumaFrameWork.dll for P/Invoke and turns their integer return codes
' into Portuguese messages. The IMPRESSOR region covers configuration keys, status queries and
' printing. The NFCE region covers opening, selling, totalling, paying, closing and cancelling a
' coupon, and printing it. Every declaration is Shared with an empty body, so each call goes
' straight to the native library. The two Mostrar_Retorno functions map the integers such calls
' return, and the NFCe texts for -130 to -135 name the coupon phase each call requires.
Imports System.Runtime.InteropServices
Imports System.Text
Namespace DFW
Public Class Declaracoes

#Region "IMPRESSOR"

    ''' <summary>
    ''' DllImport is given no CharSet, so String parameters in this class are marshalled as ANSI
    ''' text, and each Integer result is a code that one of the Mostrar_Retorno functions can map.
    ''' </summary>
    <DllImport("DarumaFrameWork.dll")>
    Public Shared Function eDefinirProduto_Daruma(ByVal sProduto As String) As Integer
    End Function
    ''' <summary>
    ''' P/Invoke marshals a StringBuilder as a writable buffer. The capacity the caller gives
    ''' pszValor before the call limits how much text can come back, and the value is read from it
    ''' afterwards.
    ''' </summary>
    <DllImport("DarumaFrameWork.dll")>
    Public Shared Function regRetornaValorChave_DarumaFramework(ByVal pszProduto As String, ByVal pszChave As String, ByVal pszValor As StringBuilder) As Integer
    End Function
    ''' <summary>
    ''' pszValor follows the same buffer rule: size it before the call and read it after.
    ''' </summary>
    <DllImport("DarumaFrameWork.dll")>
    Public Shared Function regRetornarValor_NFCe_Daruma(ByVal pszChave As String, ByVal pszValor As System.Text.StringBuilder) As Integer
    End Function

    ''' <summary>
    ''' Both key and value are strings, so the caller formats any numeric setting.
    ''' </summary>
    <DllImport("DarumaFrameWork.dll")>
    Public Shared Function regAlterarValor_Daruma(ByVal pszChave As String, ByVal pszValor As String) As Integer
    End Function

    <DllImport("DarumaFrameWork.dll")>
    Public Shared Function regAlterarValor_NFCe_Daruma(ByVal pszChave As String, ByVal pszValor As String) As Integer
    End Function


    <DllImport("DarumaFrameWork.dll")>
    Public Shared Function eBuscarPortaVelocidade_DUAL_DarumaFramework() As Integer
    End Function


    ''' <summary>
    ''' pszRetornar is the output buffer for this query. pszIndice and pszTipoRetorno are passed as
    ''' strings even when they hold numbers.
    ''' </summary>
    <DllImport("DarumaFrameWork.dll")>
    Public Shared Function rConsultaStatusImpressora_DUAL_DarumaFramework(ByVal pszIndice As String, ByVal pszTipoRetorno As String, ByVal pszRetornar As StringBuilder) As Integer
    End Function


    <DllImport("DarumaFrameWork.dll")>
    Public Shared Function iImprimirTexto_DUAL_DarumaFramework(ByVal stTexto As String, ByVal iTam As Integer) As Integer
    End Function

    <DllImport("DarumaFrameWork.dll")>
    Public Shared Function eGerarQrCodeArquivo_DUAL_DarumaFramework(ByVal pszPath As String, ByVal pszDados As String) As Integer
    End Function


    ''' <summary>
    ''' First tests the code against nine known values and only then selects the text. Any other
    ''' code, such as -3 or 2, fails the If and returns String.Empty. For example, -50 passes the
    ''' test and yields "-50 - Impressora OFF-LINE!".
    ''' </summary>
    Public Shared Function DarumaFramework_Mostrar_Retorno_DUAL(ByVal iRetorno As Integer) As String

        Dim strRet As String = String.Empty
        ' VB's Or evaluates every comparison. This list must match the Case labels below, or a
        ' code added to only one of them would still come back empty.
        If iRetorno = 1 Or iRetorno = 0 Or iRetorno = -27 Or iRetorno = -50 Or iRetorno = -51 Or iRetorno = -52 Or iRetorno = -1 Or iRetorno = -2 Or iRetorno = -99 Then
            Select Case iRetorno
                Case 0
                    strRet = "0 - Erro de comunicação, não foi possível enviar o método!"
                Case 1
                    strRet = "1 - Operação Realizada com Sucesso!"
                Case -1
                    strRet = "-1 - Erro de atualização de Chave!"
                Case -2
                    strRet = "-2 - Linhas e Colunas inválidas!"
                Case -27
                    strRet = "-27 - Erro Generico!"
                Case -50
                    strRet = "-50 - Impressora OFF-LINE!"
                Case -51
                    strRet = "-51 - Impressora Sem Papel!"
                Case -52
                    strRet = "-52 - Impressora inicializando!"
                Case -99
                    strRet = "-99 - Método não executado, parâmetro inválido!"
                Case Else
                    strRet = "Retorno não esperado!"
            End Select

        End If
        Return strRet

    End Function

#End Region


#Region "NFCE"

    ''' <summary>
    ''' Every NFCe parameter is a String, including quantities, prices and codes, so the caller's
    ''' string formatting decides the number format.
    ''' </summary>
    <DllImport("DarumaFrameWork.dll")>
    Public Shared Function aCFAbrir_NFCe_Daruma(ByVal StrCPF As String, ByVal StrNome As String, ByVal StrLgr As String, ByVal Strnro As String, ByVal StrBairro As String, ByVal StrcMun As String, ByVal StrMunicipio As String, ByVal StrUF As String, ByVal StrCEP As String) As Integer
    End Function

    <DllImport("DarumaFrameWork.dll")>
    Public Shared Function aCFVender_NFCe_Daruma(ByVal StrAliquota As String, ByVal StrQuantidade As String, ByVal StrPrecoUnitario As String, ByVal StrTipoDescAcresc As String, ByVal StrValorDescAcresc As String, ByVal StrCodigoItem As String, ByVal StrUnidadeMedida As String, ByVal StrDescricaoItem As String) As Integer
    End Function
    <DllImport("DarumaFrameWork.dll")>
    Public Shared Function aCFTotalizar_NFCe_Daruma(ByVal StrTipoDescAcresc As String, ByVal StrValorDescAcresc As String) As Integer
    End Function

    <DllImport("DarumaFrameWork.dll")>
    Public Shared Function aCFEfetuarPagamento_NFCe_Daruma(ByVal StrFormaPgto As String, ByVal StrValor As String) As Integer
    End Function

    <DllImport("DarumaFrameWork.dll")>
    Public Shared Function tCFEncerrar_NFCe_Daruma(ByVal StrMsgPromocional As String) As Integer
    End Function

    <DllImport("DarumaFrameWork.dll")>
    Public Shared Function rStatusWS_NFCe_Daruma() As Integer
    End Function
    <DllImport("DarumaFrameWork.dll")>
    Public Shared Function rCFVerificarStatus_NFCe_Daruma() As Integer
    End Function

    ''' <summary>
    ''' StrNumItem refers to an item already sold. In the NFCe mapping, -11 reports an index that
    ''' does not exist and -21 reports no surcharge or discount to cancel.
    ''' </summary>
    <DllImport("DarumaFrameWork.dll")>
    Public Shared Function aCFLancarAcrescimoItem_NFCe_Daruma(ByVal StrNumItem As String, ByVal StrTipoAcres As String, ByVal StrValorAcres As String) As Integer
    End Function

    <DllImport("DarumaFrameWork.dll")>
    Public Shared Function aCFLancarDescontoItem_NFCe_Daruma(ByVal StrNumItem As String, ByVal StrTipoDesc As String, ByVal StrValorDesc As String) As Integer
    End Function

    <DllImport("DarumaFrameWork.dll")>
    Public Shared Function aCFCancelarItemParcial_NFCe_Daruma(ByVal StrNumItem As String, ByVal StrQuantidade As String) As Integer
    End Function
    <DllImport("DarumaFrameWork.dll")>
    Public Shared Function aCFCancelarItem_NFCe_Daruma(ByVal StrNumItem As String) As Integer
    End Function

    <DllImport("DarumaFrameWork.dll")>
    Public Shared Function aCFCancelarAcrescimoItem_NFCe_Daruma(ByVal StrNumItem As String) As Integer
    End Function
    <DllImport("DarumaFrameWork.dll")>
    Public Shared Function aCFCancelarDescontoItem_NFCe_Daruma(ByVal StrNumItem As String) As Integer
    End Function
    <DllImport("DarumaFrameWork.dll")>
    Public Shared Function tCFCancelar_NFCe_Daruma(ByVal StrNNF As String, ByVal StrNSerie As String, ByVal StrChAcesso As String, ByVal StrProtAutorizacao As String, ByVal StrJustificativa As String) As Integer
    End Function
    <DllImport("DarumaFrameWork.dll")>
    Public Shared Function aCFEstornarPagamento_NFCe_Daruma(ByVal StrFormaPagtoEstornada As String, ByVal StrFormaPagtoEfetivada As String, ByVal StrValor As String) As Integer
    End Function
    <DllImport("DarumaFrameWork.dll")>
    Public Shared Function iCFImprimir_NFCe_Daruma(ByVal pszPathXMLVenda As String, ByVal strPathRetornoWS As String, ByVal pszLinkQrCode As String, ByVal iNumColunas As Integer, ByVal iTipoNF As Integer) As Integer
    End Function


    ''' <summary>
    ''' Uses the same two-step scheme as the DUAL version, over 26 codes; any other code returns
    ''' String.Empty. 0, -1, -2 and -52 have different texts here than in the DUAL mapping, so a
    ''' code must be mapped by the function that belongs to the call that produced it.
    ''' </summary>
    Public Shared Function DarumaFramework_Mostrar_Retorno_NFCe(ByVal iRetorno As Integer) As String

        Dim strRet As String = String.Empty
        ' The guard lists codes out of numeric order, -135 down to -130 and then -99 and -52. Each
        ' code in it has a matching Case below.
        If iRetorno = 1 Or iRetorno = 0 Or iRetorno = -1 Or iRetorno = -2 Or iRetorno = -3 Or iRetorno = -4 Or iRetorno = -5 Or iRetorno = -6 Or iRetorno = -11 Or iRetorno = -12 Or iRetorno = -21 Or iRetorno = -30 Or iRetorno = -31 Or iRetorno = -100 Or iRetorno = -120 Or iRetorno = -121 Or iRetorno = -122 Or iRetorno = -123 Or iRetorno = -135 Or iRetorno = -134 Or iRetorno = -133 Or iRetorno = -132 Or iRetorno = -131 Or iRetorno = -130 Or iRetorno = -99 Or iRetorno = -52 Then
            Select Case iRetorno
                Case 0
                    strRet = "0 - Não foi possível comunicar com a impressora não fiscal!"
                Case 1
                    strRet = "1 - Operação realizada com sucesso!"
                Case -1
                    strRet = "-1 - Erro encontrado na execução do método!"
                Case -2
                    strRet = "-2 - Chave inválida!"
                Case -3
                    strRet = "-3 - Falha no schema XML!"
                Case -4
                    strRet = "-4 - XML Fora do padrão!"
                Case -5
                    strRet = "-5 - Erro genérico!"
                Case -6
                    strRet = "-6 - Nota já cadastrada na base de dados!"
                Case -11
                    strRet = "-11 - Índice inexistente passado como parâmetro!"
                Case -12
                    strRet = "-12 - Pagamento informado não existe no cupom!"
                Case -21
                    strRet = "-21 - Não existe acréscimo ou desconto a ser cancelado!"
                Case -30
                    strRet = "-30 - Lista não possui itens!"
                Case -31
                    strRet = "-31 - Quantidade informada não pode ser maior que a quantidade vendida!"

                Case -52
                    strRet = "-52 - Erro ao gravar em arquivo temporário!"
                Case -99
                    strRet = "-99 - Parâmetros inválidos ou ponteiro nulo de parâmetro!"
                Case -100
                    strRet = "-100 - Estado do cupom inválido para execução o método!"
                Case -120
                    strRet = "-120 - Encontrada tag inválida!"
                Case -121
                    strRet = "-121 - Estrutura Invalida!"
                Case -122
                    strRet = "-122 - Tag obrigatória não foi informada!"
                Case -123
                    strRet = "-123 - Tag obrigatória não tem valor preenchido!"
                ' -130 to -135 report the coupon's phase: already open, not open, or not in the
                ' sale, totalling, payment or closing phase the called function needs.
                Case -130
                    strRet = "-130 - NFCe já aberta!"
                Case -131
                    strRet = "-131 - NFCe não aberta!"
                Case -132
                    strRet = "-132 - NFCe não em fase de venda!"
                Case -133
                    strRet = "-133 - NFCe não em fase de totalização!"
                Case -134
                    strRet = "-134 - NFCe não em fase de pagamento!"
                Case -135
                    strRet = "-135 - NFCe não em fase de encerramento!"
                Case Else
                    strRet = "Retorno não esperado!"
            End Select

        End If
        Return strRet

    End Function
#End Region
End Class
End Namespace
