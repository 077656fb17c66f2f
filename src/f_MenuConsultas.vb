''' <summary>
''' A menu of query screens, built as a form that can be dragged sideways. Its buttons open other
''' forms, and some first pass a permission or configuration check. Load hides or shows buttons by
''' the value of varSistemaVersao and by configuration keys. The MouseDown, MouseMove and MouseUp
''' handlers must run in that order and share drag, mousex, varUltimoX and varMovimento. On release,
''' the form either slides off the right edge and is disposed, or slides back to Left = 0.
''' </summary>
Public Class f_MenuConsultas
    ''' <summary>
    ''' Set by MouseDown and cleared by MouseUp. MouseMove moves the form only while it is set.
    ''' </summary>
    Private drag As Boolean
    ''' <summary>
    ''' Horizontal offset of the cursor from the form's left edge at the press. It keeps the same
    ''' grip point during the drag.
    ''' </summary>
    Private mousex As Integer
    Private mousey As Integer

    ''' <summary>
    ''' Makes Efect_Form run on the first Activated event only, not each time the form regains
    ''' focus.
    ''' </summary>
    Dim varShow As Boolean = True
    ''' <summary>
    ''' Form's Left at the moment of the press, compared on release to find the drag direction.
    ''' </summary>
    Dim varUltimoX As Integer
    ''' <summary>
    ''' "D" when the form ended right of where the press began, otherwise "E", including when it did
    ''' not move.
    ''' </summary>
    Dim varMovimento As String

    Private Sub f_MenuConsultas_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If varShow Then


            Call Efect_Form(Me, "Left", "M")
            varShow = False

        End If
    End Sub

    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click
        'Fecha Menu Consultas
        Call Efect_Form(Me, "Rigth", "M")


    End Sub

    Private Sub f_MenuCadastros_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        drag = True  'Sinalizamos que o drag esta ativo
        ' Example: cursor X = 500 and Left = 100 give mousex = 400, so moving the cursor to 560
        ' puts Left at 160.
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
        varUltimoX = Me.Left
    End Sub

    Private Sub f_MenuCadastros_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        If drag Then             'Testamos se o drag é verdadeiro
            ' Only the horizontal position follows the cursor; Top never changes.
            Me.Left = Windows.Forms.Cursor.Position.X - mousex

        End If
    End Sub

    Private Sub f_MenuCadastros_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp
        Dim pos As Integer
        'Paramos o efeito drag  
        drag = False
        If Me.Left > varUltimoX Then
            varMovimento = "D"
        Else
            varMovimento = "E"

        End If


        ' Any rightward drag closes the form, and so does any release past half the primary
        ' screen's width. With a width of 1920, Left = 1000 closes it even after a leftward drag.
        If Me.Left > Screen.PrimaryScreen.Bounds.Width / 2 Or varMovimento = "D" Then
            'FECHA TELA PELA DIREITA
            While 1 = 1
                ' Moves 40 px every 10 ms. DoEvents lets the form repaint between steps.
                Me.Left = Me.Left + 40
                If Me.Left >= Screen.PrimaryScreen.Bounds.Width Then Exit While

                Application.DoEvents()
                System.Threading.Thread.Sleep(10)
            End While


            Me.Dispose()


        Else
            'RETORNA TELA PELA ESQUERDA
            pos = -40
            ' pos points toward 0. Example: Left = 100 steps to 60, 20 and then -20, where the
            ' loop exits.
            If Me.Left < 0 Then pos = +40
            While 1 = 1
                Me.Left = Me.Left + pos
                If pos < 0 And Me.Left <= 0 Then Exit While
                If pos > 0 And Me.Left >= 0 Then Exit While


                Application.DoEvents()
                System.Threading.Thread.Sleep(10)
            End While
            ' Snaps to exactly 0, because the 40 px steps overshoot.
            Me.Left = 0

        End If

    End Sub

    Private Sub cmdVendas_Click(sender As Object, e As EventArgs) Handles cmdVendas.Click
        f_Principal.Carrega_Telas()
        f_Vendas_ConsE.Show()
        ' Select after Show brings the opened form forward with focus.
        f_Vendas_ConsE.Select()
    End Sub

    Private Sub cmdCaixa_Click(sender As Object, e As EventArgs) Handles cmdCaixa.Click
        f_Principal.Carrega_Telas()
        f_Caixa_FD_Cad.Show()
        f_Caixa_FD_Cad.Select()

    End Sub

    Private Sub cmdReceber_Click(sender As Object, e As EventArgs) Handles cmdReceber.Click
        'controle de usuarios e permissoes
        Dim varAcesso As Integer = 1
        ' The screen opens only when Usuario_Acesso returns True.
        If Usuario_Acesso("ContasReceber", varAcesso, varSNO.S, "") = True Then
            f_Principal.Carrega_Telas()

            ' Set before Show, so the value is in place when the form appears.
            f_ContasP_ConsE.varTipoRP = "R"

            f_ContasP_ConsE.Show()
            f_ContasP_ConsE.Select()

        End If

    End Sub

    Private Sub cmdPagar_Click(sender As Object, e As EventArgs) Handles cmdPagar.Click
        ' When this key returns "1", the handler exits before Carrega_Telas and before the
        ' permission check.
        If Config_VeltaTia("ServidorWebCP", "0", False, False, "*", "") = "1" Then
            MsgBox("Contas a pagar no sistema Web.", MsgBoxStyle.Information, "Aviso")
            Exit Sub

        End If


        f_Principal.Carrega_Telas()
        Dim varAcesso As Integer = 1
        If Usuario_Acesso("ContasPagar", varAcesso, varSNO.S, "") = True Then

            ' Both query forms open with "P". f_ContasP_ConsE is selected last, so it ends up with
            ' focus.
            f_ContasP_ConsD.varTipoRP = "P"

            f_ContasP_ConsD.Show()
            f_ContasP_ConsD.Select()


            f_ContasP_ConsE.varTipoRP = "P"

            f_ContasP_ConsE.Show()
            f_ContasP_ConsE.Select()

        End If

    End Sub

    Private Sub cmdCompras_Click(sender As Object, e As EventArgs) Handles cmdCompras.Click
        f_Compras_ConsE.Show()

        f_Compras_ConsE.Select()

    End Sub

    Private Sub cmdDRE_Click(sender As Object, e As EventArgs) Handles cmdDRE.Click
        f_DRE.Show()
        f_DRE.Select()

    End Sub

    Private Sub cmdNotasFiscais_Click(sender As Object, e As EventArgs) Handles cmdNotasFiscais.Click
        f_NotasFiscais.Show()
        f_NotasFiscais.Select()


    End Sub

    Private Sub f_MenuConsultas_Load(sender As Object, e As EventArgs) Handles Me.Load
        'verifica parametros para mostrar menu
        If varSistemaVersao = "bronze" Then

            ' In the "bronze" edition these five buttons are hidden.
            cmdCompras.Visible = False
            cmdDRE.Visible = False
            cmdReceber.Visible = False
            cmdPagar.Visible = False
            cmdDemonstrativo.Visible = False


        End If

        If varSistemaVersao = "gold" Then

            cmdDRE.Visible = True

            Dim novoSelect As String
            Dim rs As MySql.Data.MySqlClient.MySqlDataAdapter
            Dim dt As New DataTable

            ' limit 1 only tests whether at least one cost center with TipoCCEv 'EV' exists.
            novoSelect = "Select * from centrocusto Where TipoCCEv = 'EV' limit 1"
            rs = New MySql.Data.MySqlClient.MySqlDataAdapter(novoSelect, ADOCom)
            rs.Fill(dt)

            If dt.Rows.Count > 0 Then
                cmdCentroCusto.Visible = True

            End If

            ' The returned string is converted implicitly to Boolean, so "1" shows the button and
            ' "0" hides it.
            cmdCliPontos.Visible = Config_VeltaTia("ModCliPontos", "0", False, False, "*", "")

        End If

        ' Checked regardless of edition.
        If Config_VeltaTia("ModCondicional", "0", False, False, "*", "") = "1" Then
            cmdCondicional.Visible = True

        End If
    End Sub

    Private Sub cmdCVendas_Click(sender As Object, e As EventArgs) Handles cmdCVendas.Click
        f_VendaMetas.Show()
        f_VendaMetas.Select()


    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub

    Private Sub cmdDemonstrativo_Click(sender As Object, e As EventArgs) Handles cmdDemonstrativo.Click
        f_CaixaDemonstrativo_Add.Show()
        f_CaixaDemonstrativo_Add.Select()

    End Sub

    Private Sub cmdCentroCusto_Click(sender As Object, e As EventArgs) Handles cmdCentroCusto.Click

        f_Caixa_CC_Cad.Show()
        f_Caixa_CC_Cad.Select()
        ' Runs cmdEvento's click handler on the opened form, as if the user had clicked it.
        f_Caixa_CC_Cad.cmdEvento.PerformClick()

    End Sub

    Private Sub cmdCondicional_Click(sender As Object, e As EventArgs) Handles cmdCondicional.Click


        f_Condicional_ConsE.Show()

        f_Condicional_ConsE.Select()


    End Sub

    Private Sub cmdConsVDet_Click(sender As Object, e As EventArgs) Handles cmdConsVDet.Click
        f_vendaConsG.Show()
        f_vendaConsG.Select()

    End Sub

    Private Sub cmdCliPontos_Click(sender As Object, e As EventArgs) Handles cmdCliPontos.Click


        ' cmdCliPontos is made visible only in the "gold" edition, according to ModCliPontos.
        f_vendaConsCli.Show()
        f_vendaConsCli.Select()



    End Sub

    Private Sub cmdPagamentos_Click(sender As Object, e As EventArgs) Handles cmdPagamentos.Click

        f_vendaConsPg.Show()
        f_vendaConsPg.Select()


    End Sub
End Class
