''' <summary>
''' Dialog that edits three yes/no settings held in SetCorrispettivi.Default through three
''' checkboxes. Load copies the stored values into the boxes, and Button1 copies the box states back
''' and saves them. OK and Cancel only set DialogResult and close the form, so neither of them saves
''' or reverts anything.
''' </summary>
Public Class FrmMovimentiImpostazioni


    ''' <summary>
    ''' Closing with OK does not store unsaved checkbox changes; only Button1 writes them.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Values that Button1 has already saved remain in effect after Cancel.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub FrmMovimentiImpostazioni_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The pairing is CheckBox1 with IncludiOperazioniConto, CheckBox2 with
        ' IncludiOperazioniConsumoInterno, and CheckBox3 with SaldoComplessivo.
        With SetCorrispettivi.Default
            If .IncludiOperazioniConto = True Then
                Me.CheckBox1.Checked = True
            Else
                Me.CheckBox1.Checked = False
            End If
            If .IncludiOperazioniConsumoInterno = True Then
                Me.CheckBox2.Checked = True
            Else
                Me.CheckBox2.Checked = False
            End If
            If .SaldoComplessivo = True Then
                Me.CheckBox3.Checked = True
            Else
                Me.CheckBox3.Checked = False
            End If
        End With
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        With SetCorrispettivi.Default
            If Me.CheckBox1.Checked = True Then
                .IncludiOperazioniConto = True
            Else
                .IncludiOperazioniConto = False
            End If
            If Me.CheckBox2.Checked = True Then
                .IncludiOperazioniConsumoInterno = True
            Else
                .IncludiOperazioniConsumoInterno = False
            End If
            If Me.CheckBox3.Checked = True Then
                .SaldoComplessivo = True
            Else
                .SaldoComplessivo = False
            End If
            ' Saving happens here, on every Button1 click, whatever way the dialog is later
            ' closed.
            .Save()
        End With
    End Sub

End Class
