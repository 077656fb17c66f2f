' Valor por extenso dos recibos (AFuncoes.Numero_Extenso_Moeda, usado em f_ContasR_Add e f_Vendas_Add).
Public Class FiscalScreensTests

    <Fact>
    Public Sub Valor_por_extenso_com_reais_e_centavos()
        Assert.Equal("MIL DUZENTOS E TRINTA E QUATRO REAIS, CINQUENTA E SEIS CENTAVOS", AFuncoes.Numero_Extenso_Moeda(1234.56))
    End Sub

    <Fact>
    Public Sub Valor_por_extenso_no_singular_redondo_e_sem_reais()
        Assert.Equal("UM REAL, UM CENTAVO", AFuncoes.Numero_Extenso_Moeda(1.01))
        Assert.Equal("CEM REAIS", AFuncoes.Numero_Extenso_Moeda(100))
        Assert.Equal("DOIS MILHÕES E CEM MIL REAIS", AFuncoes.Numero_Extenso_Moeda(2100000))
        Assert.Equal("CINQUENTA CENTAVOS", AFuncoes.Numero_Extenso_Moeda(0.5))
    End Sub

End Class
