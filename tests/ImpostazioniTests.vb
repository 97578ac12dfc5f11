Imports Xunit

' Settings saved by the program and read by its next start: under Mono a save wrote each setting that the
' process had not set as an empty value, and the next start read "" instead of the default.
Public Class ImpostazioniTests

    ' Impostazioni di rete's OK saves SetApp, which it sets two of; the next start reads the others at their defaults.
    <Fact>
    Public Sub SetApp_SalvatoDaImpostazioniDiRete_TieneIDefault()
        TalnevelDesktopTests.ImpostazioniDelHelper()
        Dim prima As Integer() = TalnevelDesktopTests.ProgrammiInCorso("ApriMDIGo")
        Dim p As Process = EmailAggiornamentiTests.Talnevel()
        Try
            EmailAggiornamentiTests.Comandi(p, "Voce|Impostazioni di rete", "CheckBox1|Checked|False", "OK_Button|PerformClick")
        Finally
            EmailAggiornamentiTests.Fine(p)
            ' OK restarts the program (Application.Restart): the new process is ended by its id
            For Each id As Integer In TalnevelDesktopTests.ProgrammiInCorso("ApriMDIGo").Except(prima)
                Process.GetProcessById(id).Kill()
            Next
        End Try
        Dim r As List(Of String())
        p = EmailAggiornamentiTests.Talnevel()
        Try
            r = EmailAggiornamentiTests.Comandi(p, "Impostazione|SetApp|NomeApplicazione", "Impostazione|SetApp|SplashScreen", "Impostazione|SetApp|PostazionediRete")
        Finally
            EmailAggiornamentiTests.Fine(p)
        End Try
        Assert.Equal({"Talnevel", "Lanlarascreen.jpg", "False"}, r.Select(Function(x) x(0)).ToArray)
    End Sub
End Class
