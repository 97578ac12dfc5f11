''' <summary>
''' GalvaLin's report viewer (GalvaLin.FormReport), named here so that Talnevel's code opens it as
''' a default instance (My.Forms), as it does its own forms.
''' </summary>
Public Class FormReport
    Inherits GalvaLin.FormReport
End Class
