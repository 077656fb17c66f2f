' Exports product barcodes, descriptions and sale prices from the database into a pipe-separated
' text file for a scale device, and lists the company's receivable accounts from a remote server
' in a grid. The export button creates the folder and file, then hands the open writer to
' Gera_PriceTab, which fills it row by row. Procura_Contas fills grdVendas, and the grid's
' CellFormatting handler then colours each cell by the Situacao code, sharing one strikeout font
' that the form releases when it is disposed.
Imports MySql.Data.MySqlClient
Imports System.IO

Partial Public Class f_Balancas_Cad
    Inherits System.Windows.Forms.Form

#Region "Geração do Arquivo Balança"
    Private Sub PN_BotaoFlat1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PN_BotaoFlat1.Click

        ' The folder comes from the "Patch-Gertec" setting, with "C:\Gertec" as the default, and
        ' the file name is always PRICETAB.txt.
        Dim vArquivoTxt As String = Config_VeltaTia("Patch-Gertec", "C:\Gertec", False, False, "*", "") & "\PRICETAB.txt"
        ' The folder is created first so that opening the StreamWriter does not fail on a missing
        ' path.
        Directory.CreateDirectory(Path.GetDirectoryName(Path_Local(vArquivoTxt)))

        ' Opening the writer this way replaces any existing file rather than appending to it.
        Using vSW As StreamWriter = New StreamWriter(vArquivoTxt)
            Me.Gera_PriceTab(vSW)
            vSW.Close()

            MsgBox("Arquivo gerado.", MsgBoxStyle.Information, "Aviso")

        End Using
    End Sub

    ''' <summary>
    ''' Writes one line per product as code|description|price followed by four empty fields, using
    ''' the already open ADOCom connection.
    ''' </summary>
    Private Sub Gera_PriceTab(ByVal StreamWriter As StreamWriter)

        Dim vCodigo, vDescricao, vValor, vC As String
        vC = ""
        Dim vSQL As String = "SELECT CodigoBarras, Descricao, PrecoVenda FROM produtos"
        Dim ADOCmd As New MySqlCommand(vSQL)

        ADOCmd.Connection = ADOCom
        Dim reader As MySqlDataReader = ADOCmd.ExecuteReader()
        ' The first Read happens before the loop and the loop condition reads the next row, so
        ' each row is written once; with no rows, HasRows is false and nothing is written.
        reader.Read()

        Do

            If reader.HasRows Then

                ' Reset for each row so that barcodes do not run together.
                vC = ""

                vCodigo = reader("CodigoBarras").ToString
                vDescricao = reader("Descricao").ToString
                vValor = FormatMoeda(reader("PrecoVenda").ToString, "")


                ' Pipes are removed from the barcode because the pipe separates fields, so "78|9"
                ' is written as "789".
                For Each charItem As Char In vCodigo
                    If charItem <> "|" Then
                        vC = vC & charItem
                    End If
                Next

                vCodigo = vC

                StreamWriter.Write(vCodigo)
                StreamWriter.Write("|")
                StreamWriter.Write(vDescricao)
                StreamWriter.Write("|")
                StreamWriter.Write(vValor)
                StreamWriter.Write("||||")
                StreamWriter.WriteLine()

            End If

        Loop While reader.Read()
        reader.Close()
        reader.Dispose()

    End Sub
#End Region

#Region "Geração0000000000000000000000"
    ''' <summary>
    ''' Copies the status text into lblStatusBridge, shown in gray on the form's background colour.
    ''' </summary>
    Private Sub LblStatus_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles LblStatus.TextChanged
        Me.lblStatusBridge.Text = Me.LblStatus.Text
        Me.lblStatusBridge.BackColor = Me.BackColor
        Me.lblStatusBridge.ForeColor = System.Drawing.Color.Gray

    End Sub

    ''' <summary>
    ''' Switches to tab 5, then loads every account whose participant code equals the company CNPJ,
    ''' with client name and contract system, ordered by situation and then due date.
    ''' </summary>
    Public Sub Procura_Contas()

        Application.DoEvents()
        tabI.SelectedIndex = 5
        Application.DoEvents()

        Dim vTabela As New DataTable
        Dim vAdapt As MySqlDataAdapter

        Dim vW, vWS, vWPF As String
        Dim vSQL As String

        vW = " Where contas_rp.Id <> '' "
        vW = vW & " and contas_rp.codigoparticipante = @cnpj "

        vWPF = ""
        vWPF = vWPF & " Left Join clientes on clientes.cpf =  contas_rp.codigoparticipante "
        vWPF = vWPF & " Left Join contratos on clientes.cpf =  contratos.codigocliente "

        vSQL = ""
        ' MID is 1-based, so this keeps up to 99 characters of the PDF field starting at character
        ' 25.
        vSQL = "select mid(contas_rp.ASAAS_PDF,25,99) as Masaas_PDF, contratos.sistema as CSistema, concat('Inst. -> ', contas_rp.parcela) as  NParcela, contas_rp.*, clientes.nome as NomeCliente from contas_rp "
        vSQL = vSQL & vWPF & vW
        vSQL = vSQL & " order by contas_rp.situacao, contas_rp.vencimento "

        varServidorPNMySql = ServidorPN("203.0.113.10")
        varServidorPNWebLogin = "<DB_USER>"
        varServidorPNWebSenha = "<DB_PASSWORD>"

        ' With no connection, the user is warned and the grid is left as it was.
        If ConectaBancoWebPN("<DB_USER>", True) <> True Then
            MsgBox("Não foi possível conectar ao servidor da Veltatia.", MsgBoxStyle.Information, "Aviso")
            Exit Sub
        End If

        vAdapt = New MySqlDataAdapter(vSQL, ADOComNet)
        ' The CNPJ is passed as a parameter, not concatenated into the SQL text.
        vAdapt.SelectCommand.Parameters.AddWithValue("@cnpj", varVG_Empresa.CNPJ)
        vAdapt.Fill(vTabela)

        ' Only the columns defined on the grid are shown; the other fields returned by the query
        ' are not displayed.
        grdVendas.AutoGenerateColumns = False
        grdVendas.DataSource = vTabela

        For Each vRow As DataGridViewRow In grdVendas.Rows

            If grdVendas.Rows(vRow.Index).Cells("Situacao").Value.ToString = "90" Then
            End If

            If grdVendas.Rows(vRow.Index).Cells("Sistema").Value.ToString = "Prime" Then
                If grdVendas.Rows(vRow.Index).Cells("CEmpresa").Value.ToString = "001" Then
                Else
                End If

            End If

        Next

        ' Hidden once the grid is filled.
        Me.cmdStatus.Visible = False

    End Sub

    ''' <summary>
    ''' A click in the "Link" column opens a web address built from that cell's value in the default
    ''' handler.
    ''' </summary>
    Private Sub grdVendas_CellContentClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles grdVendas.CellContentClick
        Dim vUrl As String
        Dim colnum As Integer = sender.CurrentCell.ColumnIndex
        Dim colname As String = sender.Columns(colnum).Name

        If (colname = "Link") Then
            vUrl = "https://www.asaas.com/b/" + sender.Item(e.ColumnIndex, e.RowIndex).Value.ToString()
            Process.Start(vUrl)
        End If
    End Sub

    ''' <summary>
    ''' A single font shared by every cancelled row, so that formatting does not create a new font
    ''' for each cell.
    ''' </summary>
    Private ReadOnly fonteApagada As New Font("Segoe UI", 11, FontStyle.Italic Or FontStyle.Strikeout)

    Private Sub FonteApagada_Liberar(sender As Object, e As EventArgs) Handles MyBase.Disposed
        fonteApagada.Dispose()
    End Sub

    ''' <summary>
    ''' Runs for each cell as it is painted: "80" is shown struck out as "-", "90" in green as
    ''' "Pago", and "00" in yellow as "Aberto".
    ''' </summary>
    Private Sub grdVendas_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs) Handles grdVendas.CellFormatting
        Dim vCRM As String

        Try

            vCRM = grdVendas.Rows(e.RowIndex).Cells("Situacao").Value.ToString

            grdVendas.Rows(e.RowIndex).Cells("LMsg").Value = "clique aqui ->"

            If vCRM = "80" Then 'CApagada
                e.CellStyle.ForeColor = Color.Firebrick
                e.CellStyle.Font = fonteApagada
                e.CellStyle.BackColor = Color.Silver
                If e.ColumnIndex = grdVendas.Columns("Situacao").Index Then e.Value = "-"
            End If

            If vCRM = "90" Then 'Paga
                e.CellStyle.ForeColor = Color.DarkGreen
                e.CellStyle.BackColor = Color.FromArgb(167, 218, 190)
                If e.ColumnIndex = grdVendas.Columns("Situacao").Index Then e.Value = "Pago"
            End If

            If vCRM = "00" Then
                e.CellStyle.ForeColor = Color.Firebrick
                e.CellStyle.BackColor = Color.FromArgb(243, 231, 180)
                If e.ColumnIndex = grdVendas.Columns("Situacao").Index Then e.Value = "Aberto"
                ' The due date is compared with today's date, so an invoice due today is still
                ' open.
                If Date.Compare(grdVendas.Rows(e.RowIndex).Cells("Vencimento").Value.ToString, Date.Today) >= 0 Then

                Else
                    ' A due date before today, such as yesterday, makes Compare return -1, so the
                    ' row turns red and is labelled "Vencida".
                    e.CellStyle.BackColor = Color.FromArgb(231, 182, 182)
                    If e.ColumnIndex = grdVendas.Columns("Situacao").Index Then e.Value = "Vencida"
                End If
            End If


        Catch ex As Exception
            Throw ex
        End Try

    End Sub
#End Region

End Class
