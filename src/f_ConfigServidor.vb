' Lets the user view and save the database server settings kept in Veltatia.ini beside the
' application. The load button fills the address and database fields from the Gestor section and
' moves to the hidden third tab page. Saving writes only the fields that are not blank, passes the
' login and password through AFuncoes.Cripto, then ends the program.
Imports System.Drawing.Drawing2D
Public Class f_ConfigServidor
    Dim varShow As Boolean = False

    Private Sub f_ConfigServidor_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Runs the fade-in effect when the flag is set or the height differs from 505, then clears
        ' the flag.
        If varShow = True Or Me.Height <> 505 Then
            Call FuncoesForm.Efect_Form(Me, "OpacyON", "D")
            varShow = False
        End If
    End Sub

    Private Sub f_ConfigServidor_Load(sender As Object, e As EventArgs) Handles Me.Load
        Call FuncoesForm.Skin_Form(Me, 10)

        ' With 1x1 tab headers, pages are changed from code, as cmdConfigProd_Click does.
        tabS.ItemSize = New Size(1, 1)

    End Sub


    ''' <summary>
    ''' End stops the whole application, not just this form.
    ''' </summary>
    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click
        End
    End Sub

    Private Sub cmdGravar_Click(sender As Object, e As EventArgs) Handles cmdGravar.Click
        'se txtIPServidor.text <> ""
        If txtIPServidor.Text <> "" Then
            'assume
            Call cConfig_Ini.ConfigSet(AFuncoes.App_Path & "\Veltatia.ini", "Gestor", "IPServidor", txtIPServidor.Text)
        End If

        If txtBD.Text <> "" Then   'BDCliente
            'assume
            Call cConfig_Ini.ConfigSet(AFuncoes.App_Path & "\Veltatia.ini", "Gestor", "BDCliente", txtBD.Text)

        End If

        ' When the login shows "(default)", neither credential is written, even if a password was
        ' typed.
        If txtLogin.Text <> "(default)" Then
            If txtLogin.Text <> "" Then
                'BDLogin
                cConfig_Ini.ConfigSet(AFuncoes.App_Path & "\Veltatia.ini", "Gestor", "BDLogin", AFuncoes.Cripto(txtLogin.Text))
            End If
            If txtSenha.Text <> "" Then

                'BDSenha
                cConfig_Ini.ConfigSet(AFuncoes.App_Path & "\Veltatia.ini", "Gestor", "BDSenha", AFuncoes.Cripto(txtSenha.Text))

            End If

        End If

        ' The saved values are only read again on the next start, hence the message and End.
        Call MsgBox("Reinicie o sistema.", vbInformation, "Aviso")
        End
    End Sub

    Private Sub cmdConfigProd_Click(sender As Object, e As EventArgs) Handles cmdConfigProd.Click
        Dim varIP = cConfig_Ini.ConfigGet(AFuncoes.App_Path & "\Veltatia.ini", "Gestor", "IPServidor", "localhost")
        Dim varBD = cConfig_Ini.ConfigGet(AFuncoes.App_Path & "\Veltatia.ini", "Gestor", "BDCliente", "veltatia")
        txtIPServidor.Text = varIP
        txtBD.Text = varBD

        ' Index 2 is the third tab page.
        tabS.SelectedIndex = 2
    End Sub


    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs)

    End Sub
End Class
