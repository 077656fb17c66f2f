' Stand-in for the mshtml interop library (Internet Explorer's DOM, Windows only): the two
' interfaces Af_html.vb casts a WebBrowser document to, with the members it calls. Nothing here
' implements them; where the browser's document is no IHTMLDocument2, TryCast gives Nothing.
Namespace mshtml

    Public Interface IHTMLDocument2
        Sub write(ParamArray psarray() As Object)
        Sub close()
        ReadOnly Property body As IHTMLElement
        Function getElementById(v As String) As IHTMLElement
    End Interface

    Public Interface IHTMLElement
        ReadOnly Property parentElement As IHTMLElement
        Property outerHTML As String
    End Interface

End Namespace
