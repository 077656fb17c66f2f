<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_Terminal
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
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

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_Terminal))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.barTitulo = New System.Windows.Forms.Panel()
        Me.cmdSair = New ZenteVio.PN_BotaoFlat()
        Me.barRodape = New System.Windows.Forms.StatusStrip()
        Me.LblIP = New System.Windows.Forms.Label()
        Me.LblNomeComputador = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LblTerminal = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LblChave = New System.Windows.Forms.Label()
        Me.fraId = New System.Windows.Forms.GroupBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.LblWindowsCry = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.LblWindowsNS = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LblHDTotal = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.LblIdHD = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.LblIdPlacaMae = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LblIdComputador = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.LblTipoLib = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.LblObservacaoLib = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LblNomeRede = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.LblCheckOut = New System.Windows.Forms.Label()
        Me.LblASCII = New System.Windows.Forms.Label()
        Me.LblId = New System.Windows.Forms.Label()
        Me.cmdLimpar = New System.Windows.Forms.RadioButton()
        Me.barTitulo.SuspendLayout()
        Me.fraId.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(15, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(391, 62)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Meu computador"
        '
        'barTitulo
        '
        Me.barTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barTitulo.Controls.Add(Me.cmdSair)
        Me.barTitulo.Controls.Add(Me.Label1)
        Me.barTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.barTitulo.Location = New System.Drawing.Point(0, 0)
        Me.barTitulo.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.barTitulo.Name = "barTitulo"
        Me.barTitulo.Size = New System.Drawing.Size(1181, 73)
        Me.barTitulo.TabIndex = 102
        '
        'cmdSair
        '
        Me.cmdSair.BackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatAppearance.BorderSize = 0
        Me.cmdSair.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSair.Image = CType(resources.GetObject("cmdSair.Image"), System.Drawing.Image)
        Me.cmdSair.Location = New System.Drawing.Point(1112, 9)
        Me.cmdSair.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdSair.Name = "cmdSair"
        Me.cmdSair.PN_ImageOff = My.Resources.Resources.Fechar
        Me.cmdSair.PN_ImageOn = My.Resources.Resources.Fechar_Verm
        Me.cmdSair.Size = New System.Drawing.Size(56, 52)
        Me.cmdSair.TabIndex = 169
        Me.cmdSair.UseVisualStyleBackColor = False
        '
        'barRodape
        '
        Me.barRodape.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.barRodape.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.barRodape.Location = New System.Drawing.Point(0, 602)
        Me.barRodape.Name = "barRodape"
        Me.barRodape.Padding = New System.Windows.Forms.Padding(1, 0, 19, 0)
        Me.barRodape.Size = New System.Drawing.Size(1181, 22)
        Me.barRodape.TabIndex = 103
        Me.barRodape.Text = "StatusStrip1"
        '
        'LblIP
        '
        Me.LblIP.AutoSize = True
        Me.LblIP.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblIP.ForeColor = System.Drawing.Color.White
        Me.LblIP.Location = New System.Drawing.Point(936, 197)
        Me.LblIP.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblIP.Name = "LblIP"
        Me.LblIP.Size = New System.Drawing.Size(68, 28)
        Me.LblIP.TabIndex = 104
        Me.LblIP.Text = "0.0.0.0"
        '
        'LblNomeComputador
        '
        Me.LblNomeComputador.AutoSize = True
        Me.LblNomeComputador.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblNomeComputador.ForeColor = System.Drawing.Color.White
        Me.LblNomeComputador.Location = New System.Drawing.Point(936, 239)
        Me.LblNomeComputador.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblNomeComputador.Name = "LblNomeComputador"
        Me.LblNomeComputador.Size = New System.Drawing.Size(36, 28)
        Me.LblNomeComputador.TabIndex = 105
        Me.LblNomeComputador.Text = "---"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(692, 239)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(226, 28)
        Me.Label2.TabIndex = 107
        Me.Label2.Text = "Nome do Computador : "
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(807, 197)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(114, 28)
        Me.Label3.TabIndex = 106
        Me.Label3.Text = "Número IP :"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(48, 129)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(205, 28)
        Me.Label6.TabIndex = 111
        Me.Label6.Text = "Número do Terminal : "
        '
        'LblTerminal
        '
        Me.LblTerminal.AutoSize = True
        Me.LblTerminal.Font = New System.Drawing.Font("Segoe UI", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTerminal.ForeColor = System.Drawing.Color.White
        Me.LblTerminal.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.LblTerminal.Location = New System.Drawing.Point(277, 113)
        Me.LblTerminal.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblTerminal.Name = "LblTerminal"
        Me.LblTerminal.Size = New System.Drawing.Size(74, 46)
        Me.LblTerminal.TabIndex = 110
        Me.LblTerminal.Text = "000"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(12, 555)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(222, 28)
        Me.Label8.TabIndex = 113
        Me.Label8.Text = "Chave de Identificação : "
        '
        'LblChave
        '
        Me.LblChave.AutoSize = True
        Me.LblChave.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblChave.ForeColor = System.Drawing.Color.White
        Me.LblChave.Location = New System.Drawing.Point(249, 555)
        Me.LblChave.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblChave.Name = "LblChave"
        Me.LblChave.Size = New System.Drawing.Size(36, 28)
        Me.LblChave.TabIndex = 112
        Me.LblChave.Text = "---"
        '
        'fraId
        '
        Me.fraId.Controls.Add(Me.Label17)
        Me.fraId.Controls.Add(Me.LblWindowsCry)
        Me.fraId.Controls.Add(Me.Label12)
        Me.fraId.Controls.Add(Me.LblWindowsNS)
        Me.fraId.Controls.Add(Me.Label5)
        Me.fraId.Controls.Add(Me.LblHDTotal)
        Me.fraId.Controls.Add(Me.Label11)
        Me.fraId.Controls.Add(Me.LblIdHD)
        Me.fraId.Controls.Add(Me.Label9)
        Me.fraId.Controls.Add(Me.LblIdPlacaMae)
        Me.fraId.Controls.Add(Me.Label4)
        Me.fraId.Controls.Add(Me.LblIdComputador)
        Me.fraId.Location = New System.Drawing.Point(53, 393)
        Me.fraId.Margin = New System.Windows.Forms.Padding(4)
        Me.fraId.Name = "fraId"
        Me.fraId.Padding = New System.Windows.Forms.Padding(4)
        Me.fraId.Size = New System.Drawing.Size(1077, 146)
        Me.fraId.TabIndex = 124
        Me.fraId.TabStop = False
        Me.fraId.Visible = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(453, 102)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(74, 28)
        Me.Label17.TabIndex = 135
        Me.Label17.Text = "Id. 06 : "
        '
        'LblWindowsCry
        '
        Me.LblWindowsCry.AutoSize = True
        Me.LblWindowsCry.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblWindowsCry.ForeColor = System.Drawing.Color.White
        Me.LblWindowsCry.Location = New System.Drawing.Point(540, 102)
        Me.LblWindowsCry.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblWindowsCry.Name = "LblWindowsCry"
        Me.LblWindowsCry.Size = New System.Drawing.Size(36, 28)
        Me.LblWindowsCry.TabIndex = 134
        Me.LblWindowsCry.Text = "---"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(453, 62)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(74, 28)
        Me.Label12.TabIndex = 133
        Me.Label12.Text = "Id. 05 : "
        '
        'LblWindowsNS
        '
        Me.LblWindowsNS.AutoSize = True
        Me.LblWindowsNS.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblWindowsNS.ForeColor = System.Drawing.Color.White
        Me.LblWindowsNS.Location = New System.Drawing.Point(540, 62)
        Me.LblWindowsNS.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblWindowsNS.Name = "LblWindowsNS"
        Me.LblWindowsNS.Size = New System.Drawing.Size(36, 28)
        Me.LblWindowsNS.TabIndex = 132
        Me.LblWindowsNS.Text = "---"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(453, 22)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(74, 28)
        Me.Label5.TabIndex = 131
        Me.Label5.Text = "Id. 04 : "
        '
        'LblHDTotal
        '
        Me.LblHDTotal.AutoSize = True
        Me.LblHDTotal.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblHDTotal.ForeColor = System.Drawing.Color.White
        Me.LblHDTotal.Location = New System.Drawing.Point(540, 22)
        Me.LblHDTotal.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblHDTotal.Name = "LblHDTotal"
        Me.LblHDTotal.Size = New System.Drawing.Size(36, 28)
        Me.LblHDTotal.TabIndex = 130
        Me.LblHDTotal.Text = "---"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(37, 102)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(74, 28)
        Me.Label11.TabIndex = 129
        Me.Label11.Text = "Id. 03 : "
        '
        'LblIdHD
        '
        Me.LblIdHD.AutoSize = True
        Me.LblIdHD.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblIdHD.ForeColor = System.Drawing.Color.White
        Me.LblIdHD.Location = New System.Drawing.Point(124, 102)
        Me.LblIdHD.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblIdHD.Name = "LblIdHD"
        Me.LblIdHD.Size = New System.Drawing.Size(36, 28)
        Me.LblIdHD.TabIndex = 128
        Me.LblIdHD.Text = "---"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(37, 60)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(74, 28)
        Me.Label9.TabIndex = 127
        Me.Label9.Text = "Id. 02 : "
        '
        'LblIdPlacaMae
        '
        Me.LblIdPlacaMae.AutoSize = True
        Me.LblIdPlacaMae.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblIdPlacaMae.ForeColor = System.Drawing.Color.White
        Me.LblIdPlacaMae.Location = New System.Drawing.Point(124, 60)
        Me.LblIdPlacaMae.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblIdPlacaMae.Name = "LblIdPlacaMae"
        Me.LblIdPlacaMae.Size = New System.Drawing.Size(36, 28)
        Me.LblIdPlacaMae.TabIndex = 126
        Me.LblIdPlacaMae.Text = "---"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(37, 22)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(74, 28)
        Me.Label4.TabIndex = 125
        Me.Label4.Text = "Id. 01 : "
        '
        'LblIdComputador
        '
        Me.LblIdComputador.AutoSize = True
        Me.LblIdComputador.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblIdComputador.ForeColor = System.Drawing.Color.White
        Me.LblIdComputador.Location = New System.Drawing.Point(124, 22)
        Me.LblIdComputador.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblIdComputador.Name = "LblIdComputador"
        Me.LblIdComputador.Size = New System.Drawing.Size(36, 28)
        Me.LblIdComputador.TabIndex = 124
        Me.LblIdComputador.Text = "---"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(48, 197)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(149, 28)
        Me.Label10.TabIndex = 126
        Me.Label10.Text = "Tipo Liberação :"
        '
        'LblTipoLib
        '
        Me.LblTipoLib.AutoSize = True
        Me.LblTipoLib.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTipoLib.ForeColor = System.Drawing.Color.White
        Me.LblTipoLib.Location = New System.Drawing.Point(209, 197)
        Me.LblTipoLib.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblTipoLib.Name = "LblTipoLib"
        Me.LblTipoLib.Size = New System.Drawing.Size(125, 28)
        Me.LblTipoLib.TabIndex = 125
        Me.LblTipoLib.Text = "Não definida"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(48, 239)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(120, 28)
        Me.Label14.TabIndex = 128
        Me.Label14.Text = "Data Limite :"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(184, 239)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(116, 28)
        Me.Label15.TabIndex = 127
        Me.Label15.Text = "00/00/0000"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(48, 284)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(124, 28)
        Me.Label16.TabIndex = 130
        Me.Label16.Text = "Observação :"
        '
        'LblObservacaoLib
        '
        Me.LblObservacaoLib.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblObservacaoLib.ForeColor = System.Drawing.Color.White
        Me.LblObservacaoLib.Location = New System.Drawing.Point(75, 310)
        Me.LblObservacaoLib.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblObservacaoLib.Name = "LblObservacaoLib"
        Me.LblObservacaoLib.Size = New System.Drawing.Size(607, 68)
        Me.LblObservacaoLib.TabIndex = 129
        Me.LblObservacaoLib.Text = "---"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(763, 284)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(155, 28)
        Me.Label7.TabIndex = 132
        Me.Label7.Text = "Nome da Rede : "
        '
        'LblNomeRede
        '
        Me.LblNomeRede.AutoSize = True
        Me.LblNomeRede.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblNomeRede.ForeColor = System.Drawing.Color.White
        Me.LblNomeRede.Location = New System.Drawing.Point(936, 284)
        Me.LblNomeRede.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblNomeRede.Name = "LblNomeRede"
        Me.LblNomeRede.Size = New System.Drawing.Size(36, 28)
        Me.LblNomeRede.TabIndex = 131
        Me.LblNomeRede.Text = "---"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(804, 326)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(116, 28)
        Me.Label13.TabIndex = 134
        Me.Label13.Text = "Check Out : "
        '
        'LblCheckOut
        '
        Me.LblCheckOut.AutoSize = True
        Me.LblCheckOut.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCheckOut.ForeColor = System.Drawing.Color.White
        Me.LblCheckOut.Location = New System.Drawing.Point(936, 326)
        Me.LblCheckOut.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblCheckOut.Name = "LblCheckOut"
        Me.LblCheckOut.Size = New System.Drawing.Size(28, 28)
        Me.LblCheckOut.TabIndex = 133
        Me.LblCheckOut.Text = "--"
        '
        'LblASCII
        '
        Me.LblASCII.AutoSize = True
        Me.LblASCII.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblASCII.ForeColor = System.Drawing.Color.White
        Me.LblASCII.Location = New System.Drawing.Point(936, 352)
        Me.LblASCII.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblASCII.Name = "LblASCII"
        Me.LblASCII.Size = New System.Drawing.Size(36, 28)
        Me.LblASCII.TabIndex = 135
        Me.LblASCII.Text = "---"
        '
        'LblId
        '
        Me.LblId.AutoSize = True
        Me.LblId.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblId.ForeColor = System.Drawing.Color.White
        Me.LblId.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.LblId.Location = New System.Drawing.Point(397, 129)
        Me.LblId.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblId.Name = "LblId"
        Me.LblId.Size = New System.Drawing.Size(45, 28)
        Me.LblId.TabIndex = 137
        Me.LblId.Text = "000"
        '
        'cmdLimpar
        '
        Me.cmdLimpar.Appearance = System.Windows.Forms.Appearance.Button
        Me.cmdLimpar.BackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.cmdLimpar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdLimpar.Checked = True
        Me.cmdLimpar.FlatAppearance.BorderSize = 0
        Me.cmdLimpar.FlatAppearance.CheckedBackColor = System.Drawing.Color.CadetBlue
        Me.cmdLimpar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.CadetBlue
        Me.cmdLimpar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdLimpar.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLimpar.ForeColor = System.Drawing.Color.White
        Me.cmdLimpar.Location = New System.Drawing.Point(954, 113)
        Me.cmdLimpar.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmdLimpar.Name = "cmdLimpar"
        Me.cmdLimpar.Size = New System.Drawing.Size(141, 37)
        Me.cmdLimpar.TabIndex = 138
        Me.cmdLimpar.TabStop = True
        Me.cmdLimpar.Text = "Limpar"
        Me.cmdLimpar.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdLimpar.UseVisualStyleBackColor = False
        '
        'f_Terminal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1181, 624)
        Me.Controls.Add(Me.cmdLimpar)
        Me.Controls.Add(Me.LblId)
        Me.Controls.Add(Me.LblASCII)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.LblCheckOut)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.LblNomeRede)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.LblObservacaoLib)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.LblTipoLib)
        Me.Controls.Add(Me.fraId)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.LblChave)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.LblTerminal)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.LblNomeComputador)
        Me.Controls.Add(Me.LblIP)
        Me.Controls.Add(Me.barRodape)
        Me.Controls.Add(Me.barTitulo)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "f_Terminal"
        Me.ShowInTaskbar = False
        Me.Text = "Meu Computador"
        Me.barTitulo.ResumeLayout(False)
        Me.barTitulo.PerformLayout()
        Me.fraId.ResumeLayout(False)
        Me.fraId.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents barTitulo As Panel
    Friend WithEvents cmdSair As PN_BotaoFlat
    Friend WithEvents barRodape As StatusStrip
    Friend WithEvents LblIP As Label
    Friend WithEvents LblNomeComputador As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents LblTerminal As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents LblChave As Label
    Friend WithEvents fraId As GroupBox
    Friend WithEvents Label12 As Label
    Friend WithEvents LblWindowsNS As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents LblHDTotal As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents LblIdHD As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents LblIdPlacaMae As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents LblIdComputador As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents LblTipoLib As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents LblObservacaoLib As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents LblNomeRede As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents LblCheckOut As Label
    Friend WithEvents LblASCII As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents LblWindowsCry As Label
    Friend WithEvents LblId As Label
    Friend WithEvents cmdLimpar As RadioButton
End Class
