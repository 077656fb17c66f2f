' Generates the monthly SPED text files from this window, either the PIS/Cofins file or the PVA
' file, after first correcting tax fields in the sales tables with SQL updates. Each generate
' button runs the same pipeline: fix the database rows, work out the first and last day of the
' month chosen in cmdMesAno, run the Pesquisa_* searches and Check_0190, reset the record
' counters, then open one text writer in varArqTXT that every Grava_* call writes its block into.
' The order of the Grava_* calls is the order of the blocks in the file, and the writer must be
' flushed and closed only after the last one. The window-chrome handlers give the borderless form
' minimize, drag, fade and close behaviour, and the PVA file can also be compressed and uploaded
' by FTP.
Imports System.IO

Partial Class f_SPED
    Inherits System.Windows.Forms.Form

#Region "Varíaveis"
#End Region
#Region "Janela"
    Private Sub cmdMinimizar_Click(sender As Object, e As System.EventArgs) Handles cmdMinimizar.Click
        Call FuncoesForm.Efect_Form(Me, "Minimize", "D")
    End Sub
    ''' <summary>
    ''' Stores the cursor's offset from the form's top-left corner so the drag keeps the point under
    ''' the cursor fixed. For example, Left 100 and cursor X 130 give mousex 30.
    ''' </summary>
    Private Sub barTitulo_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles barTitulo.MouseDown
        Me.drag = True
        Me.mousex = Windows.Forms.Cursor.Position.X - Me.Left
        Me.mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    ''' <summary>
    ''' Moves the form only while drag is set, keeping the stored offset. With mousex 30 and the
    ''' cursor at X 200, Left becomes 170.
    ''' </summary>
    Private Sub barTitulo_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles barTitulo.MouseMove
        If drag Then
            Me.Top = Windows.Forms.Cursor.Position.Y - Me.mousey
            Me.Left = Windows.Forms.Cursor.Position.X - Me.mousex
        End If
    End Sub
    Private Sub barTitulo_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles barTitulo.MouseUp
        Me.drag = False
    End Sub
    Private Sub f_SPED_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        ' Runs the fade-in when varShow is still set or the height differs from 505, then clears
        ' varShow so that later activations with that height do not fade again.
        If Me.varShow = True Or Me.Height <> 505 Then
            Call FuncoesForm.Efect_Form(Me, "OpacyON", "D")

            Me.varShow = False
        End If
    End Sub
    Private Sub f_SPED_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' A user without access to "SPED" gets the form disposed, and none of the setup below
        ' runs.
        If AFuncoes.Usuario_Acesso("SPED", 1, AFuncoes.varSNO.S, "") = False Then
            Me.Dispose()
            Exit Sub
        End If
        Call FuncoesForm.Skin_Form(Me, 3)
        Me.LblPesquisa.ForeColor = Color.White

        ' In "Testes" mode the tab headers get a usable size and the taxes frame is shown.
        ' Otherwise the headers shrink to 1x1, so the user cannot switch tabs by clicking.
        If f_Sobre.LblModo.Text = "Testes" Then
            Me.tab1.ItemSize = New Size(1000, 15)
            Me.fraImpostos.Visible = True
        Else
            Me.tab1.ItemSize = New Size(1, 1)
        End If

        Me.cmdMesAno.Format = DateTimePickerFormat.Custom
        Me.cmdMesAno.CustomFormat = "MMMM/yyyy"
        Me.cmdMesAno.ShowUpDown = True

        Me.cmdDataIC.Format = DateTimePickerFormat.Custom
        Me.cmdDataIC.CustomFormat = "MMMM/yyyy"
        Me.cmdDataIC.ShowUpDown = True

        Me.cmdDataEstoque.Format = DateTimePickerFormat.Custom
        Me.cmdDataEstoque.CustomFormat = "MMMM/yyyy"
        Me.cmdDataEstoque.ShowUpDown = True
        ' Defaults both month pickers to the previous month, the usual period to declare, and
        ' keeps them in step when the form opens.
        Me.cmdDataEstoque.Value = Date.Now.AddMonths(-1)
        Me.cmdMesAno.Value = Me.cmdDataEstoque.Value
        AFuncoes.MKDirSub("C:\SPED")
    End Sub

    Private Sub cmdSair_Click(sender As Object, e As System.EventArgs) Handles cmdSair.Click
        Call FuncoesForm.Efect_Form(Me, "OpacyOff", "D")
    End Sub
#End Region

    Private Sub Limpa_Tela()
        Call FuncoesForm.LimpaForm(Me, True, True, True, True)
    End Sub
    Private Sub cmdSPED_PIS_Click(sender As Object, e As EventArgs) Handles cmdSPED_PIS.Click

        ' The default button is No, so pressing Enter cancels this long operation.
        Dim varMsg3 As MsgBoxResult = MsgBox("Este processo pode demorar entre alguns minutos a algumas horas, dependendo do volume de informações geradas e a velocidade do seu computador." & vbNewLine & "Confirma o processamento ? ", vbYesNo + vbQuestion + vbDefaultButton2, "Confimação do processamento")
        If varMsg3 = vbNo Then
            Exit Sub
        End If
        Me.LblProcessando.Visible = True
        Me.LblStatus.Text = "Calculando PIS/Cofins ..."
        Application.DoEvents()

        Me.LblErros.Visible = False
        Me.lstErros.Items.Clear()
        Me.LblStatus.Text = "Calculando PIS/Cofins ... C-05"
        Application.DoEvents()
        ' Products must be flagged first, because the item updates below read IsentoPIS through
        ' the join. Codes 09, 06, 05 and 04 become 'SIM', codes 02 and 01 become 'NAO', and any
        ' other code keeps its current flag.
        Call Comando_SQL("Update produtos set IsentoPIS = 'SIM' Where CST_PISs = '09' ", False)
        Call Comando_SQL("Update produtos set IsentoPIS = 'SIM' Where CST_PISs = '06' ", False)
        Call Comando_SQL("Update produtos set IsentoPIS = 'SIM' Where CST_PISs = '05' ", False)
        Call Comando_SQL("Update produtos set IsentoPIS = 'SIM' Where CST_PISs = '04' ", False)
        Call Comando_SQL("Update produtos set IsentoPIS = 'NAO' Where CST_PISs = '02' ", False)
        Call Comando_SQL("Update produtos set IsentoPIS = 'NAO' Where CST_PISs = '01' ", False)

        Me.LblStatus.Text = "Calculando PIS/Cofins ... C-06"
        Application.DoEvents()
        ' Only items dated from 20160701 on are changed. Because of the left join, an item whose
        ' product is missing or has a null flag matches the second update and also gets CST '05'.
        Call Comando_SQL("update vendai left join produtos on vendai.codigoproduto = produtos.codigoproduto set CST_PIS = '05' where produtos.isentopis = 'SIM' and vendai.Cabup_data >= '20160701' ", False)
        Call Comando_SQL("update vendai left join produtos on vendai.codigoproduto = produtos.codigoproduto set CST_PIS = '05' where produtos.isentopis is null and vendai.Cabup_data >= '20160701' ", False)
        Call Comando_SQL("update vendai left join produtos on vendai.codigoproduto = produtos.codigoproduto set CST_PIS = '01' where produtos.isentopis = 'NAO' and vendai.Cabup_data >= '20160701' ", False)

        Me.LblStatus.Text = "Calculando PIS/Cofins ... C1"
        Application.DoEvents()
        ' The base is set only for CST '01' items, so items now marked '05' keep whatever basepis
        ' they already had.
        Call Comando_SQL("update vendai set basepis = subtotal where CST_PIS = '01' and Cabup_data >= '20160701' ", False)

        If varVG_Empresa.RegimeApuracao = "LR" Then
            ' Values are rounded per item to two decimals. At these rates a subtotal of 100.00
            ' gives valorcofins 7.60 and valorpis 1.65.
            Call Comando_SQL("update vendai set valorcofins =  round( subtotal * 0.076,2) where CST_PIS = '01' and Cabup_data >= '20160701' ", False)
            Call Comando_SQL("update vendai set valorpis =  round( subtotal * 0.0165,2) where CST_PIS = '01'  and Cabup_data >= '20160701' ", False)
            Call Comando_SQL("update vendai set valorcofins = 0 where CST_PIS = '05' and Cabup_data >= '20160701' ", False)
            Call Comando_SQL("update vendai set valorpis = 0 where CST_PIS = '05'  and Cabup_data >= '20160701' ", False)

            Me.LblStatus.Text = "Calculando PIS/Cofins ... C2"
            Application.DoEvents()
            Call Comando_SQL("update vendai set perccofins =  7.6, percpis = 1.65 where CST_PIS = '01'  and Cabup_data >= '20160701' ", False)
            Me.LblStatus.Text = "Calculando PIS/Cofins ... C4"
            Application.DoEvents()
        Else
            ' This branch uses 3% and 0.65%, so 100.00 gives 3.00 and 0.65. These updates use the
            ' same date and CST filters as the LR branch.
            Call Comando_SQL("update vendai set valorcofins =  round( subtotal * 0.03,2) where CST_PIS = '01' and Cabup_data >= '20160701' ", False)
            Call Comando_SQL("update vendai set valorpis =  round( subtotal * 0.0065,2) where CST_PIS = '01'  and Cabup_data >= '20160701' ", False)
            Call Comando_SQL("update vendai set valorcofins = 0 where CST_PIS = '05' and Cabup_data >= '20160701' ", False)
            Call Comando_SQL("update vendai set valorpis = 0 where CST_PIS = '05'  and Cabup_data >= '20160701' ", False)

            Me.LblStatus.Text = "Calculando PIS/Cofins ... C2"
            Application.DoEvents()
            Call Comando_SQL("update vendai set perccofins = 3, percpis = 0.65 where CST_PIS = '01'  and Cabup_data >= '20160701' ", False)
            Me.LblStatus.Text = "Calculando PIS/Cofins ... C4"
            Application.DoEvents()

        End If
        ' Sale headers take the sum of their items' values, matching items whose id_referencia is
        ' 'VDC-' plus the header's id_Chave. A header with no matching items gets NULL, since SUM
        ' over no rows is NULL.
        Call Comando_SQL("UPDATE vendac LEFT JOIN vendai ON vendai.id_referencia = concat('VDC-', vendac.id_Chave) SET vendac.ValorPIS = CAST( (select sum(vendai.ValorPIS) from vendai where vendai.id_referencia = concat('VDC-', vendac.id_Chave)) as DECIMAL(9,2)) Where  vendac.Cabup_data >= '20160701' ", False)
        Call Comando_SQL("UPDATE vendac LEFT JOIN vendai ON vendai.id_referencia = concat('VDC-', vendac.id_Chave) SET vendac.ValorCofins  = CAST( (select sum(vendai.ValorCofins) from vendai where vendai.id_referencia = concat('VDC-', vendac.id_Chave)) as DECIMAL(9,2)) Where  vendac.Cabup_data >= '20160701' ", False)

        Call MsgBox("Cálculo de PIS/Cofins atualizados.", vbInformation, "Aviso")
        ' Builds the period start as ddMMyyyy, for example "01042024" for April 2024.
        Me.varDataIni = "01" & Format(Me.cmdMesAno.Value.Month, "00") & Me.cmdMesAno.Value.Year
        Dim varDia As Integer = 28
        ' Tries days upward from 28 and keeps the last one IsDate accepts, which yields the
        ' month's last day. In April, days 28, 29 and 30 pass and 31 fails, so varDataFim is
        ' "30042024".
        Do While IsDate(varDia & "/" & Me.cmdMesAno.Value.Month & "/" & Me.cmdMesAno.Value.Year)

            Me.varDataFim = varDia & Format(Me.cmdMesAno.Value.Month, "00") & Me.cmdMesAno.Value.Year
            varDia += 1
        Loop
        ' varSPED records which file type is being built, for the shared search and write
        ' routines.
        Me.varSPED = "PC"
        Me.lblICMSCredito.Text = "0"
        Me.lblICMSDebito.Text = "0"
        Me.LblBasePISt.Text = "0"
        Me.LblBasePISi.Text = "0"
        Me.LblBasePISCred.Text = "0"

        ' The searches run before Check_0190 so that it sees everything they collected. The PIS
        ' file always includes the issued-NFe search, with no checkbox.
        Call Pesquisa_0150()
        Call Pesquisa_0200()
        Call Pesquisa_0190()
        Call Pesquisa_C100E()
        Call Pesquisa_C100S()
        Call Pesquisa_C100S_NFe()
        Call Check_0190()

        ' Counters and PIS base labels are zeroed between the search phase and the write phase,
        ' and the M105/M505 grid is emptied before the blocks are written.
        Me.varT0150 = 0
        Me.varT0190 = 0
        Me.varT0200 = 0
        Me.varTC170 = 0
        Me.varTC175 = 0
        Me.varTC190 = 0
        Me.varT0999 = 0
        Me.LblBasePISt.Text = "0"
        Me.LblBasePISi.Text = "0"
        Me.LblBasePISCred.Text = "0"
        Me.grdM105_M505.Rows.Clear()


        Me.path = "C:\SPED-PC-001.TXT"
        ' File.CreateText replaces any previous file at this fixed path, so each run leaves only
        ' the latest PIS/Cofins output.
        Me.varArqTXT = File.CreateText(path)

        Call Grava_0000_PC()
        Call Grava_0150()
        Call Grava_0190()
        Call Grava_0200()
        Call Grava_B()
        Call Grava_C100E()
        Call Grava_C100S_NFCe()
        Call Grava_C990()
        Call Grava_D()
        Call Grava_F()
        Call Grava_I()
        Call Grava_M()
        Call Grava_1000()
        ' Flush and Close must come after the last writer, or the tail of the file may never reach
        ' disk.
        Me.varArqTXT.Flush()  ' update underlying file
        Me.varArqTXT.Close()
        ' The error list stays hidden when no writer added an item to lstErros.
        If Me.lstErros.Items.Count > 0 Then
            Me.LblErros.Visible = True
            Me.lstErros.Visible = True
        End If
        Me.LblProcessando.Visible = False
        Me.LblStatus.Text = "Pronto."
    End Sub
    Private Sub cmdSPED_PVA_Click(sender As Object, e As EventArgs) Handles cmdSPED_PVA.Click
        Dim varGerar As New cSPED

        Me.LblProcessando.Visible = True
        Me.LblStatus.Text = "Aguarde, vericando CFOP's..."
        Application.DoEvents()
        ' CFOPs are rewritten from the header's CodigoTipoVenda and the item's cst before the file
        ' is generated. Items with no matching VendaC row fail the vendaC conditions and are left
        ' unchanged.
        Call Comando_SQL("update vendai LEFT JOIN VendaC ON vendai.id_referencia = concat('VDC-', vendac.id_Chave) set cfop = '5102' WHERE vendaC.CodigoTipoVenda = '001' and cst = '000'", False)
        Call Comando_SQL("update vendai LEFT JOIN VendaC ON vendai.id_referencia = concat('VDC-', vendac.id_Chave) set cfop = '5102' WHERE vendaC.CodigoTipoVenda = '001' and cst = '040'", False)
        Me.LblStatus.Text = "Aguarde, vericando CFOP's...."
        Application.DoEvents()
        Call Comando_SQL("update vendai LEFT JOIN VendaC ON vendai.id_referencia = concat('VDC-', vendac.id_Chave) set cfop = '5405' WHERE vendaC.CodigoTipoVenda = '001' and cst = '060'", False)
        Call Comando_SQL("update vendai LEFT JOIN VendaC ON vendai.id_referencia = concat('VDC-', vendac.id_Chave) set cfop = '5403' WHERE vendaC.CodigoTipoVenda = '001' and cst = '010'", False)
        Me.LblStatus.Text = "Aguarde, vericando CFOP's....."
        Application.DoEvents()
        Call Comando_SQL("update vendai LEFT JOIN VendaC ON vendai.id_referencia = concat('VDC-', vendac.id_Chave) set cfop = '1403' WHERE vendaC.CodigoTipoVenda = '003' and cst = '060'", False)
        Call Comando_SQL("update vendai LEFT JOIN VendaC ON vendai.id_referencia = concat('VDC-', vendac.id_Chave) set cfop = '1102' WHERE vendaC.CodigoTipoVenda = '003' and cst = '000'", False)
        Call Comando_SQL("update vendai LEFT JOIN VendaC ON vendai.id_referencia = concat('VDC-', vendac.id_Chave) set cfop = '1102' WHERE vendaC.CodigoTipoVenda = '003' and cst = '040'", False)
        Me.LblStatus.Text = "Aguarde, vericando CFOP's......"
        Application.DoEvents()
        ' For these sale types every item gets the CFOP, whatever its cst.
        Call Comando_SQL("update vendai LEFT JOIN VendaC ON vendai.id_referencia = concat('VDC-', vendac.id_Chave) set cfop = '5927' WHERE vendaC.CodigoTipoVenda = '009' ", False)
        Me.LblStatus.Text = "Aguarde, vericando CFOP's......."
        Application.DoEvents()
        Call Comando_SQL("update vendai LEFT JOIN VendaC ON vendai.id_referencia = concat('VDC-', vendac.id_Chave) set cfop = '5910' WHERE vendaC.CodigoTipoVenda = '017' ", False)
        Me.LblStatus.Text = "Aguarde, vericando CFOP's........"
        Application.DoEvents()
        Call Comando_SQL("update vendai LEFT JOIN VendaC ON vendai.id_referencia = concat('VDC-', vendac.id_Chave) set cfop = '5949' WHERE vendaC.CodigoTipoVenda = '050' ", False)


        Me.LblErros.Visible = False
        Me.lstErros.Items.Clear()
        Me.varDataIni = "01" & Format(Me.cmdMesAno.Value.Month, "00") & Me.cmdMesAno.Value.Year
        Dim varDia As Integer = 28
        ' Same last-day search as the PIS/Cofins button: it keeps the highest day from 28 up that
        ' forms a valid date.
        Do While IsDate(varDia & "/" & Me.cmdMesAno.Value.Month & "/" & Me.cmdMesAno.Value.Year)
            Me.varDataFim = varDia & Format(Me.cmdMesAno.Value.Month, "00") & Me.cmdMesAno.Value.Year
            varDia += 1
        Loop

        Me.varSPED = "PVA"
        Me.lblICMSCredito.Text = "0"
        Me.lblICMSDebito.Text = "0"

        Me.LblBasePISt.Text = "0"
        Me.LblBasePISi.Text = "0"
        Me.LblBasePISCred.Text = "0"
        Call Pesquisa_0150()
        Call Pesquisa_0200()
        Call Pesquisa_0190()
        Call Pesquisa_C100E()
        Call Pesquisa_C100S()
        ' The issued-NFe and inventory searches are optional here and depend on their checkboxes.
        If Me.chkNFeEmitidas.Checked = True Then
            Call Pesquisa_C100S_NFe()
        End If
        If Me.chkEstoque.Checked = True Then
            Call Pesquisa_H()
        End If

        Call Check_0190()

        Me.varT0150 = 0
        Me.varT0190 = 0
        Me.varT0200 = 0
        Me.varTC170 = 0
        Me.varTC190 = 0
        Me.varT0999 = 0

        ' The file name carries the month and year, such as "C:\color\SPED-PVA-001-042024.TXT", so
        ' each period gets its own file. The folder is created before CreateText, which needs it
        ' to exist.
        Me.path = "C:\color\SPED-PVA-001-" & Format(Me.cmdMesAno.Value.Month, "00") & Me.cmdMesAno.Value.Year & ".TXT"
        AFuncoes.MKDirSub("C:\color")
        Me.varArqTXT = File.CreateText(path)

        Call Grava_0000_PVA()
        Call Grava_0150()
        Call Grava_0190()
        Call Grava_0200()
        Call Grava_B()
        Call Grava_C100E()
        Call Grava_C100S_NFCe()
        Call Grava_C990()
        Call Grava_D()
        Call Grava_E()
        Call Grava_G()
        Call Grava_HST()
        ' Block K is written only for periods in 2016 or later.
        If Me.cmdMesAno.Value.Year >= 2016 Then
            Call Grava_K()
        End If
        Call Grava_1000()
        Me.varArqTXT.Flush()  ' update underlying file
        Me.varArqTXT.Close()

        If Me.lstErros.Items.Count > 0 Then
            Me.LblErros.Visible = True
            Me.lstErros.Visible = True
        End If

        ' The backup runs only after the writer is closed, so the compressed copy gets the
        ' finished file.
        If Me.chkBackUp.Checked = True Then
            Call Envia_Sped()
        End If

        Me.LblProcessando.Visible = False
        Me.LblStatus.Text = "Pronto."
    End Sub
    Private Sub Envia_Sped()
        Me.LblStatus.Text = "Fazendo cópia..."
        Application.DoEvents()
        ' Me.path still holds the PVA file just written, so Envia_Sped must run after
        ' cmdSPED_PVA_Click has built it.
        Dim varArquivo As String = Me.path
        Dim varArquivoDestino As String = "C:\VeltaTia\Copias\SPED\SPD-PVA-" & Format(Me.cmdMesAno.Value.Month, "00") & Me.cmdMesAno.Value.Year & ".7z"
        ' Deletes an earlier archive for the same month before compressing. Any failure here, such
        ' as the file not existing, is ignored.
        Try
            Kill(Path_Local(varArquivoDestino))
        Catch ex As Exception

        End Try
        Call AFuncoes.Zip7_Comp(varArquivo, varArquivoDestino, False, "")

        ' The remote name ends with the current time as HHmmss, so uploads for the same month made
        ' at different times get different names.
        Dim varNomeDestino As String = "SPD-PVA-" & Format(Me.cmdMesAno.Value.Month, "00") & Me.cmdMesAno.Value.Year & "-" & Format(Date.Now, "HHmmss") & ".7z"
        If varVeltaTiaLocal = True Then
            ' With varVeltaTiaLocal set, a mode other than "Testes" adds the "Testes-" prefix and
            ' "Testes" mode adds "Interno-".
            If f_Sobre.LblModo.Text <> "Testes" Then
                varNomeDestino = "Testes-" & varNomeDestino
            Else
                varNomeDestino = "Interno-" & varNomeDestino

            End If
        End If
        ' The remote path is built from the company's trade name, the CNPJ digits only, the period
        ' as yyyy-MM, a "SPED" folder and the file name.
        Call f_FTP.EnviarArquivoFTP(varArquivoDestino, varVG_Empresa.NomeFantasia & " - " & AFuncoes.Somente_Numero(varVG_Empresa.CNPJ) & "/" & Format(Me.cmdMesAno.Value, "yyyy-MM") & "/SPED/" & varNomeDestino)

    End Sub
End Class
