Imports System.Reflection
Imports System.Windows.Forms
Imports ZenteVio.My.MyProject

' Partida: o login que f_Principal pede quando ninguém entrou e a rotina automática do início do
' mês (f_Principal.Confere_Rotinas_Automaticas), contra o banco local.
Public Class StartRunTests

    ' Digita usuário e senha e aciona o botão Entrar da tela de login (que se fecha quando aceita).
    Private Function Entrar(ByVal varUsuario As String, ByVal varSenha As String) As f_Login
        Dim varLogin As f_Login = Forms.f_Login
        varLogin.Login_Entrar()
        varLogin.txtUsuario.Text = varUsuario
        varLogin.txtSenha.Text = varSenha
        GetType(f_Login).GetMethod("cmdEntrar_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(varLogin, {varLogin.cmdEntrar, EventArgs.Empty})
        Return varLogin
    End Function

    <Fact>
    Public Sub Sem_usuario_o_acesso_e_recusado_e_o_login_001_admin_entra()
        Inicia_Programa()
        Forms.f_Principal.lblUsuarioCod.Text = "---"
        ' Com usuários cadastrados e ninguém logado, a primeira ativação de f_Principal pede o login.
        Assert.False(Usuario_Acesso("1", 1, varSNO.N, ""))

        Using varMsg As New Respostas(DialogResult.OK)
            Assert.Equal("", Entrar("001", "errada").LblOK.Text)
            ' O usuário digitado fica selecionado: a próxima tentativa o substitui.
            Assert.Equal("001", Forms.f_Login.txtUsuario.SelectedText)
            Assert.Contains("Usuário ou senha inválidos.", varMsg.Textos)
        End Using
        Assert.Equal("---", Forms.f_Principal.lblUsuarioCod.Text)

        ' "1" vira o código "001".
        Assert.Equal("OK", Entrar("1", "admin").LblOK.Text)
        Assert.Equal("001", Forms.f_Principal.lblUsuarioCod.Text)
        Assert.Equal("Administrador", Forms.f_Principal.lblUsuarioTipo.Text)
        Assert.True(Usuario_Acesso("1", 1, varSNO.N, ""))
    End Sub

    <Fact>
    Public Sub Login_recolhido_pelo_coletor_nao_mexe_na_tela_dona()
        Dim varDona As New Form
        Dim varLogin As New f_Login With {.Owner = varDona}
        ' Dispose(False) é o que o finalizador chama, fora da thread das telas.
        GetType(f_Login).GetMethod("Dispose", BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {GetType(Boolean)}, Nothing).Invoke(varLogin, {False})
        Assert.Same(varDona, varLogin.Owner)
    End Sub

    <Fact>
    Public Sub Inicio_do_mes_abre_o_inventario_do_ultimo_dia_do_mes_anterior()
        Inicia_Programa()
        Dim varData As Date = New Date(Now.Year, Now.Month, 1).AddDays(-1)
        Using varMsg As New Respostas(DialogResult.OK)
            Estoque_ConfereInventario()
        End Using
        Assert.Equal(1, Consulta("Select Id from produtos_inventario Where Fechado = 'A' and Finalidade = 'N' and CodigoLoja = @p0 and DataInventario = @p1", varVG_Empresa.CodigoLoja, Format(varData, "yyyy-MM-dd")).Rows.Count)
    End Sub

    ' Sem a chave 9998-UltimoDiaInventario a geração falha: a partida avisa em vez de seguir calada, e
    ' não fica inventário aberto pela metade que impeça a próxima de gerá-lo.
    <Fact>
    Public Sub Inicio_do_mes_que_falha_avisa_e_gera_o_inventario_na_proxima_partida()
        Inicia_Programa()
        Dim varData As String = Format(New Date(Now.Year, Now.Month, 1).AddDays(-1), "yyyy-MM-dd")
        Dim varAbertos As String = "Select Id from produtos_inventario Where Fechado = 'A' and CodigoLoja = @p0 and DataInventario = @p1"
        Consulta("Delete produtos_inventario_prontos from produtos_inventario_prontos join produtos_inventario on produtos_inventario_prontos.ID_Inventario = produtos_inventario.Id Where Fechado = 'A' and CodigoLoja = @p0 and DataInventario = @p1; Delete from produtos_inventario Where Fechado = 'A' and CodigoLoja = @p0 and DataInventario = @p1", varVG_Empresa.CodigoLoja, varData)
        Consulta("Update configpn set Codigo = '9998-UltimoDiaInventario-X' Where Codigo = '9998-UltimoDiaInventario'")
        Try
            Using varMsg As New Respostas(DialogResult.OK)
                Estoque_ConfereInventario()
                Assert.Contains(varMsg.Textos, Function(x) x.StartsWith("Não foi possível gerar o inventário"))
            End Using
            Assert.Equal(0, Consulta(varAbertos, varVG_Empresa.CodigoLoja, varData).Rows.Count)
        Finally
            Consulta("Update configpn set Codigo = '9998-UltimoDiaInventario' Where Codigo = '9998-UltimoDiaInventario-X'")
        End Try

        Using varMsg As New Respostas(DialogResult.OK)
            Estoque_ConfereInventario()
        End Using
        Assert.Equal(1, Consulta(varAbertos, varVG_Empresa.CodigoLoja, varData).Rows.Count)
    End Sub

End Class
