' Saves a customer record from this form into the MySQL clientes table. It also fills address
' fields from a postal-code web service. A save starts at the save button, which checks the user's
' access level and then calls Grava_Registro. Grava_Registro validates the fields, loads the
' matching row by code through a data adapter and command builder, and then inserts or updates it.
' After writing, it calls Grava_Relacionamento and, when varClienteID is set, Confere_Codificacao,
' which rewrites client codes from their ids.
Imports System.Xml
Imports MySql.Data.MySqlClient

Partial Public Class f_Clientes_Cad
    Inherits System.Windows.Forms.Form

#Region "--- Campos com Foco ---"
    ''' <summary>
    ''' When a connection exists and the CEP has digits, the SOAP request is sent. On success, each
    ''' address field is overwritten with the first node of that name in the reply. On failure, the
    ''' fields are left as they were.
    ''' </summary>
    Private Sub txtCEP_LostFocus(sender As Object, e As EventArgs) Handles txtCEP.LostFocus
        If (IsWebConnected() And Somente_Numero(txtCEP.Text) <> "") Then
            Dim objWS As New cpn_ConsomeWS
            objWS.URLWSDL = "http://ws3.servicos-cep.example/wspnacbr.asmx?WSDL"
            ' The request carries the Somente_Numero form of the typed CEP, not the raw text.
            objWS.XMLe = "<ConsultaCEPxml xmlns='http://tempuri.org/'>" &
                         "<varCEP>" & Somente_Numero(txtCEP.Text) & "</varCEP>" &
                         "</ConsultaCEPxml>"
            If objWS.ExecutaWSe Then
                Dim varXML As XmlDocument = objWS.SoapRetXML
                Me.txtEndereco.Text = XML_SelectNode(varXML, "Logradouro", 1).InnerText
                Me.txtBairro.Text = XML_SelectNode(varXML, "Bairro", 1).InnerText
                Me.cboMunicipio.Text = XML_SelectNode(varXML, "Municipio", 1).InnerText
                Me.cboUF.Text = XML_SelectNode(varXML, "UF", 1).InnerText
            End If
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Access level 2 is checked for a new record and 3 when LblID holds an id. In modal use the
    ''' form hides even when the save did not complete.
    ''' </summary>
    Private Sub cmdGravar_Click(sender As Object, e As EventArgs) Handles cmdGravar.Click
        ' A code field reading "ERRO" blocks saving before any access check.
        If txtCodigo.Text = "ERRO" Then Exit Sub
        Dim varFX As Integer = 2
        If LblID.Text <> "" Then varFX = 3
        If Usuario_Acesso("CadastroClientes", varFX, varSNO.S, "") = False Then Exit Sub
        If Grava_Registro() Then Limpa_Tela()
        If LblModal.Visible Then Me.Hide()
    End Sub
    ''' <summary>
    ''' Returns True only after the row and its relations are written. Each validation exit leaves
    ''' the default False, so the caller does not clear the screen. varSvrBridge selects the bridge
    ''' key lookup and closes the bridge connection afterwards.
    ''' </summary>
    Private Function Grava_Registro(Optional varSvrBridge As Boolean = False) As Boolean
        Dim varOK As String = ""
        If txtCodigo.Text = "" Then
            MsgBox("É necessário digitar um código para o cliente.", vbInformation, "Aviso")
            Me.cmdNew.Select() : Exit Function : End If
        If txtNome.Text = "" Then
            MsgBox("É necessário digitar o nome do cliente.", vbInformation, "Aviso")
            Me.txtNome.Select() : Exit Function : End If
        ' The document is checked only when it has digits: as a CPF for a natural person,
        ' otherwise as a CNPJ.
        If Somente_Numero(Me.txtCPF.Text) <> "" Then
            If Me.optFisico.Checked = True Then
                If Confere_CPF(Me.txtCPF.Text) = False Then
                    MsgBox("Erro no CPF do cliente/fornecedor.", vbInformation, "Aviso") : Exit Function : End If
            Else
                If Confere_CNPJ(Me.txtCPF.Text) = False Then
                    MsgBox("Erro no CNPJ do cliente/fornecedor.", vbInformation, "Aviso") : Exit Function : End If
            End If
        End If
        ' With the VendaExigeCliente setting at "1", at least one phone row must have a number or
        ' a type. A row counts when the two texts joined are not empty.
        If BancoDados.Config_VeltaTia("VendaExigeCliente", "0", False, False, "*", "") = "1" Then
            '--- Limpa telefones vazios...                            ---
            Dim varStrTel As String = ""
            For i As Integer = 0 To Me.grdTelefone.Rows.Count - 1
                If Me.grdTelefone.Rows(i).Cells("Telefone").FormattedValue & Me.grdTelefone.Rows(i).Cells("Tipo").FormattedValue <> "" Then
                    varStrTel += Me.grdTelefone.Rows(i).Cells("Telefone").FormattedValue & "·" & Me.grdTelefone.Rows(i).Cells("Tipo").FormattedValue & "··"
                End If
            Next
            If varStrTel = "" Then
                MsgBox("Campo de preencimento obrigatório : " & vbNewLine & " - Telefone", vbInformation, "Aviso")
                Me.grdTelefone.Select() : Exit Function : End If
        End If
        If Me.cboMunicipio.Text = "" Then MsgBox("O município do destinatário deve ser informado.", vbInformation, "Aviso") : Exit Function
        ' DoEvents lets the status label repaint before the blocking database work.
        If varClienteID Then
            Me.LblStatus.Text = "Gravando..." : System.Windows.Forms.Application.DoEvents()
        End If
        ' The row is looked up by the Codigo column using LblID's text. When the code field reads
        ' "Novo", the key becomes "Novo-" plus Randomize's result. An empty result set leads to an
        ' insert.
        Dim varSQL As String = "Select * from clientes Where Codigo = @Codigo;"
        Dim varCodigo As String = Me.LblID.Text
        If txtCodigo.Text = "Novo" Then varCodigo = "Novo-" & Randomize(1, 99999)
        Dim SQLCom As New MySqlDataAdapter(varSQL, ADOCom)
        SQLCom.SelectCommand.Parameters.AddWithValue("@Codigo", varCodigo)
        Dim myTable As New DataTable
        ' The builder derives the INSERT and UPDATE statements from the SELECT * schema used by
        ' Update below.
        Dim mybuilder As New MySqlCommandBuilder(SQLCom)
        SQLCom.Fill(myTable)
        Dim varInsert As Boolean = False
        Dim rndX As New Random
        ' The key joins yyMMdd, HHmmss, the unpadded millisecond and a random 0 to 998. Its length
        ' varies: millisecond 7 adds one digit, 123 adds three.
        Dim id_Chave As String = Format(Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Now.Millisecond & rndX.Next(0, 999)
        Dim NovoRegistro As DataRow
        ' Cabin_Usu, Id_Chave and the typed code are set only on insert, so an edit keeps the
        ' creating user and key.
        If myTable.Rows.Count > 0 Then
            ' An existing row is edited in place, so Update later sends an UPDATE for it.
            NovoRegistro = myTable.Rows(0)
        Else
            NovoRegistro = myTable.NewRow()
            myTable.Rows.Add(NovoRegistro)
            NovoRegistro("Cabin_Usu") = f_Principal.lblUsuarioCod.Text & " - " & f_Principal.lblUsuarioNome.Text
            NovoRegistro("Id_Chave") = id_Chave : varInsert = True
            NovoRegistro("Codigo") = txtCodigo.Text
        End If
        If Me.optFisico.Checked Then
            NovoRegistro("Tipo_FJ") = "F"
        Else : NovoRegistro("Tipo_FJ") = "J" : End If
        ' The code is taken at save time only while the field is yellow. It is padded to six
        ' digits, so "42" becomes "000042", and the "* 1" step needs a numeric result. When the
        ' field is not yellow, an edit keeps the stored code.
        If txtCodigo.BackColor = Color.LightGoldenrodYellow Then txtCodigo.Text = Proximo_Codigo("clientes", "codigo", "", False) : txtCodigo.Text = Format(txtCodigo.Text * 1, "000000") : NovoRegistro("Codigo") = txtCodigo.Text
        If chkAtivo.Checked Then NovoRegistro("Ativo") = 1 Else NovoRegistro("Ativo") = 0
        NovoRegistro("TipoCF") = lblTipoCF.Text
        NovoRegistro("Nome") = Me.txtNome.Text
        ' Only the first character of the chosen sex is stored.
        NovoRegistro("Sexo") = LeftPN(Me.cboSexo.Text, 1)
        ' Dates are stored as yyyy-MM-dd text only when they parse. Otherwise the column is not
        ' touched, so an edit keeps its old value.
        If IsDate(txtDataNascimento.Text) Then NovoRegistro("DataNascimento") = Format(CDate(txtDataNascimento.Text), "yyyy-MM-dd")
        NovoRegistro("NomeFantasia") = Me.txtNomeFantasia.Text
        NovoRegistro("CEP") = txtCEP.Text
        NovoRegistro("Endereco") = txtEndereco.Text
        NovoRegistro("Numero") = txtNumero.Text
        NovoRegistro("Bairro") = txtBairro.Text
        NovoRegistro("Complemento") = txtComplemento.Text
        NovoRegistro("UF") = cboUF.Text
        NovoRegistro("Municipio") = cboMunicipio.Text
        ' If the municipality code cannot be read, the save stops and nothing is written.
        Try : NovoRegistro("CodigoMunicipio") = cCombobox.GetValue(cboMunicipio)
        Catch ex As Exception
            MsgBox("O código do município não foi encontrado.", vbInformation, "Aviso")
            Me.LblStatus.Text = "." : Me.cboMunicipio.Select() : Exit Function
        End Try
        NovoRegistro("CEP2") = txtCEP2.Text
        NovoRegistro("Endereco2") = txtEndereco2.Text
        NovoRegistro("Numero2") = txtNumero2.Text
        NovoRegistro("Bairro2") = txtBairro2.Text
        NovoRegistro("Complemento2") = txtComplemento2.Text
        NovoRegistro("UF2") = cboUF2.Text
        NovoRegistro("Municipio2") = cboMunicipio2.Text
        NovoRegistro("CEP3") = txtCEP3.Text
        NovoRegistro("Endereco3") = txtEndereco3.Text
        NovoRegistro("Numero3") = txtNumero3.Text
        NovoRegistro("Bairro3") = txtBairro3.Text
        NovoRegistro("Complemento3") = txtComplemento3.Text
        NovoRegistro("UF3") = cboUF3.Text
        NovoRegistro("Municipio3") = cboMunicipio3.Text
        NovoRegistro("CPF") = Me.txtCPF.Text
        NovoRegistro("CarteiraIdentidade") = txtIdentidade.Text
        NovoRegistro("InscricaoEstadual") = txtInscEstadual.Text
        ' CheckState converts to 0 for unchecked, 1 for checked and 2 for indeterminate.
        NovoRegistro("SubstitutoTributario") = CInt(chkSubstitutoTrib.CheckState)
        NovoRegistro("ContribuinteICMS") = CInt(chkContribuinteICMS.CheckState)
        ' Grupo is cleared on every save and refilled from txtGrupoInterno only when lblGrupo
        ' shows text.
        NovoRegistro("Grupo") = "" : If lblGrupo.Text <> "" Then NovoRegistro("Grupo") = Me.txtGrupoInterno.Text
        ' The foreign-document fields are kept only when the second document tab is selected.
        ' Saving from the other tab erases them.
        If Me.tabDoc.SelectedIndex = 1 Then
            NovoRegistro("PaisOrigem") = Me.cboPais.Text
            NovoRegistro("TipoDocOutros") = Me.txtTipoDoc.Text
            NovoRegistro("DocumentoOutros") = Me.txtDocEstrangeiro.Text
        Else
            NovoRegistro("PaisOrigem") = ""
            NovoRegistro("TipoDocOutros") = ""
            NovoRegistro("DocumentoOutros") = ""
        End If
        If chkPrecoCusto.Checked Then NovoRegistro("TabelaEspecial") = "PCusto" Else NovoRegistro("TabelaEspecial") = ""
        NovoRegistro("Observacao") = txtObservacao.Text
        NovoRegistro("E_mail") = Me.txtEmail.Text
        '--- Limpa telefones vazios...                            ---
        Dim varStr As String = ""
        ' Each non-empty row adds "number·type··", for example "123·Cel··456·Res··". Only these
        ' main phones go through Formata_Telefone.
        For i As Integer = 0 To Me.grdTelefone.Rows.Count - 1
            If Me.grdTelefone.Rows(i).Cells("Telefone").FormattedValue & Me.grdTelefone.Rows(i).Cells("Tipo").FormattedValue <> "" Then
                varStr += Formata_Telefone(Me.grdTelefone.Rows(i).Cells("Telefone").FormattedValue) & "·" & Me.grdTelefone.Rows(i).Cells("Tipo").FormattedValue & "··"
            End If
        Next
        NovoRegistro("Telefone") = varStr
        NovoRegistro("Profissao") = txtProfissao.Text
        If IsDate(txtDataAdmissao.Text) Then NovoRegistro("DataAdmissao") = Format(CDate(txtDataAdmissao.Text), "yyyy-MM-dd")
        ' Both incomes are reset to null first. Non-numeric text therefore clears any stored
        ' value.
        NovoRegistro("Renda") = DBNull.Value : NovoRegistro("OutraRenda") = DBNull.Value
        If IsNumeric(txtRendaP.Text) Then NovoRegistro("Renda") = txtRendaP.Text
        If IsNumeric(txtRendaO.Text) Then NovoRegistro("OutraRenda") = txtRendaO.Text
        NovoRegistro("OrigemOutraRenda") = txtOrigemOutraRenda.Text
        NovoRegistro("LimiteCredito") = DBNull.Value
        ' Only a numeric limit above zero is stored, so 0 or a negative value becomes null.
        If IsNumeric(txtLimite.Text) Then If txtLimite.Text * 1 > 0 Then NovoRegistro("LimiteCredito") = txtLimite.Text
        ' A checked box is -1 in VB, and times -1 it gives 1; unchecked gives 0.
        NovoRegistro("BloquearCredito") = chkBloquearCredito.Checked * -1
        NovoRegistro("LocalTrabalho") = txtLocalTrabalho.Text
        NovoRegistro("CEPLT") = txtTCEP.Text
        NovoRegistro("EnderecoLT") = txtTEndereco.Text
        NovoRegistro("NumeroLT") = txtTNumero.Text
        NovoRegistro("ComplementoLT") = txtTComplemento.Text
        NovoRegistro("BairroLT") = txtTBairro.Text
        NovoRegistro("UFLT") = cboTUF.Text
        NovoRegistro("MunicipioLT") = cboTMunicpio.Text
        '--- Limpa telefones vazios...                            ---
        varStr = ""
        ' Work phones use the same "number·type··" layout but skip Formata_Telefone.
        For i As Integer = 0 To Me.grdTelefoneLT.Rows.Count - 1
            If Me.grdTelefoneLT.Rows(i).Cells("TelefoneLT").FormattedValue & Me.grdTelefoneLT.Rows(i).Cells("TipoLT").FormattedValue <> "" Then
                varStr += Me.grdTelefoneLT.Rows(i).Cells("TelefoneLT").FormattedValue & "·" & Me.grdTelefoneLT.Rows(i).Cells("TipoLT").FormattedValue & "··"
            End If
        Next
        NovoRegistro("TelefoneProfissional") = varStr
        ' Each single-line If governs every statement after Then. Entry time is stamped only when
        ' the box is checked while lblSPC is hidden, and exit time only when it is unchecked while
        ' lblSPC shows. Repeated saves in the same state therefore keep the timestamps.
        If chkSPC.Checked Then
            NovoRegistro("EstaSPC") = "1"
            If lblSPC.Visible = False Then NovoRegistro("SPCEntrada") = Now : NovoRegistro("SPCSaida") = DBNull.Value
        Else
            NovoRegistro("EstaSPC") = "0"
            If lblSPC.Visible = True Then NovoRegistro("SPCEntrada") = DBNull.Value : NovoRegistro("SPCSaida") = Now
        End If
        ' The update command is generated before Update, which sends an INSERT for the added row
        ' or an UPDATE for the modified one.
        mybuilder.GetUpdateCommand()
        SQLCom.Update(myTable)
        ' Only a new row has its generated key passed to the key lookup, using the bridge variant
        ' when varSvrBridge is set.
        If varInsert Then
            If varSvrBridge Then
                varOK = BD_Id_ChaveSvrBridge("Clientes", id_Chave)
            Else : varOK = BD_Id_Chave("Clientes", id_Chave) : End If
        End If
        If varSvrBridge Then BancoDados.ADOComBridge.Close()
        ' Relations are written after the client row for both inserts and edits.
        Grava_Relacionamento()
        If varClienteID Then Confere_Codificacao()
        Me.LblStatus.Text = "."
        Grava_Registro = True
    End Function
    ''' <summary>
    ''' Returns at once when every client's id equals its Codigo; MySQL compares them numerically,
    ''' so "000042" equals 42. Otherwise it sets Codigo to the six-digit padded id for the 100
    ''' highest codes, then for the 100 highest ids. For id 42, CONCAT gives "0000042" and
    ''' right(…,6) gives "000042".
    ''' </summary>
    Private Sub Confere_Codificacao()
        Dim varBD As New cBancoDados : Dim varSQL As String = ""
        varSQL = "SELECT * FROM clientes WHERE id <> Codigo"
        Dim vartb As DataTable = varBD.FillTable(varSQL)
        If vartb.Rows.Count = 0 Then Exit Sub
        varSQL = "Select * from Clientes Order by Codigo Desc limit 100" : Dim VarTb2 As DataTable = varBD.FillTable(varSQL)
        For j As Integer = 0 To VarTb2.Rows.Count - 1
            ' One non-numeric code among the 100 stops the whole pass before any row is changed.
            If IsNumeric(VarTb2.Rows(j).Item("Codigo")) = False Then MsgBox("Erro em codificação de clientes.", vbInformation, "Aviso") : Exit Sub
        Next
        For i As Integer = 0 To VarTb2.Rows.Count - 1
            ' The label counts down the rows left, and DoEvents keeps it repainting during the
            ' loop.
            Me.LblStatus.Text = "Gravando cliente..." & VarTb2.Rows.Count - i : System.Windows.Forms.Application.DoEvents()
            varSQL = "update Clientes set Codigo = right(CONCAT('00000',id),6) Where Id = " & VarTb2.Rows(i).Item("ID")
            varBD.Comando_SQL(varSQL, False)
        Next
        ' The second pass by id reaches recent rows whose codes sorted them outside the first 100.
        varSQL = "Select * from Clientes Order by Id Desc limit 100" : VarTb2 = varBD.FillTable(varSQL)
        For i As Integer = 0 To VarTb2.Rows.Count - 1
            Me.LblStatus.Text = "Atualizando cliente..." & VarTb2.Rows.Count - i : System.Windows.Forms.Application.DoEvents()
            varSQL = "update Clientes set Codigo = right(CONCAT('00000',id),6) Where Id = " & VarTb2.Rows(i).Item("ID")
            varBD.Comando_SQL(varSQL, False)
        Next
    End Sub
End Class
