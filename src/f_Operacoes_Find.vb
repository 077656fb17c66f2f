' Lists rows of the operacoes table in a grid, optionally filtered by a description substring, and
' hands the chosen row's code back to the form named by varTela. Loading the form and the find
' button run the query, and typing more than three characters reruns it. Moving the grid selection
' copies the Codigo cell into lblCodigo. Double-click or Enter then writes that label into the
' caller's lblCodigoOperacao and calls its Procura_Operacao. A caller must set varTela first, or
' confirming does nothing.
Imports MySql.Data.MySqlClient

Public Class f_Operacoes_Find
    Public varTela As String
    ''' <summary>
    ''' Lets the slide-in effect run only on the first activation, not each time the form regains
    ''' focus.
    ''' </summary>
    Dim varShow As Boolean = True

    Private Sub f_Operacoes_Find_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        If varShow = True Then
            Call Efect_Form(Me, "Down", "D")
            varShow = False
        End If
    End Sub

    Sub Procura_Registros()
        Dim sTBL As DataTable
        Dim sDAP As MySqlDataAdapter
        Dim sCMD As MySqlCommandBuilder
        Dim sWhere As String

        sTBL = New DataTable
        ' The always-true condition lets the description filter be appended with "and" without
        ' checking for an existing Where; rows are sorted only when a filter is present.
        sWhere = " Where operacoes.id <> '' "

        If txtProcurar.Text <> "" Then
            sWhere = sWhere & " and Descricao like @Descricao Order by Descricao "
        End If

        sDAP = New MySqlDataAdapter("Select * from operacoes " & sWhere, ADOCom)
        If txtProcurar.Text <> "" Then
            ' Wildcards on both sides match the text anywhere in Descricao, e.g. "vend" becomes
            ' "%vend%"; the parameter keeps the typed text out of the SQL string.
            sDAP.SelectCommand.Parameters.AddWithValue("@Descricao", "%" & txtProcurar.Text & "%")
        End If
        sCMD = New MySqlCommandBuilder(sDAP)
        ' Columns come from the grid's own definitions rather than the table schema.
        grd1.AutoGenerateColumns = False
        sDAP.Fill(sTBL)

        grd1.DataSource = sTBL

    End Sub

    Private Sub txtProcurar_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProcurar.TextChanged
        ' Searching starts at the fourth character; shorter text, including an emptied box, leaves
        ' the previous results in the grid.
        If txtProcurar.TextLength > 3 Then
            Call Procura_Registros()
        End If
    End Sub

    Private Sub grd1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grd1.CellDoubleClick
        Call Confirma_Codigo()
    End Sub

    Private Sub grd1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grd1.SelectionChanged
        ' With no current row the error is skipped and lblCodigo keeps its previous value.
        On Error Resume Next
        lblCodigo.Text = grd1.Rows(grd1.CurrentRow.Index).Cells("Codigo").FormattedValue.ToString
    End Sub

    Sub Confirma_Codigo()
        ' Values are compared case-sensitively; any other varTela value returns nothing to any
        ' form.
        If varTela = "NotasEmitidas" Then
            f_NotasFiscais.lblCodigoOperacao.Text = lblCodigo.Text
            f_NotasFiscais.Procura_Operacao()
        End If

        If varTela = "vendas_add" Then
            f_Vendas_Add.lblCodigoOperacao.Text = lblCodigo.Text
            f_Vendas_Add.Procura_Operacao()
        End If

        If varTela = "vendas_consE" Then
            f_Vendas_ConsE.lblCodigoOperacao.Text = lblCodigo.Text
            f_Vendas_ConsE.Procura_Operacao()
        End If

    End Sub

    Private Sub grd1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grd1.KeyDown
        If e.KeyCode = Keys.Return Then
            Call Confirma_Codigo()
        End If
    End Sub

    Private Sub cmdFind_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdFind.Click
        Call Procura_Registros()
    End Sub

    Private Sub cmdSair_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSair.Click
        Call Efect_Form(Me, "OpacyOff", "D")
    End Sub

    Private Sub f_Operacoes_Find_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Skin_Form(Me, 6)
        Call Procura_Registros()
    End Sub
End Class
