Imports MySql.Data.MySqlClient
Imports System.IO

Public Class f_Terminal
    ''' <summary>
    ''' Starts True so that the first activation always runs the opacity effect. It is cleared once
    ''' the effect has run.
    ''' </summary>
    Dim varShow As Boolean = True
    Dim varTipoLiberacaoNet As String

    Private Sub f_Terminal_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' The effect runs on the first activation, and again on any later activation while the
        ' form height is not 505.
        If varShow = True Or Not Me.Height = 505 Then
            Efect_Form(Me, "OpacyON", "D")
            varShow = False
        End If
    End Sub

    Private Sub f_Terminal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The order matters here: the labels filled by Identifica_Terminal (WinCrypto, key, ASCII
        ' value) are read by Verifica_Terminal and by the lookups it makes.
        Skin_Form(Me, 0)
        Identifica_Terminal()
        Verifica_Terminal()
    End Sub

    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click
        ' Hides the form instead of closing it, so this instance and its labels (key, terminal
        ' number) stay available to other callers.
        Me.Hide()
    End Sub

    Public Sub Identifica_Terminal()
        ' Reading the machine data again is skipped once the key, the ASCII label and
        ' varVG_Terminal are all filled. Verifica_Terminal, NTerminalCusco and Seta_NumeroTerminal
        ' all call this method, so after the first call they reuse that first reading.
        If Not LblChave.Text = "---" And Not LblChave.Text = "" And Not varVG_Terminal = "" And Not LblASCII.Text = "---" Then
            Exit Sub
        End If

        LblWindowsCry.Text = cWinInfo.GetWindowsInstalCryptography
        LblIdComputador.Text = cWinInfo.GetCpuSerialNumber
        ' If reading the motherboard serial throws, "-" is used in its place, so the key can still
        ' be built.
        Try
            LblIdPlacaMae.Text = cWinInfo.GetPlacaMaeSerialNumber
        Catch ex As Exception
            LblIdPlacaMae.Text = "-"
        End Try
        LblIdHD.Text = cWinInfo.GetDriveSerialNumber("C:")
        LblHDTotal.Text = cWinInfo.GetDriveSpace("C:")
        ' Removes "-OEM-" first and then every remaining dash. For example, "AB-OEM-CD-EF" becomes
        ' "ABCD-EF" and then "ABCDEF".
        LblWindowsNS.Text = cWinInfo.GetWindowsKey.Replace("-OEM-", "").Replace("-", "")
        LblIP.Text = cWinInfo.GetEnderecoIP
        LblNomeComputador.Text = cWinInfo.GetNomeComputador
        LblNomeRede.Text = cWinInfo.GetNomeRede()
        ' The key joins the CPU serial, board serial, disk serial, disk size and Windows key. The
        ' WinCrypto value, IP address and computer/network names are shown but do not affect the
        ' key.
        LblChave.Text = LblIdComputador.Text + LblIdPlacaMae.Text + LblIdHD.Text + LblHDTotal.Text + LblWindowsNS.Text
        LblChave.Text = LblChave.Text.Replace(" ", "")
        ' The value from Soma_ASCII_Exp is also stored in varVG_Terminal. That global must be
        ' non-empty for the early exit above to apply.
        LblASCII.Text = Soma_ASCII_Exp(LblChave.Text)
        varVG_Terminal = LblASCII.Text
    End Sub

    ''' <summary>
    ''' Decides the terminal's release state from the remote _terminais table over ADOComNet and
    ''' shows it in the labels and in f_Sobre.LblModo. It then writes identification and last-login
    ''' data back to that remote row, inserting the row if none matched. No value is ever returned.
    ''' </summary>
    Public Function Verifica_Terminal()
        'Tipo_Liberacao: PT=VeltaTia Teste / PP=VeltaTia Produção / F=Full / L=Liberando / T=Trial / P=Pendência 
        Seta_NumeroTerminal()

        ' Reset first, so an early exit or an unknown release code leaves the mode as "-".
        f_Sobre.LblModo.Text = "-" 'produção / teste

        If varVG_Empresa.CNPJ = "" Then
            LblTipoLib.Text = "Cliente não registrado."
            LblObservacaoLib.Text = "Você precisa cadastrar uma empresa e/ou solicitar liberação de uso do sitema."
            Exit Function
        End If

        Identifica_Terminal()

        ' vg_SemInternet is also set at the end of this function when the NFe connector check
        ' fails. A later call therefore takes this offline path, showing full release and reading
        ' only the local terminais table.
        If vg_SemInternet Then 'check por aqui...
            f_Sobre.LblModo.Text = "Produção"
            LblTipoLib.Text = "Completo"
            LblObservacaoLib.Text = "* Sem acesso ao servidor VeltaTia. *"
            Terminal_Local()
            Exit Function
        End If

        'Verifica Políticas de Uso

        If Verifica_InternetTCP() = False Then
            f_Sobre.LblModo.Text = "Produção"
            LblTipoLib.Text = "Completo"
            LblObservacaoLib.Text = "* Sem acesso ao servidor VeltaTia. *"
            Terminal_Local()
            Exit Function
        End If

        Dim strX As String
        ' A remote row matches on WinCrypto and CNPJ, and its sistema may equal either the default
        ' database name or the system version.
        strX = "Select * from _terminais Where WinCrypto = @WinCrypto and (sistema = @SistemaPadraoBD or sistema = @SistemaVersao) and CNPJ = @CNPJ;"

        Dim ADOComTA As New MySqlDataAdapter(strX, ADOComNet)
        ADOComTA.SelectCommand.Parameters.AddWithValue("@WinCrypto", LblWindowsCry.Text)
        ADOComTA.SelectCommand.Parameters.AddWithValue("@SistemaPadraoBD", varSistemaPadraoBD)
        ADOComTA.SelectCommand.Parameters.AddWithValue("@SistemaVersao", varSistemaVersao)
        ADOComTA.SelectCommand.Parameters.AddWithValue("@CNPJ", varVG_Empresa.CNPJ)
        Dim TabelaTA As New DataTable
        ' The builder derives the insert and update commands from this select. The Update at the
        ' end of the function depends on it.
        Dim ADOComandoTA As New MySqlCommandBuilder(ADOComTA)
        Dim registro As DataRow

        Try
            ' If the query fails, the function exits without calling Terminal_Local. LblTerminal
            ' keeps the number set by Seta_NumeroTerminal and nothing is written back.
            ADOComTA.Fill(TabelaTA)
        Catch ex As Exception
            LblTipoLib.Text = "Sem conexão."
            LblObservacaoLib.Text = "Não foi possível identificar a situação deste terminal na internet."
            Exit Function
        End Try

        If TabelaTA.Rows.Count > 0 Then
            ' Only the first matching row is used, even if several match.
            registro = TabelaTA.Rows(0)

            If IsDBNull(registro("TipoLiberacao")) Then
                f_Sobre.LblModo.Text = "Liberando"
                LblTipoLib.Text = "Liberando"
                LblObservacaoLib.Text = "Este terminal está parcialmente liberado para uso do sistema."
            Else
                ' These are separate If blocks, but the codes are distinct, so at most one branch
                ' applies. A code not in this list leaves the labels as they were before.
                If registro("TipoLiberacao") = "PP" Then
                    f_Sobre.LblModo.Text = "Produção"
                    LblTipoLib.Text = "VeltaTia - Produção"
                    LblObservacaoLib.Text = "Uso exclusivo da VeltaTia."
                End If
                If registro("TipoLiberacao") = "PT" Then
                    f_Sobre.LblModo.Text = "Testes"
                    LblTipoLib.Text = "VeltaTia - Testes"
                    LblObservacaoLib.Text = "Uso exclusivo da VeltaTia."
                End If
                If registro("TipoLiberacao") = "F" Then
                    f_Sobre.LblModo.Text = "Produção"
                    LblTipoLib.Text = "Completo"
                    LblObservacaoLib.Text = "Este terminal está liberado para uso completo do sistema."
                End If
                If registro("TipoLiberacao") = "L" Then
                    f_Sobre.LblModo.Text = "Produção"
                    LblTipoLib.Text = "Liberando"
                    LblObservacaoLib.Text = "Este terminal está parcialmente e temporariamente liberado para uso do sistema."
                End If
                If registro("TipoLiberacao") = "T" Then
                    f_Sobre.LblModo.Text = "Testes"
                    LblTipoLib.Text = "Trial"
                    LblObservacaoLib.Text = "Este terminal está liberado em formato trial, para testes."
                End If
                If registro("TipoLiberacao") = "P" Then
                    f_Sobre.LblModo.Text = "Produção"
                    LblTipoLib.Text = "Pendência"
                    LblObservacaoLib.Text = "Este terminal está parcialmente liberado, entre em contato com a Veltatia para liberação completa do sistema."
                End If
                ' Copied only when non-empty, so an earlier value in varVG_RegistroTAviso survives
                ' a row with no warning type.
                If Not registro("TipoAviso").ToString = "" Then
                    varVG_RegistroTAviso = registro("TipoAviso").ToString
                End If
            End If
        Else
            ' No remote row exists, so a new one is added to the table. The Update at the end then
            ' inserts it along with the hardware details below.
            registro = TabelaTA.NewRow
            TabelaTA.Rows.Add(registro)
            '--
            If varVeltaTiaLocal = True Then
                registro("TipoLiberacao") = "PT"
                f_Sobre.LblModo.Text = "Testes"
                LblTipoLib.Text = "VeltaTia - Testes"
                LblObservacaoLib.Text = "Uso exclusivo da VeltaTia."
            Else
                registro("TipoLiberacao") = "L"
                f_Sobre.LblModo.Text = "Produção"
                LblTipoLib.Text = "Liberando"
                LblObservacaoLib.Text = "Este terminal está parcialmente e temporariamente liberado para uso do sistema."
            End If
            registro("ChaveINI") = LblChave.Text
            registro("CompConfiguracao") = cWinInfo.GetCpuDescription
            registro("NS_Computador") = cWinInfo.GetCpuSerialNumber
            registro("NS_PlacaMae") = cWinInfo.GetPlacaMaeSerialNumber
            registro("NS_HD") = cWinInfo.GetDriveSerialNumber("C:")
            registro("NS_SistemaOperacional") = cWinInfo.GetWindowsKey
            registro("HDTotal") = cWinInfo.GetDriveSpace("C:")
            registro("SistemaOperacional") = cWinInfo.GetWindowsVersion
        End If

        ' The release code is published in varTipoLiberacaoNet, which Seta_NumeroTerminal writes
        ' to the local table on its next run, and in varVG_RegistroPN.
        varTipoLiberacaoNet = registro("TipoLiberacao")
        varVG_RegistroPN = varTipoLiberacaoNet
        '--

        registro("CNPJ") = varVG_Empresa.CNPJ
        registro("WinCrypto") = cWinInfo.GetWindowsInstalCryptography
        registro("N_Terminal") = LblTerminal.Text
        If Not IsDBNull(registro("CheckOut")) Then
            ' CheckOut is shown padded to three digits, for example 7 becomes "007". A null or
            ' non-numeric value leaves the label unchanged.
            If IsNumeric(registro("CheckOut")) Then
                LblCheckOut.Text = Format(registro("CheckOut") * 1, "000")
            End If
        End If
        ' This column stores the trade name and the street joined by " - ".
        registro("NomeFantasia") = varVG_Empresa.NomeFantasia & " - " & varVG_Empresa.End_Rua
        registro("DataUltimoLogin") = Format(Date.Now, "dd/MM/yyyy")
        registro("HoraUltimoLogin") = Format(TimeOfDay, "HH:mm:ss")
        registro("Sistema") = varSistemaVersao
        registro("Versao") = f_Sobre.LblVersaoBuild.Text
        registro("NomeComputador") = cWinInfo.GetNomeComputador
        registro("IP_Terminal") = cWinInfo.GetEnderecoIP

        ' The "cusco" version forces the labels to full production. LblObservacaoLib keeps the
        ' text chosen by the release-code branch.
        If varSistemaVersao = "cusco" Then
            f_Sobre.LblModo.Text = "Produção"
            LblTipoLib.Text = "Completo"
        End If

        '--NFe
        Dim fniotemconector As Boolean = False
        ' The NFe connector check starts PNConector.exe and ignores any launch error. It waits
        ' 3000 ms, asks Fiscal_NFe for the connector version, and then reads the version line from
        ' the log files.
        If File.Exists(Path_Local("C:\VeltaTia\Sistema\PNConector.exe")) = True Then
            Try
                Process.Start(Path_Local("C:\VeltaTia\Sistema\PNConector.exe"))
            Catch ex As Exception
            End Try
            TempoMilisec(3000, False)
            Fiscal_NFe.PNConector_Versao()
            '--
            Dim strVersaoConector As String = "Desconhecida"
            ' The version line is the last non-blank line of Log.txt. If a monthly log named in
            ' yyyy-MM form exists, its last non-blank line replaces it.
            If File.Exists(Path_Local("C:\VeltaTia\Conector\Logs\Log.txt")) Then
                For Each line As String In File.ReadLines("C:\VeltaTia\Conector\Logs\Log.txt")
                    If Not Trim(line) = "" Then
                        strVersaoConector = line
                    End If
                Next
            End If
            If File.Exists(Path_Local("C:\VeltaTia\Conector\Logs\" & Format(Date.Now, "yyyy-MM") & ".txt")) Then
                For Each line As String In File.ReadLines("C:\VeltaTia\Conector\Logs\" & Format(Date.Now, "yyyy-MM") & ".txt")
                    If Not Trim(line) = "" Then
                        strVersaoConector = line
                    End If
                Next
            End If
            registro("VersaoConector") = strVersaoConector
            ' The connector configuration is stored only when a version line was found. It is read
            ' from the WebServices/Destino entry of Veltatia.ini, with "Fazenda" passed as the
            ' last argument.
            If Not strVersaoConector = "Desconhecida" Then
                Dim strConfiguracao As String = cConfig_Ini.ConfigGet("C:\VeltaTia\Sistema\Veltatia.ini", "WebServices", "Destino", "Fazenda")
                registro("ConfigConector") = strConfiguracao
            Else
                fniotemconector = True
            End If
            ' Characters 2 to 11 of the version line must equal today's short date string. A line
            ' from any other day counts as a missing connector.
            If Not Mid(strVersaoConector, 2, 10) = Date.Now.ToShortDateString() Then
                fniotemconector = True
            Else
                If InStr(strVersaoConector, "V3.", CompareMethod.Binary) Then
                    Dim y As String = Mid(strVersaoConector, InStr(strVersaoConector, "V3.", CompareMethod.Binary) + 1, 99)
                    y = Mid(y, 1, InStr(y, ")", CompareMethod.Binary) - 1)
                    If Not y = varVG_VersaoConecor Then
                    End If
                End If
            End If
        Else
            fniotemconector = True
        End If
        ' Any connector problem (no executable, no version line, or a line not from today) sets
        ' vg_SemInternet, which sends later verifications down the offline path.
        If fniotemconector = True Then
            vg_SemInternet = True
        End If
        '--
        If varSistemaVersao = "cusco" Then
            ' For "cusco", the number found by the hardware key replaces N_Terminal. It is shown
            ' padded to three digits.
            If Not NTerminalCusco() = "" Then
                registro("N_Terminal") = NTerminalCusco()
                LblTerminal.Text = Format(registro("N_Terminal") * 1, "000")
            End If
        End If

        ' Update errors are discarded. The status labels were already set above, whatever the
        ' outcome.
        Try
            ADOComandoTA.GetUpdateCommand()
            ADOComTA.Update(TabelaTA)
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Finds the remote row by hardware key (ChaveINI) and CNPJ instead of WinCrypto, and returns
    ''' its N_Terminal padded to three digits, for example "4" becomes "004". It returns "" when
    ''' there is no company, no web connection, a query failure or no matching row.
    ''' </summary>
    Private Function NTerminalCusco() As String
        If varVG_Empresa.CNPJ = "" Then
            Return ""
        End If

        Identifica_Terminal()
        If Not IsWebConnected() Then
            NTerminalCusco = ""
            Exit Function
        End If

        Dim strX As String
        strX = "Select * from _terminais Where ChaveINI = @ChaveINI and CNPJ = @CNPJ;"

        Dim ADOComTA As New MySqlDataAdapter(strX, ADOComNet)
        ADOComTA.SelectCommand.Parameters.AddWithValue("@ChaveINI", LblChave.Text)
        ADOComTA.SelectCommand.Parameters.AddWithValue("@CNPJ", varVG_Empresa.CNPJ)
        Dim TabelaTA As New DataTable
        Dim registro As DataRow

        Try
            ADOComTA.Fill(TabelaTA)
        Catch ex As Exception
            Return ""
        End Try
        If TabelaTA.Rows.Count > 0 Then
            registro = TabelaTA.Rows(0)
            Return Format(registro("N_Terminal").ToString * 1, "000")
        Else
            Return ""
        End If
    End Function

    Public Sub GravaLogin()
        Dim strX As String
        ' For other versions this query on Id = 'Novo' is used. When it returns no row, a new log
        ' row is added below, so each call inserts one login entry.
        strX = "Select * from _terminais_log Where Id = 'Novo';"
        If varSistemaVersao = "cusco" Then
            ' For "cusco", the newest _terminais row (highest id) for this company and terminal
            ' number is updated instead.
            strX = "Select * from _terminais Where CNPJ = @CNPJ and Sistema = 'cusco' and N_Terminal = @N_Terminal Order by id desc;"
        End If

        Dim ADOComTA As New MySqlDataAdapter(strX, ADOComNet)
        If varSistemaVersao = "cusco" Then
            ADOComTA.SelectCommand.Parameters.AddWithValue("@CNPJ", varVG_Empresa.CNPJ)
            ADOComTA.SelectCommand.Parameters.AddWithValue("@N_Terminal", LblTerminal.Text)
        End If
        Dim TabelaTA As New DataTable
        Dim ADOComandoTA As New MySqlCommandBuilder(ADOComTA)
        Dim registro As DataRow

        Try
            ADOComTA.Fill(TabelaTA)
        Catch ex As Exception
            Exit Sub
        End Try

        ' An existing row is reused. Otherwise a new row is added, which the Update inserts.
        If TabelaTA.Rows.Count > 0 Then
            registro = TabelaTA.Rows(0)
        Else
            registro = TabelaTA.NewRow
            TabelaTA.Rows.Add(registro)
        End If
        registro("CNPJ") = varVG_Empresa.CNPJ
        registro("NomeFantasia") = varVG_Empresa.NomeFantasia
        registro("N_Terminal") = LblTerminal.Text
        ' "cusco" stores the date and time in separate last-login columns. Other versions store
        ' the ModoPN flag and a single combined DataLogin timestamp.
        If varSistemaVersao = "cusco" Then
            registro("DataUltimoLogin") = Format(Date.Now, "dd/MM/yyyy")
            registro("HoraUltimoLogin") = Format(Date.Now, "HH:mm:ss")
        Else
            registro("ModoPN") = varVeltaTiaLocal
            registro("DataLogin") = Format(Date.Now, "dd/MM/yyyy HH:mm:ss")
        End If
        registro("Sistema") = varSistemaVersao
        registro("Versao") = f_Sobre.LblVersaoBuild.Text

        ' Failures are ignored, so recording a login never interrupts the caller.
        Try
            ADOComandoTA.GetUpdateCommand()
            ADOComTA.Update(TabelaTA)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Finds or creates this machine's row in the local terminais table through BancoDados.ADOCom,
    ''' matching on WinCrypto and CNPJ. It sets LblTerminal and vgNTerminal from that row.
    ''' </summary>
    Private Sub Seta_NumeroTerminal()
        Dim vBanco = f_Sobre.lblPadraoBD.Text
        ' The two Config_VeltaTia settings are written first, and only when the default database
        ' label is "str_bage".
        If vBanco = "str_bage" Then
            Config_VeltaTia("DC-HistoricoCaixa", "1", False, True, varVG_Empresa.CodigoLoja, "")
            Config_VeltaTia("DC-CentroCusto", "1", False, True, varVG_Empresa.CodigoLoja, "")
        End If

        Identifica_Terminal()
        Dim strX As String
        Dim ADOCom As New MySqlDataAdapter()
        Dim Tabela As New DataTable

        strX = "Select * from terminais Where WinCrypto = @WinCrypto and CNPJ = @CNPJ;"
        ADOCom = New MySqlDataAdapter(strX, BancoDados.ADOCom)
        ADOCom.SelectCommand.Parameters.AddWithValue("@WinCrypto", LblWindowsCry.Text)
        ADOCom.SelectCommand.Parameters.AddWithValue("@CNPJ", varVG_Empresa.CNPJ)
        Tabela.Clear()
        Dim ADOComando As New MySqlCommandBuilder(ADOCom)
        ' This Fill has no Try, so a local database error reaches the caller of this method.
        ADOCom.Fill(Tabela)

        Dim registro As DataRow

        If Tabela.Rows.Count > 0 Then
            registro = Tabela.Rows(0)
            LblTerminal.Text = registro("N_Terminal")
        Else
            ' With no local row, the next number is one above the company's highest N_Terminal,
            ' padded: a maximum of 4 gives "005". A null or non-numeric maximum (no terminals yet)
            ' gives "001".
            registro = Tabela.Rows.Add
            '--
            Dim strXT As String = "SELECT MAX(n_Terminal) as Quantidade FROM terminais Where CNPJ = @CNPJ;"
            Dim ADOComT = New MySqlDataAdapter(strXT, BancoDados.ADOCom)
            ADOComT.SelectCommand.Parameters.AddWithValue("@CNPJ", varVG_Empresa.CNPJ)
            Dim TabelaT As New DataTable
            ADOComT.Fill(TabelaT)

            If TabelaT.Rows.Count > 0 Then
                If IsNumeric(TabelaT.Rows(0).Item("Quantidade").ToString) Then

                    LblTerminal.Text = Format(CDbl(TabelaT.Rows(0).Item("Quantidade").ToString) * 1 + 1, "000")
                Else
                    LblTerminal.Text = "001"
                End If
                registro("N_Terminal") = LblTerminal.Text
            End If
            '--
        End If
        registro("CNPJ") = varVG_Empresa.CNPJ
        registro("ChaveINI") = LblChave.Text
        registro("WinCrypto") = LblWindowsCry.Text
        ' This writes whatever varTipoLiberacaoNet holds at this point. During Load,
        ' Verifica_Terminal calls this method before assigning it, so the value is the one left by
        ' an earlier verification, if any.
        registro("TipoLiberacao") = varTipoLiberacaoNet
        ' vgNTerminal takes the label before padding, so a number read from an existing row may be
        ' unpadded, for example "7".
        vgNTerminal = LblTerminal.Text
        ADOComando.GetUpdateCommand()
        ADOCom.Update(Tabela)

        ' The label is padded only after the row has been saved, for example "7" becomes "007".
        If IsNumeric(LblTerminal.Text) Then
            LblTerminal.Text = Format(LblTerminal.Text * 1, "000")
        End If
    End Sub

    ''' <summary>
    ''' Reads the local terminais row to set LblTerminal and LblId. If no row exists, it delegates
    ''' to Seta_NumeroTerminal, and in that path LblId is not set here.
    ''' </summary>
    Public Sub Terminal_Local()
        Dim strX As String
        Dim ADOCom As New MySqlDataAdapter()
        Dim Tabela As New DataTable

        strX = "Select * from terminais Where WinCrypto = @WinCrypto and CNPJ = @CNPJ;"
        ADOCom = New MySqlDataAdapter(strX, BancoDados.ADOCom)
        ADOCom.SelectCommand.Parameters.AddWithValue("@WinCrypto", LblWindowsCry.Text)
        ADOCom.SelectCommand.Parameters.AddWithValue("@CNPJ", varVG_Empresa.CNPJ)
        ADOCom.Fill(Tabela)

        If Tabela.Rows.Count > 0 Then
            Dim registro As DataRow = Tabela.Rows(0)
            LblTerminal.Text = registro("N_Terminal")
            LblId.Text = registro("Id")
        Else
            Seta_NumeroTerminal()
        End If
        If IsNumeric(LblTerminal.Text) Then
            LblTerminal.Text = Format(LblTerminal.Text * 1, "000")
        End If
    End Sub

    Private Sub LblTipoLib_DoubleClick(sender As Object, e As EventArgs) Handles LblTipoLib.DoubleClick
    End Sub

    Private Sub LblTerminal_DoubleClick(sender As Object, e As EventArgs) Handles LblTerminal.DoubleClick
        ' Double-clicking the terminal number reveals the fraId frame.
        fraId.Visible = True
    End Sub

    Private Sub LblTerminal_Click(sender As Object, e As EventArgs) Handles LblTerminal.Click
        LblWindowsCry.Text = cWinInfo.GetWindowsInstalCryptography
    End Sub

    ''' <summary>
    ''' Refreshes LblTerminal and LblId first, because the deletes below keep only the row with that
    ''' id.
    ''' </summary>
    Private Sub cmdLimpar_Click(sender As Object, e As EventArgs) Handles cmdLimpar.Click
        Terminal_Local()

        LblWindowsCry.Text = cWinInfo.GetWindowsInstalCryptography
        ' Stops when the WinCrypto value has 10 or fewer characters, so an empty or short value
        ' never drives the deletes.
        If Not Len(LblWindowsCry.Text) > 10 Then
            Exit Sub
        End If

        ' Removes other local rows that share this machine's WinCrypto, and then other rows that
        ' share its terminal number. The two affected counts are added together for the message.
        Dim strL_Sql As String = "Delete from terminais where WinCrypto = '" & LblWindowsCry.Text & "' and id <> '" & LblId.Text & "'"
        Dim cBDTX As cBancoDados
        Dim qtRegistro As Integer
        ' The helper is built with a Nothing connection and runs each statement through
        ' Comando_SQL with False as its second argument, using the returned count.
        cBDTX = New cBancoDados(CType(Nothing, MySqlConnection))
        qtRegistro = cBDTX.Comando_SQL(strL_Sql, False)

        strL_Sql = "Delete from terminais where N_Terminal = '" & LblTerminal.Text & "' and id <> '" & LblId.Text & "'"
        qtRegistro = qtRegistro + cBDTX.Comando_SQL(strL_Sql, False)

        MsgBox(qtRegistro & " registros apagados.", MsgBoxStyle.Information, "Aviso")
    End Sub
End Class
