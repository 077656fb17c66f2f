''' <summary>
''' Menu form that opens the company, inventory, SPED and user forms, each with Show then Select to
''' bring it forward. The users form opens only for the "gold" or "silver" tier read from
''' f_Sobre.lblPadraoBD, and on load Configura_Sistema hides the inventory button when
''' varSistemaPadraoBD is "bronze".
''' </summary>
Public Class f_MenuCadastrosOutros

    ''' <summary>
    ''' Cleared after the first Activated event, because Activated fires again whenever the form
    ''' regains focus and the entry effect should run only once.
    ''' </summary>
    Dim varShow As Boolean = True

    Private Sub f_MenuCadastrosOutros_Activated(sender As Object, e As EventArgs) Handles Me.Activated

        If varShow Then
            Efect_Form(Me, "Left", "M") : varShow = False
        End If

    End Sub

    Private Sub cmdUsuarios_Click(sender As Object, e As EventArgs) Handles cmdUsuarios.Click

        Dim varPadraoBD As String = f_Sobre.lblPadraoBD.Text

        ' Any other value, empty text included, shows the notice instead.
        If varPadraoBD = "gold" Or varPadraoBD = "silver" Then

            f_Usuarios_Cad.Show()
            f_Usuarios_Cad.Select()

        Else
            MsgBox("Não disponível.", MsgBoxStyle.Information, "Aviso")
        End If

    End Sub

    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click
        Efect_Form(Me, "Rigth", "M")
    End Sub

    Private Sub cmdInventarios_Click(sender As Object, e As EventArgs) Handles cmdInventarios.Click
        f_ProdutosInventarios.Show()
        f_ProdutosInventarios.Select()
    End Sub

    Private Sub cmdEmpresa_Click(sender As Object, e As EventArgs) Handles cmdEmpresa.Click

        f_Empresa_Cad.Show()
        f_Empresa_Cad.Select()

    End Sub

    Private Sub cmdSpeds_Click(sender As Object, e As EventArgs) Handles cmdSpeds.Click
        f_SPED.Show()
        f_SPED.Select()
    End Sub

    Private Sub f_MenuCadastrosOutros_Load(sender As Object, e As EventArgs) Handles Me.Load

        Configura_Sistema()

    End Sub


#Region "CONFIGURAÇÕES"

    Private Sub Configura_Sistema()

        Select Case f_Sobre.lblPadraoBD.Text

            Case "gold"

        End Select

        ' Reads varSistemaPadraoBD, not the label checked above; other values leave the button as
        ' designed.
        If varSistemaPadraoBD = "bronze" Then
            Me.cmdInventarios.Visible = False
        End If

    End Sub
#End Region
End Class
