' Serves as the home strip of menu buttons under the main form. Each button opens another menu
' form, and the quick menu is brought back to the front when it is open. Every time the form is
' activated, it sums today's open payables and receivables from Contas_RP and shows them on two
' buttons, which stay hidden for users without access. Clicking either button opens a listing form
' already set to today. The remaining routines overlay an image and run fixed-data trials.
Imports MySql.Data.MySqlClient
Imports System.Drawing.Imaging
Public Class f_MenuHome


    Private Sub f_MenuHome_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Puts the form 133 pixels below the top of f_Principal, with the same left edge and
        ' width, so it sits as a strip under it. This runs only at load, so later moves of
        ' f_Principal are not followed.
        Me.Top = f_Principal.Top + 133
        Me.Left = f_Principal.Left
        Me.Width = f_Principal.Width

    End Sub

    Private Sub cmdMeuDia_Click(sender As Object, e As EventArgs) Handles cmdMeuDia.Click
        ' Only this button writes a log entry, and it does not bring f_MenuRapido back to the
        ' front afterwards.
        Grava_Log_US("geral", "meudia", "abrir", "")

            f_MenuMeuDia.Show()
            f_MenuMeuDia.Select()


    End Sub

    Private Sub cmdCadastros_Click(sender As Object, e As EventArgs) Handles cmdCadastros.Click

        f_MenuCadastros.Show()
        f_MenuCadastros.Select()

        ' The menu just selected takes focus, so f_MenuRapido is selected again to keep the open
        ' quick menu in front.
        If f_MenuRapido.Visible Then
            f_MenuRapido.Select()
        End If


    End Sub

    Private Sub cmdConsultas_Click(sender As Object, e As EventArgs) Handles cmdConsultas.Click

        f_MenuConsultas.Show()
        f_MenuConsultas.Select()

        If f_MenuRapido.Visible Then
            f_MenuRapido.Select()
        End If

    End Sub

    Private Sub cmdVeltaTia_Click(sender As Object, e As EventArgs) Handles cmdVeltaTia.Click

        f_MenuVeltaTia.Show()
        f_MenuVeltaTia.Select()


        If f_MenuRapido.Visible Then
            f_MenuRapido.Select()
        End If

    End Sub

    Private Sub cmdMeuDia_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles cmdMeuDia.Paint

    End Sub
    ''' <summary>
    ''' Draws OverlayImg directly into BackgroundImg, scaled to 20x20 at the fixed point (6,26);
    ''' Position is not read. The returned bitmap is the same object that was passed in, so the
    ''' caller's background is changed.
    ''' </summary>
    Public Function OverlayImgs(ByVal BackgroundImg As Bitmap, ByVal OverlayImg As Bitmap, ByVal Position As Point) As Bitmap
        Dim g As Graphics = Graphics.FromImage(BackgroundImg)


        g.DrawImage(OverlayImg, 6, 26, 20, 20)


        Return BackgroundImg
    End Function


    Private Sub CPagarDia()
        Dim NomeTela As String = "ContasPagar"
        Dim Acess As Integer = 1

        ' Checks access level 1 for "ContasPagar". When access is denied the button is hidden and
        ' no query runs.
        If Usuario_Acesso(NomeTela, Acess, varSNO.N, "") = False Then
            cmdPagar.Visible = False
        Else

            cmdPagar.Visible = True

            Dim Tbl As New DataTable
            Dim sqlF As String

            Dim Total As Double
            Dim Mdata As MySqlDataAdapter
            Dim Mcmd As MySqlCommandBuilder

            sqlF = " Where Contas_RP.Situacao = '00' "

            sqlF &= " and TipoRP = 'P' "

            ' Keeps open ('00') payables due today, with the date written as yyyy-MM-dd. Because
            ' of Group by Situacao, the query returns one summed row when anything matches and no
            ' rows when nothing matches.
            sqlF &= " and Vencimento = '" & Format(Date.Now, "yyyy-MM-dd") & "' Group by Situacao"

            Mdata = New MySqlDataAdapter("Select sum(ValorParcela) as Total from Contas_RP " & sqlF, ADOCom)
            Mcmd = New MySqlCommandBuilder(Mdata)

            Tbl.Clear()
            Mdata.Fill(Tbl)

            Total = 0

            ' For example, parcels of 100, 250.50 and 49.50 due today give one row with Total 400.
            ' The button then shows "Pagar hoje :", a line break and 400 in the current culture's
            ' currency, plus the Triste image. With no rows, the message and the Feliz_b image are
            ' shown instead.
            If Tbl.Rows.Count > 0 Then

                Total = CDbl(Tbl.Rows(0)("Total").ToString)

                cmdPagar.Text = "Pagar hoje : " + Chr(13) + Chr(10) + FormatCurrency(Total)

                cmdPagar.Image = My.Resources.Resources.Triste

            Else
                cmdPagar.Text = "Nenhuma conta para pagar hoje."
                cmdPagar.Image = My.Resources.Resources.Feliz_b
            End If

        End If

    End Sub

    Private Sub CReceberDia()
        Dim NomeTela As String = "ContasReceber"
        Dim Acess As Integer = 1

        If Usuario_Acesso(NomeTela, Acess, varSNO.N, "") = False Then
            cmdReceber.Visible = False
        Else

            cmdReceber.Visible = True

            Dim Tbl As New DataTable
            Dim sqlF As String

            Dim Total As Double
            Dim Mdata As MySqlDataAdapter
            Dim Mcmd As MySqlCommandBuilder

            sqlF = " Where Contas_RP.Situacao = '00' "

            ' Same query as CPagarDia with 'R' in place of 'P'. No image is set here, so
            ' cmdReceber keeps whatever image it already has.
            sqlF &= " and TipoRP = 'R' "

            sqlF &= " and Vencimento = '" & Format(Date.Now, "yyyy-MM-dd") & "' Group by Situacao"

            Mdata = New MySqlDataAdapter("Select sum(ValorParcela) as Total from Contas_RP " & sqlF, ADOCom)
            Mcmd = New MySqlCommandBuilder(Mdata)

            Tbl.Clear()
            Mdata.Fill(Tbl)

            Total = 0

            If Tbl.Rows.Count > 0 Then

                Total = CDbl(Tbl.Rows(0)("Total").ToString)

                cmdReceber.Text = "Receber hoje : " + Chr(13) + Chr(10) + FormatCurrency(Total)
            Else
                cmdReceber.Text = "Nenhuma conta para receber hoje."
            End If

        End If

    End Sub

    Private Sub cmdReceber_Click(sender As Object, e As EventArgs) Handles cmdReceber.Click
        ' The type is set before Show, so it is already in place when the listing form loads.
        f_ContasP_ConsE.varTipoRP = "R"
        f_ContasP_ConsE.Show()
        f_ContasP_ConsE.Select()
        ' Handles pending window messages for the form just shown, before its dates are preset and
        ' the listing is run.
        Application.DoEvents()
        f_ContasP_ConsE.cmdDataIni.Value = Date.Now
        f_ContasP_ConsE.cmdDataFim.Value = Date.Now
        f_ContasP_ConsE.tab1.SelectedIndex = 0
        f_ContasP_ConsE.Processa_ContasListagem()
    End Sub

    Private Sub cmdPagar_Click(sender As Object, e As EventArgs) Handles cmdPagar.Click
        f_ContasP_Add.Show()
        f_ContasP_Add.Select()
        f_ContasP_Add.cmdDate.Value = Date.Now
        f_ContasP_Add.cmdDataFim.Value = Date.Now
        ' Dates are set first so that cmdAberto's own handler runs with today as its range.
        f_ContasP_Add.cmdAberto.PerformClick()
    End Sub

    Private Sub f_MenuHome_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Runs on every activation, so both totals are queried again whenever the form regains
        ' focus.
        CReceberDia()
        CPagarDia()
    End Sub


    Private Sub f_MenuHome_Click(sender As Object, e As EventArgs) Handles Me.Click

        If GetNomeComputador() = "DESKTOP-DEV01" Then

        End If

    End Sub

    Private Sub Testes()

        Dim vNFe As New NFe_VeltaTia

        vNFe = New NFe_VeltaTia
        vNFe.Conector.Path_DocumentoXML = "C:\DeepFreeze\NFe-031793-1.xml"
        vNFe.LeiaXML("")

        vNFe.MargemEsquerda = Config_VeltaTia("NFCe-MargemEsquerda", "0", True, False, "*", "")

        Dim TipoImg As NFe_VeltaTia.TipoCabechalhoNFCe

        ' When both logo files exist, the centred check wins because it runs second. The
        ' assignment after both checks then replaces PathLogoCliente with Logo-NFe.jpg in every
        ' case.
        If System.IO.File.Exists(Path_Local(App_Path() & "\Relatorios\imagens\Rel-NFCe.jpg")) = True Then
            vNFe.PathLogoCliente = App_Path() & "\Relatorios\imagens\Rel-NFCe.jpg"
            TipoImg = NFe_VeltaTia.TipoCabechalhoNFCe.LogoEsquerdo
        End If

        If System.IO.File.Exists(Path_Local(App_Path() & "\Relatorios\imagens\Rel-NFCeC.jpg")) = True Then
            vNFe.PathLogoCliente = App_Path() & "\Relatorios\imagens\Rel-NFCeC.jpg"
            TipoImg = NFe_VeltaTia.TipoCabechalhoNFCe.LogoCenter
        End If

        vNFe.PathLogoCliente = App_Path() & "\Relatorios\imagens\Logo-NFe.jpg"
        Dim ImpressaoDireta As String = Config_VeltaTia("NFe-ImpressaoDireta", "0", False, False, "*", "")

        vNFe.GeraNFePDF2(App_Path() & "\Relatorios\Fiscal\Nfe-M1.pdf")

        If ImpressaoDireta = "2" Then
        Else
        End If

    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        ' A trial SPED from fixed test data and folders, as f_MenuHome_Click, for the development
        ' computer only: a click on the home picture elsewhere would overwrite the shop's SPED.TXT.
        If GetNomeComputador() <> "DESKTOP-DEV01" Then Exit Sub
        Dim CSped As New cSPED

        ' The emitter uses a fixed CNPJ and name, while the municipality and state registration
        ' come from varVG_Empresa.
        CSped.vEmitente.CNPJ = "11222333000181"
        CSped.vEmitente.CodigoMunicipio = varVG_Empresa.CodigoMunicipio
        CSped.vEmitente.InscricaoEstadual = varVG_Empresa.InscricaoEstadual
        CSped.vEmitente.RazaoSocial = "TESTE"

        CSped.Le_CSV_ProdForn("D:\XMLs NFe\prodforn.txt")

        CSped.Le_XML_Path("D:\XMLs NFe")

        CSped.GeraSPED("C:\SPED\SPED.TXT")


        ' Only confirms that GeraSPED returned; nothing from the output is checked.
        MsgBox("OK")

    End Sub
End Class
