Imports System.Windows.Forms

' Cadastros: clientes, produtos, usuários, empresa e as telas de procura.
Public Class RegistersJobsTests

    ' As telas como o programa as abre (instâncias padrão de My.Forms).
    Private ReadOnly Property Telas As ZenteVio.My.MyProject.MyForms
        Get
            Return ZenteVio.My.MyProject.Forms
        End Get
    End Property

    Private Sub Entra()
        Inicia_Programa()
        Telas.f_Principal.lblUsuarioCod.Text = "001"
        Telas.f_Principal.lblUsuarioNome.Text = "ADMINISTRADOR"
    End Sub

    <Fact>
    Public Sub Cliente_novo_e_gravado_e_relido()
        Entra()
        Using r As New Respostas(DialogResult.Yes)
            Consulta("delete from clientes where Nome = @p0", "CLIENTE TESTE 9")
            Dim varTela As f_Clientes_Cad = Telas.f_Clientes_Cad
            varTela.Show()
            Application.DoEvents()
            varTela.cmdNew.PerformClick()
            varTela.txtNome.Text = "CLIENTE TESTE 9"
            varTela.cboUF.Text = "SP"
            varTela.cboMunicipio.Text = "SAO PAULO"
            varTela.txtLimite.Text = "500,00"
            varTela.cmdGravar.PerformClick()
            Dim varTb As DataTable = Consulta("select * from clientes where Nome = @p0", "CLIENTE TESTE 9")
            Assert.Equal(1, varTb.Rows.Count)
            Console.WriteLine(String.Join("|", r.Textos))
        End Using
    End Sub

End Class
