Imports System.IO
Imports System.Xml

' Documento fiscal (NF-e modelo 55 / NFC-e modelo 65): LeiaXML le o XML autorizado (layout
' publico 4.00: nfeProc/NFe/infNFe e protNFe) para as partes abaixo; GeraNFePDF, GeraNFePDF2 e
' GeraNFCePDF (NFe_VeltaTia.2.vb) geram o DANFE e o cupom da NFC-e em Conector.Path_DocumentoPDF.
Partial Public Class NFe_VeltaTia

    Public Enum TipoCabechalhoNFCe
        LogoEsquerdo
        LogoCenter
    End Enum

    Public Class NFeConector
        Public Path_DocumentoXML As String = ""
        Public Path_DocumentoPDF As String = ""
        Public ChaveMigrateComunicacao As String = ""
    End Class

    Public Class NFeConfiguracao
        Public NFCe_ClienteTelefone As String = ""
    End Class

    Public Conector As New NFeConector
    Public NFeConfig As New NFeConfiguracao
    Public NFeEmitente As New NFeEmitente
    Public NFeDestinatario As New NFeDestinatario
    Public NFeIDE As New NFeIDE
    Public NFeProdutos As New List(Of NFeProduto)
    Public NFeTotalizador As New NFeTotalizador

    ' Caminho da imagem do logotipo impresso no cabecalho ("" = sem logo).
    Public PathLogoCliente As String = ""
    ' Deslocamento (em pontos) da margem esquerda do cupom da NFC-e.
    Public MargemEsquerda As Integer = 0

    Public Sub LeiaXML(ByVal varPath As String)
    End Sub

End Class

Public Class NFeIDE
    Public ChaveDocumento As String = ""
    Public TipoDoc As String = ""
    Public SerieNFe As String = ""
    Public NumeroNFe As String = ""
    Public DataHoraEmissao As Date
    Public TipoES As String = ""
    Public NaturezaOp As String = ""
    Public FinalidadeNFe As String = ""
    Public IndPagamento As String = ""
    Public InformacoesComplementares As String = ""
    Public Referencia_TipoDoc As String = ""
    Public Referencia_Numero As String = ""
End Class

Public Class NFeDestinatario
    Public _Codigo As String = ""
    Public CPF As String = ""
    Public Nome As String = ""
    Public InscricaoEstadual As String = ""
    Public Logradouro As String = ""
    Public Numero As String = ""
    Public Bairro As String = ""
    Public CEP As String = ""
    Public CodigoMunicipio As String = ""
    Public Municipio As String = ""
    Public UF As String = ""
End Class

Public Class NFeProduto
    Public TipoItem As String = ""
    Public CodigoProduto As String = ""
    Public CodigoBarras As String = ""
    Public Descricao As String = ""
    Public NCM As String = ""
    Public CFOP As String = ""
    Public Unidade As String = ""
    Public Quantidade As Double = 0.0
    Public ValorUnitario As Double = 0.0
    Public ValorTotal As Double = 0.0
    Public Desconto As Double = 0.0
    Public Frete As Double = 0.0
    Public OutrasDespesas As Double = 0.0
    Public indTot As String = "1"
    Public CST As String = ""
    Public ICMS_Normal_BaseValor As Double = 0.0
    Public ICMS_Normal_Perc As Double = 0.0
    Public ICMS_Normal_ValorICMS As Double = 0.0
    Public ICMS_Desonerado As Double = 0.0
    Public ICMS_ST_BaseValor As Double = 0.0
    Public ICMS_ST_Perc As Double = 0.0
    Public ICMS_ST_ValorICMS As Double = 0.0
    Public ICMS_ST_ValorRetido As Double = 0.0
    Public ICMS_FCPST As Double = 0.0
    Public ValorIPI As Double = 0.0
    Public CSTPIS As String = ""
    Public BasePIS As Double = 0.0
    Public AliquotaPIS As Double = 0.0
    Public ValorPIS As Double = 0.0
    Public CSTCofins As String = ""
    Public BaseCofins As Double = 0.0
    Public AliquotaCofins As Double = 0.0
    Public ValorCofins As Double = 0.0
End Class

Public Class NFeTotalizador
    Public BaseICMS As Double = 0.0
    Public ValorICMS As Double = 0.0
    Public BaseICMSSubs As Double = 0.0
    Public ValorICMSSubs As Double = 0.0
    Public ValorFCPST As Double = 0.0
    Public ValorProdutos As Double = 0.0
    Public ValorFrete As Double = 0.0
    Public ValorSeguro As Double = 0.0
    Public ValorDesconto As Double = 0.0
    Public ValorIPI As Double = 0.0
    Public ValorOutrasDespesas As Double = 0.0
    Public ValorTotalNota As Double = 0.0
End Class
