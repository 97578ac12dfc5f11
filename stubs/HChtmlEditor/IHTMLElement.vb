' Stand-in for mshtml's IHTMLElement (the browser's COM document model, which Mono lacks): only
' the two members the code reads.
Namespace mshtml
    Public Interface IHTMLElement
        Property innerHTML() As String
        Property innerText() As String
    End Interface
End Namespace
