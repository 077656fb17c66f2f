''' <summary>
''' Looks up a product by barcode and shows its description, unit and sale price. Pressing Enter in
''' txtCodigo calls Procura_Registro, which queries the produtos table through ADOCom and fills the
''' three labels. The title bar drags the form by tracking the cursor offset across the mouse-down,
''' move and up handlers.
''' </summary>
Public Class f_Produtos_Cons

  Dim drag As Boolean
  Dim mousex As Integer
  Dim mousey As Integer

  Dim varShow As Boolean = True

  Private Sub f_Produtos_Cons_Activated(sender As Object, e As EventArgs) Handles Me.Activated
    ' The "OpacyON" effect runs on first activation, and again whenever the height is not 505.
    If varShow = True Or Me.Height <> 505 Then
      Efect_Form(Me, "OpacyON", "D")
      varShow = False
    End If
    txtCodigo.Select()
  End Sub

  Private Sub f_Produtos_Cons_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    Skin_Form(Me, 6)
  End Sub

  Private Sub barTitulo_MouseDown(sender As Object, e As MouseEventArgs) Handles barTitulo.MouseDown
    drag = True
    ' Keeps the cursor's offset from the form's corner so moving preserves it: cursor X 300 with
    ' Left 250 stores 50.
    mousex = Windows.Forms.Cursor.Position.X - Me.Left
    mousey = Windows.Forms.Cursor.Position.Y - Me.Top
  End Sub
  Private Sub barTitulo_MouseMove(sender As Object, e As MouseEventArgs) Handles barTitulo.MouseMove
    If drag Then
      Me.Top = Windows.Forms.Cursor.Position.Y - mousey
      Me.Left = Windows.Forms.Cursor.Position.X - mousex
    End If
  End Sub
  Private Sub barTitulo_MouseUp(sender As Object, e As MouseEventArgs) Handles barTitulo.MouseUp
    drag = False
  End Sub

  Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click
    Efect_Form(Me, "OpacyOff", "D")
  End Sub

  Public Sub Procura_Registro()

    ' Clearing first leaves the labels blank when no row matches.
    lblDescricao.Text = ""
    lblUnidade.Text = ""
    lblPrecoVenda.Text = ""

    Dim Codigo As String = txtCodigo.Text

    Dim query As String
    query = "Select * from produtos where CodigoBarras like @Codigo;"
    Dim ADOSDA As New MySql.Data.MySqlClient.MySqlDataAdapter(query, ADOCom)
    ' The code is wrapped in pipes, so "123" matches a CodigoBarras of "|123|456|" but not
    ' "|1234|".
    ADOSDA.SelectCommand.Parameters.AddWithValue("@Codigo", "%|" & Codigo & "|%")
    Dim ADODT As New DataTable
    ADOSDA.Fill(ADODT)

    If ADODT.Rows.Count > 0 Then
      ' Only the first matching row is shown.
      lblDescricao.Text = ADODT.Rows(0).Item("Descricao").ToString
      lblUnidade.Text = ADODT.Rows(0).Item("Unidade").ToString
      lblPrecoVenda.Text = FormatCurrency(ADODT.Rows(0).Item("PrecoVenda").ToString)
    End If

    txtCodigo.SelectAll()

  End Sub

  Private Sub txtCodigo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigo.KeyPress
    If e.KeyChar = Chr(13) Then
      Procura_Registro()
    End If
  End Sub

End Class
