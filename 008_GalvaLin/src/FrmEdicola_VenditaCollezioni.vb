''' <summary>
''' Lists the collection-sale records for one article, optionally narrowed to one issue, and lets
''' the user mark a chosen record as fulfilled. The caller sets IDArticolo and Uscita before the
''' form loads, because Load reads them to build the row filter. On Load, database access is
''' initialized if needed, Edicola_VenditaCollezioni is queried, and the matching rows fill
''' ListView1. Button1 takes the record ID from the selected row and sets evaso on that
''' Edicola_StatoCollezioni record.
''' </summary>
Public Class FrmEdicola_VenditaCollezioni

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

#Region "ProprietÓ"
    Private _IDArt As Integer = 0
    ''' <summary>
    ''' Zero means all issues, so the load filter then matches on the article alone.
    ''' </summary>
    Private _uscita As Integer = 0

    Public Property IDArticolo() As Integer
        Get
            Return _IDArt
        End Get
        Set(ByVal value As Integer)
            _IDArt = value
        End Set
    End Property

    Public Property Uscita() As Integer
        Get
            Return _uscita
        End Get
        Set(ByVal value As Integer)
            _uscita = value
        End Set
    End Property
#End Region

    Private Sub FrmEdicola_VenditaCollezioni_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CaricaImpostazioniIniziali()
    End Sub

    Private Sub CaricaImpostazioniIniziali()
        Dim dt As DataTable
        Dim itm As ListViewItem
        Dim d As QueryGest
        Dim Filtro As String

        ' Sets up shared database access if nothing has done so before this form opens.
        If Generale.Dbase Is Nothing Then
            Generale.Inizio()
        End If

        d = New QueryGest("Edicola_VenditaCollezioni")
        dt = d.Dtable
        Filtro = ""

        ' For example, article 12 with issue 3 gives "IDArt = 12 and uscita = 3", while issue 0
        ' gives "IDArt = 12".
        If _uscita = 0 Then
            Filtro = "IDArt = " & _IDArt
        Else
            Filtro = "IDArt = " & _IDArt & " and uscita = " & _uscita
        End If

        ' The three columns are, in order, name, issue and record ID, and Button1 relies on index
        ' 2 being the ID.
        Dim subitms(2) As String
        Dim row As DataRow
        Dim rows As DataRow()

        ListView1.Items.Clear()
        rows = dt.Select(Filtro)
        Dim i As Integer = 0

        While i < rows.Length
            row = rows(i)
            subitms(0) = row("RagioneSoc").ToString.Trim
            subitms(1) = row("uscita")
            subitms(2) = row("IDSTCollect")
            itm = New ListViewItem(subitms)
            Me.ListView1.Items.Add(itm)
            i += 1
        End While
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If (ListView1.SelectedIndices.Count = 0) Then
            MsgBox("Selezionare un articolo!", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' Only the first selected row is used.
        Dim indice As Int16 = ListView1.SelectedIndices(0)
        Dim id As Integer = ListView1.Items(indice).SubItems(2).Text

        ' Sets the field value, then writes it to the row whose ID came from the list's third
        ' column.
        Generale.Dbase.SQLField("evaso") = True
        Generale.Dbase.SQLUpdateRecord("Edicola_StatoCollezioni", "ID = " & id)

        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Opens FrmCollezione without waiting, and this list is not reloaded afterward.
        Dim F As New FrmCollezione
        F.Show()
    End Sub
End Class
