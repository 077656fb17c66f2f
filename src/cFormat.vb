''' <summary>
''' Formatações usadas nas importações e no SPED. É classe de membros Shared (e não módulo) para
''' que Somente_Numero não fique ambíguo com o de AFuncoes nas chamadas sem qualificação. A lógica
''' fica em AFuncoes; aqui só a forma que estes chamadores usam.
''' </summary>
Public NotInheritable Class cFormat

    ''' <summary>
    ''' Somente_Numero de AFuncoes; varPadrao vem de chamadores que o passam vazio.
    ''' </summary>
    Public Shared Function Somente_Numero(ByVal Numero As String, Optional ByVal varPadrao As String = "") As String
        Return AFuncoes.Somente_Numero(Numero)
    End Function

    ''' <summary>
    ''' True quando o CPF (11 dígitos) ou o CNPJ (14) confere, pela regra de FormataCPFCNPJ.
    ''' </summary>
    Public Shared Function Confere_CPF_CNPJ(ByVal varCPFCNPJ As String) As Boolean
        Dim vConfere As Boolean = False
        FormataCPFCNPJ(varCPFCNPJ, vConfere)
        Return vConfere
    End Function

    ''' <summary>
    ''' Código numérico com 6 dígitos ("12" vira "000012"); texto não numérico volta como veio.
    ''' </summary>
    Public Shared Function Digito6(ByVal varCodigo As String) As String
        If IsNumeric(varCodigo) Then Return Format(varCodigo * 1, "000000")
        Return varCodigo
    End Function

    ''' <summary>
    ''' Valor no formato do MySQL, com ponto decimal e sem milhar ("1.234,50" vira "1234.50").
    ''' </summary>
    Public Shared Function MoedaMySQL(ByVal varValor As String, Optional ByVal varPadrao As String = "") As String
        Return FormatMoeda(varValor, varPadrao).Replace(".", "").Replace(",", ".")
    End Function

End Class
