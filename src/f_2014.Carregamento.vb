' Fills lookup combo boxes from MySQL queries and moves between pages of tab1 through buttons. On
' load it shrinks tab headers to 1x1 so pages are chosen by the buttons, then loads the distinct
' product units once. The tax codes and fiscal groups are reloaded on every Products click.
Partial Public Class f_2014
    Inherits System.Windows.Forms.Form

    Private Sub f_2014_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' The effect runs when varShow is set or the height is not 505. Clearing varShow stops it
        ' repeating on later activations unless the height still differs.
        If varShow = True Or Me.Height <> 505 Then
            Efect_Form(Me, "OpacyON", "D")
            varShow = False
        End If
    End Sub

    Private Sub f_2014_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Skin_Form(Me, 0)
        tab1.ItemSize = New Size(1, 1)
        Carrega_Unidades()

    End Sub

    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click
        Efect_Form(Me, "OpacyOff", "D")
    End Sub

#Region "Nova Tela Produtos"

    Private Sub Carrega_Unidades()

        Dim SQL As String = "Select Unidade from produtos Group by Unidade"
        Dim daTable As New MySql.Data.MySqlClient.MySqlDataAdapter(SQL, ADOCom)
        Dim dt As DataTable = New DataTable()
        daTable.Fill(dt)
        Dim x As Integer
        ' The list is cleared first, so an empty result leaves the box empty rather than stale.
        cboUnidOrigem.Items.Clear()
        For x = 0 To dt.Rows.Count - 1
            cboUnidOrigem.Items.Add(dt.Rows(x).Item("Unidade").ToString)
        Next

    End Sub

    Private Sub Carrega_Tributacoes()

        Dim SQL As String = "Select * from Tributacoes Order by CodigoTributacao"
        Dim daTable As New MySql.Data.MySqlClient.MySqlDataAdapter(SQL, ADOCom)
        Dim dt As DataTable = New DataTable()
        ' If the Tributacoes query fails, the method returns before either combo box is cleared,
        ' so both keep their earlier items.
        Try
            daTable.Fill(dt)
        Catch ex As Exception
            MsgBox("Sem tabela tributacoes")
            Exit Sub
        End Try

        Dim x As Integer
        cboTribOrigem.Items.Clear()
        For x = 0 To dt.Rows.Count - 1
            ' Each item is the code and description joined, e.g. code 1, description Isento gives
            ' "1 - Isento".
            cboTribOrigem.Items.Add(dt.Rows(x).Item("CodigoTributacao").ToString & " - " & dt.Rows(x).Item("Descricao").ToString)
        Next
        dt.Clear()

        SQL = "Select * from Grupo_Fiscal Order by Codigo"
        daTable = New MySql.Data.MySqlClient.MySqlDataAdapter(SQL, ADOCom)
        dt = New DataTable()
        daTable.Fill(dt)

        cboGrupoFiscal.Items.Clear()
        For x = 0 To dt.Rows.Count - 1
            cboGrupoFiscal.Items.Add(dt.Rows(x).Item("Codigo").ToString & " - " & dt.Rows(x).Item("Descricao").ToString)
        Next


    End Sub

    Private Sub cmdProdutos_Click(sender As Object, e As EventArgs) Handles cmdProdutos.Click
        tab1.SelectedIndex = 1
        ' This is reloaded on every click; the Clear calls keep the entries from doubling.
        Carrega_Tributacoes()
    End Sub

#End Region

    Private Sub cmdClientes_Click(sender As Object, e As EventArgs) Handles cmdClientes.Click
        tab1.SelectedIndex = 2
    End Sub

End Class
