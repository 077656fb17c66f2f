''' <summary>
''' A menu form that opens the updates, about and terminal windows, plays a FuncoesForm.Efect_Form
''' effect, and sends a compressed database backup over FTP. When BancoDados.varVeltaTiaLocal is set
''' it also shows a button that opens a web page with a code built from today's date and the company
''' CNPJ. The backup button runs its steps in a fixed order on the UI thread: dump, then 7z, then
''' upload. The compress and upload steps use the dated paths written by the steps before them.
''' </summary>
Public Class f_MenuVeltaTia
    ''' <summary>
    ''' Starts True so the Activated handler plays the entry effect on the first activation only,
    ''' not every time the form regains focus.
    ''' </summary>
    Dim varShow As Boolean = True

    Private Sub f_MenuVeltaTia_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If varShow = True Then
            FuncoesForm.Efect_Form(Me, "Left", "M")
            varShow = False
        End If
    End Sub

    Private Sub cmdMeuDia_Click(sender As Object, e As EventArgs) Handles cmdMeuDia.Click
        MsgBox("Rotina não dispinível.", MsgBoxStyle.Information, "Aviso")
    End Sub

    Private Sub cmdAtualizacao_Click(sender As Object, e As EventArgs) Handles cmdAtualizacao.Click
        f_Atualizacoes.Show()
        f_Atualizacoes.Select()
    End Sub
    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click
        FuncoesForm.Efect_Form(Me, "Rigth", "M")
    End Sub

    Private Sub cmdSobre_Click(sender As Object, e As EventArgs) Handles cmdSobre.Click
        f_Sobre.Show()
        f_Sobre.Select()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If IsWebConnected() And fraWeb.Visible = False Then
        End If
        Timer1.Enabled = False
    End Sub

    Private Sub webTempo_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles webTempo.DocumentCompleted
    End Sub

    Private Sub cmdTerminal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTerminal.Click
        f_Terminal.Show()
        f_Terminal.Select()
    End Sub

    Private Sub cmdEnviarBD_Click(sender As Object, e As EventArgs) Handles cmdEnviarBD.Click
        Dim Msg As MsgBoxResult = MsgBox("Envio de dados para análise e/ou correções para VeltaTia-RS :" & vbCrLf & vbCrLf &
                                         "Este processo pode demorar alguns minutos." & vbCrLf &
                                         "Deseja continuar ?", MsgBoxStyle.YesNo + vbQuestion + MsgBoxStyle.DefaultButton2, "Confirmação")
        ' DefaultButton2 makes No the default, so pressing Enter cancels the long upload.
        If Msg = vbNo Then Exit Sub
        ' Disabling the button keeps a second click from starting another backup while this one
        ' runs.
        cmdEnviarBD.Enabled = False
        cmdEnviarBD.BackColor = Color.FromArgb(175, 140, 80)
        cmdEnviarBD.Text = "Aguarde," & vbCrLf & "criando cópia..."

        ' The button's colour and text changes only repaint here, because the dump, compress and
        ' upload calls block the UI thread.
        Application.DoEvents()
        ' MkDir creates one level at a time and raises an error if the folder exists, so errors
        ' are ignored while each parent folder is created before its child.
        On Error Resume Next
        MkDir(Path_Local("C:\VeltaTia"))
        MkDir(Path_Local("C:\VeltaTia\Copias"))
        MkDir(Path_Local("C:\VeltaTia\Copias\Auto"))
        MkDir(Path_Local("C:\VeltaTia\Copias\Auto\" & Format(Date.Now, "yyyy-MM-dd")))
        On Error GoTo 0

        ' The database name comes from the Gestor/BDCliente key of the ini file beside the
        ' executable, with "veltatia" when the key is absent.
        Dim varBD As String = cConfig_Ini.ConfigGet(AFuncoes.App_Path() & "\Veltatia.ini", "Gestor", "BDCliente", "veltatia")
        Dim varFile As String = "C:\VeltaTia\Copias\Auto\" & Format(DateTime.Now, "yyyy-MM-dd") & "\Copia-Geral.SQL"
        BancoDados.BCK_MySql(varFile, varBD, "", "", "<DB_PASSWORD>", "<DB_USER>", False)
        cmdEnviarBD.BackColor = Color.Firebrick
        cmdEnviarBD.Text = "Aguarde," & vbCrLf & "compactando..."
        Application.DoEvents()
        ' varBD now holds the day's folder, so the whole folder with the SQL dump goes into one 7z
        ' file per day.
        varBD = "C:\VeltaTia\Copias\Auto\" & Format(DateTime.Now, "yyyy-MM-dd")
        varFile = "C:\VeltaTia\Copias\Auto\Bck-" & Format(DateTime.Now, "yyyyMMdd") & ".7z"

        Zip7_Comp(varBD, varFile, True, "<ZIP_PASSWORD>")

        cmdEnviarBD.BackColor = Color.FromArgb(0, 110, 160)
        cmdEnviarBD.Text = "Aguarde," & vbCrLf & "enviando..."
        Application.DoEvents()

        varBD = "C:\VeltaTia\Copias\Auto\Bck-" & Format(DateTime.Now, "yyyyMMdd") & ".7z"
        ' The local archive is named by day, but the remote name adds the time to the second, so
        ' repeated sends on one day don't overwrite each other.
        Dim varBD_Sub As String = "Bck-" & Format(DateTime.Now, "yyyyMMdd-HHmmss") & ".7z"
        If BancoDados.varVeltaTiaLocal Then varBD_Sub = "PNLocal-" & varBD_Sub
        f_FTP.Envia_Arquivo3(varBD, varVG_Empresa.NomeFantasia & " - " & Somente_Numero(varVG_Empresa.CNPJ) & "/" & Format(DateTime.Now, "yyyy-MM") & "/" & Format(DateTime.Now, "yyyy-MM-dd") & "/" & varBD_Sub, "<FTP_PASSWORD>")

        cmdEnviarBD.BackColor = Color.DarkSeaGreen
        cmdEnviarBD.Text = "Dados enviados"

    End Sub
    Private Sub linkSite_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
       Handles linkSite.LinkClicked
        System.Diagnostics.Process.Start("http://www.sistemas.example")
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        BancoDados.BCK_Parcial("201610")
        MsgBox("OK.", MsgBoxStyle.Information, "Aviso")
    End Sub

    Private Sub f_MenuVeltaTia_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The Boletos button is shown only when varVeltaTiaLocal is set.
        If BancoDados.varVeltaTiaLocal Then cmdBoletos.Visible = True
    End Sub

    Private Sub cmdBoletos_Click(sender As Object, e As EventArgs) Handles cmdBoletos.Click
        Dim ano As Integer = Date.Now.Year
        Dim mes As Integer = Date.Now.Month
        Dim dia As Integer = Date.Now.Day

        ' The integer result is converted to its decimal digits as a String.
        Dim Codigo As String = (ano * 3 + mes * 75 + (dia + 14) * 34 - 1975 - (dia + mes) + dia * 99)

        Dim PrimeiroNumero As String = Mid(AFuncoes.Somente_Numero(varVG_Empresa.CNPJ), 1, 1)
        Dim SegundoNumero As String = Mid(AFuncoes.Somente_Numero(varVG_Empresa.CNPJ), 2, 1)
        ' The first two CNPJ digits are woven in after the first and second digits of the code,
        ' and at most nine more code digits follow. For example, code "81234" with CNPJ "45…"
        ' becomes "8415234".
        Codigo = Mid(Codigo, 1, 1) & PrimeiroNumero & Mid(Codigo, 2, 1) & SegundoNumero & Mid(Codigo, 3, 9)

        ' The URL carries the CNPJ digits and the woven code as the Senha parameter.
        System.Diagnostics.Process.Start("Http://www.sistemas.example/Boletos.aspx?CNPJ=" & AFuncoes.Somente_Numero(varVG_Empresa.CNPJ) & "&Senha=" & Codigo)

    End Sub
End Class
