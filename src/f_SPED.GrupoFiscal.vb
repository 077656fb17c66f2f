' Resolves a fiscal group code typed into txtGrupoFiscal into its description on the SPED form,
' and runs the inventory spreadsheet and PDF exports. Leaving the text box runs the lookup, and
' the find button opens a search form tagged with "fSped" so it can return a chosen code. The
' Excel button passes each CSV that exists to cSPED.
Imports System.IO
Imports MySql.Data.MySqlClient

Partial Public Class f_SPED
    Inherits System.Windows.Forms.Form

    Public Sub Procura_GrupoF()
        Dim sSQL As String
        Dim sAdp As MySqlDataAdapter
        Dim sDTB As DataTable

        ' Cleared first so an empty or unknown code leaves the label blank.
        lblGrupoFiscal.Text = ""
        If txtGrupoFiscal.Text = "" Then Exit Sub

        If IsNumeric(txtGrupoFiscal.Text) Then
            ' Numeric input is padded to three digits, so "7" is looked up as "007"; other text is
            ' used as typed.
            txtGrupoFiscal.Text = Format((txtGrupoFiscal.Text * 1), "000")
        End If

        sSQL = "Select * from grupo_fiscal Where Codigo = @Codigo;"
        sAdp = New MySqlDataAdapter(sSQL, ADOCom)
        sAdp.SelectCommand.Parameters.AddWithValue("@Codigo", txtGrupoFiscal.Text)
        sDTB = New DataTable
        sAdp.Fill(sDTB)

        If sDTB.Rows.Count > 0 Then
            lblGrupoFiscal.Text = sDTB.Rows(0).Item("Descricao").ToString
        End If

    End Sub

    Private Sub txtGrupoFiscal_LostFocus(sender As Object, e As EventArgs) Handles txtGrupoFiscal.LostFocus
        Procura_GrupoF()
    End Sub

    Private Sub cmdFindGF_Click(sender As Object, e As EventArgs) Handles cmdFindGF.Click
        f_GrupoFiscal_Find.Show()
        f_GrupoFiscal_Find.varTela = "fSped"
        f_GrupoFiscal_Find.Select()
    End Sub


    Private Sub cmdExcel_Click(sender As Object, e As EventArgs) Handles cmdExcel.Click
        Dim SPD As New cSPED

        LblStatus.Text = "Gerando : - Inventario XLSX"
        ' Lets the status label repaint before the export work holds the UI thread.
        Application.DoEvents()

        If IO.File.Exists(Path_Local("C:\SPED\Produtos.CSV")) Then
            SPD.Gera_InventarioXLSX("C:\SPED\Produtos.CSV")
        End If

        ' The PDF is generated only when Inventario.CSV exists.
        If IO.File.Exists(Path_Local("C:\SPED\Inventario.CSV")) Then
            SPD.Gera_InventarioXLSX("C:\SPED\Inventario.CSV")

            SPD.GeraPDFInventario("C:\SPED\Inventario.pdf")
        End If

        LblStatus.Text = "Pronto"
        MsgBox("OK")

    End Sub

End Class
