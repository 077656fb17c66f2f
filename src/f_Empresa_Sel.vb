''' <summary>
''' Lists the active companies from the empresas table in a grid so the user can pick the working
''' company. Load fills the grid. Confirm refuses to switch while any form outside a short
''' allow-list is open; otherwise it passes the selected Codigo to Empresa_Dados and closes. A
''' second button, shown only when the main form's user code label reads "000", sends the selected
''' code to Config_VeltaTia.
''' </summary>
Public Class f_Empresa_Sel
    Public varTela As String
    ''' <summary>
    ''' Set to False after the first Activated event, so the entry effect does not run again when
    ''' the form regains focus.
    ''' </summary>
    Dim varShow As Boolean = True

    Private Sub f_Empresa_Sel_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If varShow Then
            Efect_Form(Me, "Down", "D")
            varShow = False
        End If

    End Sub


    Sub Procura_Registros()

        Dim dt As New DataTable
        Dim varSql As String

        varSql = "Select empresas.* from empresas" & " " & "Where Empresas.Ativo = '1' Order by Codigo ;"
        Dim adapter As New MySql.Data.MySqlClient.MySqlDataAdapter(varSql, ADOCom)
        Dim dt2 As New DataTable
        adapter.Fill(dt2)

        ' Only rows with Ativo = '1' are loaded, ordered by Codigo. With auto-generation off, the
        ' designer's grid columns must bind to column names in empresas.
        grd1.AutoGenerateColumns = False
        grd1.DataSource = dt2

    End Sub

    Private Sub f_Empresa_Sel_Load(sender As Object, e As EventArgs) Handles Me.Load
        Skin_Form(Me, 4)
        Procura_Registros()
        If f_Principal.lblUsuarioCod.Text = "000" Then
            fraCaixaPadrao.Visible = True
        End If
    End Sub

    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click
        Efect_Form(Me, "OpacyOff", "D")
    End Sub

    Private Sub cmdConfirma_Click(sender As Object, e As EventArgs) Handles cmdConfirma.Click
        Dim Cod As String

        Dim varOutrosFormsOpen As Boolean
        Dim varFormsOpenText As String

        varOutrosFormsOpen = False
        varFormsOpenText = ""

        For Each FormIter As Form In My.Application.OpenForms

            ' The empty branches form an allow-list: the main form, names starting with "f_menu",
            ' this selector, and names containing "mais" never block the switch. The scan stops at
            ' the first other form.
            If FormIter.Name.ToLower = "f_principal" Then
            ElseIf LeftPN(FormIter.Name.ToLower, 6) = "f_menu" Then
            ElseIf FormIter.Name.ToLower = "f_empresa_sel" Then
            ElseIf InStr(FormIter.Name.ToLower, "mais") <> 0 Then
            Else
                ' Mid from position 3 drops the first two characters, so "f_Clientes" becomes
                ' "Clientes".
                varFormsOpenText = Mid(FormIter.Name, 3, 99) & " - " & FormIter.Text
                varOutrosFormsOpen = True
                Exit For
            End If
        Next

        If varOutrosFormsOpen Then
            MsgBox("Você precisa fechar todas as telas em aberto antes de trocar a empresa." & vbCrLf & varFormsOpenText, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Aviso")
            Exit Sub
        End If

        ' With no current row or an empty Codigo, the click does nothing and the form stays open.
        If grd1.CurrentRow Is Nothing Then Exit Sub
        Cod = grd1.Rows.Item(grd1.CurrentRow.Index).Cells("Codigo").FormattedValue.ToString
        If Cod <> "" Then

            Call Empresa_Dados(Cod)
            MsgBox("Empresa selecionada : " & vbCrLf &
                   "CNPJ : " & varVG_Empresa.CNPJ & vbCrLf &
                   "Endereço : " & varVG_Empresa.End_Rua, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Aviso")
            Me.Close()

        End If
    End Sub
    Private Sub cmdConfiguraCaixaLocal_Click(sender As Object, e As EventArgs) Handles cmdConfiguraCaixaLocal.Click
        Dim codigo As String

        If grd1.CurrentRow Is Nothing Then Exit Sub
        codigo = grd1.Rows.Item(grd1.CurrentRow.Index).Cells("Codigo").FormattedValue.ToString
        If codigo <> "" Then
            Call Config_VeltaTia("Empresa-Local", codigo, True, True, "*", "")
            ' Hiding the frame leaves this button unreachable until the form is loaded again.
            fraCaixaPadrao.Visible = False
        End If
    End Sub


End Class
