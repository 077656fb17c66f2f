' Main full-screen window of the application: it sizes itself to the primary screen's working area
' and shows or hides header panels according to the profile text held on f_Sobre. A timer then
' drives the session. On each tick it opens the home menu once and brings open child forms forward
' after the window has been activated. It also rebuilds the list of open forms, forces the login
' dialog while no user code is shown, and colours the bridge-server clock by how stale its last
' update is. The Activated handler and several buttons share varMPAtivado and lstTelas.Enabled as
' flags that tell the next tick whether to re-show child forms.
Imports System.Windows.Forms
Public Class f_Principal

    ''' <summary>
    ''' Set by Activated and cleared by each tick or by Carrega_Telas; a tick re-shows child forms
    ''' only while this is True and lstTelas is enabled.
    ''' </summary>
    Dim varMPAtivado As Boolean = False
    ''' <summary>
    ''' True until the first visible tick opens f_MenuHome, closes the splash and shows any
    ''' registration warning, so that work runs once.
    ''' </summary>
    Dim varMostraHome As Boolean = True
    ''' <summary>
    ''' Makes the checks in Activated run on the first activation only.
    ''' </summary>
    Dim varShow As Boolean = True
    ''' <summary>
    ''' Set when the first access check fails while no user is shown; each tick then opens the login
    ''' dialog until lblUsuarioCod changes from "---".
    ''' </summary>
    Dim varPedeSenha As Boolean = False


    Private Sub f_Principal_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        varMPAtivado = True
        If varShow Then
            varShow = False

            If lblUsuarioCod.Text = "---" Then
                ' A False result does not open the login here; the timer opens it instead.
                If Usuario_Acesso("1", "1", varSNO.N, "") = False Then varPedeSenha = True
            End If

            ' Any value other than "N" means a warning is pending, so the button that shows it
            ' becomes available.
            If varVG_RegistroTAviso <> "N" Then cmdAviso.Visible = True

        End If

    End Sub


    Private Sub f_Principal_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        ' Fills the primary screen's working area rather than the full bounds, so the taskbar area
        ' is left uncovered.
        Me.Top = 0
        Me.Left = 0
        Me.Height = Screen.PrimaryScreen.WorkingArea.Height
        Me.Width = Screen.PrimaryScreen.WorkingArea.Width
        tabIniciar.ItemSize = New Size(1, 1) 'cria aba sem mostrar

        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True) ' habilita fundo transparente
        fraUsuario.Visible = False

        If varVeltaTiaLocal Then
            LblLocalVeltatia.Visible = True
        End If

        ' Header text and colour depend on the profile string on f_Sobre; only "nfe" shows the
        ' search panel, and only the four profiles listed below show the user panel.
        If f_Sobre.lblPadraoBD.Text = "nfe" Then
            lblVersao.Text = "Emissor NF-e"
            lblVersao.ForeColor = Color.PowderBlue
            fraPesquisa.Visible = True
        End If

        If f_Sobre.lblPadraoBD.Text = "Bronze" Then
            lblVersao.Text = "Versão Bronze"
            lblVersao.ForeColor = Color.LightSalmon
        End If

        Select Case f_Sobre.lblPadraoBD.Text
            Case "gold", "silver", "str_bage", "interno"
                fraUsuario.Visible = True
        End Select


        ' Places the home frame after the version label, centres the search frame between the home
        ' and user frames, then moves home to the midpoint. Example: label at 10 with width 100
        ' puts home at 124; with home width 50, user frame at 800 and search width 200, search
        ' lands at (174+800-200)/2 = 387 and home at (387+124-50)/2 = 230.5, which rounds to 230.
        fraHome.Left = lblVersao.Left + lblVersao.Width + 14
        fraPesquisa.Left = ((fraHome.Left + fraHome.Width) + fraUsuario.Left - fraPesquisa.Width) / 2
        fraHome.Left = ((fraPesquisa.Left + fraHome.Left - fraHome.Width) / 2)


        'cria pasta Skin se não existir
        Try
            ' Any exception from creating the folder, including when it already exists, is ignored
            ' so Load continues.
            MkDir(Path_Local("C:\VeltaTia\Sistema\Skin"))
        Catch ex As Exception

        End Try


        If varVeltaTiaLocal Then
            fraVeltaTia.Visible = True
            lblTipoHP.Text = UCase(f_Sobre.LblModo.Text)
            ' Red marks production mode, the only mode in which the timer blinks this frame.
            If lblTipoHP.Text = "PRODUÇÃO" Then
                fraVeltaTia.BackColor = Color.Firebrick
            Else
                fraVeltaTia.BackColor = Color.SteelBlue
            End If
        End If

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        ' Nothing runs while the window is hidden, so the one-time home step waits until the form
        ' is shown.
        If Me.Visible = False Then Exit Sub
        If varMostraHome Then
            f_MenuHome.Show()
            f_MenuHome.Select()
            varMostraHome = False
            ' Lets pending messages run so the home menu is drawn before the terminal status
            ' update and the splash close.
            Application.DoEvents()
            Situacao_Terminal(True, "All", "Status")
            f_Splash.Close()
            ' Only codes A1, A2, B1, B2 and B3 produce a message; the three B codes share one
            ' text.
            If varVG_RegistroTAviso = "A1" Then MsgBox(varVGAviso1, MsgBoxStyle.Critical, "Aviso")
            If varVG_RegistroTAviso = "A2" Then MsgBox(varVGAviso2, MsgBoxStyle.Critical, "Aviso")
            If varVG_RegistroTAviso = "B1" Then MsgBox(varVGAvisoB, MsgBoxStyle.Critical, "Aviso")
            If varVG_RegistroTAviso = "B2" Then MsgBox(varVGAvisoB, MsgBoxStyle.Critical, "Aviso")
            If varVG_RegistroTAviso = "B3" Then MsgBox(varVGAvisoB, MsgBoxStyle.Critical, "Aviso")
        End If

        ' Child forms are brought forward only on the first tick after an activation, and not if a
        ' click has disabled the list; Carrega_Telas then clears both flags itself.
        If varMPAtivado And lstTelas.Enabled Then
            Carrega_Telas()
            If IsWebConnected() Then
                lblInternet.Image = My.Resources.Internet_ok
            Else
                lblInternet.Image = My.Resources.Internet_off
            End If

        End If

        ' The list is rebuilt and re-enabled on every tick, so a disable set by a click affects
        ' only the next tick.
        lstTelas.Items.Clear()
        For Each frm As Form In My.Application.OpenForms
            lstTelas.Items.Add(frm.Name)
        Next
        lstTelas.Enabled = True
        varMPAtivado = False

        If varVeltaTiaLocal Then
            If lblTipoHP.Text = "PRODUÇÃO" Then
                ' Toggling visibility on each tick makes the production frame blink.
                fraVeltaTia.Visible = Not fraVeltaTia.Visible
            End If
        End If

        ' The list is disabled so that returning from the modal dialog does not make the next tick
        ' re-show child forms; errors from showing the dialog are ignored.
        If lblUsuarioCod.Text = "---" And varPedeSenha Then
            lstTelas.Enabled = False
            If f_Login.Visible = False Then f_Login.Login_Entrar()
            Try
                f_Login.ShowDialog()
                f_Login.Select()
            Catch ex As Exception

            End Try
            If f_Login.Visible = False Then f_Login.Select()
        End If

        If pnlAtuBridge.Visible Then

            ' A clock reading of all zeros means no time is shown yet, so the stored last bridge
            ' update is read; it is used only when its day of month equals today's, otherwise the
            ' clock stays at zero.
            If Somente_Numero(LblServidor.Text) = "000000" Then
                Select Case CDate(Config_VeltaTia("Bridge-UltAtualizacao", CDate(Date.Now.AddHours(-1)), False, False, "*", "")).Day = (CDate(Date.Now)).Day
                    Case True
                        LblServidor.Text = Format(CDate(Config_VeltaTia("Bridge-UltAtualizacao", CDate(Date.Now.AddHours(-1)), False, False, "*", "")), "HH:mm:ss")
                    Case False
                        LblServidor.Text = "00:00:00"
                End Select
            End If


            ' Zero means no update today. Otherwise the minutes since the shown time pick the
            ' colours: 40 minutes gives yellow on red, 20 gives yellow on transparent, 5 gives
            ' silver.
            Select Case Somente_Numero(LblServidor.Text) * 1
                Case 0  ' se nunca atualizado
                    LblServidor.ForeColor = Color.Yellow
                    LblServidor.BackColor = Color.Firebrick
                Case Else
                    Select Case DateDiff(DateInterval.Minute, CDate(LblServidor.Text), CDate(Format(Date.Now, "HH:mm:ss")))
                        Case Is >= 30 ' se tempo desatualizado maior que 30 min
                            LblServidor.ForeColor = Color.Yellow
                            LblServidor.BackColor = Color.Red
                        Case Is >= 15 'se tempo desatualizado entre 15 e 30 Min
                            LblServidor.ForeColor = Color.Yellow
                            LblServidor.BackColor = Color.Transparent
                        Case Else 'menor que 15 min
                            LblServidor.ForeColor = Color.Silver
                            LblServidor.BackColor = Color.Transparent
                    End Select
                    ' After more than 10 minutes the shown time is re-read from the stored value,
                    ' using the same same-day test as above.
                    If DateDiff(DateInterval.Minute, CDate(LblServidor.Text), CDate(Format(Date.Now, "HH:mm:ss"))) > 10 Then
                        Select Case CDate(Config_VeltaTia("Bridge-UltAtualizacao", CDate(Date.Now.AddHours(-1)), False, False, "*", "")).Day = (CDate(Date.Now)).Day
                            Case True
                                LblServidor.Text = Format(CDate(Config_VeltaTia("Bridge-UltAtualizacao", CDate(Date.Now.AddHours(-1)), False, False, "*", "")), "HH:mm:ss")
                            Case False
                                LblServidor.Text = "00:00:00"
                        End Select
                    End If
            End Select
        End If


    End Sub
    Sub Carrega_Telas()
        ' Any form that fails to show or select is skipped and the loop continues.
        On Error Resume Next
        If lstTelas.Enabled Then
            For Each frm As Form In My.Application.OpenForms
                If frm.Name <> "f_Principal" Then
                    ' Forms placed at Top = -100, the hidden and the minimised ones are left as they are.
                    If frm.Top <> -100 And frm.Visible And frm.WindowState <> FormWindowState.Minimized Then
                        frm.Show()
                        frm.Select()
                    End If
                End If
            Next
        End If


        ' Clearing both flags here means forms are brought forward again only after a new
        ' Activated event.
        lstTelas.Enabled = False
        varMPAtivado = False

    End Sub

    Private Sub txtProcurar_Click(sender As Object, e As EventArgs) Handles txtProcurar.Click
        ' Stops the next tick from re-showing child forms over the search box.
        lstTelas.Enabled = False
    End Sub

    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click
        ' The timer is stopped so no tick runs while a warning box is open; End then terminates
        ' the whole application.
        Timer1.Enabled = False
        If varVG_RegistroTAviso = "A1" Then MsgBox(varVGAviso1, MsgBoxStyle.Critical, "Aviso")
        If varVG_RegistroTAviso = "A2" Then MsgBox(varVGAviso2, MsgBoxStyle.Critical, "Aviso")
        If varVG_RegistroTAviso = "B1" Then MsgBox(varVGAvisoB, MsgBoxStyle.Critical, "Aviso")
        If varVG_RegistroTAviso = "B2" Then MsgBox(varVGAvisoB, MsgBoxStyle.Critical, "Aviso")
        If varVG_RegistroTAviso = "B3" Then MsgBox(varVGAvisoB, MsgBoxStyle.Critical, "Aviso")
        End
    End Sub

    Private Sub cmdFind_Click(sender As Object, e As EventArgs) Handles cmdFind.Click
        lstTelas.Enabled = False
        ' "2014" and "cusco" are compared case-sensitively, "login" and "pi" case-insensitively;
        ' any other text does nothing.
        If txtProcurar.Text = "2014" Then
            f_2014.Show()
            f_2014.Select()
        End If

        If txtProcurar.Text = "cusco" Then
            Baixa_Cusco()
        End If

        If LCase(txtProcurar.Text) = "login" Then
            fraUsuario.Visible = True
        End If

        If LCase(txtProcurar.Text) = "pi" Then

            f_Principal2.Show()

        End If

    End Sub

    Private Sub cmdHome_Click(sender As Object, e As EventArgs) Handles cmdHome.Click

        ' The default store cannot be changed while the bridge panel is shown.
        If pnlAtuBridge.Visible = True Then
            MsgBox("Você não deve alterar a loja padrão quando existe servidor bridge.", MsgBoxStyle.Information, "Aviso")
            Exit Sub
        End If

        ' Records current connectivity in the check box before the store selector opens on top of
        ' the home menu.
        internet.Checked = IsWebConnected()
        picLogo.Select()
        lstTelas.Enabled = False
        f_MenuHome.Show()
        f_MenuHome.Select()
        f_Empresa_Sel.Show()
        f_Empresa_Sel.Select()

    End Sub

    Private Sub cmdRapido_Click(sender As Object, e As EventArgs) Handles cmdRapido.Click
        picLogo.Select()
        lstTelas.Enabled = False
        f_MenuHome.Show()
        f_MenuHome.Select()
        f_MenuRapido.Show()
        f_MenuRapido.Select()
    End Sub

    Private Sub cmdRapido_MouseHover(sender As Object, e As EventArgs) Handles cmdRapido.MouseHover
        f_MenuRapido.Show()
        f_MenuRapido.Select()
    End Sub

    Private Sub fraRodape_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles fraRodape.ItemClicked


    End Sub

    Private Sub lblInternet_Click(sender As Object, e As EventArgs) Handles lblInternet.Click
        ' Runs the same connection test as the timer on demand and updates the same icon.
        If IsWebConnected() Then
            lblInternet.Image = My.Resources.Internet_ok
            MsgBox("Teste de conexão com servidor VeltaTia OK.", MsgBoxStyle.Information, "Aviso")
        Else
            lblInternet.Image = My.Resources.Internet_off
            MsgBox("Sem conexão com servidor VeltaTia.", MsgBoxStyle.Information, "Aviso")

        End If

    End Sub

    Private Sub cboEmpresa_Click(sender As Object, e As EventArgs)

        lstTelas.Enabled = False

    End Sub

    Sub Confere_Rotinas_Automaticas()

        ' "nfe" runs no automatic routine. "silver" and "gold" also run the stock, reduction and
        ' connector checks, while "interno" skips them; all three run FO_ContasRP. Every profile
        ' then runs CorrecoesVersao.
        Select Case f_Sobre.lblPadraoBD.Text

            Case "nfe"

            Case "silver", "gold", "interno"
                If f_Sobre.lblPadraoBD.Text <> "interno" Then
                    Estoque_ConfereInventario()
                    ReducaoAZ()
                    ServicoConector5()
                End If
                FO_ContasRP() 'verifica contas a receber e a pagar de alunos
        End Select
        CorrecoesVersao("")
        ' Mostra_Foto is called once to test for a logo and again to fetch it; when one exists it
        ' is saved as a JPEG under the reports folder.
        If IsNothing(Mostra_Foto("EmpresaLogo", varVG_Empresa.CodigoLoja, "RelatoriosA4")) = False Then
            Dim imagem1 As Bitmap = Mostra_Foto("EmpresaLogo", varVG_Empresa.CodigoLoja, "RelatoriosA4")
            Dim path As String = App_Path() & "\Relatorios\imagens\Rel-A4.jpg"
            imagem1.Save(Path_Local(path), System.Drawing.Imaging.ImageFormat.Jpeg)
        End If


    End Sub

    Private Sub lblTipoHP_Click(sender As Object, e As EventArgs) Handles lblTipoHP.Click

        f_Player.Show()
        f_Player.Select()

    End Sub

    Private Sub picUsuarioFoto_Click(sender As Object, e As EventArgs) Handles picUsuarioFoto.Click
        lstTelas.Enabled = False
        f_Login.Login_Entrar()
        f_Login.ShowDialog()
    End Sub

    Private Sub cmdAviso_Click(sender As Object, e As EventArgs) Handles cmdAviso.Click

        Timer1.Enabled = False
        MsgBox(varVGAviso1, MsgBoxStyle.Critical, "Aviso")
    End Sub

    Private Sub cmdMinimizar_Click(sender As Object, e As EventArgs) Handles cmdMinimizar.Click

        ' The timer is paused while forms are hidden, and both flags are cleared before it
        ' restarts, so no tick re-shows the hidden forms.
        Timer1.Enabled = False
        varMPAtivado = False
        lstTelas.Enabled = False

        Me.WindowState = FormWindowState.Minimized

        For Each frm As Form In My.Application.OpenForms
            If frm.Name <> Me.Name Then
                frm.Hide()
            End If
        Next
        varMPAtivado = False
        lstTelas.Enabled = False
        Timer1.Enabled = True

    End Sub

    Private Sub cmdAtualizaBridge_Click(sender As Object, e As EventArgs) Handles cmdAtualizaBridge.Click
        ' The button stays disabled until the update returns, so it cannot start twice; the new
        ' time is stored only after Atualiza_Bridge_Geral finishes.
        sender.enabled = False
        Atualiza_Bridge_Geral(CType((Config_VeltaTia("Bridge-UltAtualizacao", CDate(Date.Now.AddDays(-1)), False, False, "*", "")), Date))
        LblServidor.Text = Format(Date.Now, "HH:mm:ss")
        Config_VeltaTia("Bridge-UltAtualizacao", CDate(Date.Now), False, True, "*", "")
        sender.enabled = True
    End Sub

    Private Sub picLogo_Click(sender As Object, e As EventArgs) Handles picLogo.Click
        Process.Start("Http://www.fornecedor.example")
    End Sub

    Private Sub LblLocalVeltatia_DoubleClick(sender As Object, e As EventArgs) Handles LblLocalVeltatia.DoubleClick
        ' Clears the flag for the rest of the session; the cyan colour shows that it is off.
        varVeltaTiaLocal = False
        LblLocalVeltatia.ForeColor = Color.Cyan
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start("Http://www.fornecedor.example")
    End Sub
End Class
