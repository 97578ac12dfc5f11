''' <summary>
''' Asks for one number: the caller sets the prompt in Label2 and reads TextBox1 after OK.
''' </summary>
Public Class FrmDialogIDMatricola

End Class
