' Migration actions, each started by a button, that read rows from MySQL tables over the shared
' ADOCom connection into a DataTable and walk it row by row, writing reshaped records back. The
' client cleanup and the unit, tax-group and NCM fixes send parameterized UPDATE or INSERT
' commands directly. The receivable, payable, monthly and supplier imports instead fill a row in a
' target DataTable, save it through an adapter backed by a MySqlCommandBuilder, and then pass the
' generated key to BD_Id_Chave. The payables button's second pass works on receivables tagged
' "IMP-" by the open-receivables import, so it finds rows only after that import has run.
Imports MySql.Data.MySqlClient
Imports System.Xml

Partial Public Class f_2014
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Normalizes every client with a non-empty Nome, in name order. Every condition reads the
    ''' snapshot loaded before the loop, so the several UPDATEs issued for one client never see each
    ''' other's effects.
    ''' </summary>
    Private Sub cmdCliEnd_Click(sender As System.Object, e As System.EventArgs) Handles cmdCliEnd.Click
        Dim sSQL As String = "Select * from Clientes Where Nome <> '' Order by Nome"
        Dim MyADO As MySqlDataAdapter = New MySqlDataAdapter(sSQL, ADOCom)
        Dim MyDAT As DataTable = New DataTable
        MyADO.Fill(MyDAT)
        Dim k As Integer
        Dim Encontrou As Long
        Dim Endereco As String
        Dim strTipo As String
        Dim strEndereco As String
        For k = 0 To MyDAT.Rows.Count - 1
            LblStatus.Text = "Processando ... " & MyDAT.Rows(k)("Nome").ToString
            Application.DoEvents()
            strEndereco = ""
            ' Splits the address at its last comma: the text after it becomes the number and the
            ' text before it stays as the street. For "A, B, 45" the loop cuts after each comma
            ' down to " 45", Trim gives "45", and the street becomes "A, B".
            If InStr(MyDAT.Rows(k)("Endereco").ToString, ",") <> 0 Then
                Endereco = MyDAT.Rows(k)("Endereco").ToString
                Do While InStr(Endereco, ",") <> 0
                    Encontrou = InStr(Endereco, ",")
                    ' Mid with length 500 keeps at most 500 characters after the comma.
                    Endereco = Mid(Endereco, Encontrou + 1, 500)
                Loop
                strEndereco = Trim(Endereco)
                ' InStrRev finds the last comma, and subtracting 1 leaves the comma itself out of
                ' the street.
                Endereco = Mid(MyDAT.Rows(k)("Endereco").ToString, 1, InStrRev(MyDAT.Rows(k)("Endereco").ToString, ",") - 1)
            End If
            ' Maps "1" to "J" and any other value, including an empty one, to "F". This mapping
            ' survives only when chkSimplicia is checked; otherwise the next block restores the
            ' stored Tipo_FJ unchanged.
            If MyDAT.Rows(k)("Tipo_FJ").ToString = "1" Then
                strTipo = "J"
            Else
                strTipo = "F"
            End If
            If chkSimplicia.Checked = False Then
                strTipo = MyDAT.Rows(k)("Tipo_FJ").ToString
            Else
                ' With chkSimplicia checked, a non-empty phone is appended to Observacao after " -
                ' " and the phone column is cleared.
                If MyDAT.Rows(k)("Telefone").ToString <> "" Then
                    Dim sUpdate0 As New MySqlCommand("Update Clientes set Observacao = concat(observacao,' - ', @Telefone), telefone = ''  Where Id = @Id ", ADOCom)
                    sUpdate0.Parameters.AddWithValue("@Telefone", MyDAT.Rows(k)("Telefone").ToString)
                    sUpdate0.Parameters.AddWithValue("@Id", MyDAT.Rows(k)("Id").ToString)
                    sUpdate0.ExecuteNonQuery()
                End If
            End If
            ' An empty strEndereco, whether from no comma or from nothing after the last comma,
            ' writes only the type and logs the client's code and name to the text file. In that
            ' case the street and number columns are left as they were.
            If strEndereco <> "" Then
                Dim sUpdate As New MySqlCommand("Update Clientes set Tipo_FJ = @Tipo, Endereco = @Endereco,  Numero = @Numero Where Id = @Id ", ADOCom)
                sUpdate.Parameters.AddWithValue("@Tipo", strTipo)
                sUpdate.Parameters.AddWithValue("@Endereco", Endereco)
                sUpdate.Parameters.AddWithValue("@Numero", strEndereco)
                sUpdate.Parameters.AddWithValue("@Id", MyDAT.Rows(k)("Id").ToString)
                sUpdate.ExecuteNonQuery()
            Else
                Dim sUpdate As New MySqlCommand("Update Clientes set Tipo_FJ = @Tipo Where Id = @Id ", ADOCom)
                sUpdate.Parameters.AddWithValue("@Tipo", strTipo)
                sUpdate.Parameters.AddWithValue("@Id", MyDAT.Rows(k)("Id").ToString)
                sUpdate.ExecuteNonQuery()
                GravaLogTxt("C:\PN2014Clientes.TXT", "Cliente sem número no endereço : " & MyDAT.Rows(k)("Codigo").ToString & " - " & MyDAT.Rows(k)("Nome").ToString)
            End If
            ' Moves Complemento into an empty Bairro and clears Complemento. A client with both
            ' fields filled keeps both.
            If MyDAT.Rows(k)("Bairro").ToString = "" And MyDAT.Rows(k)("Complemento").ToString <> "" Then
                Dim sUpdate2 As New MySqlCommand("Update Clientes set Bairro = @Bairro,  Complemento = '' Where Id = @Id ", ADOCom)
                sUpdate2.Parameters.AddWithValue("@Bairro", MyDAT.Rows(k)("Complemento").ToString)
                sUpdate2.Parameters.AddWithValue("@Id", MyDAT.Rows(k)("Id").ToString)
                sUpdate2.ExecuteNonQuery()
            End If
            ' Copies CarteiraIdentidade into an empty InscricaoEstadual, and unlike the block
            ' above it keeps the source column.
            If MyDAT.Rows(k)("InscricaoEstadual").ToString = "" And MyDAT.Rows(k)("CarteiraIdentidade").ToString <> "" Then
                Dim sUpdate7 As New MySqlCommand("Update Clientes set InscricaoEstadual = @Inscricao  Where Id = @Id ", ADOCom)
                sUpdate7.Parameters.AddWithValue("@Inscricao", MyDAT.Rows(k)("CarteiraIdentidade").ToString)
                sUpdate7.Parameters.AddWithValue("@Id", MyDAT.Rows(k)("Id").ToString)
                sUpdate7.ExecuteNonQuery()
            End If
            If chkSimplicia.Checked = True Then
                ' A CPF text of 18 or more characters marks the client as 'J', replacing the type
                ' written earlier in this pass. The CPF is then rewritten with every "." replaced
                ' by ",", whatever its length.
                If Len(MyDAT.Rows(k)("CPF").ToString) >= 18 Then
                    Dim sUpdateCPf As New MySqlCommand("Update Clientes set Tipo_FJ = 'J' Where Id = @Id ", ADOCom)
                    sUpdateCPf.Parameters.AddWithValue("@Id", MyDAT.Rows(k)("Id").ToString)
                    sUpdateCPf.ExecuteNonQuery()
                End If
                Dim sUpdate6 As New MySqlCommand("Update Clientes set CPF = @CPF Where Id = @Id ", ADOCom)
                sUpdate6.Parameters.AddWithValue("@CPF", MyDAT.Rows(k)("CPF").ToString.Replace(".", ","))
                sUpdate6.Parameters.AddWithValue("@Id", MyDAT.Rows(k)("Id").ToString)
                sUpdate6.ExecuteNonQuery()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Gives every product whose Unidade equals the cboUnidOrigem text the text of cboUnidade, then
    ''' calls Carrega_Unidades so the lists show the change. An origin that matches no product
    ''' changes nothing.
    ''' </summary>
    Private Sub cmdUnidades_Click(sender As System.Object, e As System.EventArgs) Handles cmdUnidades.Click
        Dim sUpdate As New MySqlCommand("Update produtos set Unidade = @Unidade Where Unidade = @Origem ", ADOCom)
        sUpdate.Parameters.AddWithValue("@Unidade", cboUnidade.Text)
        sUpdate.Parameters.AddWithValue("@Origem", cboUnidOrigem.Text)
        sUpdate.ExecuteNonQuery()
        Carrega_Unidades()
    End Sub

    ''' <summary>
    ''' Sets GrupoF on every product whose Tributacao matches the chosen origin. Both combo texts
    ''' pass through LeftPN with length 3 before they are used as parameters.
    ''' </summary>
    Private Sub cmdGrupoFiscal_Click(sender As System.Object, e As System.EventArgs) Handles cmdGrupoFiscal.Click
        Dim sUpdate As New MySqlCommand("Update produtos set GrupoF = @Grupo Where Tributacao = @Tributacao ", ADOCom)
        sUpdate.Parameters.AddWithValue("@Grupo", LeftPN(cboGrupoFiscal.Text, 3))
        sUpdate.Parameters.AddWithValue("@Tributacao", LeftPN(cboTribOrigem.Text, 3))
        sUpdate.ExecuteNonQuery()
        Carrega_Tributacoes()

    End Sub

    Private Sub PN_BotaoFlat1_Click(sender As System.Object, e As System.EventArgs) Handles PN_BotaoFlat1.Click
        tab1.SelectedIndex = 3
    End Sub

    ''' <summary>
    ''' Creates one contas_mesnalr record for each contasreceber row that has a CodigoCliente,
    ''' newest Id first. The button is hidden first, so it cannot be clicked again while DoEvents
    ''' keeps the form responsive.
    ''' </summary>
    Private Sub cmdReceberMensal_Click(sender As System.Object, e As System.EventArgs) Handles cmdReceberMensal.Click
        Dim sSQL As String
        cmdReceberMensal.Visible = False
        sSQL = "Select * from contasreceber Where CodigoCliente <> '' Order by Id desc"
        Dim MyADO As MySqlDataAdapter = New MySqlDataAdapter(sSQL, ADOCom)
        Dim MyDAT As DataTable = New DataTable
        MyADO.Fill(MyDAT)
        Dim k As Integer
        Dim ID_Chave As String
        Dim sSQL2 As String
        Dim rn As New Random()
        For k = 0 To MyDAT.Rows.Count - 1
            LblStatus.Text = "Processando ... " & MyDAT.Rows(k)("Id").ToString
            Application.DoEvents()
            ID_Chave = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Format(Date.Now.Millisecond, "000") & Format(rn.Next(0, 999), "000")
            sSQL2 = "Select * from contas_mesnalr Where ID = 'Novo';"
            ' create a new SelectCommand based on the sSQL2 parameter
            ' create the ADO.NET objects
            Dim ADOConta As MySqlDataAdapter = New MySqlDataAdapter(sSQL2, ADOCom)
            Dim TDRConta As DataTable = New DataTable
            Dim MyCMD As MySqlCommandBuilder = New MySqlCommandBuilder(ADOConta)
            ADOConta.Fill(TDRConta)
            Dim drMensal As DataRow
            ' The select on ID = 'Novo' decides the branch. A returned row is reused and its
            ' fields overwritten; an empty result adds a new row stamped with the user's code and
            ' name from f_Principal. A new adapter, table and builder are made for each source
            ' row, so each record is fetched and saved on its own.
            If TDRConta.Rows.Count > 0 Then
                drMensal = TDRConta.Rows(0)
            Else
                drMensal = TDRConta.NewRow()
                TDRConta.Rows.Add(drMensal)
                drMensal("Cabin_Usu") = f_Principal.lblUsuarioCod.Text & " - " & f_Principal.lblUsuarioNome.Text
            End If
            ' add new detail row
            ID_Chave = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Format(Date.Now.Millisecond, "000") & Format(rn.Next(0, 999), "000")

            ' Only this second key is stored and passed to BD_Id_Chave. The key is yyMMdd, then
            ' HHmmss, then milliseconds and a random 0–998, both padded to three digits, so it is
            ' always 18 characters.
            drMensal("Id_Chave") = ID_Chave
            drMensal("Empresa") = "000001"
            drMensal("CodigoParticipante") = MyDAT.Rows(k)("CodigoCliente").ToString
            drMensal("TipoRP") = "R"
            ' Only the day of the month is kept, as two digits, so a due date on the 7th becomes
            ' "07".
            drMensal("VencimentoDia") = Format(MyDAT.Rows(k)("Vencimento"), "dd")
            ' CDbl parses the text using the current culture's number format. A non-numeric Valor
            ' throws and ends the loop, while rows already processed stay saved.
            drMensal("ValorIndividual") = CDbl(MyDAT.Rows(k)("Valor").ToString)
            drMensal("Observacao") = ""
            ' Now update the database. 
            ' this code builds an automatic SqlCommand based 
            ' on the parent command’s references 
            MyCMD.GetUpdateCommand()
            ' Update writes each changed row: an added row becomes an INSERT and a fetched row an
            ' UPDATE, both generated by the builder. The same key stored in Id_Chave is then
            ' passed to BD_Id_Chave together with the table name.
            ADOConta.Update(TDRConta)
            BD_Id_Chave("contas_mesnalr", ID_Chave)
        Next
        LblStatus.Text = "OK, contas mensais importadas."


    End Sub

    ''' <summary>
    ''' Imports every unpaid ctareceber row (Pago = 'N'), newest first, as an open receivable in
    ''' contas_rp. The row is reused or added in the same way as in the monthly import, and the
    ''' clicked button is hidden first.
    ''' </summary>
    Private Sub PN_BotaoFlat2_Click(sender As System.Object, e As System.EventArgs) Handles PN_BotaoFlat2.Click
        sender.Visible = False
        Dim sSQL As String = "Select * from ctareceber Where Pago = 'N' Order by Id desc"
        Dim MyADO As MySqlDataAdapter = New MySqlDataAdapter(sSQL, ADOCom)
        Dim MyDAT As DataTable = New DataTable
        MyADO.Fill(MyDAT)
        Dim k As Integer
        Dim ID_Chave As String
        Dim sSQL2 As String
        Dim rn As New Random()
        For k = 0 To MyDAT.Rows.Count - 1
            LblStatus.Text = "Processando ... " & MyDAT.Rows(k)("Id").ToString
            Application.DoEvents()
            ID_Chave = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Format(Date.Now.Millisecond, "000") & Format(rn.Next(0, 999), "000")
            sSQL2 = "Select * from contas_rp Where ID = 'Novo';"
            ' create a new SelectCommand based on the sSQL2 parameter
            ' create the ADO.NET objects
            Dim ADOConta As MySqlDataAdapter = New MySqlDataAdapter(sSQL2, ADOCom)
            Dim TDRConta As DataTable = New DataTable
            Dim MyCMD As MySqlCommandBuilder = New MySqlCommandBuilder(ADOConta)
            ADOConta.Fill(TDRConta)
            Dim DRContas As DataRow
            If TDRConta.Rows.Count > 0 Then
                DRContas = TDRConta.Rows(0)
            Else
                DRContas = TDRConta.NewRow()
                TDRConta.Rows.Add(DRContas)
                DRContas("Cabin_Usu") = f_Principal.lblUsuarioCod.Text & " - " & f_Principal.lblUsuarioNome.Text
            End If
            ' add new detail row
            ID_Chave = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Format(Date.Now.Millisecond, "000") & Format(rn.Next(0, 999), "000")

            DRContas("Id_Chave") = ID_Chave
            ' "IMP-" plus the source Id links the record to its ctareceber row. The payables
            ' button later removes the prefix with Mid(…, 5, 10): source Id 1234 becomes
            ' "IMP-1234" and then "1234" again.
            DRContas("Id_Referencia") = "IMP-" & MyDAT.Rows(k)("Id").ToString
            DRContas("Empresa") = "000001"
            DRContas("TipoOC") = "C"
            DRContas("TipoRP") = "R"
            DRContas("CodigoParticipante") = MyDAT.Rows(k)("CodigoCliente").ToString
            DRContas("DataFaturaIND") = MyDAT.Rows(k)("DataFaturaIND").ToString
            ' DataFaturamento records the moment of import rather than a source date.
            ' DataFaturaIND is copied as text, while Vencimento keeps the source value as it is.
            DRContas("DataFaturamento") = Date.Now
            DRContas("NumeroDocumento") = MyDAT.Rows(k)("DocumentoOrigem").ToString
            DRContas("Vencimento") = MyDAT.Rows(k)("Vencimento")
            ' A mismatch between Vencimento and the formatted VencimentoIND only shows the warning
            ' label with the client code, and the row is still imported. Each later mismatch
            ' overwrites the label, so it shows only the last one.
            If MyDAT.Rows(k)("Vencimento").ToString <> FormataDataIND(MyDAT.Rows(k)("VencimentoIND")) Then
                lblVencimentoIND.Text = "Verificar venc IND em CR : " & MyDAT.Rows(k)("CodigoCliente").ToString
                lblVencimentoIND.Visible = True
            End If
            DRContas("Situacao") = "00"
            ' With chkTestes checked, the source Valor is ignored and the installment value comes
            ' from Randomize instead.
            If chkTestes.Checked = True Then
                DRContas("ValorParcela") = Randomize(100, 10000) / 100
            Else
                DRContas("ValorParcela") = CDbl(MyDAT.Rows(k)("Valor").ToString)
            End If
            ' The plan and cost-centre codes get a "G" prefix, so CodigoHistorico 12 becomes
            ' "G12".
            DRContas("CPlanoContas") = "G" & MyDAT.Rows(k)("CodigoHistorico")
            DRContas("CCentroCusto") = "G" & MyDAT.Rows(k)("CentroCusto")
            DRContas("Observacao") = MyDAT.Rows(k)("Observacao")
            ' Now update the database. 
            ' this code builds an automatic SqlCommand based 
            ' on the parent command’s references 
            MyCMD.GetUpdateCommand()
            ADOConta.Update(TDRConta)
            BD_Id_Chave("contas_rp", ID_Chave)
        Next
        LblStatus.Text = "OK, contas receber em aberto importadas."

    End Sub

    ''' <summary>
    ''' Copies each supplier with a non-empty Nome into clientes under the code "9" followed by
    ''' RigthPN(Codigo, 5).
    ''' </summary>
    Private Sub ImportaFornecedores()
        Dim sSQL As String = "Select * from fornecedores Order by Id desc"
        Dim MyADO As MySqlDataAdapter = New MySqlDataAdapter(sSQL, ADOCom)
        Dim MyDAT As DataTable = New DataTable
        MyADO.Fill(MyDAT)
        Dim k As Integer
        Dim ID_Chave As String
        Dim sSQL2 As String
        Dim rn As New Random()
        For k = 0 To MyDAT.Rows.Count - 1
            LblStatus.Text = "Processando ... " & MyDAT.Rows(k)("Id").ToString
            Application.DoEvents()
            If MyDAT.Rows(k)("Nome").ToString = "" Then
                Continue For
            End If
            ID_Chave = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Format(Date.Now.Millisecond, "000") & Format(rn.Next(0, 999), "000")
            Dim sCodCliente As String = "9" & RigthPN(MyDAT.Rows(k)("Codigo").ToString, 5)
            sSQL2 = "Select * from clientes Where Codigo = @Codigo;"
            ' create a new SelectCommand based on the sSQL2 parameter
            ' create the ADO.NET objects
            Dim cmdSelCliente As New MySqlCommand(sSQL2, ADOCom)
            cmdSelCliente.Parameters.AddWithValue("@Codigo", sCodCliente)
            Dim ADOConta As MySqlDataAdapter = New MySqlDataAdapter(cmdSelCliente)
            Dim TDRConta As DataTable = New DataTable
            Dim MyCMD As MySqlCommandBuilder = New MySqlCommandBuilder(ADOConta)
            ADOConta.Fill(TDRConta)
            Dim DRContas As DataRow
            ' A client that already has the derived code is left untouched, because all writing
            ' happens in the Else branch. Running the import again therefore adds only suppliers
            ' not yet copied.
            If TDRConta.Rows.Count > 0 Then
                DRContas = TDRConta.Rows(0)
            Else
                DRContas = TDRConta.NewRow()
                TDRConta.Rows.Add(DRContas)
                DRContas("Cabin_Usu") = f_Principal.lblUsuarioCod.Text & " - " & f_Principal.lblUsuarioNome.Text
                ' add new detail row
                ID_Chave = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Format(Date.Now.Millisecond, "000") & Format(rn.Next(0, 999), "000")
                DRContas("Id_Chave") = ID_Chave
                ' Copiando o restante dos campos, do 15 até ultimo. 
                For x As Integer = 15 To DRContas.Table.Columns.Count - 1
                    Try
                        DRContas(DRContas.Table.Columns(x).ColumnName) = MyDAT.Rows(k)(DRContas.Table.Columns(x).ColumnName)
                    Catch ex As Exception
                        Dim s As String = ex.Message
                    End Try
                Next x
                DRContas("Codigo") = sCodCliente
                ' Now update the database. 
                ' this code builds an automatic SqlCommand based 
                ' on the parent command’s references 
                MyCMD.GetUpdateCommand()
                ADOConta.Update(TDRConta)
                BD_Id_Chave("clientes", ID_Chave)
            End If
        Next
        LblStatus.Text = "OK, fornecedores importados."
    End Sub

    Private Sub PN_BotaoFlat4_Click(sender As System.Object, e As System.EventArgs) Handles PN_BotaoFlat4.Click
        ImportaFornecedores()
    End Sub

    ''' <summary>
    ''' Imports every unpaid ctapagar row into contas_rp as a payable ("P"), following the
    ''' receivables import. The participant comes from CodigoCedente and the bank invoice number
    ''' from Titulo, and there is no due-date check.
    ''' </summary>
    Private Sub ImportaContasPagar()
        Dim sSQL As String = "Select * from ctapagar Where Pago = 'N' Order by Id desc"
        Dim MyADO As MySqlDataAdapter = New MySqlDataAdapter(sSQL, ADOCom)
        Dim MyDAT As DataTable = New DataTable
        MyADO.Fill(MyDAT)
        Dim k As Integer
        Dim ID_Chave As String
        Dim sSQL2 As String
        Dim rn As New Random()
        For k = 0 To MyDAT.Rows.Count - 1
            LblStatus.Text = "Processando ... " & MyDAT.Rows(k)("Id").ToString
            Application.DoEvents()
            ID_Chave = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Format(Date.Now.Millisecond, "000") & Format(rn.Next(0, 999), "000")
            sSQL2 = "Select * from contas_rp Where ID = 'Novo';"
            ' create a new SelectCommand based on the sSQL2 parameter
            ' create the ADO.NET objects
            Dim ADOConta As MySqlDataAdapter = New MySqlDataAdapter(sSQL2, ADOCom)
            Dim TDRConta As DataTable = New DataTable
            Dim MyCMD As MySqlCommandBuilder = New MySqlCommandBuilder(ADOConta)
            ADOConta.Fill(TDRConta)
            Dim DRContas As DataRow
            If TDRConta.Rows.Count > 0 Then
                DRContas = TDRConta.Rows(0)
            Else
                DRContas = TDRConta.NewRow()
                TDRConta.Rows.Add(DRContas)
                DRContas("Cabin_Usu") = f_Principal.lblUsuarioCod.Text & " - " & f_Principal.lblUsuarioNome.Text
            End If
            ' add new detail row
            ID_Chave = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Format(Date.Now.Millisecond, "000") & Format(rn.Next(0, 999), "000")

            DRContas("Id_Chave") = ID_Chave
            DRContas("Empresa") = "000001"
            DRContas("Id_Referencia") = "IMP-" & MyDAT.Rows(k)("Id").ToString
            DRContas("TipoOC") = "C"
            DRContas("TipoRP") = "P"
            Dim sCodigo As String = MyDAT.Rows(k)("CodigoCedente").ToString
            DRContas("CodigoParticipante") = sCodigo
            DRContas("DataFaturaIND") = MyDAT.Rows(k)("DataFaturaIND").ToString
            DRContas("DataFaturamento") = Date.Now
            DRContas("NumeroDocumento") = MyDAT.Rows(k)("DocumentoOrigem").ToString
            DRContas("NumeroFaturaBco") = MyDAT.Rows(k)("Titulo").ToString
            DRContas("Vencimento") = MyDAT.Rows(k)("Vencimento")
            DRContas("Situacao") = "00"
            If chkTestes.Checked = True Then
                DRContas("ValorParcela") = Randomize(100, 10000) / 100
            Else
                DRContas("ValorParcela") = CDbl(MyDAT.Rows(k)("Valor").ToString)
            End If
            DRContas("CPlanoContas") = "G" & MyDAT.Rows(k)("CodigoHistorico")
            DRContas("CCentroCusto") = "G" & MyDAT.Rows(k)("CentroCusto")
            DRContas("Observacao") = MyDAT.Rows(k)("Observacao")
            ' Now update the database. 
            ' this code builds an automatic SqlCommand based 
            ' on the parent command’s references 
            MyCMD.GetUpdateCommand()
            ADOConta.Update(TDRConta)
            BD_Id_Chave("contas_rp", ID_Chave)
        Next
        LblStatus.Text = "OK, contas pagar em aberto importadas."
    End Sub

    ''' <summary>
    ''' Shared by two buttons, and hides whichever one was clicked. After the payables import, it
    ''' revisits the imported receivables whose source has a payment-form code starting with "04"
    ''' and reassigns them to "Crt.099".
    ''' </summary>
    Private Sub PN_BotaoFlat5_Click(sender As System.Object, e As System.EventArgs) Handles PN_BotaoFlat5.Click, PN_BotaoFlat27.Click
        sender.Visible = False
        ImportaContasPagar()
        ' agora, verificar se é boleto, com Banco e Trocar por CRT-099
        Dim sSQL3 As String = "Select * from contas_rp Where TipoRP = 'R' and id_referencia like 'IMP-%' Order by id desc;"
        Dim ADO_3 As MySqlDataAdapter = New MySqlDataAdapter(sSQL3, ADOCom)
        Dim TDR_3 As DataTable = New DataTable
        Dim MyCMD_3 As MySqlCommandBuilder = New MySqlCommandBuilder(ADO_3)
        ADO_3.Fill(TDR_3)
        For k = 0 To TDR_3.Rows.Count - 1
            LblStatus.Text = "Processando ... " & TDR_3.Rows(k)("Id").ToString
            Application.DoEvents()
            Dim sSQL1 As String = "Select * from ctareceber Where Id = @Id"
            Dim cmdSel1 As New MySqlCommand(sSQL1, ADOCom)
            ' Starting at position 5 drops the four-character "IMP-" prefix, and up to 10
            ' characters are taken as the source Id.
            cmdSel1.Parameters.AddWithValue("@Id", Mid(TDR_3.Rows(k)("id_referencia").ToString, 5, 10))
            Dim ADO_1 As MySqlDataAdapter = New MySqlDataAdapter(cmdSel1)
            Dim TDR_1 As DataTable = New DataTable
            ADO_1.Fill(TDR_1)
            ' Any count other than exactly one source row, whether none or several, shows a modal
            ' "Erro" box for that record and leaves it unchanged. The loop carries on once the box
            ' is closed.
            If TDR_1.Rows.Count = 1 Then
                ' Only the first two characters of CodigoFormaPagamento are compared, so any code
                ' starting with "04" qualifies.
                If Mid(TDR_1.Rows(0)("CodigoFormaPagamento").ToString, 1, 2) = "04" AndAlso TDR_3.Rows(k)("CodigoParticipante").ToString <> "Crt.099" Then
                    ' 4 é boleto
                    Dim DRContas As DataRow
                    ' A row converted in an earlier run already holds "Crt.099" and is skipped
                    ' above, so a second run does not copy it into Banco.
                    DRContas = TDR_3.Rows(k)
                    ' Banco receives the old participant before it is overwritten, so these two
                    ' assignments must stay in this order.
                    DRContas("Banco") = DRContas("CodigoParticipante")
                    DRContas("CodigoParticipante") = "Crt.099"
                    ' Update on the whole table writes only rows marked as modified, so each call
                    ' saves just the row changed in this iteration.
                    MyCMD_3.GetUpdateCommand()
                    ADO_3.Update(TDR_3)
                End If
            Else
                MsgBox("Erro")
            End If
        Next
    End Sub

    Private Sub PN_BotaoFlat6_Click(sender As System.Object, e As System.EventArgs) Handles PN_BotaoFlat6.Click
        tab1.SelectedIndex = 4
    End Sub

    ''' <summary>
    ''' Reads the NCM list from the XML file found through Path_Local and inserts each entry whose
    ''' Codigo has exactly 8 characters into produtos_ncm. Entries of any other length are skipped.
    ''' </summary>
    Private Sub cmdNCMs_Click(sender As System.Object, e As System.EventArgs) Handles cmdNCMs.Click
        Dim CodigoX2 As String
        Dim DescricaoX As String
        ' criar xml 
        Dim XMLNatOp As New Xml.XmlDocument
        Try
            XMLNatOp.Load(Path_Local("C:\Intel\SubItemNcm.xml"))
        Catch ex As Exception
        End Try
        Dim LoteDoc As XmlDocument = New XmlDocument
        LoteDoc.LoadXml(XMLNatOp.InnerXml)
        Dim nlvNatOP As XmlNode = XML_SelectNode(LoteDoc, "NCMList", 1)
        Dim CodigoX As XmlNode
        Dim DescricaoX1 As XmlNode
        For ii As Integer = 0 To nlvNatOP.ChildNodes.Count - 1
            Dim xN As XmlNode = nlvNatOP.ChildNodes(ii)
            CodigoX = XML_SelectNode(xN, "Codigo", 1)
            DescricaoX1 = XML_SelectNode(xN, "Descricao", 1)
            If Len(CodigoX.InnerText) = 8 Then
                CodigoX2 = CodigoX.InnerText
                ' Groups the 8 characters as 4.2.2, so "12345678" becomes "1234.56.78".
                CodigoX2 = Mid(CodigoX2, 1, 4) & "." & Mid(CodigoX2, 5, 2) & "." & Mid(CodigoX2, 7, 2)
                ' Single quotes in the description are stored as ´.
                DescricaoX = DescricaoX1.InnerText.Replace("'", "´")
                ' A failing insert is ignored, so one rejected entry does not stop the remaining
                ' ones.
                Try
                    Dim sInsertNcm As New MySqlCommand("INSERT INTO produtos_ncm (Codigo, Descricao) VALUES (@Codigo, @Descricao)", ADOCom)
                    sInsertNcm.Parameters.AddWithValue("@Codigo", CodigoX2)
                    sInsertNcm.Parameters.AddWithValue("@Descricao", DescricaoX)
                    sInsertNcm.ExecuteNonQuery()
                Catch ex As Exception
                End Try
            End If
        Next
    End Sub

    Private Sub PN_BotaoFlat8_Click(sender As System.Object, e As System.EventArgs) Handles PN_BotaoFlat8.Click
        tab1.SelectedIndex = 5
    End Sub

    ''' <summary>
    ''' Rewrites NCM_SH on every product that has one, using the result of PNFormataNCM, with one
    ''' UPDATE per product. Products with an empty NCM are skipped and a failing update is ignored.
    ''' cboUnidOrigem is emptied and not refilled here.
    ''' </summary>
    Private Sub PN_BotaoFlat9_Click(sender As System.Object, e As System.EventArgs) Handles PN_BotaoFlat9.Click
        Dim sSQL0 As String = "Select * from produtos"
        Dim MyADO0 As MySqlDataAdapter = New MySqlDataAdapter(sSQL0, ADOCom)
        Dim MyDAT0 As DataTable = New DataTable
        MyADO0.Fill(MyDAT0)
        cboUnidOrigem.Items.Clear()
        Dim stringSQL As String
        For k = 0 To MyDAT0.Rows.Count - 1
            If MyDAT0.Rows(k)("NCM_SH").ToString <> "" Then
                LblStatus.Text = "Processando ... " & MyDAT0.Rows(k)("Id").ToString
                Application.DoEvents()
                stringSQL = PNFormataNCM(MyDAT0.Rows(k)("NCM_SH").ToString)
                Try
                    Dim sUpdateNcm As New MySqlCommand("update produtos set ncm_sh = @Ncm where id = @Id", ADOCom)
                    sUpdateNcm.Parameters.AddWithValue("@Ncm", stringSQL)
                    sUpdateNcm.Parameters.AddWithValue("@Id", MyDAT0.Rows(k)("id").ToString)
                    sUpdateNcm.ExecuteNonQuery()
                Catch ex As Exception
                End Try

            End If
        Next
        LblStatus.Text = "OK"
    End Sub

End Class
