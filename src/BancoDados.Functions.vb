' Holds the module-wide database state and opens the MySQL connections the rest of the program
' uses. ADOCom reaches the local company database, built from the ini settings. ADOComNet reaches
' the remote central server, whose address and credentials sit in public fields that
' ConectaBancoWebPN rewrites before connecting. Empresa_Dados reads the company row through ADOCom
' into varVG_Empresa and vgEmpresaDados, so ConectaBanco must have opened it first.
' Empresa_Chave_Acesso then uses the CNPJ that Empresa_Dados loaded to look up the client record
' remotely and copy its access key and folder alias into local settings.
#Region " Imports "
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports ZenteVio.mVariaveisG
Imports System.Net
Imports ZenteVio.AFuncoes
Imports ZenteVio.mBancoDados
Imports PdfSharp.Drawing
Imports Bunifu
Imports System.Net.Mail
#End Region

Partial Module BancoDados

    Private WithEvents httpClient As WebClient

    Public varGSerieNFCe As String
    Public varVG_EmpresaLocal As String

    ''' <summary>
    ''' Read from the about form's label when the module first initializes, lowercased; ConectaBanco
    ''' and ConectaBancoWebPN compare it with "si2rev" and "interno" to pick other servers.
    ''' </summary>
    Public varSistemaPadraoBD As String = My.Forms.f_Sobre.lblPadraoBD.Text.ToLower
    ''' <summary>
    ''' The prefixes "simplicia " and "gestor " are stripped after lowercasing, so a label "Gestor
    ''' KontroXML" becomes "kontroxml", the value Empresa_Chave_Acesso checks.
    ''' </summary>
    Public varSistemaVersao As String = My.Forms.f_Sobre.LblVersaoNome.Text.ToLower.Replace("simplicia ", "").Replace("gestor ", "")

    Public varVG_Terminal As String = ""

    ''' <summary>
    ''' Variavel que pode retornar :
    ''' - "L"  = Lojas (tela principal), ativar
    ''' - "LDB"  = Lojas (tela principal), DB
    ''' - "A"  = Atualiza
    ''' - "AP" = Atualiza Veltatia
    ''' </summary>
    ''' <remarks></remarks>
    Public varVG_RegistroPN As String = "L"
    Public varVG_RegistroTAviso As String = "N"

    Public varVG_VersaoConecor As String = ""

    Public varVGAviso1 As String = "Existe uma situação pendente com a VeltaTia." & vbCrLf & "Ligue informando o código : FA-1" & vbCrLf & "Telefone : (11) 5555-0100"
    Public varVGAviso2 As String = "Seu sistema está funcionando em modo parcial," & vbCrLf & "e poderá ter algumas funções desabilitadas." & vbCrLf & "Ligue informando o código : FA-2" & vbCrLf & "Telefone : (11) 5555-0100"
    Public varVGAvisoB As String = "Não foi possível executar esta função." & vbCrLf & "Ligue informando o código : FB-1" & vbCrLf & "Telefone : (11) 5555-0100"  ' Não foi possível executar esta função

    ''' <summary>
    ''' Filled by Empresa_Dados; the company's tax and address data is read from here.
    ''' </summary>
    Public varVG_Empresa As New NFeEmitente

    ''' <summary>
    ''' Local company database, opened by ConectaBanco.
    ''' </summary>
    Public ADOCom As New MySqlConnection
    ''' <summary>
    ''' Remote server connection, opened and reused by ConectaBancoWebPN.
    ''' </summary>
    Public ADOComNet As New MySqlConnection
    Public ADOComBridge As New MySqlConnection

    ''' <summary>
    ''' Evaluated once at module initialization, so an ini change only counts on the next start
    ''' unless ConectaBancoWebPN reassigns the field.
    ''' </summary>
    Public varServidorPNMySql As String = ServidorPN("203.0.113.10")
    Public varServidorPNWeb As String = ServidorPN("203.0.113.10")
    Public varServidorPNFTP As String = ServidorPN("203.0.113.10")
    Public varServidorFTPLoginU As String = "usuarioftp"
    Public varServidorFTPLoginS As String = "<FTP_PASSWORD>"
    ''' <summary>
    ''' Used as the database name in the remote connection string; ConectaBancoWebPN replaces it in
    ''' the si3revenda branch and outside "interno" mode.
    ''' </summary>
    Public varServidorPNWebTabModelo As String = "#modelo"
    Public varServidorPNWebLogin As String = "usuarioweb"
    Public varServidorPNWebSenha As String = "<WEB_PASSWORD>"
    Public varVeltaTiaLocal As Boolean = False

    ' Servidor VeltaTia: a chave ServidorPN de Veltatia.ini [Gestor], quando preenchida, substitui o endereço fixo.
    Public Function ServidorPN(ByVal varPadrao As String) As String
        ' Only the exact value "-" falls back to varPadrao; any other text returned is used as the
        ' server address.
        Dim varServidor As String = cConfig_Ini.ConfigGet(App_Path() & "\Veltatia.ini", "Gestor", "ServidorPN", "-")
        If varServidor = "-" Then Return varPadrao
        Return varServidor
    End Function

    ''' <summary>
    ''' Opens ADOCom from the ini settings unless it is already open. A MySqlException during Open
    ''' is caught and dropped, so callers check ADOCom.State afterwards, as ConectaBancoWeb does.
    ''' </summary>
    Public Sub ConectaBanco(Optional ByVal varTimeOut As Integer = 15)

        ' An open connection is kept with its session; only a non-open state leads to a new
        ' connection object.
        If ADOCom.State = ConnectionState.Open Then Exit Sub
        If ADOCom IsNot Nothing Then ADOCom.Close()

        Dim ConexaoString As String
        Dim varServidor As String = cConfig_Ini.ConfigGet(App_Path() & "\Veltatia.ini", "Gestor", "IPServidor", "localhost")
        Dim varBanco As String = cConfig_Ini.ConfigGet(App_Path() & "\Veltatia.ini", "Gestor", "BDCliente", "veltatia")
        ' The default is Cripto("(default)"), so after DesCripto a missing key compares equal to
        ' "(default)" below and selects the built-in login.
        Dim varLogin As String = DesCripto(cConfig_Ini.ConfigGet(App_Path() & "\Veltatia.ini", "Gestor", "BDLogin", Cripto("(default)")))
        Dim varSenha As String = "<DB_PASSWORD>"

        ' A custom login also takes its password from the encrypted BDSenha key.
        If varLogin <> "(default)" Then
            varSenha = DesCripto(cConfig_Ini.ConfigGet(App_Path() & "\Veltatia.ini", "Gestor", "BDSenha", "-"))
        Else
            varLogin = "usuarioweb"
        End If

        ' Example: server "localhost", database "veltatia", timeout 15 yields
        ' "server=localhost;user id=...; password=...; database=veltatia; pooling=false; Connect
        ' Timeout=15; ". With pooling off, Close ends the physical session.
        ConexaoString = String.Format("server={0};user id={1}; password={2}; database=" & varBanco & "; pooling=false; Connect Timeout=" & varTimeOut & "; ", varServidor, varLogin, varSenha)

        ' Compared with the raw label text, unlike the lowercased varSistemaPadraoBD. "interno"
        ' replaces the whole string with a fixed internal server, ignoring the ini settings and
        ' varTimeOut.
        Dim varPadrao As String = My.Forms.f_Sobre.lblPadraoBD.Text
        If varPadrao = "interno" Then
            ConexaoString = String.Format("server={0};user id={1}; password={2}; database=interno; pooling=false", "192.168.1.95", "usuarioweb", "<WEB_PASSWORD>")
            ' One specific machine reaches that server through another address.
            If cWinInfo.GetNomeComputador() = "SERVER-2015A" Then ConexaoString = String.Format("server={0};user id={1}; password={2}; database=interno; pooling=false", "203.0.113.10", "usuarioweb", "<WEB_PASSWORD>")
        End If

        ' Checked after "interno", so "si2rev" overrides any string built before it with the fixed
        ' revenda server and login.
        If varSistemaPadraoBD = "si2rev" Then
            varServidor = "203.0.113.20"
            varBanco = "si3revenda"
            ConexaoString = String.Format("server={0};user id={1}; password={2}; database=" & varBanco & "; pooling=false; Connect Timeout=" & varTimeOut & "; ", varServidor, "si3revenda", "<SI3_PASSWORD>")
        End If

        Dim varTempo As Integer
        Dim varHoraServidor As String
        ' Must run before Open so the connector can resolve the charset name the server reports.
        Charset_Utf8mb3()
        Try
            ADOCom = New MySqlConnection(ConexaoString)
            ADOCom.Open()
            varTempo = ADOCom.ConnectionTimeout
            ' After a successful open, the server clock is compared with this terminal's. A
            ' mismatch only shows a warning, and the connection stays open.
            If Not Confere_Hora_Servidor(varHoraServidor, True) Then MsgBox("A data/hora do servidor está diferente deste terminal." & vbCrLf & "Servidor : " & varHoraServidor, MsgBoxStyle.Critical, "Aviso")
        Catch ex As MySqlException

        End Try

    End Sub

    ' O MariaDB (10.6 em diante) chama o utf8 das colunas de SHOW e information_schema de "utf8mb3",
    ' nome que o MySql.Data 6.9 não conhece: passa a valer o mesmo conjunto de caracteres do "utf8".
    Public Sub Charset_Utf8mb3()
        ' Uses reflection to reach the connector's internal static CharSetMap.mapping dictionary.
        Dim varMapa As Collections.IDictionary = GetType(MySqlConnection).Assembly.GetType("MySql.Data.MySqlClient.CharSetMap").GetField("mapping", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing)
        ' The utf8 entry is aliased once; later calls find the key and leave the map as is.
        If Not varMapa.Contains("utf8mb3") Then varMapa("utf8mb3") = varMapa("utf8")
    End Sub

    ''' <summary>
    ''' Forces a fresh local connection. ADOCom is closed, then ConectaBanco is tried up to five
    ''' times, pausing 500 ms after each attempt and stopping once the state is no longer Closed.
    ''' </summary>
    Public Function ConectaBancoWeb() As Object

        Try
            ' Closing first is required because ConectaBanco exits at once when ADOCom is already
            ' open.
            ADOCom.Close()
        Catch ex As Exception

        End Try

        ' If the server never answers, this can take five connect timeouts (5 × 15 s by default)
        ' plus 5 × 500 ms of pauses.
        For i As Integer = 1 To 5

            If ADOCom.State = ConnectionState.Closed Then

                ConectaBanco()
                TempoMilisec(500, True)

            Else
                Exit For
            End If

        Next
    End Function

    ''' <summary>
    ''' Ensures ADOComNet is open on the remote server and returns True when it is. Unless
    ''' varPreConfigurado is set, it first rewrites the shared varServidorPN* fields for the current
    ''' mode, which also changes the target of later calls.
    ''' </summary>
    Public Function ConectaBancoWebPN(ByVal varBancoDados As String, Optional ByVal varPreConfigurado As Boolean = False) As Boolean

        ' Applied even when varPreConfigurado is True; this is how Empresa_Chave_Acesso reaches
        ' this server without the mode-based rewrites below.
        If varBancoDados = "si3revenda" Then
            varServidorPNWebTabModelo = "si3revenda"
            varServidorPNMySql = ServidorPN("203.0.113.20")
            varServidorPNWebLogin = "si3revenda"
            varServidorPNWebSenha = "<SI3_PASSWORD>"
        End If

        If Not varPreConfigurado Then

            ' Outside "interno" mode, every name except "test" goes to the public web host with
            ' the gdmodelo login. "#modelo" is first renamed "modelo" for the open-database check
            ' below.
            If varSistemaPadraoBD <> "interno" And varBancoDados <> "test" Then
                If varBancoDados = "#modelo" Then
                    varBancoDados = "modelo"
                End If
                varServidorPNWeb = ServidorPN("www.exemplo-web.example")
                varServidorPNWebTabModelo = "gdmodelo"
                varServidorPNMySql = ServidorPN("mysql.exemplo-db.example")
                varServidorPNWebLogin = "gdmodelo"
                varServidorPNWebSenha = "<GDMODELO_PASSWORD>"
            End If

            ' In "interno" mode only "modelo" keeps the current fields. Any other name goes to the
            ' internal server, with a different address on one specific machine.
            If varSistemaPadraoBD = "interno" Then
                If varBancoDados = "modelo" Then
                Else
                    If cWinInfo.GetNomeComputador() = "SERVER-2015A" Then
                        varServidorPNMySql = "203.0.113.10"
                    Else
                        varServidorPNMySql = "192.168.1.95"
                    End If
                    varServidorPNWebLogin = "usuarioweb"
                    varServidorPNWebSenha = "<WEB_PASSWORD>"
                End If
            End If

        End If

        ConectaBancoWebPN = False
        Dim ConexaoString As String

        ' SELECT DATABASE() tells which database the open session uses. A case-insensitive match
        ' with varBancoDados reuses the connection. A query error jumps to Reconectar.
        If ADOComNet.State = ConnectionState.Open Then
            Dim msql As String = "SELECT DATABASE() as bancodados FROM DUAL;"
            Dim ADORS_Banco As New MySqlDataAdapter(msql, ADOComNet)
            Dim MyData As New DataTable
            On Error GoTo Reconectar
            ADORS_Banco.Fill(MyData)
            If MyData.Rows.Count > 0 Then
                If LCase(MyData.Rows(0)("bancodados").ToString) = LCase(varBancoDados) Then
                    Return True
                End If
            End If
            On Error GoTo 0
        End If

Reconectar:
        ' GoTo -1 clears the error that may have led here, so the later On Error GoTo Falhou can
        ' trap a new one.
        On Error GoTo -1
        On Error GoTo 0
        ' The old connection is closed before a new one is built, whether the check failed or
        ' named another database.
        If ADOComNet IsNot Nothing Then
            ADOComNet.Close()
        End If

        If ADOComNet.State = ConnectionState.Open Then
            ADOComNet.Close()
        End If

        ' For the fixed public address an internet check runs first. For every host, port 3306
        ' must answer before Open is tried; otherwise the function returns False.
        If varServidorPNMySql = "203.0.113.10" Then
            If Not IsWebConnected() Then
                Exit Function
            End If
        End If

        If Not CheckPortOpen(varServidorPNMySql, 3306) Then
            Exit Function
        End If

        ' The database comes from varServidorPNWebTabModelo, not varBancoDados. For example,
        ' "modelo" outside "interno" mode opens gdmodelo.
        ConexaoString = String.Format("server={0};user id={1}; password={2}; database=" & varServidorPNWebTabModelo & "; pooling=false", varServidorPNMySql, varServidorPNWebLogin, varServidorPNWebSenha)
        ADOComNet = New MySqlConnection(ConexaoString)
        ' A failed Open jumps to Falhou and returns the False set at the start.
        On Error GoTo Falhou
        ADOComNet.Open()
        Return True

Falhou:
        Exit Function

    End Function

    ''' <summary>
    ''' Loads one company row, joined to its municipality on UF plus city name, into varVG_Empresa.
    ''' It then copies the data into a new vgEmpresaDados and refreshes the main form's CNPJ label.
    ''' With no varCodigo it loads the row with Id 1.
    ''' </summary>
    Public Sub Empresa_Dados(Optional ByVal varCodigo As String = "")

        Dim msql As String
        msql = "Select empresas.*, nfe_municipios.codigo as CodigoMunicipio from empresas Left join nfe_municipios on concat(nfe_municipios.siglauf, nfe_municipios.nome) = concat(empresas.uf, empresas.municipio) " &
               " Where Empresas.Codigo = @codigo;"


        If varCodigo = "" Then
            msql = "Select empresas.*, nfe_municipios.codigo as CodigoMunicipio from empresas Left join nfe_municipios on concat(nfe_municipios.siglauf, nfe_municipios.nome) = concat(empresas.uf, empresas.municipio) " &
              " Where Empresas.Id = '1';"
        End If

        Dim ADORS_QG As New MySqlDataAdapter(msql, ADOCom)
        ' The parameter is added in both cases; the Id 1 query simply doesn't reference it.
        ADORS_QG.SelectCommand.Parameters.AddWithValue("@codigo", varCodigo)
        Dim MyData As New DataTable
        ' On a query error, CNPJ is cleared and the label shows it beside the previous street, and
        ' vgEmpresaDados is left as it was.
        Try
            ADORS_QG.Fill(MyData)
        Catch ex As Exception

            varVG_Empresa.CNPJ = ""
            My.Forms.f_Principal.lblCNPJ.Text = varVG_Empresa.CNPJ & " - " & varVG_Empresa.End_Rua
            Exit Sub

        End Try


        If MyData.Rows.Count > 0 Then

            ' In test mode, fixed CNPJ, state registration, CEP, phone and e-mail are set. CEP,
            ' phone and e-mail are overwritten from the row just below, so only CNPJ and state
            ' registration keep test values.
            If My.Forms.f_Sobre.LblModo.Text = "Testes" Then
                'Empresa teste
                varVG_Empresa.CNPJ = "00.000.000/0001-00"
                varVG_Empresa.InscricaoEstadual = "0000000000"
                varVG_Empresa.CEP = "00000-000"
                varVG_Empresa.Telefone = "(11) 5555-0101"
                varVG_Empresa.E_mail = "teste@empresa-teste.example"
            Else
                varVG_Empresa.CNPJ = MyData.Rows(0)("CPF").ToString
                varVG_Empresa.InscricaoEstadual = MyData.Rows(0)("InscricaoEstadual").ToString
            End If


            ' Commas become dots, e.g. "12,345,678/0001-90" becomes "12.345.678/0001-90".
            ' Empresa_Chave_Acesso applies the same replacement before its lookup.
            varVG_Empresa.CNPJ = varVG_Empresa.CNPJ.Replace(",", ".")
            ' An empty column keeps any value from an earlier load.
            If Not MyData.Rows(0)("InscricaoMunicipal").ToString = "" Then varVG_Empresa.InscricaoMunicipal = MyData.Rows(0)("InscricaoMunicipal").ToString
            varVG_Empresa.CodigoLoja = MyData.Rows(0)("Codigo").ToString
            varVG_Empresa.Nome = Trim(MyData.Rows(0)("Nome").ToString)
            varVG_Empresa._Apelido = Trim(MyData.Rows(0)("ApelidoPasta").ToString)
            varVG_Empresa.NomeFantasia = Trim(MyData.Rows(0)("NomeFantasia").ToString)
            varVG_Empresa.End_Rua = Trim(MyData.Rows(0)("Endereco").ToString)
            varVG_Empresa.End_Numero = MyData.Rows(0)("Numero").ToString
            varVG_Empresa.End_Bairro = MyData.Rows(0)("Bairro").ToString
            varVG_Empresa.Municipio = MyData.Rows(0)("Municipio").ToString
            varVG_Empresa.CEP = MyData.Rows(0)("CEP").ToString
            ' Mid takes up to ten characters from position 5 of the joined code, and only that
            ' part is decrypted.
            varVG_Empresa.CodigoMunicipio = DesCripto(Mid(MyData.Rows(0)("CodigoMunicipio").ToString, 5, 10))

            varVG_Empresa.UF = MyData.Rows(0)("UF").ToString
            varVG_Empresa.Telefone = MyData.Rows(0)("Telefone").ToString
            varVG_Empresa.E_mail = MyData.Rows(0)("E_mail").ToString
            varVG_Empresa.Site = MyData.Rows(0)("HTTP").ToString


            ' An empty CRT defaults to "1".
            If Not MyData.Rows(0)("CRT").ToString = "" Then varVG_Empresa.CRT = MyData.Rows(0)("CRT").ToString Else varVG_Empresa.CRT = "1"
            vgEmpresaCodigo = varVG_Empresa.CodigoLoja

            ' "0" maps to "LP". "-1", "1", an empty value or a missing column (caught below) give
            ' "LR". Any other stored text is kept as is.
            varVG_Empresa.RegimeApuracao = "LR"
            Try
                If Not MyData.Rows(0)("RegimeApuracao").ToString = "" Then varVG_Empresa.RegimeApuracao = MyData.Rows(0)("RegimeApuracao").ToString
            Catch ex As Exception

            End Try
            If varVG_Empresa.RegimeApuracao = "-1" Then varVG_Empresa.RegimeApuracao = "LR"
            If varVG_Empresa.RegimeApuracao = "0" Then varVG_Empresa.RegimeApuracao = "LP"
            If varVG_Empresa.RegimeApuracao = "1" Then varVG_Empresa.RegimeApuracao = "LR"
            If varVG_Empresa.RegimeApuracao = "" Then varVG_Empresa.RegimeApuracao = "LR"


            ' Each logo format is fetched and saved in its own Try, so one failure doesn't stop
            ' the others. The files go to Relatorios\imagens as Rel-A4.jpg, Rel-48C.jpg and
            ' Logo-NFe.jpg.
            Try
                Dim pbxBaixarLOGO As New PictureBox
                pbxBaixarLOGO.Image = Mostra_Foto("EmpresaLogo", varCodigo, "RelatoriosA4")
                pbxBaixarLOGO.Image.Save(Path_Local(App_Path & "\Relatorios\imagens\Rel-A4.jpg"))
            Catch ex As Exception

            End Try

            Try

                Dim pbxBaixarLOGOx As New PictureBox
                pbxBaixarLOGOx.Image = Mostra_Foto("EmpresaLogo", varCodigo, "NFCe48C")
                pbxBaixarLOGOx.Image.Save(Path_Local(App_Path & "\Relatorios\imagens\Rel-48C.jpg"))
            Catch ex As Exception

            End Try

            Try

                Dim pbxBaixarLOGOx As New PictureBox
                pbxBaixarLOGOx.Image = Mostra_Foto("EmpresaLogo", varCodigo, "NFe")
                pbxBaixarLOGOx.Image.Save(Path_Local(App_Path & "\Relatorios\imagens\Logo-NFe.jpg"))
            Catch ex As Exception

            End Try

        Else

            ' Without a company row the program cannot continue. End terminates the process
            ' immediately.
            MsgBox("Sem empresa 1 cadastrada." & vbCrLf & "Solicite atendimento técnico.", MsgBoxStyle.Critical, "Aviso")
            End
            Application.Exit()
            Exit Sub

        End If

        My.Forms.f_Principal.lblCNPJ.Text = varVG_Empresa.CNPJ & " - " & varVG_Empresa.End_Rua
        ' ---- novo

        vgEmpresaDados = New EmpresaDados
        ' A fresh object on each load, so holders of the previous instance keep the old data.
        ' CodigoLoja and CodigoMunicipio are not copied, and End_Complemento and Pais come from
        ' whatever varVG_Empresa already held.
        vgEmpresaDados.CEP = varVG_Empresa.CEP
        vgEmpresaDados.CNPJ = varVG_Empresa.CNPJ
        vgEmpresaDados.CRT = varVG_Empresa.CRT
        vgEmpresaDados.End_Bairro = varVG_Empresa.End_Bairro
        vgEmpresaDados.End_Complemento = varVG_Empresa.End_Complemento
        vgEmpresaDados.End_Numero = varVG_Empresa.End_Numero
        vgEmpresaDados.End_Rua = varVG_Empresa.End_Rua
        vgEmpresaDados.E_mail = varVG_Empresa.E_mail
        vgEmpresaDados.InscricaoEstadual = varVG_Empresa.InscricaoEstadual
        vgEmpresaDados.InscricaoMunicipal = varVG_Empresa.InscricaoMunicipal
        vgEmpresaDados.Municipio = varVG_Empresa.Municipio
        vgEmpresaDados.Nome = varVG_Empresa.Nome
        vgEmpresaDados.NomeFantasia = varVG_Empresa.NomeFantasia
        vgEmpresaDados.Pais = varVG_Empresa.Pais
        vgEmpresaDados.RegimeApuracao = varVG_Empresa.RegimeApuracao
        vgEmpresaDados.Site = varVG_Empresa.Site
        vgEmpresaDados.Telefone = varVG_Empresa.Telefone
        vgEmpresaDados.UF = varVG_Empresa.UF
        vgEmpresaDados._Apelido = varVG_Empresa._Apelido

    End Sub

    ''' <summary>
    ''' Shows the scale registration dialog modally in repair mode.
    ''' </summary>
    Public Sub Repara_Banco()

        ' "Repair" is read while the dialog is open. It is not one of the values listed on
        ' varVG_RegistroPN, so the previous value comes back once the dialog closes, and the
        ' dialog is disposed so the scale screen opens afresh on its own first page.
        Dim varRegistro As String = varVG_RegistroPN
        varVG_RegistroPN = "Repair"

        My.Forms.f_Balancas_Cad.ShowDialog()
        My.Forms.f_Balancas_Cad.Dispose()
        varVG_RegistroPN = varRegistro

    End Sub

    ''' <summary>
    ''' Looks up the client by the loaded company CNPJ on the remote si3revenda database and returns
    ''' its access key. It returns "" when the connection fails or no row matches. Except in the
    ''' kontroxml version, it also stores the key for this store, copies the folder alias locally
    ''' and flags SPD clients.
    ''' </summary>
    Public Function Empresa_Chave_Acesso()

        Dim varConect As Boolean

        ' True limits ConectaBancoWebPN to the si3revenda settings, skipping the mode-based
        ' rewrites.
        varConect = ConectaBancoWebPN("si3revenda", True)

        If varConect = False Then
            MsgBox("Não foi possível conectar ao servidor da Veltatia.", MsgBoxStyle.Information, "Aviso")
            Return ""
        End If

        ' This is the value returned when the query finds no row.
        Empresa_Chave_Acesso = ""

        Dim varSQL As String
        varSQL = "Select ChaveAcesso, ApelidoPasta, TipoXML from clientes Where cpf = @cpf;"

        Dim ADORS_Cliente As New MySqlDataAdapter(varSQL, ADOComNet)
        ADORS_Cliente.SelectCommand.Parameters.AddWithValue("@cpf", varVG_Empresa.CNPJ.Replace(",", "."))
        Dim MyData As New DataTable

        ' Not wrapped in Try, so a query error reaches the caller.
        ADORS_Cliente.Fill(MyData)

        If MyData.Rows.Count > 0 Then

            If Not varSistemaVersao = "kontroxml" Then


                Config_VeltaTia("NFe-ChaveAcesso", MyData.Rows(0)("chaveacesso").ToString, False, True, varVG_Empresa.CodigoLoja, "")

                If Not MyData.Rows(0)("ApelidoPasta").ToString = "" Then
                    Dim msql As String
                    ' The statement is concatenated, so both values go through
                    ' MySqlHelper.EscapeString.
                    msql = "update empresas set apelidopasta = '" & MySqlHelper.EscapeString(MyData.Rows(0)("ApelidoPasta").ToString) & "' where Codigo = '" & MySqlHelper.EscapeString(varVG_Empresa.CodigoLoja) & "' "
                    Comando_SQL(msql, False)

                End If

                ' "*" records the SPD flag for every store rather than only the current one.
                If MyData.Rows(0)("TipoXML").ToString = "SPD" Then Config_VeltaTia("Cusco-ClienteSPD", "1", False, True, "*", "")

            End If

            Return MyData.Rows(0)("chaveacesso").ToString

        End If

    End Function


End Module
