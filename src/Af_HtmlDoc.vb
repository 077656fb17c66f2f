Option Explicit On
Imports System.Text
Imports System.Text.RegularExpressions
Imports HtmlAgilityPack
Imports mshtml

''' <summary>
''' Leitor dos modelos HTML sem o motor do WebBrowser (o Mono nao tem um): Af_PDF e Af_html usam
''' Af_HtmlLeitor no lugar do "New WebBrowser" que so lia o modelo. O HTML e lido pelo
''' HtmlAgilityPack (como em Veltatia_PDF_Form) e os objetos trazem so os membros de
''' Document / HtmlElement que essas rotinas usam, com os valores que o navegador dava: TagName em
''' maiusculas, Id, texto e atributos sem entidades, Document.All na ordem do documento. O
''' documento e os elementos tambem atendem as interfaces de mshtml pelas quais Af_html grava.
''' </summary>
Public Class Af_HtmlLeitor

    Public ReadOnly Property Document As New Af_HtmlDoc

    ''' <summary>Como no WebBrowser: o documento passa a ter este HTML.</summary>
    Public WriteOnly Property DocumentText As String
        Set(value As String)
            Document.OpenNew(True)
            Document.Write(value)
        End Set
    End Property

    ''' <summary>Abre um documento em branco (Navigate(String.Empty)), pronto para Write.</summary>
    Public Sub Navigate(ByVal varUrl As String)
        Document.OpenNew(True)
    End Sub

End Class

Public Class Af_HtmlDoc
    Implements IHTMLDocument2

    Private varTexto As String = ""
    Private varHtmlLido As HtmlAgilityPack.HtmlDocument

    ''' <summary>O documento do texto escrito ate agora, lido de novo no primeiro uso depois de cada Write.</summary>
    Private Function varHtml() As HtmlAgilityPack.HtmlDocument
        If varHtmlLido Is Nothing Then
            varHtmlLido = New HtmlAgilityPack.HtmlDocument
            ' Os marcadores "<#Grade>", "</#Grade>" e "<#pagina>" dos modelos ficam texto, como no navegador.
            varHtmlLido.LoadHtml(varTexto.Replace("<#", "&lt;#").Replace("</#", "&lt;/#"))
        End If
        Return varHtmlLido
    End Function

    ''' <summary>Acrescenta o texto ao documento (como o write do navegador).</summary>
    Public Sub Write(ParamArray psarray() As Object) Implements IHTMLDocument2.write
        For Each varParte In psarray
            varTexto &= CStr(varParte)
        Next
        varHtmlLido = Nothing
    End Sub

    Public Sub Close() Implements IHTMLDocument2.close
    End Sub

    Public Function OpenNew(ByVal replaceInHistory As Boolean) As Af_HtmlDoc
        varTexto = ""
        varHtmlLido = Nothing
        Return Me
    End Function

    Public ReadOnly Property DomDocument As Object
        Get
            Return Me
        End Get
    End Property

    ''' <summary>Todos os elementos, na ordem do documento.</summary>
    Public ReadOnly Property All As List(Of Af_HtmlElemento)
        Get
            Dim varLista As New List(Of Af_HtmlElemento)
            For Each varNo As HtmlNode In varHtml.DocumentNode.Descendants
                If varNo.NodeType = HtmlNodeType.Element Then varLista.Add(New Af_HtmlElemento(varNo))
            Next
            Return varLista
        End Get
    End Property

    ''' <summary>O BODY; num trecho sem BODY, o proprio trecho.</summary>
    Public ReadOnly Property Body As Af_HtmlElemento
        Get
            Dim varNo As HtmlNode = varHtml.DocumentNode.Descendants("body").FirstOrDefault
            If varNo Is Nothing Then varNo = varHtml.DocumentNode
            Return New Af_HtmlElemento(varNo)
        End Get
    End Property

    ''' <summary>O primeiro elemento com o id (sem diferenca de maiusculas, como no navegador); Nothing se nao houver.</summary>
    Public Function GetElementById(ByVal varId As String) As Af_HtmlElemento
        For Each varElemento In All
            If String.Equals(varElemento.Id, varId, StringComparison.OrdinalIgnoreCase) Then Return varElemento
        Next
        Return Nothing
    End Function

    Private ReadOnly Property IHTMLDocument2_body As IHTMLElement Implements IHTMLDocument2.body
        Get
            Return Body
        End Get
    End Property

    Private Function IHTMLDocument2_getElementById(v As String) As IHTMLElement Implements IHTMLDocument2.getElementById
        Return GetElementById(v)
    End Function

End Class

Public Class Af_HtmlElemento
    Implements IHTMLElement

    Private ReadOnly varNo As HtmlNode

    Public Sub New(ByVal varNode As HtmlNode)
        varNo = varNode
    End Sub

    Public ReadOnly Property TagName As String
        Get
            Return varNo.Name.ToUpper
        End Get
    End Property

    Public ReadOnly Property Id As String
        Get
            Return GetAttribute("id")
        End Get
    End Property

    Public Property Style As String
        Get
            Return GetAttribute("style")
        End Get
        Set(value As String)
            varNo.SetAttributeValue("style", value)
        End Set
    End Property

    ''' <summary>Elemento pai; o documento para os elementos do topo.</summary>
    Public ReadOnly Property Parent As Af_HtmlElemento
        Get
            If varNo.ParentNode Is Nothing Then Return Nothing
            Return New Af_HtmlElemento(varNo.ParentNode)
        End Get
    End Property

    Public ReadOnly Property Children As List(Of Af_HtmlElemento)
        Get
            Dim varLista As New List(Of Af_HtmlElemento)
            For Each varFilho As HtmlNode In varNo.ChildNodes
                If varFilho.NodeType = HtmlNodeType.Element Then varLista.Add(New Af_HtmlElemento(varFilho))
            Next
            Return varLista
        End Get
    End Property

    ''' <summary>
    ''' Como no navegador: "innerText", "outerHtml" e "className" dao as propriedades; os outros
    ''' nomes, o atributo sem entidades ("" se nao houver).
    ''' </summary>
    Public Function GetAttribute(ByVal varNome As String) As String
        Select Case varNome.ToLower
            Case "innertext" : Return InnerText
            Case "outerhtml" : Return OuterHtml
            Case "classname" : varNome = "class"
        End Select
        Return HtmlEntity.DeEntitize(varNo.GetAttributeValue(varNome, ""))
    End Function

    ''' <summary>
    ''' O texto como o navegador mostra: sem entidades, espacos seguidos num so, BR como quebra de
    ''' linha. Gravar troca o conteudo por esse texto (com &amp;, &lt;, &gt; e BR).
    ''' </summary>
    Public Property InnerText As String
        Get
            Return Regex.Replace(Texto(varNo), " *" & vbCrLf & " *", vbCrLf).Trim(" "c)
        End Get
        Set(value As String)
            varNo.InnerHtml = (value & "").Replace("&", "&amp;").Replace("<", "&lt;").Replace(">", "&gt;").Replace(vbCrLf, vbLf).Replace(vbLf, "<br>")
        End Set
    End Property

    Public ReadOnly Property OuterText As String
        Get
            Return InnerText
        End Get
    End Property

    Public Property InnerHtml As String
        Get
            Return varNo.InnerHtml
        End Get
        Set(value As String)
            varNo.InnerHtml = value
        End Set
    End Property

    Public Property OuterHtml As String Implements IHTMLElement.outerHTML
        Get
            Return varNo.OuterHtml
        End Get
        Set(value As String)
            varNo.ParentNode.ReplaceChild(HtmlNode.CreateNode(value), varNo)
        End Set
    End Property

    Private ReadOnly Property IHTMLElement_parentElement As IHTMLElement Implements IHTMLElement.parentElement
        Get
            If varNo.ParentNode Is Nothing Then Return Me
            Return Parent
        End Get
    End Property

    Private Shared Function Texto(ByVal varNode As HtmlNode) As String
        If varNode.NodeType = HtmlNodeType.Text Then Return Regex.Replace(HtmlEntity.DeEntitize(CType(varNode, HtmlTextNode).Text), "[ \t\r\n]+", " ")
        If varNode.NodeType = HtmlNodeType.Comment Then Return ""
        If varNode.Name = "br" Then Return vbCrLf
        Dim varTexto As New StringBuilder
        For Each varFilho As HtmlNode In varNode.ChildNodes
            varTexto.Append(Texto(varFilho))
        Next
        Return varTexto.ToString
    End Function

End Class
