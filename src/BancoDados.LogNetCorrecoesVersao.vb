' Records usage events in the _loghsnet table and applies data corrections to the connected
' database. Grava_Log_Net loads rows through a data adapter, reuses the first match or appends a
' new row, fills it from company and version data, and writes it back, dropping any error
' silently. CorrecoesVersao opens the local connection if it is closed. It then fixes produtos
' depending on the database standard shown in f_Sobre, and fixes vendac depending on a
' configuration flag.
Imports System.Security.Cryptography
Imports MySql.Data.MySqlClient
Imports MySql.Data.Types
Imports System.Net.Mail
Imports System.Drawing.Drawing2D


Partial Module BancoDados

    '===========================================================================================================================================

    '===========================================================================================================================================
    Public Sub Grava_Log_Net(varTela As String, varFuncao As String, varRegistro As String, varHistorico As String)

        Dim SQL As String
        Dim da As MySqlDataAdapter
        Dim ds As DataTable
        Dim cb As MySqlCommandBuilder
        Dim dr As DataRow

        ' The filter only decides whether an existing row is overwritten or a new one is added,
        ' because Tela is replaced with varTela below.
        SQL = "Select * from _loghsnet Where Tela = 'NovoNovo';"

        da = New MySqlDataAdapter(SQL, ADOComNet)
        ds = New DataTable()
        ' The builder derives the INSERT and UPDATE statements that da.Update needs from this
        ' select.
        cb = New MySqlCommandBuilder(da)

        '### ABRIR CONEXAO
        Try
            ' If connecting or filling throws, the sub returns and nothing is logged.
            ConectaBancoWebPN("modelo", False)

            da.Fill(ds)
        Catch ex As Exception
            Exit Sub
        End Try

        If ds.Rows.Count > 0 Then
            dr = ds.Rows(0)
        Else
            dr = ds.NewRow()
            ds.Rows.Add(dr)
        End If

        ' An empty CNPJ means the company data is not loaded yet, so it is fetched before the
        ' Cliente text is built.
        If varVG_Empresa.CNPJ = "" Then
            Empresa_Dados("")

        End If

        dr.Item("Cliente") = varVG_Empresa.NomeFantasia + "  (" + varVG_Empresa.Nome + ")"
        dr.Item("CNPJ") = varVG_Empresa.CNPJ

        dr.Item("Sistema") = varSistemaVersao
        dr.Item("Versao") = f_Sobre.LblVersaoBuild.Text
        ' Date and time are stored as separate day-first text fields.
        dr.Item("Data") = Format(Date.Now, "dd-MM-yyyy")
        dr.Item("Hora") = Format(Date.Now, "HH:mm:ss")
        dr.Item("Tela") = varTela
        dr.Item("Funcao") = varFuncao
        dr.Item("Registro") = varRegistro
        dr.Item("Historico") = varHistorico

        Try
            cb.GetUpdateCommand()

            ' Mandar a atualizacao para o banco de dados

            da.Update(ds)

        Catch ex As Exception
        End Try

    End Sub


    '#### CORREcOES PARA VERSAO #####
    Public Sub CorrecoesVersao(varTela As String)

        If ADOCom.State = ConnectionState.Closed Then
            ConectaBanco(15)

        End If

        If varTela = "f_Splash" Then
            f_Splash.LblStatus.Text = "Aguarde, checagem de dados..."

        End If

        Application.DoEvents()

        Dim varsDBEFICC As String = f_Sobre.lblPadraoBD.Text

        PNCorrecao_PlanoContasCod()

        '### CORRECOES PARA GOLD, PRIME, SILVER, BRONZE
        If varsDBEFICC = "gold" Or varsDBEFICC = "silver" Or varsDBEFICC = "bronze" Or varsDBEFICC = "prime" Then

            Dim varS_SQL As String = ""

            varS_SQL = "update produtos set EstQuantidade_000001 = '0' where EstQuantidade_000001 is null"
            Comando_SQL(varS_SQL, False)

            ' MySQL zero dates cannot convert to a .NET DateTime, so they are replaced with a
            ' fixed valid date.
            varS_SQL = "update produtos set keydate = '2000-01-01 00:00:00' where keydate = '0000-00-00 00:00:00' or keydate is null "
            Comando_SQL(varS_SQL, False)


            Try

            Catch ex As Exception
            End Try

        End If


        Try
            '### ALTERAR PEGAVENDEDOR
            If Config_VeltaTia("VendaMostraVendedor", "0", False, False, "*", "") = "0" Then
                ' When the flag is "0", an empty salesperson code is filled with the first three
                ' characters of cabin_usu.
                Comando_SQL("Update vendac set codigovendedor = mid(cabin_usu,1,3) where codigovendedor = '' ", True)

            End If

        Catch ex As Exception
        End Try

    End Sub


End Module
