''' <summary>
''' Shows a modal picker with six department buttons and, optionally, a keypad for entering a price
''' in cents. On load, caricaVoci reads six category IDs from a file in the data folder and labels
''' the buttons with them. If the file's first entry is zero, it first seeds the file with the first
''' six enabled categories. Clicking a department puts its ID in LabIDCatego and returns OK, while
''' cancelling puts "0" there and returns Cancel. Keypad digits build PrezzoString, and
''' PrezzoInserito exposes that value divided by 100 once the dialog has closed.
''' </summary>
Public Class FrmPlu
    Const CNumButton As Short = 6
    Dim MIDCatego(CNumButton - 1) As Integer
    ''' <summary>
    ''' Always either PrezzoString divided by 100 or zero; PrezzoInserito returns only this value.
    ''' </summary>
    Dim PrezzoLibero As Double = 0
    ''' <summary>
    ''' Digits typed so far, read as cents; only Button10 clears it.
    ''' </summary>
    Dim PrezzoString As String = ""

    Private _VisualizzaNumeri As Boolean = False
    ''' <summary>
    ''' Read only in FrmPlu_Load, so it changes the width only if set before the form is shown.
    ''' </summary>
    Public Property VisualizzaNumeri() As Boolean
        Get
            Return _VisualizzaNumeri
        End Get
        Set(ByVal value As Boolean)
            _VisualizzaNumeri = value
        End Set
    End Property

    Public ReadOnly Property PrezzoInserito() As Double
        Get
            Return PrezzoLibero
        End Get
    End Property

    Private Sub FrmPlu_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LabTot.BackColor = TouchForm.Default.ColorDisplaySfondo
        LabTot.ForeColor = TouchForm.Default.ColorDisplayFore
        If _VisualizzaNumeri Then
            ' Up to the keypad panel's right edge (584 as designed) it is visible; up to the
            ' department buttons' (263 as designed) only they fit. Both edges are read as the
            ' form's scaling (AutoScaleMode.Font) has laid them out.
            Me.Width = Panel2.Right + 8
        Else
            Me.Width = Rep1.Right + 8
        End If
        ' setta colori e font
        RoutForm.ColorStyle(sender)
        ' carica categorie rapido
        caricaVoci()
    End Sub

    Private Sub caricaVoci()
        Dim fileFunc(0) As String
        Dim MFileFunc As String = AppPath & "dati\" & RoutForm.PuntLibero
        Dim FileLetto As New FileText(MFileFunc)
        With FileLetto
            .Open()
            ' A zero first entry is taken to mean the file holds no selection yet; SaveAll runs
            ' only when the sixth enabled category is reached.
            If .Riga(0, 0) = 0 Then
                ' crea di sana pianta
                Dim j As Short = 0
                Dim mCategoriaSel(CNumButton - 1, 0) As String
                For i As Short = 0 To ListCatego.count - 1
                    If ListCatego.CategoField(i, RoutForm.CategoSys.campo.abilita) = True Then
                        ' j counts filled slots, so disabled categories leave no gaps: enabled
                        ' categories at positions 0, 2 and 3 fill slots 0, 1 and 2.
                        mCategoriaSel(j, 0) = ListCatego.CategoField(i, RoutForm.CategoSys.campo.ID)
                        j += 1
                        If j = CNumButton Then
                            .SaveAll(mCategoriaSel)
                            Exit For
                        End If
                    End If
                Next
            End If
            ' carica 
            Rep1.Text = ListCatego.CategoField(CInt(.Riga(0, 0)), RoutForm.CategoSys.campo.Etichetta)
            ' MIDCatego(k) holds file entry k, the same value used as the index for the button's
            ' label above, so clicking Rep(k+1) returns the category that button shows.
            MIDCatego(0) = .Riga(0, 0)
            Rep2.Text = ListCatego.CategoField(CInt(.Riga(1, 0)), RoutForm.CategoSys.campo.Etichetta)
            MIDCatego(1) = .Riga(1, 0)
            Rep3.Text = ListCatego.CategoField(CInt(.Riga(2, 0)), RoutForm.CategoSys.campo.Etichetta)
            MIDCatego(2) = .Riga(2, 0)
            Rep4.Text = ListCatego.CategoField(CInt(.Riga(3, 0)), RoutForm.CategoSys.campo.Etichetta)
            MIDCatego(3) = .Riga(3, 0)
            Rep5.Text = ListCatego.CategoField(CInt(.Riga(4, 0)), RoutForm.CategoSys.campo.Etichetta)
            MIDCatego(4) = .Riga(4, 0)
            Rep6.Text = ListCatego.CategoField(CInt(.Riga(5, 0)), RoutForm.CategoSys.campo.Etichetta)
            MIDCatego(5) = .Riga(5, 0)
        End With
    End Sub

    Private Sub Rep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rep1.Click, Rep2.Click, Rep3.Click, Rep4.Click, Rep5.Click, Rep6.Click
        ' The button's Name picks the slot; a sender matching no branch leaves LabIDCatego
        ' unchanged but still returns OK.
        Dim sName As Object = sender.name
        If sName = "Rep1" Then
            LabIDCatego.Text = MIDCatego(0)
        ElseIf sName = "Rep2" Then
            LabIDCatego.Text = MIDCatego(1)
        ElseIf sName = "Rep3" Then
            LabIDCatego.Text = MIDCatego(2)
        ElseIf sName = "Rep4" Then
            LabIDCatego.Text = MIDCatego(3)
        ElseIf sName = "Rep5" Then
            LabIDCatego.Text = MIDCatego(4)
        ElseIf sName = "Rep6" Then
            LabIDCatego.Text = MIDCatego(5)
        End If
        ' The dialog's result ends it without disposing it (under Mono, Hide left the till disabled), so
        ' the chosen category and the typed price can still be read.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub ButAnnull_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButAnnull.Click
        ' "0" is the label's value whenever the dialog is cancelled.
        LabIDCatego.Text = "0"
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click, Button11.Click, Button12.Click
        Dim sName As Object = sender.name
        If sName = "Button1" Then
            PrezzoString &= "1"
        ElseIf sName = "Button2" Then
            PrezzoString &= "2"
        ElseIf sName = "Button3" Then
            PrezzoString &= "3"
        ElseIf sName = "Button4" Then
            PrezzoString &= "4"
        ElseIf sName = "Button5" Then
            PrezzoString &= "5"
        ElseIf sName = "Button6" Then
            PrezzoString &= "6"
        ElseIf sName = "Button7" Then
            PrezzoString &= "7"
        ElseIf sName = "Button8" Then
            PrezzoString &= "8"
        ElseIf sName = "Button9" Then
            PrezzoString &= "9"
        ElseIf sName = "Button11" Then
            PrezzoString &= "0"
        ElseIf sName = "Button12" Then
            ' Appends two zeros in one press, so "12" becomes "1200", a price of 12.00.
            PrezzoString &= "00"
        End If
        ' Only an empty string fails here, which keeps the price at zero.
        If IsNumeric(PrezzoString) Then
            ' Entry is in cents: pressing 1, 2, 5 gives "125" and a price of 1.25.
            PrezzoLibero = CDbl(PrezzoString) / 100
        Else
            PrezzoLibero = 0
        End If
        ' The 0 before the point keeps a leading digit, so 5 cents shows as 0.05.
        LabTot.Text = Format(PrezzoLibero, "######0.00")
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        ' Resets both the value and the digit string, so the next entry starts from nothing.
        PrezzoLibero = 0
        PrezzoString = ""
        LabTot.Text = Format(PrezzoLibero, "######0.00")
    End Sub
End Class
