Imports System.ComponentModel.ComponentResourceManager

Public Class f_MenuRapido

    Dim varShow As Boolean = True

    Private Sub f_MenuRapido_Activated(sender As Object, e As EventArgs) Handles Me.Activated

        ' Activated fires on every focus gain, so the slide runs on first activation and again
        ' whenever Top is under 10.
        If varShow = True Or Me.Top < 10 Then
            Call Efect_Form(Me, "Down", "MR")
            varShow = False
        End If

    End Sub

    Private Sub f_MenuRapido_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(cmdSair, "Ocultar")
    End Sub

    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click
        Call Efect_Form(Me, "Up", "MR")
    End Sub

    '*****************************************************
    '*****************************************************

    ' Este evento _Max_Click percorre o array de formulários carregados
    ' até achar o formulário especificado no parâmetro _sender
    '   1ª- Caso o formulário já tenha sido aberto (prentente porém fechado ou oculto)
    '       ele traz o mesmo a exibição.
    '   2ª- Caso o formulário NÃO esteja carregado ou seja um ícone, instancia o objeto
    '       de exibição.


    Public Sub cmdBotao_Max_Click(sender As Object, ByVal e As EventArgs)

        Dim bt As Windows.Forms.Form
        Dim myOpenForm As Form

        For Each myOpenForm In My.Application.OpenForms   ' << Array de formulários abertos
            ' sender is late-bound, so it must expose a Name, and that Name must equal the target
            ' form's Name; otherwise no open form is reused.
            If myOpenForm.Name = sender.name Then         ' << If name form read = Form invoked then
                If myOpenForm.Visible = False Then        ' << If form window not visible
                    Call Efect_Form(myOpenForm, "OpacyON", "D")
                End If
                myOpenForm.Show()                       ' << Show form read in program
                myOpenForm.Select()
                Exit Sub ' Sai da rotina
            End If ' End if
        Next

        'Caso a form clicada ainda NÃO estiver iniciada (em um icone por exemplo)
        Dim SubClassTypes() As Type       ' << Define sub class do tipo form
        Dim myBaseType As Type
        Dim SubClassType As Type

        myBaseType = Type.GetType("System.Windows.Forms.Form")                ' << Instancia this type
        ' Only the assembly that defines sender's type is searched.
        SubClassTypes = sender.GetType().Assembly.GetTypes()                  ' << List os tipos do campo sender

        For Each SubClassType In SubClassTypes                                ' << Para cada Sub form find
            ' Only forms deriving directly from Form match; a form built on another form base is
            ' never created here.
            If UCase(SubClassType.BaseType.ToString) = "SYSTEM.WINDOWS.FORMS.FORM" Then
                ' << If is forms system
                If SubClassType.Name = sender.name Then      ' << If subform name = form invoked then
                    Dim frmType As Type
                    frmType = SubClassType                                         ' << frmType = form invoked
                    ' The form type needs a public parameterless constructor. If no type matches,
                    ' nothing opens.
                    bt = CType(Activator.CreateInstance(frmType), System.Windows.Forms.Form)
                    bt.Show()                                 ' << form show
                    Exit For ' End For -- sai do loop         ' << Exit loop sub form
                End If  ' End if
            End If  ' End if
        Next   ' Next loop Subform

    End Sub

End Class
