''' <summary>
''' Menu form for receivables that opens f_ContasR_Add in a chosen mode by pressing one of that
''' form's buttons, or opens the search form in receivables mode. It also edits four stored
''' settings. On load it reads the settings into text boxes. cmdGravar validates each one and writes
''' it back under the same key. The two pages of tab1 are switched only from code: page 0 holds the
''' menu and page 1 the settings.
''' </summary>
Public Class f_ContasR_Mais
    ''' <summary>
    ''' Activated fires every time the form regains focus, so this flag makes the entry effect run
    ''' only the first time.
    ''' </summary>
    Dim varShow As Boolean = True

    Private Sub f_ContasR_Mais_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If (varShow = True) Then
            Efect_Form(Me, "Down", "D")
            varShow = False
        End If
    End Sub

    Private Sub f_ContasR_Mais_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call Skin_Form(Me, 7)
        ' Shrinking the tab headers to 1x1 hides them, so the user can only change pages through
        ' the buttons.
        tab1.ItemSize = New Size(1, 1)
        cmdPagar.BackColor = Skin_Cor(8, 5)
        cmdPagar.FlatAppearance.MouseOverBackColor = Skin_Cor(7, 1)
        cmdPagar.FlatAppearance.MouseDownBackColor = Skin_Cor(7, 1)

        cmdBaixar.BackColor = Skin_Cor(9, 5)
        cmdBaixar.FlatAppearance.MouseOverBackColor = Skin_Cor(9, 1)
        cmdBaixar.FlatAppearance.MouseDownBackColor = Skin_Cor(9, 1)

        ' These keys must match the ones written in cmdGravar character for character, or saved
        ' values will not be read back.
        txtJuros.Text = Config_VeltaTia("CR-Juros-Mes", "0", False, False, "*", "")
        txtAcrescimo.Text = Config_VeltaTia("CR-Acrescmio-Faturamento", "0", False, False, "*", "")
        txtDiasT.Text = Config_VeltaTia("CR-Tolerancia-D", "0", False, False, "*", "")
        txtMulta.Text = Config_VeltaTia("CR-Multa-D", "0", False, False, "*", "")
    End Sub

    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click
        Call Efect_Form(Me, "OpacyOff", "D")
    End Sub

    Private Sub cmdBaixar_Click(sender As Object, e As EventArgs) Handles cmdBaixar.Click
        ' Show and Select bring the form forward before PerformClick runs the chosen mode on it.
        f_ContasR_Add.Show()
        f_ContasR_Add.Select()
        f_ContasR_Add.cmdAberto.PerformClick()
    End Sub

    Private Sub cmdPagar_Click(sender As Object, e As EventArgs) Handles cmdPagar.Click
        f_ContasR_Add.Show()
        f_ContasR_Add.Select()
        f_ContasR_Add.cmdNew.PerformClick()
    End Sub

    Private Sub cmdHistorico_Click(sender As Object, e As EventArgs) Handles cmdHistorico.Click
        f_ContasR_Add.Show()
        f_ContasR_Add.Select()
        f_ContasR_Add.cmdHistorico.PerformClick()
    End Sub

    Private Sub cmdFind_Click(sender As Object, e As EventArgs) Handles cmdFind.Click
        ' The flag is set before Show so the value is already in place when the form opens.
        f_ContasP_ConsE.varTipoRP = "R"
        f_ContasP_ConsE.Show()
        f_ContasP_ConsE.Select()
    End Sub

    Private Sub cmdConfig_Click(sender As Object, e As EventArgs) Handles cmdConfig.Click
        tab1.SelectedIndex = 1
    End Sub

    Private Sub cmdGravar_Click(sender As Object, e As EventArgs) Handles cmdGravar.Click

        ' Each field is checked on its own. If txtJuros holds "abc", only its error appears, the
        ' other three values are still written, and the confirmation below is shown anyway.
        If IsNumeric(txtJuros.Text) = True Then
            Config_VeltaTia("CR-Juros-Mes", txtJuros.Text, False, True, "*", "")
        Else
            MsgBox("Valor de juros inválido.", MsgBoxStyle.Critical, "Aviso")
        End If

        If IsNumeric(txtAcrescimo.Text) = True Then
            Config_VeltaTia("CR-Acrescmio-Faturamento", txtAcrescimo.Text, False, True, "*", "")
        Else
            MsgBox("Valor para acréscimo inválido.", MsgBoxStyle.Critical, "Aviso")
        End If

        If IsNumeric(txtDiasT.Text) = True Then
            Config_VeltaTia("CR-Tolerancia-D", txtDiasT.Text, False, True, "*", "")
        Else
            MsgBox("Dias de tolerância inválido.", MsgBoxStyle.Critical, "Aviso")
        End If

        If IsNumeric(txtMulta.Text) = True Then
            Config_VeltaTia("CR-Multa-D", txtMulta.Text, False, True, "*", "")
        Else
            MsgBox("Valor para multa inválido.", MsgBoxStyle.Critical, "Aviso")
        End If


        MsgBox("Configuração gravada.", MsgBoxStyle.Information, "Aviso")
        ' Returns to the menu page after saving, as cmdCancelar does without saving.
        tab1.SelectedIndex = 0
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        tab1.SelectedIndex = 0
    End Sub

    Private Sub TabPage2_Click(sender As Object, e As EventArgs) Handles TabPage2.Click

    End Sub
End Class
