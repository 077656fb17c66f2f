' Partida do programa: a configuração que a tela inicial lê do Veltatia.ini.
Public Class StartTests

    <Fact>
    Public Sub ConfigGet_grava_o_padrao_e_le_o_valor_gravado()
        ' A unique temporary name keeps repeated runs from sharing one ini file.
        Dim varIni As String = Path.Combine(Path.GetTempPath(), "StartTests-" & Guid.NewGuid().ToString("N") & ".ini")
        File.WriteAllLines(varIni, {"[Gestor]", "IPServidor=127.0.0.1", "", "[Veltatia]", "BDCliente=outro"})
        Try
            ' The lookup ignores case, so "gestor"/"ipservidor" find "[Gestor]"/"IPServidor".
            Assert.Equal("127.0.0.1", cConfig_Ini.ConfigGet(varIni, "gestor", "ipservidor", "localhost"))
            Assert.Equal("veltatia", cConfig_Ini.ConfigGet(varIni, "Gestor", "BDCliente", "veltatia"))
            cConfig_Ini.ConfigSet(varIni, "Veltatia", "BDCliente", "veltatia")
            Dim varLinhas As String() = File.ReadAllLines(varIni)
            ' The default written by the earlier read ends up at the end of [Gestor], before the
            ' blank line. ConfigSet replaces the [Veltatia] value in place.
            Assert.Equal({"[Gestor]", "IPServidor=127.0.0.1", "BDCliente=veltatia", "", "[Veltatia]", "BDCliente=veltatia"}, varLinhas)
        Finally
            File.Delete(varIni)
        End Try
    End Sub

End Class
