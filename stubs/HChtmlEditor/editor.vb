' Stand-in for the HTML editor control HChtmlEditor.editor, which hosts the browser's editing mode
' (COM, not in Mono). Here the body's HTML is edited as text in a box; getHtml returns the body as
' an element whose innerHTML is that text and innerText the same without tags and entities.
Imports System.Text.RegularExpressions

Namespace HChtmlEditor
    Public Class editor
        Inherits System.Windows.Forms.UserControl

        Private WithEvents Testo As New System.Windows.Forms.TextBox

        Public Sub New()
            Testo.Multiline = True
            Testo.ScrollBars = System.Windows.Forms.ScrollBars.Both
            Testo.Dock = System.Windows.Forms.DockStyle.Fill
            Controls.Add(Testo)
        End Sub

        Public Sub setHtml(ByVal Html As String)
            Testo.Text = Html
        End Sub

        Public Function getHtml() As mshtml.IHTMLElement
            Return New Corpo(Testo.Text)
        End Function

        ' A click in the text box is the editor's click (the form opens its menu on the right button).
        Private Sub Testo_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Testo.MouseClick
            OnMouseClick(e)
        End Sub

        Private Class Corpo
            Implements mshtml.IHTMLElement

            Private _Html As String

            Public Sub New(ByVal Html As String)
                _Html = Html
            End Sub

            Public Property innerHTML() As String Implements mshtml.IHTMLElement.innerHTML
                Get
                    Return _Html
                End Get
                Set(ByVal value As String)
                    _Html = value
                End Set
            End Property

            Public Property innerText() As String Implements mshtml.IHTMLElement.innerText
                Get
                    Dim s As String = Regex.Replace(_Html, "<br\s*/?>|</p>", vbCrLf, RegexOptions.IgnoreCase)
                    Return System.Net.WebUtility.HtmlDecode(Regex.Replace(s, "<[^>]*>", ""))
                End Get
                Set(ByVal value As String)
                    _Html = System.Net.WebUtility.HtmlEncode(value).Replace(vbCrLf, "<br>")
                End Set
            End Property
        End Class
    End Class
End Namespace
