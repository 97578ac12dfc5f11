''' <summary>
''' Keeps sticky-note records for a form in an array and mirrors them to a delimited text file, then
''' recreates the PostIt controls that belong to that form. The constructor that takes a form loads
''' the file into _PostItItems and starts a 100 ms timer; its Tick handler adds one saved note to
''' the form on each tick. New notes from CreateNew_PostIt and notes restored by the timer share the
''' same four event handlers. Each handler finds its record from the six-digit number at the start
''' of the control name and writes it back through the add property. File rows and array elements
''' are matched by index, so add and Delete rely on row i being element i.
''' </summary>
Public Class ClsPostIt
    Private PATHNOTE As String = AppLocal & "Note\"
    Private Nomefile As String = "Notes.csb"
    ''' <summary>
    ''' Cascade counter: each new note is shifted 20 px times this value on both axes, so notes made
    ''' one after another do not land on top of each other.
    ''' </summary>
    Dim contatore_position As Int16 = 0
    ''' <summary>
    ''' Holds the last control built by Tim_Tick; every restored note replaces it.
    ''' </summary>
    Dim ctrl As PostIt

    Public Structure StrPostIt
        Public Numero As Integer
        Public Data As Date
        Public Txt As String
        Public TypeStyle As PostIt.EnuTypePostIt
        Public Posizione As Drawing.Point
        Public NomeFormContenitore As String
    End Structure

    Private _PostItItems() As StrPostIt
    ''' <summary>
    ''' Index of the next stored record Tim_Tick will try to show; reaching the array length stops
    ''' the timer.
    ''' </summary>
    Dim x As Int16 = 0
    Private _frm As Form
    ''' <summary>
    ''' Leaves _PostItItems as Nothing and no form, so Open must run before Count or Item are used.
    ''' </summary>
    Public Sub New()

    End Sub
    Public Sub New(ByRef frm As Form)
        ' Loading comes first because reading the file does not need the form.
        Open()
        _frm = frm


        ' A Windows Forms timer raises Tick on the UI thread, which lets the handler add controls
        ' to the form directly.
        Dim Tim As New Timer
        With Tim
            .Interval = 100
            .Enabled = True
            .Start()
        End With
        AddHandler Tim.Tick, AddressOf Tim_Tick
    End Sub

    Public Sub CreateNew_PostIt()
        contatore_position += 1
        Dim PNEW As New PostIt
        Dim pt As New Point
        ' Centres the note, then adds the cascade offset, e.g. form 800x600, note 200x150, counter
        ' 1: X = 400 - 100 + 20 = 320, Y = 300 - 75 + 20 = 245.
        pt.X = CInt(_frm.Width / 2) - CInt(PNEW.Width / 2) + (20 * contatore_position)
        pt.Y = CInt(_frm.Height / 2) - CInt(PNEW.Height / 2) + (20 * contatore_position)

        Dim num As Integer = NuovoNumero()


        'Creazione della variabile di  controllo per verificare al
        'prossimo caricamento della pagina che le post it siano stati
        'creati o meno
        'Congelamento delle variabili per controllo nell'oggetto
        'ClsPostit di rivisualizzazione su pagine

        With PNEW

            .Parent = _frm
            .Location = pt
            ' The name starts with the number padded to six digits, e.g. 42 becomes
            ' "000042PostIt". The handlers parse those first six characters back, so numbers must
            ' stay below 1000000 to round-trip.
            .Name = Format(num, "000000") & "PostIt"
            .PostItStyle = PostIt.EnuTypePostIt.None
            .Text = ""
        End With

        AddHandler PNEW.TestoChange, AddressOf SalvaTesto
        AddHandler PNEW.ChangeStyle, AddressOf CambiaStile
        AddHandler PNEW.Chiudi, AddressOf ChiudiPost
        AddHandler PNEW.ChangePosition, AddressOf CambiaPosizione

        Dim Salvare As New StrPostIt
        With Salvare
            .Numero = num
            .Data = Date.Today
            .NomeFormContenitore = _frm.Name.ToString
            .Posizione = pt
            .TypeStyle = PostIt.EnuTypePostIt.None
            .Txt = PNEW.Text
        End With
        ' Assigning add both appends the row to the file and adds the record to the array before
        ' the control exists.
        Me.add = Salvare


        _frm.Controls.Add(PNEW)

        If _frm.Contains(PNEW) Then
            PNEW.BringToFront()
        End If
    End Sub

    Public Sub Open()
        _PostItItems = Open_Notes()
    End Sub
    Public ReadOnly Property Count() As Int32
        Get
            Return _PostItItems.Length
        End Get
    End Property

    Default Public Property Item(ByVal Index As Int16) As StrPostIt
        Get
            Return _PostItItems(Index)
        End Get
        Set(value As StrPostIt)
            _PostItItems(Index) = value
        End Set
    End Property

    ''' <summary>
    ''' Works as an upsert. If a record with the same Numero exists, its file row and array element
    ''' at the same index are overwritten; otherwise a new row is appended. The order of text fixes
    ''' the column layout that Open_Notes reads back.
    ''' </summary>
    Public WriteOnly Property add() As StrPostIt
        Set(ByVal value As StrPostIt)
            Dim Obj As New FileText(PATHNOTE & Nomefile)
            With Obj
                .CharOpen = "«"
                .CharClose = "»"
                .Open()

                Dim text(6) As String
                text(0) = Format(value.Numero, "000000")
                text(1) = value.Data
                text(2) = value.NomeFormContenitore
                text(3) = value.Posizione.X
                text(4) = value.Posizione.Y
                ' The escaped text is what gets stored in both the file and the array, not only in
                ' the file.
                value.Txt = AnalisiTestoToSave(value.Txt)
                text(5) = value.Txt
                text(6) = value.TypeStyle

                Dim i As Int16
                Dim J As Int16

                If _PostItItems IsNot Nothing Then
                    For i = 0 To _PostItItems.Length - 1
                        If _PostItItems(i).Numero = value.Numero Then
                            ' Relies on file row i holding the same note as _PostItItems(i).
                            For J = 0 To Obj.NumeroCampi - 1
                                .Riga(i, J) = text(J)
                            Next
                            .save()
                            _PostItItems(i) = value
                            Exit Property
                        End If
                    Next
                End If
                .Append(text)
                .save()

                If _PostItItems Is Nothing Then
                    ReDim _PostItItems(0)
                    _PostItItems(0) = value
                Else
                    ReDim Preserve _PostItItems(_PostItItems.Length + 0)
                    _PostItItems(_PostItItems.Length - 1) = value
                End If
            End With
        End Set
    End Property

    ''' <summary>
    ''' Index addresses both the file row and the array element, which must stay aligned.
    ''' </summary>
    Public Sub Delete(ByVal Index As Int16)
        With New FileText(PATHNOTE & Nomefile)
            .CharOpen = "«"
            .CharClose = "»"
            .Open()
            .RemoveAt(Index)
            .save()
        End With
        ' The new array is one shorter. E.g. three notes, delete index 1: elements 0 and 2 move to
        ' positions 0 and 1. With one note it becomes an empty array, not Nothing.
        Dim str(0 To _PostItItems.Length - 2) As StrPostIt
        Dim nr As Int16 = 0
        Dim i As Int16
        For i = 0 To _PostItItems.Length - 1
            If i <> Index Then
                str(nr) = _PostItItems(i)
                nr += 1
            End If
        Next
        _PostItItems = str
    End Sub

    ''' <summary>
    ''' Fills _PostItItems directly and returns it. When the file has no rows, the current array is
    ''' returned unchanged, which is Nothing on a first load.
    ''' </summary>
    Private Function Open_Notes() As StrPostIt()
        Dim obj As New FileText(PATHNOTE & Nomefile)
        With obj
            .CharOpen = "«"
            .CharClose = "»"

            .Open()
            If .numeroRighe > 0 Then

                ReDim _PostItItems(.numeroRighe - 1)
                Dim pst As StrPostIt
                Dim i As Int16
                For i = 0 To .numeroRighe - 1
                    pst = New StrPostIt
                    pst.Numero = CType(obj.Riga(i, 0), Integer)
                    pst.Data = CType(obj.Riga(i, 1), Date)
                    pst.NomeFormContenitore = obj.Riga(i, 2)
                    pst.Posizione.X = CType(obj.Riga(i, 3), Integer)
                    pst.Posizione.Y = CType(obj.Riga(i, 4), Integer)
                    ' Turns § back into line breaks, the reverse of AnalisiTestoToSave. Angle
                    ' brackets written in place of « » are left as they are.
                    pst.Txt = Replace(obj.Riga(i, 5), "§", vbCrLf)
                    pst.TypeStyle = CType(obj.Riga(i, 6), Integer)
                    _PostItItems(i) = pst
                Next
            End If

        End With
        Return _PostItItems
    End Function
    ''' <summary>
    ''' Takes the last element's number plus one, not the largest number, e.g. last 7 gives 8. An
    ''' empty array makes index -1 throw, which is caught and returns 1.
    ''' </summary>
    Public Function NuovoNumero() As Integer
        Dim ultimoNumeroUsato As Integer = 0
        If Not _PostItItems Is Nothing Then
            Try
                ultimoNumeroUsato = _PostItItems(_PostItItems.Length - 1).Numero
                ultimoNumeroUsato += 1
                NuovoNumero = ultimoNumeroUsato
            Catch ex As Exception
                Return 1
            End Try
        Else
            Return 1
        End If

    End Function
    Private Sub SalvaTesto(ByVal sender As Object, ByVal testo As String, ByVal e As System.EventArgs)
        ' The sender is late bound; the number comes from the control name prefix set at creation.
        Dim num As Integer = CType(sender.name.ToString.Substring(0, 6), Integer)
        Dim i As Int16
        For i = 0 To _PostItItems.Length - 1
            If _PostItItems(i).Numero = num Then
                _PostItItems(i).Txt = testo
                Me.add = _PostItItems(i)
                Exit Sub
            End If
        Next
    End Sub
    Private Sub ChiudiPost(ByVal sender As Object, ByVal e As EventArgs)

        'Nuovo metodo di cancellazione del file da memoria
        Dim num As Integer = CType(sender.name.ToString.Substring(0, 6), Integer)
        Dim i As Int16
        For i = 0 To _PostItItems.Length - 1
            If _PostItItems(i).Numero = num Then
                Delete(i)
                Exit For
            End If
        Next
        ' Disposing the control removes it from the form after its record is gone.
        sender.dispose()
    End Sub

    Private Sub CambiaStile(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim num As Integer = CType(sender.name.ToString.Substring(0, 6), Integer)
        Dim i As Int16
        For i = 0 To _PostItItems.Length - 1
            If _PostItItems(i).Numero = num Then
                ' The loop has no Exit, so every record with this number gets the control's
                ' current style.
                _PostItItems(i).TypeStyle = CType(sender, PostIt).PostItStyle
                Me.add = _PostItItems(i)
            End If
        Next
    End Sub
    Private Sub CambiaPosizione(ByVal sender As Object, ByVal e As EventArgs)
        Dim num As Integer = CType(sender.name.ToString.Substring(0, 6), Integer)
        Dim i As Int16
        For i = 0 To _PostItItems.Length - 1
            If _PostItItems(i).Numero = num Then
                _PostItItems(i).Posizione = sender.location
                Me.add = _PostItItems(i)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Restores at most one record per tick, at index x, then advances. A restored note is added on
    ''' the next tick.
    ''' </summary>
    Private Sub Tim_Tick(ByVal sender As Object, ByVal e As EventArgs)
        If _PostItItems Is Nothing Then
            sender.stop()
            sender.enabled = False
            Exit Sub
        End If

        If x = _PostItItems.Length Then
            sender.stop
            sender.enabled = False
            Exit Sub
        End If

        If _PostItItems IsNot Nothing Then

            'Controllo esistenza form Client
            If Not _frm.Created Then Exit Sub

            'Controllo inserimento nuova postit sulla medesima posizione
            If x = 0 Then
                contatore_position += 1
            Else

                ' When this note sits 20 px right of the previous one, the counter is bumped, so
                ' notes made later keep the cascade going past the restored ones.
                If _PostItItems(x).Posizione.X - _PostItItems(x - 1).Posizione.X = 20 Then
                    contatore_position += 1
                End If

            End If

            Dim n As Integer = x
            ' Only notes saved under this form's name and not already present as a control with
            ' that key are created; x advances in either case.
            If _PostItItems(n).NomeFormContenitore = _frm.Name.ToString AndAlso Not _frm.Controls.ContainsKey(Format(_PostItItems(n).Numero, "000000") & "PostIt") Then
                ctrl = New PostIt()
                'Attarengger lo style
                ctrl.PostItStyle = _PostItItems(n).TypeStyle
                'ricercare la posizione
                If x = 0 Then
                    ' Only the first stored record gets sfondato set to True.
                    ctrl.sfondato = True
                Else
                    ctrl.sfondato = False
                End If
                ctrl.Text = _PostItItems(n).Txt
                ctrl.Parent = _frm
                ctrl.Location = _PostItItems(n).Posizione
                ctrl.Name = Format(_PostItItems(n).Numero, "000000") & "PostIt"
                AddHandler ctrl.TestoChange, AddressOf SalvaTesto
                AddHandler ctrl.ChangeStyle, AddressOf CambiaStile
                AddHandler ctrl.Chiudi, AddressOf ChiudiPost
                AddHandler ctrl.ChangePosition, AddressOf CambiaPosizione
                _frm.Controls.Add(ctrl)
                ctrl.BringToFront()
            End If
            x += 1
        End If
    End Sub

    ''' <summary>
    ''' « and » delimit fields in the file, so they become &lt; and &gt;. Line breaks become § so
    ''' Open_Notes can restore them.
    ''' </summary>
    Private Function AnalisiTestoToSave(ByVal Testo As String) As String
        If InStr(Testo, "«") > 0 Or InStr(Testo, "»") > 0 Then
            Testo = Replace(Testo, "«", "<")
            Testo = Replace(Testo, "»", ">")
        End If

        Return Replace(Testo, vbCrLf, "§")


    End Function
End Class
