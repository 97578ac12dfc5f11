''' <summary>
''' The print preview that the parts open on a report: each caller sets CrystalReportViewer1.ReportSource
''' and shows the form.
''' </summary>
Public Class FormReport

End Class
