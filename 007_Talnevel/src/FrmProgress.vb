''' <summary>
''' A progress bar that the caller shows while it works and moves through ProgressBar1.
''' </summary>
Public Class FrmProgress

End Class
