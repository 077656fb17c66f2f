' Sets up the SPED form: a borderless window that is moved by dragging its title bar, fades in on
' activation, and on load checks the user's access, styles its tabs, date pickers and grids, and
' shows the document folder. The three title-bar mouse handlers share the drag flag and cursor
' offsets, so MouseDown must run before MouseMove can move anything. In VeltaTia local mode the
' folder shown on load is replaced by the company folder for the selected month.
Imports MySql.Data.MySqlClient
Imports System.Threading
Imports System.Xml.Serialization

Partial Public Class f_SPED2
    Inherits System.Windows.Forms.Form

#Region " Controles da Barra de Titulo do Formulário "

    Private Sub cmdMinimizar_Click(sender As Object, e As EventArgs) Handles cmdMinimizar.Click
        ' Shrinks the form to 200 by 100 pixels rather than changing WindowState, so the Activated
        ' handler sees a width other than 1350 and plays the fade-in again.
        Me.Height = 100
        Me.Width = 200
    End Sub

    Private Sub barTitulo_MouseDown(sender As Object, e As MouseEventArgs) Handles barTitulo.MouseDown
        drag = True
        ' Stores the cursor's offset from the form's top-left corner so that MouseMove keeps the
        ' same grip point under the cursor instead of snapping the corner to it.
        mousex = (Cursor.Position.X - Me.Left)
        mousey = (Cursor.Position.Y - Me.Top)
    End Sub

    Private Sub barTitulo_MouseMove(sender As Object, e As MouseEventArgs) Handles barTitulo.MouseMove
        If drag Then
            Me.Top = Cursor.Position.Y - mousey
            Me.Left = Cursor.Position.X - mousex
        End If
    End Sub

    Private Sub barTitulo_MouseUp(sender As Object, e As MouseEventArgs) Handles barTitulo.MouseUp
        drag = False
    End Sub

#End Region

    Private Sub f_SPED2_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Or evaluates both sides; the effect runs on a first show or whenever the form is not at
        ' its 1350-pixel width, for example 200 after cmdMinimizar.
        If varShow = True Or Not Me.Width = 1350 Then
            FuncoesForm.Efect_Form(Me, "OpacyON", "C")
            varShow = False
        End If
    End Sub

    Private Sub f_SPED2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' If access is denied the form is disposed and Exit Sub skips all of the setup below.
        If AFuncoes.Usuario_Acesso("SPED", 1, AFuncoes.varSNO.S, "") = False Then Me.Dispose() : Exit Sub
        FuncoesForm.Skin_Form(Me, 3)
        lblNomeFantasia.Text = varVG_Empresa.NomeFantasia & " - " & varVG_Empresa.Nome

        'Config Tela
        LblPesquisa.ForeColor = Color.White

        If Not f_Sobre.LblModo.Text = "Testes" Then
            ' A 1 by 1 item size hides the tab headers, so pages can only be changed from code; in
            ' "Testes" mode the headers stay visible and the tax frame is shown.
            tab1.ItemSize = New Size(1, 1)
        Else
            tab1.ItemSize = New Size(1000, 15)
            fraImpostos.Visible = True
        End If
        tabEcac.ItemSize = New Size(1, 1)
        tabConsDocs.ItemSize = New Size(1, 1)
        'Legenda Formato cmd
        cmdMesAno.Format = DateTimePickerFormat.Custom
        ' "MMMM/yyyy" with ShowUpDown turns the picker into a month and year spinner instead of a
        ' calendar.
        cmdMesAno.CustomFormat = "MMMM/yyyy"
        cmdMesAno.ShowUpDown = True
        'Legenda Formato cmd IC
        cmdDataIC.Format = DateTimePickerFormat.Custom
        cmdDataIC.CustomFormat = "MMMM/yyyy"
        cmdDataIC.ShowUpDown = True
        'Legenda Formato cmd Estoque
        cmdDataEstoque.Format = DateTimePickerFormat.Custom
        cmdDataEstoque.CustomFormat = "MMMM/yyyy"
        cmdDataEstoque.ShowUpDown = True
        'Relatorio Atividades
        grdEventos.BackgroundColor = BackColor
        grdEventos.DefaultCellStyle.BackColor = BackColor
        grdEventos.DefaultCellStyle.ForeColor = Color.Gray
        grdEventos.DefaultCellStyle.SelectionForeColor = Color.Gray
        grdEventos.AlternatingRowsDefaultCellStyle.BackColor = BackColor
        grdEventos.CellBorderStyle = DataGridViewCellBorderStyle.SingleHorizontal
        'Relatorio Erros do SPED
        grdErros.CellBorderStyle = DataGridViewCellBorderStyle.SingleHorizontal
        grdErros.BackgroundColor = BackColor
        grdErros.ColumnHeadersDefaultCellStyle.BackColor = BackColor
        grdErros.ColumnHeadersDefaultCellStyle.ForeColor = Color.FromArgb(130, 110, 80)
        grdErros.ColumnHeadersDefaultCellStyle.SelectionForeColor = Color.FromArgb(130, 110, 80)
        grdErros.ColumnHeadersDefaultCellStyle.SelectionBackColor = BackColor
        grdErros.DefaultCellStyle.BackColor = BackColor
        grdErros.DefaultCellStyle.ForeColor = Color.FromArgb(130, 110, 80)
        grdErros.DefaultCellStyle.SelectionForeColor = Color.FromArgb(130, 110, 80)
        grdErros.DefaultCellStyle.SelectionBackColor = BackColor
        grdErros.AlternatingRowsDefaultCellStyle.BackColor = BackColor
        grdErros.AlternatingRowsDefaultCellStyle.ForeColor = Color.FromArgb(130, 110, 80)
        grdErros.AlternatingRowsDefaultCellStyle.SelectionForeColor = Color.Black
        grdErros.AlternatingRowsDefaultCellStyle.SelectionBackColor = BackColor
        ' Shows the configured base folder first; local mode then overwrites it with the company
        ' subfolder.
        LblCaminhoNFe.Text = Config_VeltaTia("NFe-PatchSave", "", False, False, "*", "")

        ' Pasta_VeltaTia runs only when varVeltaTiaLocal is True.
        If varVeltaTiaLocal = True Then Call Pasta_VeltaTia()
    End Sub

    ''' <summary>
    ''' No modo interno VeltaTia a pasta dos documentos é a da empresa no mês escolhido, dentro da
    ''' pasta configurada (NFe-PatchSave), no mesmo arranjo de CopiaVeltaTia:
    ''' &lt;pasta&gt;\yyyy-MM\&lt;empresa-CNPJ&gt;; as rotinas acrescentam o mês e o tipo do documento.
    ''' </summary>
    Private Sub Pasta_VeltaTia()
        ' The month part comes from cmdMesAno, so the path matches the month selected when this
        ' runs and must be rebuilt whenever that month changes.
        LblCaminhoNFe.Text = Config_VeltaTia("NFe-PatchSave", "", False, False, "*", "") & "\" & Format(cmdMesAno.Value, "yyyy-MM") & "\" & ASCII_Puro(varVG_Empresa.NomeFantasia) & "-" & Somente_Numero(varVG_Empresa.CNPJ)
    End Sub

End Class
