''' <summary>
''' A calculator form that builds the number being typed as text, with a comma as the decimal mark,
''' and shows it in Label1. One click handler serves every key and works out which key was pressed
''' from the sender's control name. Operator keys call PreOperazione to store the first operand in
''' _NumPrimaOperazione and then record the pending Operazione. The "=" key and chained operators
''' call GeneraOperazione, which applies that operation to _num.
''' </summary>
Public Class FrmCalcolatrice
    ''' <summary>
    ''' The current operand as typed text. The arithmetic converts it to Double implicitly, so it
    ''' must be empty or numeric whenever a result is computed.
    ''' </summary>
    Dim _num As String = ""
    Dim NumInizio As Double
    Private Operazione As EnuOperazione = EnuOperazione.Nessuna
    ''' <summary>
    ''' The stored first operand. C, "=" and the percentage key all reset it to 0, which the
    ''' percentage key then reads as "nothing stored".
    ''' </summary>
    Dim _NumPrimaOperazione As Double = 0
    Dim _percentuale As Double = 0

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Me.Close()
    End Sub

    Private Sub FrmCalcolatrice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Color.Transparent
        ' Converts the label's starting text to Double implicitly, so the label must hold a number
        ' when the form loads.
        NumInizio = Label1.Text
    End Sub

    Private Enum EnuOperazione
        Nessuna
        Piu
        Meno
        Diviso
        Per
        Percentuale
    End Enum

    Public Sub New()
        MyBase.New()

        ' Aggiunge questo controllo per fare in modo di renderlo effettivamente 
        ' trasparente e non solo del "Parent BackColor"
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)

        ' Chiamata richiesta dal Progettazione Windows Form.
        InitializeComponent()
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b1.Click, b2.Click, b3.Click, b4.Click, b5.Click, b6.Click, b7.Click, b8.Click, b9.Click, b0.Click, bcomma.Click, bdiviso.Click, bper.Click, bpiumeno.Click, bpiu.Click, bmeno.Click, bC.Click, bBack.Click, buguale.Click
        ' With no pending operation the display is the working number, so a result left by "=" can
        ' be carried into the next calculation; the blank display (0,00, at the start and after C) is
        ' typed over.
        If Operazione = EnuOperazione.Nessuna Then
            _num = Label1.Text
            If Not IsNumeric(_num) OrElse _num = "0,00" Then
                _num = ""
            End If
        Else
            ' While an operation is pending, the display shows only the operand being typed, which
            ' is empty straight after an operator key.
            Label1.Text = _num

        End If
        ' The name is lowercased, so controls named "bC" and "bBack" match "bc" and "bback".
        Select Case sender.name.ToString.ToLower
            Case "b1" : _num &= "1"
            Case "b2" : _num &= "2"
            Case "b3" : _num &= "3"
            Case "b4" : _num &= "4"
            Case "b5" : _num &= "5"
            Case "b6" : _num &= "6"
            Case "b7" : _num &= "7"
            Case "b8" : _num &= "8"
            Case "b9" : _num &= "9"
            Case "b0" : _num &= "0"
            Case "bcomma"
                ' A second comma is ignored, and the handler returns without updating the display.
                If InStr(_num, ",") > 0 Then
                    Exit Sub
                Else
                    _num &= ","
                End If
            Case "bc" : _num = "0,00" : Operazione = EnuOperazione.Nessuna : _NumPrimaOperazione = 0
            Case "bback"
                If _num.Length > 0 Then
                    _num = _num.Remove(_num.Length - 1)
                End If
            Case "bpiumeno"
                ' Works out a percentage of the stored operand and applies the pending operation
                ' to it. For example, 200 + 15 gives 200/100*15 = 30, and PreOperazione then shows
                ' 200+30 = 230.
                If _NumPrimaOperazione = 0 Then Exit Sub
                If _num = "" Then Exit Sub
                _percentuale = (_NumPrimaOperazione / 100) * _num
                _num = _percentuale
                _percentuale = 0
                PreOperazione()
                Operazione = EnuOperazione.Nessuna
                _NumPrimaOperazione = 0
                Exit Sub
            Case "bpiu"
                ' Each operator key returns early, so the shared display update at the end is
                ' skipped. The label keeps what PreOperazione or the earlier branch left in it.
                PreOperazione()
                Operazione = EnuOperazione.Piu
                Exit Sub
            Case "bmeno"
                PreOperazione()
                Operazione = EnuOperazione.Meno
                Exit Sub
            Case "bdiviso"
                PreOperazione()
                Operazione = EnuOperazione.Diviso
                Exit Sub
            Case "bper"
                PreOperazione()
                Operazione = EnuOperazione.Per
                Exit Sub
            Case "buguale"
                _num = GeneraOperazione()
                Label1.Text = _num
                Operazione = EnuOperazione.Nessuna
                _NumPrimaOperazione = 0
                ' Hides rather than closes the form.
                Me.Hide()
                Exit Sub
        End Select

        Label1.Text = _num
    End Sub

    Private Sub PreOperazione()
        ' A pending operation means a first operand is stored, so a chained operator first folds the pending
        ' result into it: 2 + 3 + stores 5.
        If Operazione <> EnuOperazione.Nessuna Then
            Label1.Text = GeneraOperazione()
            _NumPrimaOperazione = Label1.Text
            _num = ""
        ElseIf _num <> "" Then
            _NumPrimaOperazione = _num
            _num = ""
        Else
            _NumPrimaOperazione = 0
            _num = ""
        End If
    End Sub

    ''' <summary>
    ''' Has no declared return type, so it returns an Object holding a Double. Callers assign that
    ''' to _num or Label1.Text as text.
    ''' </summary>
    Private Function GeneraOperazione()
        ' This local hides the field of the same name, which is read through Me. It stays 0 when
        ' the operation is Nessuna or Percentuale.
        Dim _NumPrimaOperazione As Double = 0
        ' With an operation pending but no second operand, the stored operand comes back
        ' unchanged, so 5 + = gives 5.
        If _num = "" AndAlso Operazione <> EnuOperazione.Nessuna Then Return Me._NumPrimaOperazione
        Select Case Operazione
            Case EnuOperazione.Diviso
                ' _num is converted from text to Double here. For example, 7 and "2" give 3.5.
                _NumPrimaOperazione = Me._NumPrimaOperazione / _num
            Case EnuOperazione.Meno
                _NumPrimaOperazione = Me._NumPrimaOperazione - _num
            Case EnuOperazione.Per
                _NumPrimaOperazione = Me._NumPrimaOperazione * _num
            Case EnuOperazione.Piu
                _NumPrimaOperazione = Me._NumPrimaOperazione + _num
            Case EnuOperazione.Percentuale
        End Select
        Return _NumPrimaOperazione
    End Function

End Class
