<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PN_Tab
    Inherits System.Windows.Forms.TabControl

    'UserControl esvazia a designerhost.components porque 
    'System.ComponentModel.Component possui o campo da palavra-chave readonly congelado.
    'Simplesmente reassigna o campo aqui.
    Public Sub New()
        ' Esta chamada é exigida pelo designer.
        InitializeComponent()
        ' Adicione qualquer inicialização após a chamada InitializeComponent().

    End Sub

    'Substituições de formulário removem a limpeza do componente.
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
        components = New System.ComponentModel.Container
    End Sub
End Class
