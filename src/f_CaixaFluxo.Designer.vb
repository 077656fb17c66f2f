<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_CaixaFluxo
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulários para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.barTitulo = New System.Windows.Forms.Panel()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.imgIcon = New System.Windows.Forms.Button()
        Me.cmdSair = New ZenteVio.PN_BotaoFlat()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdDataIni = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdDataFim = New System.Windows.Forms.DateTimePicker()
        Me.cmdProcurar = New ZenteVio.PN_BotaoFlat()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LblTotReceber = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LblTotPagar = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LblSaldo = New System.Windows.Forms.Label()
        Me.grdFluxo = New System.Windows.Forms.DataGridView()
        Me.fData = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.fReceber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.fPagar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.fSaldoDia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.fSaldoAcum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.barTitulo.SuspendLayout()
        CType(Me.grdFluxo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'barTitulo
        '
        Me.barTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barTitulo.Controls.Add(Me.cmdSair)
        Me.barTitulo.Controls.Add(Me.imgIcon)
        Me.barTitulo.Controls.Add(Me.lblTitulo)
        Me.barTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.barTitulo.Location = New System.Drawing.Point(0, 0)
        Me.barTitulo.Name = "barTitulo"
        Me.barTitulo.Size = New System.Drawing.Size(900, 59)
        Me.barTitulo.TabIndex = 102
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.Color.White
        Me.lblTitulo.Location = New System.Drawing.Point(67, 10)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(300, 37)
        Me.lblTitulo.TabIndex = 3
        Me.lblTitulo.Text = "Fluxo de Caixa"
        '
        'imgIcon
        '
        Me.imgIcon.BackColor = System.Drawing.Color.Transparent
        Me.imgIcon.FlatAppearance.BorderSize = 0
        Me.imgIcon.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.imgIcon.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.imgIcon.Image = My.Resources.Resources.Caixa
        Me.imgIcon.Location = New System.Drawing.Point(9, 5)
        Me.imgIcon.Name = "imgIcon"
        Me.imgIcon.Size = New System.Drawing.Size(54, 47)
        Me.imgIcon.TabIndex = 11
        Me.imgIcon.UseVisualStyleBackColor = False
        '
        'cmdSair
        '
        Me.cmdSair.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSair.BackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatAppearance.BorderSize = 0
        Me.cmdSair.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSair.Image = My.Resources.Resources.Fechar
        Me.cmdSair.Location = New System.Drawing.Point(848, 7)
        Me.cmdSair.Name = "cmdSair"
        Me.cmdSair.PN_ImageOff = My.Resources.Resources.Fechar
        Me.cmdSair.PN_ImageOn = My.Resources.Resources.Fechar_Verm
        Me.cmdSair.Size = New System.Drawing.Size(42, 42)
        Me.cmdSair.TabIndex = 169
        Me.cmdSair.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(35, 75)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Vencimento de"
        '
        'cmdDataIni
        '
        Me.cmdDataIni.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.cmdDataIni.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.cmdDataIni.Location = New System.Drawing.Point(38, 92)
        Me.cmdDataIni.Name = "cmdDataIni"
        Me.cmdDataIni.ShowCheckBox = False
        Me.cmdDataIni.Size = New System.Drawing.Size(130, 27)
        Me.cmdDataIni.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(182, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "até"
        '
        'cmdDataFim
        '
        Me.cmdDataFim.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.cmdDataFim.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.cmdDataFim.Location = New System.Drawing.Point(185, 92)
        Me.cmdDataFim.Name = "cmdDataFim"
        Me.cmdDataFim.ShowCheckBox = False
        Me.cmdDataFim.Size = New System.Drawing.Size(130, 27)
        Me.cmdDataFim.TabIndex = 2
        '
        'cmdProcurar
        '
        Me.cmdProcurar.BackColor = System.Drawing.Color.Transparent
        Me.cmdProcurar.FlatAppearance.BorderSize = 0
        Me.cmdProcurar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdProcurar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdProcurar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdProcurar.Image = My.Resources.Resources.procura
        Me.cmdProcurar.Location = New System.Drawing.Point(330, 85)
        Me.cmdProcurar.Name = "cmdProcurar"
        Me.cmdProcurar.PN_ImageOff = My.Resources.Resources.procura
        Me.cmdProcurar.PN_ImageOn = My.Resources.Resources.procura_P
        Me.cmdProcurar.Size = New System.Drawing.Size(40, 40)
        Me.cmdProcurar.TabIndex = 153
        Me.cmdProcurar.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(397, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "A receber"
        '
        'LblTotReceber
        '
        Me.LblTotReceber.AutoSize = False
        Me.LblTotReceber.Size = New System.Drawing.Size(150, 21)
        Me.LblTotReceber.BackColor = System.Drawing.Color.Transparent
        Me.LblTotReceber.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.LblTotReceber.ForeColor = System.Drawing.Color.White
        Me.LblTotReceber.Location = New System.Drawing.Point(400, 95)
        Me.LblTotReceber.Name = "LblTotReceber"
        Me.LblTotReceber.Text = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(557, 75)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "A pagar"
        '
        'LblTotPagar
        '
        Me.LblTotPagar.AutoSize = False
        Me.LblTotPagar.Size = New System.Drawing.Size(150, 21)
        Me.LblTotPagar.BackColor = System.Drawing.Color.Transparent
        Me.LblTotPagar.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.LblTotPagar.ForeColor = System.Drawing.Color.White
        Me.LblTotPagar.Location = New System.Drawing.Point(560, 95)
        Me.LblTotPagar.Name = "LblTotPagar"
        Me.LblTotPagar.Text = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(717, 75)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Saldo"
        '
        'LblSaldo
        '
        Me.LblSaldo.AutoSize = False
        Me.LblSaldo.Size = New System.Drawing.Size(150, 21)
        Me.LblSaldo.BackColor = System.Drawing.Color.Transparent
        Me.LblSaldo.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.LblSaldo.ForeColor = System.Drawing.Color.White
        Me.LblSaldo.Location = New System.Drawing.Point(720, 95)
        Me.LblSaldo.Name = "LblSaldo"
        Me.LblSaldo.Text = ""
        '
        'grdFluxo
        '
        Me.grdFluxo.AllowUserToAddRows = False
        Me.grdFluxo.AllowUserToDeleteRows = False
        Me.grdFluxo.AutoGenerateColumns = False
        Me.grdFluxo.BackgroundColor = System.Drawing.Color.White
        Me.grdFluxo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdFluxo.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.fData, Me.fReceber, Me.fPagar, Me.fSaldoDia, Me.fSaldoAcum})
        Me.grdFluxo.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.grdFluxo.Location = New System.Drawing.Point(38, 135)
        Me.grdFluxo.Name = "grdFluxo"
        Me.grdFluxo.ReadOnly = True
        Me.grdFluxo.RowHeadersVisible = False
        Me.grdFluxo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdFluxo.Size = New System.Drawing.Size(824, 400)
        Me.grdFluxo.TabIndex = 4
        Me.grdFluxo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        '
        'fData
        '
        Me.fData.HeaderText = "Data"
        Me.fData.Name = "fData"
        Me.fData.Width = 110
        Me.fData.DefaultCellStyle.Format = "dd/MM/yyyy"
        '
        'fReceber
        '
        Me.fReceber.HeaderText = "A receber"
        Me.fReceber.Name = "fReceber"
        Me.fReceber.Width = 160
        Me.fReceber.DefaultCellStyle.Format = "N2"
        Me.fReceber.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        '
        'fPagar
        '
        Me.fPagar.HeaderText = "A pagar"
        Me.fPagar.Name = "fPagar"
        Me.fPagar.Width = 160
        Me.fPagar.DefaultCellStyle.Format = "N2"
        Me.fPagar.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        '
        'fSaldoDia
        '
        Me.fSaldoDia.HeaderText = "Saldo do dia"
        Me.fSaldoDia.Name = "fSaldoDia"
        Me.fSaldoDia.Width = 160
        Me.fSaldoDia.DefaultCellStyle.Format = "N2"
        Me.fSaldoDia.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        '
        'fSaldoAcum
        '
        Me.fSaldoAcum.HeaderText = "Saldo acumulado"
        Me.fSaldoAcum.Name = "fSaldoAcum"
        Me.fSaldoAcum.Width = 160
        Me.fSaldoAcum.DefaultCellStyle.Format = "N2"
        Me.fSaldoAcum.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.fSaldoAcum.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        '
        'f_CaixaFluxo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(900, 560)
        Me.Controls.Add(Me.grdFluxo)
        Me.Controls.Add(Me.LblSaldo)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.LblTotPagar)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.LblTotReceber)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmdProcurar)
        Me.Controls.Add(Me.cmdDataFim)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmdDataIni)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.barTitulo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "f_CaixaFluxo"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fluxo de Caixa"
        Me.barTitulo.ResumeLayout(False)
        Me.barTitulo.PerformLayout()
        CType(Me.grdFluxo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents barTitulo As System.Windows.Forms.Panel
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents imgIcon As System.Windows.Forms.Button
    Friend WithEvents cmdSair As PN_BotaoFlat
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdDataIni As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdDataFim As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmdProcurar As PN_BotaoFlat
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LblTotReceber As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LblTotPagar As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LblSaldo As System.Windows.Forms.Label
    Friend WithEvents grdFluxo As System.Windows.Forms.DataGridView
    Friend WithEvents fData As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fReceber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fPagar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fSaldoDia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fSaldoAcum As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
