''' <summary>
''' Replaces the zero date '0000-00-00 00:00:00' in the keydate column with 2018-01-01 in the
''' clientes and contas_rp tables. The public entry point only calls the private routine.
''' </summary>
Module Correcoes

    Public Sub PNCorrecao_PlanoContasCod()

        Call Corrige_keyClientes()

    End Sub

    Private Sub Corrige_keyClientes()

        Dim varSql As String

        varSql = "update clientes set keydate = '2018-01-01' where keydate = '0000-00-00 00:00:00'"
        BancoDados.Comando_SQL(varSql, False)

        varSql = "update contas_rp set keydate = '2018-01-01' where keydate = '0000-00-00 00:00:00'"
        BancoDados.Comando_SQL(varSql, False)

    End Sub


End Module
