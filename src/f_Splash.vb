' Drives the splash screen's start-up sequence with a timer-driven stage counter, varLoop, which
' moves through terminal identification, an internet and table check, database connection,
' terminal and store setup, a server check, and finally opening f_Principal. Each stage advances
' varLoop itself, and later If blocks in the same tick see the new value, so one tick can run
' several stages in a row. The KeyDown handler stores the last key so the next tick can open
' server configuration or database repair.
Imports MySql.Data.MySqlClient

Public Class f_Splash
    Private varLoop As Integer = 0
    Private varShow As Boolean = True
    Private varMostrouSite As Boolean = False
    ''' <summary>
    ''' Holds the numeric key code as text, so it compares equal to 114 (Keys.F3) or 115 (Keys.F4)
    ''' in Timer1_Tick.
    ''' </summary>
    Private varKeyPress As String

    Private Sub f_Splash_Activated(sender As Object, e As EventArgs) Handles Me.Activated

        If varShow = True Or Me.Height <> 505 Then varShow = False ' Apareceu a completa
    End Sub

    Private Sub f_Splash_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        varKeyPress = e.KeyCode

    End Sub

    Private Sub f_Splash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Af_Fontes.Fontes_PDF() ' fontes de todos os PDFs, antes do primeiro

        ' Takes up to 50 characters after the first space of the about-box version name, so "X
        ' Gold" becomes "Versão Gold"; with no space, InStr returns 0 and the whole text is kept.
        LblVersaoNome.Text = "Versão " & Mid(f_Sobre.LblVersaoNome.Text, InStr(f_Sobre.LblVersaoNome.Text, " ") + 1, 50)
        LblVersaoBuild.Text = f_Sobre.LblVersaoBuild.Text
        If LblVersaoNome.Text = "Versão Gold" Then picSplash.Image = My.Resources.SimpliciaGold
        If LblVersaoNome.Text = "Versão Silver" Then picSplash.Image = My.Resources.SimpliciaSilver
        If LblVersaoNome.Text = "Versão Bronze" Then picSplash.Image = My.Resources.SimpliciaBronze
        If LblVersaoNome.Text = "Versão Emissor NF-e" Then picSplash.Image = My.Resources.Splash_NFe

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        ' F3 stops the timer and opens server configuration on its third tab; the timer is not
        ' re-enabled here.
        If varKeyPress = 114 Then
            varKeyPress = Nothing
            Timer1.Enabled = False
            f_ConfigServidor.tabS.SelectedIndex = 2
            f_ConfigServidor.ShowDialog()
        End If

        If varKeyPress = 115 Then
            varKeyPress = Nothing
            Timer1.Enabled = False
            BancoDados.Repara_Banco()
        End If

        ' The check that ends the sequence comes before the stages, so when stage 7 sets varLoop
        ' to 8, the main form opens on the following tick.
        If varLoop = 0 Then varLoop = varLoop + 1
        If varLoop >= 8 Then
            Timer1.Enabled = False
            f_Principal.Show()
            f_Principal.Select()
            Me.Close()
        End If

        If varLoop = 1 Then
            f_Terminal.Identifica_Terminal() ' Primeira vez
            varLoop = varLoop + 1
        End If

        ' This is evaluated once per tick, before stages 2 to 7 can run, so the label shows the
        ' stage the tick started in.
        If varLoop < 4 Then
            LblStatus.Text = "Carregando ..."
        Else
            LblStatus.Text = "Iniciando sistema ... "
        End If
        Application.DoEvents()

        If varLoop = 2 Then
            varLoop = varLoop + 1
            If varMostrouSite = False Then
                varMostrouSite = True
            End If

        End If
        If varLoop = 3 Then
            ' The timer is disabled around blocking work so DoEvents cannot start a re-entrant
            ' tick; varLoop advances even without internet.
            If Verifica_InternetTCP() = True Then
                Timer1.Enabled = False
                PN_ConfereArquivosDown()
                LblStatus.Text = "Verificando conexão internet ..."
                Application.DoEvents()
                BDVerifica_Tabelas(Me.Name)
                LblStatus.Text = ""
                Timer1.Enabled = True
            Else

            End If
            varLoop = varLoop + 1
        End If
        If varLoop = 4 Then
            varLoop = varLoop + 1
        End If
        If varLoop = 5 Then
            LblStatus.Text = "Conectando ao servidor ..."
            Timer1.Enabled = False
            ZenteVio.BancoDados.ConectaBanco(15)
            ZenteVio.BancoDados.Empresa_Dados("")
            ' Creates the shared local command object only once, with a connection of Nothing,
            ' then opens it.
            If IsNothing(vgADOComLoc) Then
                Dim varvg_db As MySqlConnection = Nothing
                vgADOComLoc = New cBancoDados(varvg_db)
            End If
            vgADOComLoc.OpenBD("")

            Timer1.Enabled = True
            varLoop = varLoop + 1
        End If
        If varLoop = 6 Then
            f_Terminal.Verifica_Terminal()
            varLoop = varLoop + 1
            f_Terminal.GravaLogin()
            Dim varCodigoLoja As String = varVG_Empresa.CodigoLoja
            ' An empty store code falls back to "000001" before reading the local company setting.
            If varCodigoLoja = "" Then varCodigoLoja = "000001"
            varVG_EmpresaLocal = BancoDados.Config_VeltaTia("Empresa-Local", varCodigoLoja, True, False, "*", "")
            ' Loads company data for the "000001" setting whenever the local company differs from
            ' it.
            If varVG_EmpresaLocal <> "000001" Then BancoDados.Empresa_Dados(BancoDados.Config_VeltaTia("Empresa-Local", "000001", True, False, "*", "")) ' Limpa

        End If
        If varLoop = 7 Then
            Me.Select()
            Me.TopMost = True
            Me.TopMost = False

            Timer1.Enabled = False
            LblStatus.Text = "Conectando ao servidor ...."
            Application.DoEvents()
            ' A terminal label of "000" means identification has not succeeded yet, so it is
            ' retried before the server check.
            If f_Terminal.LblTerminal.Text = "000" Then
                LblStatus.Text = "Conectando ao servidor .... Tl-i"
                Application.DoEvents()
                f_Terminal.Identifica_Terminal()
                LblStatus.Text = "Conectando ao servidor .... Tl-chk"
                Application.DoEvents()
                f_Terminal.Terminal_Local()
            End If
            ' Autoexec and document download run only when port 3306 answers on the configured
            ' MySQL server.
            If CheckPortOpen(varServidorPNMySql, 3306) Then
                LblStatus.Text = "Conectando ao servidor .... a"
                Application.DoEvents()
                BancoDados.Autoexec_VeltaTia(Me.Name)
                LblStatus.Text = "Conectando ao servidor .... a-ok"
                Application.DoEvents()
                LblStatus.Text = "Conectando ao servidor ....."
                Application.DoEvents()
                BancoDados.Baixar_Docs("docs")
                LblStatus.Text = "Conectando ao servidor ......"
                Application.DoEvents()
            End If
            f_Principal.Confere_Rotinas_Automaticas()
            Timer1.Enabled = True
            varLoop = varLoop + 1
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start("Http://www.suporte-erp.example")
    End Sub
End Class
