' Prepares a product grid form whose layout depends on the database mode shown in f_Sobre. On load
' it skins the form, hides the tab headers and, in "gold" mode, adds one stock column per company
' to grdProd. Activation plays an opening effect and writes a log entry, gated by the varShow
' flag.
Imports MySql.Data.MySqlClient

Partial Public Class f_ProdutosFornecedor
    Inherits System.Windows.Forms.Form

    Private Sub cmdMinimizar_Click(sender As System.Object, e As System.EventArgs) Handles cmdMinimizar.Click
        Efect_Form(Me, "Minimize", "D")
    End Sub

    Private Sub f_ProdutosFornecedor_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        ' Fires when varShow is True or the width is not 1350. Clearing varShow stops later
        ' activations from repeating the effect and the log while the width stays 1350.
        If varShow = True Or Not Me.Width = 1350 Then
            Efect_Form(Me, "OpacyON", "C")
            varShow = False
            Grava_Log_US("Estoque", Me.Name, "Abrir", "")
        End If
    End Sub

    Private Sub f_ProdutosFornecedor_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Skin_Form(Me, 4)
        ' A 1x1 item size hides the tab headers, so pages change only from code.
        Me.tab1.ItemSize = New System.Drawing.Size(1, 1)
        Me.tabTPesq.ItemSize = New System.Drawing.Size(1, 1)
        Me.tabVendas.ItemSize = New System.Drawing.Size(1, 1)
        Configura_Sistema()
    End Sub

    Private Sub Configura_Sistema()
        ' Only "gold" changes the grid. "silver" and any other value leave it as designed.
        Select Case f_Sobre.lblPadraoBD.Text
            Case "silver"

            Case "gold"
                Colunas_Lojas()
        End Select
    End Sub

    Private Sub Colunas_Lojas()
        Dim SQL As String = "Select empresas.* from empresas Where Empresas.Endereco <> '' Order by Codigo;"
        Dim AdpL As MySqlDataAdapter = New MySqlDataAdapter(SQL, ADOCom)
        Dim DTL As DataTable = New DataTable
        AdpL.Fill(DTL)

        ' Columns are added only when more than one company row qualifies. A single company adds
        ' none.
        If DTL.Rows.Count > 1 Then
            For r As Integer = 0 To DTL.Rows.Count - 1
                Dim Col As Integer = Me.grdProd.Rows.Count - 1
                Dim varPasta As String = "Matriz"
                ' A Codigo above 1 gives "Fl. - 0" plus the number, so 3 becomes "Fl. - 03". A
                ' Codigo of 1 or below keeps "Matriz".
                If CDbl(DTL.Rows.Item(r).Item("Codigo").ToString) * 1 > 1 Then
                    varPasta = "Fl. - 0" & CDbl(DTL.Rows.Item(r).Item("Codigo").ToString) * 1
                End If
                ' A non-empty ApelidoPasta overrides either header.
                If DTL.Rows.Item(r).Item("ApelidoPasta").ToString <> "" Then
                    varPasta = DTL.Rows.Item(r).Item("ApelidoPasta").ToString
                End If
                Dim nEstoque As New System.Windows.Forms.DataGridViewTextBoxColumn()
                nEstoque.Name = "Est_" & DTL.Rows.Item(r).Item("Codigo").ToString()
                nEstoque.HeaderText = varPasta
                ' The data source must expose EstQuantidade_<Codigo> for the column to show
                ' values.
                nEstoque.DataPropertyName = "EstQuantidade_" & DTL.Rows.Item(r).Item("Codigo").ToString()
                nEstoque.Width = 80
                nEstoque.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                mForms.cGridview.AddCol(grdProd, nEstoque)
                mForms.cGridview.ColumnSetOrder(grdProd, "Estoque", nEstoque.Name)
            Next
        End If
    End Sub

    Private Sub cmdSair_Click(sender As System.Object, e As System.EventArgs) Handles cmdSair.Click
        Efect_Form(Me, "OpacyOff", "D")
    End Sub
    Private Sub Limpa_Tela()
        LimpaForm(Me, True, True, True, True)
    End Sub


End Class
