<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_WebKit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_WebKit))
        Me.WebKitBrowser1 = New WebKit.WebKitBrowser()
        Me.Imprimindo = New System.Windows.Forms.Label()
        Me.cmdSair = New PN_BotaoFlat()
        Me.cmdContigencia = New PN_BotaoFlat()
        Me.cmdCancelar = New PN_BotaoFlat()
        Me.SuspendLayout()
        '
        'WebKitBrowser1
        '
        Me.WebKitBrowser1.BackColor = System.Drawing.Color.White
        Me.WebKitBrowser1.Location = New System.Drawing.Point(12, 50)
        Me.WebKitBrowser1.Name = "WebKitBrowser1"
        Me.WebKitBrowser1.Size = New System.Drawing.Size(831, 588)
        Me.WebKitBrowser1.TabIndex = 109
        Me.WebKitBrowser1.Url = New System.Uri("http://www.terra.com.br", System.UriKind.Absolute)
        '
        'Imprimindo
        '
        Me.Imprimindo.AutoSize = True
        Me.Imprimindo.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Imprimindo.ForeColor = System.Drawing.Color.White
        Me.Imprimindo.Location = New System.Drawing.Point(12, 9)
        Me.Imprimindo.Name = "Imprimindo"
        Me.Imprimindo.Size = New System.Drawing.Size(93, 17)
        Me.Imprimindo.TabIndex = 110
        Me.Imprimindo.Text = "Imprimindo..."
        '
        'cmdSair
        '
        Me.cmdSair.BackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatAppearance.BorderSize = 0
        Me.cmdSair.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdSair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSair.Image = CType(resources.GetObject("cmdSair.Image"), System.Drawing.Image)
        Me.cmdSair.Location = New System.Drawing.Point(815, 12)
        Me.cmdSair.Name = "cmdSair"
        Me.cmdSair.PN_ImageOff = Global.ZenteVio.My.Resources.Resources.Fechar
        Me.cmdSair.PN_ImageOn = Global.ZenteVio.My.Resources.Resources.Fechar_Verm
        Me.cmdSair.Size = New System.Drawing.Size(28, 26)
        Me.cmdSair.TabIndex = 169
        Me.cmdSair.UseVisualStyleBackColor = False
        '
        'cmdContigencia
        '
        Me.cmdContigencia.BackColor = System.Drawing.Color.Transparent
        Me.cmdContigencia.FlatAppearance.BorderSize = 0
        Me.cmdContigencia.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdContigencia.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdContigencia.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdContigencia.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdContigencia.ForeColor = System.Drawing.Color.White
        Me.cmdContigencia.Image = CType(resources.GetObject("cmdContigencia.Image"), System.Drawing.Image)
        Me.cmdContigencia.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdContigencia.Location = New System.Drawing.Point(775, 12)
        Me.cmdContigencia.Name = "cmdContigencia"
        Me.cmdContigencia.PN_ImageOff = Global.ZenteVio.My.Resources.Resources.Impressora_B
        Me.cmdContigencia.PN_ImageOn = Global.ZenteVio.My.Resources.Resources.Impressora_P
        Me.cmdContigencia.Size = New System.Drawing.Size(24, 21)
        Me.cmdContigencia.TabIndex = 201
        Me.cmdContigencia.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.cmdContigencia.UseVisualStyleBackColor = False
        '
        'cmdCancelar
        '
        Me.cmdCancelar.BackColor = System.Drawing.Color.Transparent
        Me.cmdCancelar.FlatAppearance.BorderSize = 0
        Me.cmdCancelar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCancelar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancelar.Image = CType(resources.GetObject("cmdCancelar.Image"), System.Drawing.Image)
        Me.cmdCancelar.Location = New System.Drawing.Point(745, 12)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.PN_ImageOff = Global.ZenteVio.My.Resources.Resources.atualizar_b
        Me.cmdCancelar.PN_ImageOn = Global.ZenteVio.My.Resources.Resources.atualizar_lr
        Me.cmdCancelar.Size = New System.Drawing.Size(24, 22)
        Me.cmdCancelar.TabIndex = 202
        Me.cmdCancelar.UseVisualStyleBackColor = False
        '
        'f_WebKit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.ForestGreen
        Me.ClientSize = New System.Drawing.Size(125, 39)
        Me.Controls.Add(Me.cmdCancelar)
        Me.Controls.Add(Me.cmdContigencia)
        Me.Controls.Add(Me.cmdSair)
        Me.Controls.Add(Me.Imprimindo)
        Me.Controls.Add(Me.WebKitBrowser1)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "f_WebKit"
        Me.ShowInTaskbar = False
        Me.Text = "Relatório"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents WebKitBrowser1 As WebKit.WebKitBrowser
    Friend WithEvents Imprimindo As System.Windows.Forms.Label
    Friend WithEvents cmdSair As PN_BotaoFlat
    Friend WithEvents cmdContigencia As PN_BotaoFlat
    Friend WithEvents cmdCancelar As PN_BotaoFlat
End Class
