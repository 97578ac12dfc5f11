''' <summary>
''' The activation on first start, in steps (StatusStep): a welcome, the firm's data (SetUte), then
''' the activation: SalvaDati saves the data, InviaALanlara sends them to the software house
''' (Generale.InviaPrimaAttivazione). The program is activated only by the software house's answer.
''' </summary>
Public Class FrmPrimo

    ''' <summary>
    ''' _StatusStep is the current step, from 0 to UltimoStep; the buttons change it only through
    ''' StatusStep, which clamps it and redraws.
    ''' </summary>
    Private _StatusStep As Integer = 0
    ''' <summary>
    ''' Both flags default to True, and the caller can switch them off before showing the form.
    ''' </summary>
    Private _SalvaDati As Boolean = True
    Private _InviaALanlara As Boolean = True
    Private Const UltimoStep As Integer = 2

    Public Property StatusStep() As Integer
        Get
            Return _StatusStep
        End Get
        Set(ByVal value As Integer)
            ' The value is clamped to 0..2, so Indietro at step 0 asks for -1 and stays on 0.
            _StatusStep = Math.Max(0, Math.Min(UltimoStep, value))
            MostraStep()
        End Set
    End Property

    Public Property SalvaDati() As Boolean
        Get
            Return _SalvaDati
        End Get
        Set(ByVal value As Boolean)
            _SalvaDati = value
        End Set
    End Property

    Public Property InviaALanlara() As Boolean
        Get
            Return _InviaALanlara
        End Get
        Set(ByVal value As Boolean)
            _InviaALanlara = value
        End Set
    End Property

    ''' <summary>
    ''' The boxes start with the saved firm's data, so running the form again shows what was saved
    ''' before.
    ''' </summary>
    Private Sub FrmPrimo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        With SetUte.Default
            TxtDitta.Text = .Ditta : Txtindirizzo.Text = .indirizzo : Txtcap.Text = .cap
            TxtCitta.Text = .Citta : Txtprov.Text = .prov : Txtpiva.Text = .piva
            TxtCodFisc.Text = .CodFisc : Txttelefono.Text = .telefono : Txtcell.Text = .cell
            TxtFax.Text = .Fax : Txtemail.Text = .email : Txturl.Text = .url
        End With
        MostraStep()
    End Sub

    ''' <summary>
    ''' There is one panel per step; the last step's button text and summary depend on
    ''' InviaALanlara.
    ''' </summary>
    Private Sub MostraStep()
        Panel0.Visible = (_StatusStep = 0)
        Panel1.Visible = (_StatusStep = 1)
        Panel2.Visible = (_StatusStep = 2)
        ButtonIndietro.Enabled = _StatusStep > 0
        If _StatusStep = UltimoStep Then
            ButtonAvanti.Text = If(_InviaALanlara, "Invia", "Fine")
            ' The summary is rebuilt from the boxes, untrimmed, each time the last step is shown.
            Label5.Text = TxtDitta.Text & vbCrLf & Txtindirizzo.Text & vbCrLf & Txtcap.Text & " " & TxtCitta.Text & " (" & Txtprov.Text & ")" & vbCrLf & _
                          "P. IVA " & Txtpiva.Text & vbCrLf & vbCrLf & _
                          If(_InviaALanlara, "Premere Invia per mandare i dati alla Lanlara Software e chiedere l'attivazione.", "Premere Fine per salvare i dati.")
        Else
            ButtonAvanti.Text = "Avanti >"
        End If
    End Sub

    Private Sub ButtonIndietro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonIndietro.Click
        StatusStep = _StatusStep - 1
    End Sub

    Private Sub ButtonAvanti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAvanti.Click
        ' Validation runs only when leaving step 1, so the last step is never reached with an
        ' empty name or a bad VAT number.
        If _StatusStep = 1 Then
            If TxtDitta.Text.Trim = "" Then
                MsgBox("Inserire la ragione sociale della ditta", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            ' OrElse skips CtrlPiva when the text is not numeric.
            If Not IsNumeric(Txtpiva.Text.Trim) OrElse Not CtrlPiva(Txtpiva.Text.Trim) Then
                MsgBox("La partita IVA non è corretta", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        End If
        ' Before the last step, Avanti only moves forward; saving and sending happen only from the
        ' last step.
        If _StatusStep < UltimoStep Then
            StatusStep = _StatusStep + 1
            Exit Sub
        End If
        If _SalvaDati Then
            With SetUte.Default
                .Ditta = TxtDitta.Text.Trim : .indirizzo = Txtindirizzo.Text.Trim : .cap = Txtcap.Text.Trim
                .Citta = TxtCitta.Text.Trim : .prov = Txtprov.Text.Trim : .piva = Txtpiva.Text.Trim
                .CodFisc = TxtCodFisc.Text.Trim : .telefono = Txttelefono.Text.Trim : .cell = Txtcell.Text.Trim
                .Fax = TxtFax.Text.Trim : .email = Txtemail.Text.Trim : .url = Txturl.Text.Trim
                .Save()
            End With
        End If
        If _InviaALanlara Then InviaPrimaAttivazione()
        ' The form closes with OK whether or not anything was saved or sent.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
