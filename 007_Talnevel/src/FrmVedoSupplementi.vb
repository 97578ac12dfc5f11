''' <summary>
''' The supplements to add (ListView1) and to take away (ListView2) from the last item: the caller
''' fills both lists, and after the dialog reads the checked rows when Ok is True.
''' </summary>
Public Class FrmVedoSupplementi

    Private _Ok As Boolean = False

    Public ReadOnly Property Ok() As Boolean
        Get
            Return _Ok
        End Get
    End Property

    Private Sub ButtonOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOk.Click
        _Ok = True
        Me.Close()
    End Sub

    Private Sub ButtonAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAnnulla.Click
        _Ok = False
        Me.Close()
    End Sub
End Class
