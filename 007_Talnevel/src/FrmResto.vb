''' <summary>
''' Lets the user choose an amount, either with preset buttons of 5 to 200 or by typing digits on an
''' on-screen keypad, and leaves the result in Importo before closing with OK. Keypad presses build
''' ImpoTastNum as a string of cents. vedoDisplay turns that string into Label2's text, with a comma
''' before the last two digits. The confirm button reads the value back from Label2, so the display
''' is refreshed after every change to ImpoTastNum. Whether the keypad is shown is a persisted
''' setting on TouchForm.Default, applied at load and toggled by CheckBox1.
''' </summary>
Public Class FrmResto
    ''' <summary>
    ''' Stays 0 unless a preset or the confirm button sets it; the caller reads it after the dialog
    ''' returns OK.
    ''' </summary>
    Public Importo As Double = 0
    Public ImpoTastNum As String
    Private Sub FrmResto_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Talnevel.SetStyle.Default.ColorPanel
        vedoTastiera()

    End Sub
    Private Sub Pk05_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pk05.Click
        ' Each preset stores a fixed amount and sets DialogResult, which closes the form when it
        ' is shown modally.
        Importo = 5
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub Pk10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pk10.Click
        Importo = 10
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub Pk20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pk20.Click
        Importo = 20
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub Pk50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pk50.Click
        Importo = 50
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub Pk100_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pk100.Click
        Importo = 100
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub Pk200_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pk200.Click
        Importo = 200
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Digits are appended as cents, so pressing 1, 2, 3 builds "123", shown as "1,23".
        ImpoTastNum &= "1"
        vedoDisplay()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ImpoTastNum &= "2"
        vedoDisplay()

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ImpoTastNum &= "3"
        vedoDisplay()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ImpoTastNum &= "4"
        vedoDisplay()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ImpoTastNum &= "5"
        vedoDisplay()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ImpoTastNum &= "6"
        vedoDisplay()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ImpoTastNum &= "7"
        vedoDisplay()

    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ImpoTastNum &= "8"
        vedoDisplay()
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        ImpoTastNum &= "9"
        vedoDisplay()
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        ImpoTastNum &= "0"
        vedoDisplay()
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        ' Appending "00" multiplies the typed amount by 100, e.g. "5" (0,05) becomes "500" (5,00).
        ImpoTastNum &= "00"
        vedoDisplay()
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        ' Clearing the string makes vedoDisplay show "0,00".
        ImpoTastNum = ""
        vedoDisplay()
    End Sub

    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        ' An empty string is not numeric, so pressing confirm with nothing typed just resets the
        ' display.
        If Not IsNumeric(ImpoTastNum) Then
            ImpoTastNum = ""
            vedoDisplay()
        Else
            ' Parses the formatted label, so a value such as "12,34" becomes 12.34 only under a
            ' culture that uses a comma as the decimal separator.
            Importo = CDbl(Label2.Text)
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub vedoDisplay()
        Dim P1 As String
        If ImpoTastNum = "" Then
            Label2.Text = "0,00"
        Else
            If ImpoTastNum.Length < 3 Then
                ' Padding to three characters is written back into ImpoTastNum, so the integer
                ' part is never empty: "5" becomes "005" and shows "0,05".
                If ImpoTastNum.Length = 2 Then ImpoTastNum = "0" & ImpoTastNum
                If ImpoTastNum.Length = 1 Then ImpoTastNum = "00" & ImpoTastNum
            End If
            P1 = ImpoTastNum.Substring(0, ImpoTastNum.Length - 2)
            ' Leading zeros are trimmed from the integer part, so "00123" shows "1,23". If the
            ' integer part is all zeros, it is kept as is: "0000" shows "00,00".
            If ImpoTastNum.Substring(0, ImpoTastNum.Length - 2).TrimStart("0"c) <> "" Then
                P1 = ImpoTastNum.Substring(0, ImpoTastNum.Length - 2).TrimStart("0"c)
            End If
            Label2.Text = P1 & "," & ImpoTastNum.Substring(ImpoTastNum.Length - 2, 2)
        End If
    End Sub

    Private Sub vedoTastiera()
        ' The wider width leaves room for the keypad. The checkbox is synced here so it matches
        ' the saved setting.
        If TouchForm.Default.TastieraInResto Then
            Me.Width = 772
            CheckBox1.Checked = True
        Else
            Me.Width = 548
            CheckBox1.Checked = False
        End If
    End Sub
    Private Sub CheckBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.Click
        If sender.checked = True Then
            TouchForm.Default.TastieraInResto = True
        Else
            TouchForm.Default.TastieraInResto = False
        End If
        ' Saves the choice so later openings of this form use the same layout, then reapplies the
        ' width at once.
        TouchForm.Default.Save()

        vedoTastiera()

    End Sub
End Class
