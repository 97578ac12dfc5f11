' Lists fixed-width .dat files from the folder in the PathInforiv setting for the agency chosen in
' ComboBox1, then parses the file picked in ListView1 into article records and shows them paired
' in ListView2. Loading the form reads the agencies. Each selection change rescans the folder and
' lists the qualifying files, storing each file's position in the shared files array as the row's
' first column. Button1 uses that number to reopen the file, fill ArtsIn, ArtsOut and _Bolla, pair
' the records by barcode and switch tabs. Button2 sets Esporta and closes the dialog, so files,
' ListView1 and ArtsIn/ArtsOut must all come from the same scan and parse.
Imports System.IO
Public Class frmInforiv

#Region "Strutture"
    ''' <summary>
    ''' Header of one parsed note, taken from a BC or TD line near the end of the file: number,
    ''' date, copy count and the trimmed text at positions 29-48.
    ''' </summary>
    Structure StrBolla
        Dim NumBolla As Integer
        Dim DataBolla As Date
        Dim Numerocopie As Integer
        Dim tipobolla As String
    End Structure
    ''' <summary>
    ''' One article, built from an AP line plus the line that follows it. Every String field is a
    ''' raw fixed-width slice kept with its leading zeros. Only ContoDeposito and Scadenza are
    ''' derived values.
    ''' </summary>
    Structure StrBollaIN
        Dim Tipologia As String
        Dim PrimoCodice As String
        Dim SecondoCodice As String
        Dim Uscita As String
        Dim DataRilascio As String
        Dim Descrizione As String
        Dim Cadenza As String
        Dim PrezzoV As String
        Dim PrezzoA As String
        Dim CodiceArticolo As String
        Dim Codbar As String
        Dim TerzoCod As String
        Dim Genere As String
        Dim ContoDeposito As Boolean
        Dim Scadenza As Date
        Dim Tipologia2 As String
        Dim NumBolla As String
        Dim CodFO_01 As String
        Dim ConsegnatoIN As String
        Dim CodReso1 As String
        Dim Forniti As String
        Dim PRG As String
    End Structure
#End Region

#Region "Dichiarazioni Variabili"
    'Var Private
    Private FlAgenzie As FileText
    ''' <summary>
    ''' Both paths are read from the settings once, when the form instance is created, so a change
    ''' to the setting takes effect only on a new form.
    ''' </summary>
    Private pathinBox As String = SetEdicola.Default.PathInforiv
    Private pathOutBox As String = SetEdicola.Default.PathInforivOut
    ''' <summary>
    ''' Sorted file paths from the last scan. ListView1 stores indexes into this array, and
    ''' RecuperaBolla reads them back, so it must not be rebuilt between listing and loading.
    ''' </summary>
    Private files() As String
    'Var Pubbliche
    Public ArtsIn() As StrBollaIN
    Public ArtsOut() As StrBollaIN
    ''' <summary>
    ''' Filled by RecuperaBolla from the note's BC or TD trailer line; it keeps its previous value
    ''' if the file has no such line among its last three.
    ''' </summary>
    Public _Bolla As StrBolla
    ''' <summary>
    ''' Backing field of Esporta. Button2 sets it from whether ListView2 has rows.
    ''' </summary>
    Public _Esporta As Boolean = False
#End Region

#Region "Proprieta"
    'Proprietà form
    Public Property Esporta() As Boolean
        Get
            Return _Esporta
        End Get
        Set(ByVal value As Boolean)
            _Esporta = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' RecuperaBolla exits quietly when no file row is selected, but the tab still switches,
    ''' showing whatever ListView2 held before.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        RecuperaBolla()
        TabControl1.SelectTab(1)
        'Caricare la bolla indicata.
    End Sub

    Private Sub Label1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    Private Sub frmInforiv_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CaricaAgenzie()
    End Sub
    ''' <summary>
    ''' Each row of agenzie.csb contributes its code column to ComboBox1, in file order, so a combo
    ''' index is also a row index into FlAgenzie. Setting SelectedIndex to 0 raises
    ''' SelectedIndexChanged, which lists the first agency's files at once. An empty file leaves the
    ''' combo empty and lists nothing.
    ''' </summary>
    Private Sub CaricaAgenzie()
        Dim i As Int16
        FlAgenzie = New FileText(Generale.DatiPath + "agenzie.csb")
        With FlAgenzie
            .CharOpen = "<"
            .CharClose = ">"
            .Open()
            ComboBox1.Items.Clear()
            If .numeroRighe > 0 Then
                For i = 0 To .numeroRighe - 1
                    ComboBox1.Items.Add(.Riga(i, FileText.typeInfo.codice))
                Next
                ComboBox1.SelectedIndex = 0
            End If
        End With
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        CaricaBolleInforiv()
    End Sub

    ''' <summary>
    ''' Rebuilds ListView1 from the folder. The array is sorted ascending and then walked from its
    ''' end through conta, so rows appear in descending name order while el(0) keeps each file's
    ''' original index. A file is listed only if its name starts with a valid date within the last
    ''' 15 months, the name contains the agency code or description, and its trailer parses. Any
    ''' exception in the column parsing drops that file silently.
    ''' </summary>
    Private Sub CaricaBolleInforiv()
        If ComboBox1.SelectedIndex = -1 Then
            Exit Sub
        End If
        Dim conta As Integer
        Dim Meseanno As Date
        Dim codInfo As String = FlAgenzie.Riga(ComboBox1.SelectedIndex, FileText.typeInfo.codice)
        Dim DescInfo As String = FlAgenzie.Riga(ComboBox1.SelectedIndex, FileText.typeInfo.descrizione)
        Dim riga1 As ListViewItem
        Dim fileinput() As String

        Dim NomeFile As String
        files = Directory.GetFiles(pathinBox, "*.dat")
        Array.Sort(files)

        Dim el(7) As String
        ListView1.Items.Clear()
        conta = files.Length - 1
        ReDim fileinput(10)
        For i = 0 To files.Length - 1
            NomeFile = Path.GetFileName(files(conta))
            ' The first six characters of the name are read as yymmdd and rearranged to dd/mm/yy
            ' before parsing. A name shorter than six characters throws here, outside any Try.
            If IsDate(NomeFile.Substring(4, 2) + "/" + NomeFile.Substring(2, 2) + "/" + NomeFile.Substring(0, 2)) Then
                Meseanno = NomeFile.Substring(4, 2) + "/" + NomeFile.Substring(2, 2) + "/" + NomeFile.Substring(0, 2)
                ' DateAdd moves today back by 15 months, so files named inside that window pass
                ' and older ones are skipped.
                If Meseanno >= DateAdd(DateInterval.Month, -15, System.DateTime.Today.Date) Then
                    ' Either match is enough. The agency code and description come from the same
                    ' FlAgenzie row as the combo selection.
                    If InStr(NomeFile, codInfo) > 0 Or InStr(NomeFile, DescInfo) > 0 Then
                        fileinput = File.ReadAllLines(files(conta))
                        Dim stringaInput As String = ""


                        Dim nop As String = ""
                        Dim dataop1 As Date
                        ' The summary line is found from the end. When the last line starts with
                        ' MB, the loop walks backwards over every consecutive MB line and stops on
                        ' the first line of another kind, which becomes stringaInput. A file of
                        ' only MB lines ends with its first line here.
                        stringaInput = fileinput(fileinput.Length - 1)
                        If stringaInput.Substring(0, 2) = "MB" Then
                            nop = stringaInput.Substring(57, stringaInput.Length - 58)
                            nop = nop.Replace("|", Chr(13))
                            dataop1 = stringaInput.Substring(33, 2) + "/" + stringaInput.Substring(31, 2) + "/" + stringaInput.Substring(27, 4)
                            Dim rigaLetta As Integer
                            rigaLetta = fileinput.Length - 1
                            Dim j As Int16
                            For j = 0 To fileinput.Length - 1
                                stringaInput = fileinput(rigaLetta)
                                If stringaInput.Substring(0, 2) = "MB" Then
                                    nop = stringaInput.Substring(57, stringaInput.Length - 58)
                                    nop = nop.Replace("|", Chr(13))
                                    dataop1 = stringaInput.Substring(33, 2) + "/" + stringaInput.Substring(31, 2) + "/" + stringaInput.Substring(27, 4)
                                Else
                                    stringaInput = fileinput(rigaLetta)
                                    Exit For
                                End If
                                rigaLetta = rigaLetta - 1
                            Next
                        End If

                        ' Files whose summary line is SA, ED or TD are not listed. Jumping to
                        ' loopfine still decrements conta, so the indexes of later files stay
                        ' correct.
                        If stringaInput.Substring(0, 2) = "SA" Then
                            GoTo loopfine
                        End If


                        If stringaInput.Substring(0, 2) = "ED" Then
                            GoTo loopfine
                        End If


                        If stringaInput.Substring(0, 2) = "TD" Then
                            GoTo loopfine
                        End If

                        ' Column 0 is the index into files that RecuperaBolla reads back. It must
                        ' stay the first column.
                        el(0) = conta

                        Dim dd As Date


                        ' Positions 9-16 are read as yyyymmdd and rearranged to dd/mm/yyyy. A
                        ' parse failure is swallowed, and dd is then not assigned by this step.
                        Try
                            dd = stringaInput.Substring(15, 2) + "/" + stringaInput.Substring(13, 2) + "/" + stringaInput.Substring(9, 4)
                        Catch ex As Exception
                        End Try

                        ' The remaining columns come from fixed positions on the same line. Any
                        ' too-short line or non-numeric field throws, and the Catch skips the
                        ' whole row instead of adding a partial one.
                        Try
                            el(1) = dd

                            Dim nreso1 As String
                            nreso1 = stringaInput.Substring(2, 3)
                            el(2) = nreso1

                            Dim resto1 As String
                            ' CInt drops leading zeros, so a field of "0000001234" is shown as
                            ' 1234.
                            resto1 = CInt(stringaInput.Substring(19, 10))
                            el(3) = resto1

                            Dim tipobolla As String
                            Dim descboll As String
                            tipobolla = stringaInput.Substring(17, 1)
                            descboll = stringaInput.Substring(29, 20).Trim
                            el(4) = tipobolla
                            el(5) = descboll


                            Dim impbolla As Double
                            ' The amount is six integer digits at 57 and two decimals at 63,
                            ' joined with a comma. For example "000123" and "05" give "123,05",
                            ' which becomes 123.45 only under a culture that uses a comma as the
                            ' decimal separator.
                            impbolla = CInt(stringaInput.Substring(57, 6)) & "," & stringaInput.Substring(63, 2)
                            el(6) = impbolla

                            ' Positions 49-55 are read as a whole number for the last column.
                            Dim testh As Integer
                            testh = CInt(stringaInput.Substring(49, 7))
                            el(7) = testh

                            riga1 = New ListViewItem(el)

                            ListView1.Items.Add(riga1)
                        Catch ex As Exception
                        End Try
                    End If
                End If
            End If
' Shared end of every iteration, including the skipped ones, so conta always moves back by exactly
' one file per pass.
loopfine:
            conta = conta - 1
        Next
    End Sub
    ''' <summary>
    ''' Loads the note selected in ListView1. Line pairs become ArtsIn or ArtsOut records, which are
    ''' paired by barcode into display rows. The header comes from the last lines, and ListView2
    ''' gets one row per pairing slot. It does nothing when the list is empty or has no selection.
    ''' </summary>
    Private Sub RecuperaBolla()
        If ListView1.Items.Count = 0 Then
            Exit Sub
        End If

        If ListView1.SelectedIndices.Count = 0 Then
            Exit Sub
        End If
        Dim i As Int16
        Dim j As Integer
        Dim indice As Int16
        Dim idfile As Integer
        indice = ListView1.SelectedIndices(0)
        ' The first column holds the index into files written by CaricaBolleInforiv. The
        ' conversion from text to Integer relies on that column always being numeric.
        idfile = ListView1.Items(indice).SubItems(0).Text


        Dim filelet() As String
        Dim filname As String

        filname = files(idfile)

        filelet = File.ReadAllLines(filname)
        ' Cleared so that records from a previously loaded note are not appended to.
        ArtsIn = Nothing
        ArtsOut = Nothing

        ' Two parallel slot arrays: for display row j, righeusciteprese holds an ArtsIn index and
        ' righeusciteprese2 holds an ArtsOut index. A value of 0 means the slot is empty, so a
        ' real index 0 is stored as -1. Sizing both to the line count leaves room, because each
        ' record uses two lines.
        Dim righeusciteprese() As Integer
        Dim righeusciteprese2() As Integer
        ReDim righeusciteprese(filelet.Length - 1)
        ReDim righeusciteprese2(filelet.Length - 1)

        Dim rp As Integer = 0


        Dim codicebar As String = ""
        Dim datainiziale As String = ""
        Dim j1 As Int16 = 0
        Dim rigaresep As String = ""
        Dim presok As Boolean = False
        Dim presok2 As Boolean = False


        Dim rigardresp As String = ""

        ' Lines are taken two at a time: line i must be the AP article line and line i+1 the
        ' movement line that qualifies it. A pair that matches neither test below is skipped.
        For i = 0 To filelet.Length - 1 Step 2

            ' With an odd line count the last line has no partner and is ignored.
            If i + 1 > filelet.Length - 1 Then
                Exit For
            End If

            If filelet(i).Substring(0, 2) = "AP" And (filelet(i + 1).Substring(0, 2) = "FO" Or filelet(i + 1).Substring(0, 2) = "FB" Or filelet(i + 1).Substring(0, 2) = "FU") Then

                Dim ArticoliIn As New StrBollaIN
                ArticoliIn.Tipologia = filelet(i).Substring(0, 2)
                ArticoliIn.PrimoCodice = filelet(i).Substring(9, 6)
                ArticoliIn.SecondoCodice = filelet(i).Substring(27, 9)
                ' The UscitaInforiv setting picks where the value is read: 0 reads five characters
                ' at position 120 and 1 reads them at position 34. Any other setting value leaves
                ' Uscita as Nothing.
                If SetEdicola.Default.UscitaInforiv = 0 Then
                    ArticoliIn.Uscita = filelet(i).Substring(38 + 82, 5)
                End If
                If SetEdicola.Default.UscitaInforiv = 1 Then
                    ArticoliIn.Uscita = filelet(i).Substring(36 - 2, 5)
                End If
                ArticoliIn.DataRilascio = filelet(i).Substring(44, 8)
                ArticoliIn.Descrizione = filelet(i).Substring(52, 40).Trim
                rigaresep = ArticoliIn.Descrizione + " " + ArticoliIn.Uscita
                ArticoliIn.Cadenza = filelet(i).Substring(92, 2)
                ' Cadenza is a two-character string compared with numbers, so it is converted
                ' numerically. "15" gives True and "12" gives False. Every FB record is True
                ' whatever its value. A non-numeric value throws, and nothing here catches it.
                If (ArticoliIn.Cadenza > 12 And ArticoliIn.Cadenza < 24) Or filelet(i + 1).Substring(0, 2) = "FB" Then
                    ArticoliIn.ContoDeposito = True
                Else
                    ArticoliIn.ContoDeposito = False
                End If

                ' For FO and FB the expiry is set only when positions 129-130 read NN or NS and
                ' positions 131-138 form a valid yyyymmdd date. Otherwise Scadenza keeps the
                ' default Date value. FU records always get today.
                If filelet(i + 1).Substring(0, 2) <> "FU" Then
                    If filelet(i + 1).Substring(129, 2) = "NN" Or filelet(i + 1).Substring(129, 2) = "NS" Then
                        Dim stringadata As String = filelet(i + 1).Substring(137, 2) + "/" + filelet(i + 1).Substring(135, 2) + "/" + filelet(i + 1).Substring(131, 4)


                        If IsDate(stringadata) Then
                            ArticoliIn.Scadenza = filelet(i + 1).Substring(137, 2) + "/" + filelet(i + 1).Substring(135, 2) + "/" + filelet(i + 1).Substring(131, 4)
                        End If
                    End If
                Else
                    ArticoliIn.Scadenza = DateTime.Today
                End If

                ArticoliIn.PrezzoV = filelet(i).Substring(94, 6)
                ArticoliIn.PrezzoA = filelet(i).Substring(100, 10)
                ArticoliIn.CodiceArticolo = filelet(i).Substring(111, 9)
                ArticoliIn.Codbar = filelet(i).Substring(125, 13)
                ArticoliIn.TerzoCod = filelet(i).Substring(138, 17)
                ArticoliIn.Genere = filelet(i).Substring(139, 3)
                ArticoliIn.Tipologia2 = filelet(i + 1).Substring(0, 2)
                ArticoliIn.NumBolla = filelet(i + 1).Substring(19, 10)
                ArticoliIn.CodFO_01 = filelet(i + 1).Substring(29, 9)
                ' The delivered quantity is read at position 79 for FB and position 61 otherwise.
                ' The next test then overwrites it with zeros for FU and FB, so only FO keeps a
                ' value from the file.
                If filelet(i + 1).Substring(0, 2) = "FB" Then
                    ArticoliIn.ConsegnatoIN = filelet(i + 1).Substring(79, 7)
                Else
                    ArticoliIn.ConsegnatoIN = filelet(i + 1).Substring(61, 7)
                End If
                If filelet(i + 1).Substring(0, 2) = "FU" Or filelet(i + 1).Substring(0, 2) = "FB" Then
                    ArticoliIn.ConsegnatoIN = "0000000"
                End If

                ' The array grows by one element per record, so ArtsIn keeps the file's order.
                If ArtsIn Is Nothing Then
                    ReDim ArtsIn(0)
                    ArtsIn(0) = ArticoliIn
                Else
                    ReDim Preserve ArtsIn(ArtsIn.Length)
                    ArtsIn(ArtsIn.Length - 1) = ArticoliIn
                End If
            End If

            ' Unlike ArtsIn, Uscita is always read at position 36 here, whatever the UscitaInforiv
            ' setting.
            If filelet(i).Substring(0, 2) = "AP" And (filelet(i + 1).Substring(0, 2) = "RR" Or filelet(i + 1).Substring(0, 2) = "RD") Then

                Dim ArticoliOut As New StrBollaIN
                ArticoliOut.Tipologia = filelet(i).Substring(0, 2)
                ArticoliOut.PrimoCodice = filelet(i).Substring(9, 6)
                ArticoliOut.SecondoCodice = filelet(i).Substring(27, 9)
                ArticoliOut.Uscita = filelet(i).Substring(36, 5)
                ArticoliOut.DataRilascio = filelet(i).Substring(44, 8)
                ArticoliOut.Descrizione = filelet(i).Substring(52, 40).Trim
                rigardresp = ArticoliOut.Descrizione + " " + ArticoliOut.Uscita
                ArticoliOut.Cadenza = filelet(i).Substring(92, 2)
                If ArticoliOut.Cadenza > 12 And ArticoliOut.Cadenza < 24 Then
                    ArticoliOut.ContoDeposito = True
                Else
                    ArticoliOut.ContoDeposito = False
                End If
                ArticoliOut.PrezzoV = filelet(i).Substring(94, 6)
                ArticoliOut.PrezzoA = filelet(i).Substring(100, 10)
                ArticoliOut.CodiceArticolo = filelet(i).Substring(111, 9)
                ArticoliOut.Codbar = filelet(i).Substring(125, 13)
                ArticoliOut.TerzoCod = filelet(i).Substring(138, 17)
                ArticoliOut.Genere = filelet(i).Substring(139, 3)
                ArticoliOut.Tipologia2 = filelet(i + 1).Substring(0, 2)
                ArticoliOut.NumBolla = filelet(i + 1).Substring(19, 10)
                ' CodReso1 and PRG both start at position 61: CodReso1 takes nine characters and
                ' PRG takes the first three of them.
                ArticoliOut.CodReso1 = filelet(i + 1).Substring(61, 9)
                ArticoliOut.Forniti = filelet(i + 1).Substring(82, 7)
                ArticoliOut.PRG = filelet(i + 1).Substring(61, 3)
                If ArtsOut Is Nothing Then
                    ReDim ArtsOut(0)
                    ArtsOut(0) = ArticoliOut
                Else
                    ReDim Preserve ArtsOut(ArtsOut.Length)
                    ArtsOut(ArtsOut.Length - 1) = ArticoliOut
                End If
            End If
        Next

        j = 0


        ' With no ArtsIn record, one empty element is created so that flagIn and the pairing loops
        ' have a valid array. Its Descrizione is Nothing, which the display loop checks for.
        If ArtsIn Is Nothing Then
            ReDim ArtsIn(0)
        End If
        ' flagIn and flagOut mark records already placed on a row, so each record appears at most
        ' once.
        Dim flagIn(ArtsIn.Length - 1) As Boolean
        Dim flagOut() As Boolean
        If ArtsOut IsNot Nothing Then
            ReDim flagOut(ArtsOut.Length - 1)
        End If
        Dim presoOut As Boolean = False
        ' The kind of the second line decides which side drives the pairing. For RR or RD each
        ' ArtsOut record opens a row in file order; otherwise each ArtsIn record does. The file
        ' must have at least two lines.
        If filelet(1).Substring(0, 2) = "RR" Or filelet(1).Substring(0, 2) = "RD" Then
            If ArtsOut IsNot Nothing Then
                ' Each unused ArtsOut record opens row j, and the first unused ArtsIn record with
                ' the same Codbar joins it. For example, barcodes Out [A,B] and In [B,A] give rows
                ' (Out0, In1) and (Out1, In0), stored as -1/1 and 1/-1.
                For k = 0 To ArtsOut.Length - 1
                    If flagOut(k) = False Then
                        If k = 0 Then
                            righeusciteprese2(j) = -1
                        Else
                            righeusciteprese2(j) = k
                        End If
                        flagOut(k) = True
                        presoOut = False
                        For k1 = 0 To ArtsIn.Length - 1
                            If ArtsIn(k1).Codbar = ArtsOut(k).Codbar And flagIn(k1) = False And presoOut = False Then
                                If k1 = 0 Then
                                    righeusciteprese(j) = -1
                                Else
                                    righeusciteprese(j) = k1
                                End If

                                flagIn(k1) = True
                                presoOut = True
                            End If
                            ' A second unused ArtsIn record with the same barcode opens a new row
                            ' and pulls the next unused ArtsOut record with that barcode onto it.
                            ' With Out [A,A] and In [A,A] this gives rows (Out0, In0) and (Out1,
                            ' In1). k1 is at least 1 here, so storing it directly cannot produce
                            ' the empty value 0.
                            If ArtsIn(k1).Codbar = ArtsOut(k).Codbar And flagIn(k1) = False And presoOut = True Then
                                j = j + 1
                                For k2 = k To ArtsOut.Length - 1
                                    If ArtsOut(k2).Codbar = ArtsOut(k).Codbar And flagOut(k2) = False Then
                                        flagOut(k2) = True
                                        If k2 = 0 Then
                                            righeusciteprese2(j) = -1
                                            Exit For
                                        Else
                                            righeusciteprese2(j) = k2
                                            Exit For
                                        End If
                                    End If
                                Next
                                righeusciteprese(j) = k1
                                flagIn(k1) = True
                            End If
                        Next
                        j = j + 1
                    End If
                Next
                ' Unpaired ArtsIn records get rows of their own, but only when ArtsOut is the
                ' shorter array.
                If ArtsOut.Length < ArtsIn.Length Then
                    For k3 As Int16 = 0 To ArtsIn.Length - 1
                        If flagIn(k3) = False Then
                            righeusciteprese(j) = If(k3 = 0, -1, k3)
                            j = j + 1
                        End If
                    Next
                End If
            End If
        Else
            ' Mirror of the branch above with the roles swapped. Each unused ArtsIn record opens a
            ' row and the first unused ArtsOut record with the same barcode joins it. With no
            ' ArtsOut, every ArtsIn record gets a row by itself.
            Dim presoIn As Boolean

            If ArtsIn IsNot Nothing Then
                For k = 0 To ArtsIn.Length - 1
                    If flagIn(k) = False Then
                        If k = 0 Then
                            righeusciteprese(j) = -1
                        Else
                            righeusciteprese(j) = k
                        End If

                        flagIn(k) = True
                        presoIn = False
                        If ArtsOut Is Nothing Then
                        Else
                            For k1 = 0 To ArtsOut.Length - 1
                                If ArtsOut(k1).Codbar = ArtsIn(k).Codbar And flagOut(k1) = False And presoIn = False Then
                                    If k1 = 0 Then
                                        righeusciteprese2(j) = -1
                                    Else
                                        righeusciteprese2(j) = k1
                                    End If
                                    flagOut(k1) = True
                                    presoIn = True
                                End If
                                If ArtsOut(k1).Codbar = ArtsIn(k).Codbar And flagOut(k1) = False And presoIn = True Then
                                    j = j + 1
                                    For k2 = k To ArtsIn.Length - 1
                                        If ArtsIn(k2).Codbar = ArtsIn(k).Codbar And flagIn(k2) = False Then
                                            flagIn(k2) = True
                                            If k2 = 0 Then
                                                righeusciteprese(j) = -1
                                                Exit For
                                            Else
                                                righeusciteprese(j) = k2
                                                Exit For
                                            End If
                                        End If
                                    Next
                                    righeusciteprese2(j) = k1
                                    flagOut(k1) = True
                                End If
                            Next

                        End If

                        j = j + 1
                    End If
                Next

            End If

            ' Unpaired ArtsOut records are appended only when ArtsIn is the shorter array.
            If ArtsOut IsNot Nothing Then
                If ArtsIn.Length < ArtsOut.Length Then
                    For k3 As Int16 = 0 To ArtsOut.Length - 1
                        If flagOut(k3) = False Then
                            righeusciteprese2(j) = If(k3 = 0, -1, k3)
                            j = j + 1
                        End If
                    Next
                End If
            End If
        End If

        ' Only the last three lines are searched for a BC or TD header, so the file needs at least
        ' three lines. If several match, the last one wins. The note date at positions 9-16 is
        ' yyyymmdd and is rearranged to dd/mm/yyyy.
        For i = filelet.Length - 3 To filelet.Length - 1
            If filelet(i).Substring(0, 2) = "BC" Or filelet(i).Substring(0, 2) = "TD" Then


                _Bolla = Nothing

                _Bolla.NumBolla = CInt(filelet(i).Substring(19, 10))
                Dim datainput As String
                datainput = filelet(i).Substring(9, 8)
                _Bolla.DataBolla = datainput.Substring(6, 2) + "/" + datainput.Substring(4, 2) + "/" + datainput.Substring(0, 4)
                _Bolla.Numerocopie = CInt(filelet(i).Substring(50, 7))

                _Bolla.tipobolla = filelet(i).Substring(29, 20).Trim
                Label3.Text = _Bolla.tipobolla & " n." & _Bolla.NumBolla & " del " & _Bolla.DataBolla
            End If
        Next


        ' Thirteen columns: 0-4 come from the ArtsIn record of the row and 5-12 from the ArtsOut
        ' record.
        Dim elb(12) As String
        Dim riga As ListViewItem
        j1 = 0
        ListView2.Items.Clear()
        Dim numerorighe As Int16 = 0
        If ArtsIn Is Nothing And ArtsOut IsNot Nothing Then
            numerorighe = ArtsOut.Length
        End If
        If ArtsIn IsNot Nothing And ArtsOut Is Nothing Then
            numerorighe = ArtsIn.Length
        End If
        If ArtsIn IsNot Nothing And ArtsOut IsNot Nothing Then
            If ArtsIn.Length > ArtsOut.Length Then
                numerorighe = ArtsIn.Length
            Else
                numerorighe = ArtsOut.Length
            End If
        End If

        Dim ordinaIn As Int32 = 0
        Dim ordinainb As Int32 = 0
        ' j now counts the rows built by the pairing, so the loop below covers exactly the filled
        ' slots.
        Dim limite As Int32 = j
        Dim kin As Int32 = 0


        For j = 0 To limite - 1

            ' A value of 0 marks an empty slot, and -1 is mapped back to index 0. An empty slot
            ' leaves those columns blank, so one side can be missing on a row.
            If righeusciteprese(j) <> 0 Then
                kin = righeusciteprese(j)
                If kin = -1 Then
                    kin = 0
                End If
                ' The placeholder created when ArtsIn was empty has Descrizione Nothing and is
                ' shown as blank columns.
                If ArtsIn(kin).Descrizione Is Nothing Then
                    elb(0) = ""
                    elb(1) = ""
                    elb(2) = ""
                    elb(3) = ""
                    elb(4) = ""
                Else
                    Dim f As Integer
                    f = kin
                    elb(0) = ArtsIn(f).Uscita
                    elb(1) = ArtsIn(f).Descrizione
                    elb(2) = CInt(ArtsIn(f).ConsegnatoIN)
                    ' Prices are split at a fixed point: PrezzoV "001250" becomes 12 & "," & "50",
                    ' and PrezzoA "0001500000" becomes 1 & "," & "500000". CInt strips the integer
                    ' part's leading zeros.
                    elb(3) = CInt(ArtsIn(f).PrezzoV.Substring(0, 4)) & "," & ArtsIn(f).PrezzoV.Substring(4, 2)
                    elb(4) = CInt(ArtsIn(f).PrezzoA.Substring(0, 4)) & "," & ArtsIn(f).PrezzoA.Substring(4, 6)
                End If

            End If
            If righeusciteprese2(j) <> 0 Then
                kin = righeusciteprese2(j)
                If kin = -1 Then
                    kin = 0
                End If
                Dim f As Integer
                f = kin
                elb(5) = CInt(ArtsOut(f).PrezzoA.Substring(0, 4)) & "," & ArtsOut(f).PrezzoA.Substring(4, 6)
                elb(6) = ArtsOut(f).CodiceArticolo
                elb(7) = ArtsOut(f).Uscita
                elb(8) = ArtsOut(f).Descrizione
                elb(9) = CInt(ArtsOut(f).Forniti)
                elb(10) = CInt(ArtsOut(f).PrezzoV.Substring(0, 4)) & "," & ArtsOut(f).PrezzoV.Substring(4, 2)
                elb(11) = CInt(ArtsOut(f).PRG)
                elb(12) = CInt(ArtsOut(f).PrezzoA.Substring(0, 4)) & "," & ArtsOut(f).PrezzoA.Substring(4, 6)
                j1 = j1 + 1
            End If
            ' Every column is cleared after each row is added, so a row filled on one side does
            ' not carry the previous row's values on the other side.
            riga = New ListViewItem(elb)
            ListView2.Items.Add(riga)
            elb(0) = ""
            elb(1) = ""
            elb(2) = ""
            elb(3) = ""
            elb(4) = ""
            elb(5) = ""
            elb(6) = ""
            elb(7) = ""
            elb(8) = ""
            elb(9) = ""
            elb(10) = ""
            elb(11) = ""
            elb(12) = ""
        Next

    End Sub

    ''' <summary>
    ''' Esporta is true only when the detail list has rows. The dialog ends through its result, which
    ''' disposes nothing, so ArtsIn, ArtsOut and _Bolla stay readable on the instance.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If ListView2.Items.Count = 0 Then
            _Esporta = False
        Else
            _Esporta = True
        End If
        Me.DialogResult = DialogResult.OK


    End Sub
#Region "Vecchia Funzione"
    ''' <summary>
    ''' Earlier listing routine, not attached to any handler in this file. It uses a two-month
    ''' window and lists only files whose last line is MB and whose line before it is BC. The second
    ''' and third columns are cut from fixed positions of the file name.
    ''' </summary>
    Private Sub CaricaBolleInforiv_OLD()
        If ComboBox1.SelectedIndex = -1 Then
            Exit Sub
        End If
        Dim conta As Integer
        Dim Meseanno As Date
        Dim codInfo As String = FlAgenzie.Riga(ComboBox1.SelectedIndex, FileText.typeInfo.codice)
        Dim DescInfo As String = FlAgenzie.Riga(ComboBox1.SelectedIndex, FileText.typeInfo.descrizione)
        Dim riga1 As ListViewItem

        Dim NomeFile As String
        files = Directory.GetFiles(pathinBox, "*.dat")
        Array.Sort(files)

        Dim el(3) As String
        ListView1.Items.Clear()
        conta = files.Length - 1
        For i = 0 To files.Length - 1
            NomeFile = Path.GetFileName(files(conta))
            ' With no IsDate check, a file name that does not start with a valid date throws here.
            Meseanno = NomeFile.Substring(4, 2) + "/" + NomeFile.Substring(2, 2) + "/" + NomeFile.Substring(0, 2)
            If Meseanno >= DateAdd(DateInterval.Month, -2, System.DateTime.Today.Date) Then
                If InStr(NomeFile, codInfo) > 0 Or InStr(NomeFile, DescInfo) > 0 Then
                    Dim testlet() As String
                    testlet = File.ReadAllLines(files(conta))
                    If testlet(testlet.Length - 1).Substring(0, 2) = "MB" And testlet(testlet.Length - 2).Substring(0, 2) = "BC" Then
                        el(0) = conta
                        el(1) = Meseanno
                        el(2) = NomeFile.Substring(7, 6)
                        el(3) = NomeFile.Substring(30, 2)

                        riga1 = New ListViewItem(el)

                        ListView1.Items.Add(riga1)
                    End If
                End If

            End If
            conta = conta - 1
        Next
    End Sub
    ''' <summary>
    ''' Earlier loader, not attached to any handler in this file. It builds the same arrays without
    ''' FU and without the expiry date, takes its header only from BC, and pairs rows by position:
    ''' ArtsIn record i with the first ArtsOut record that has the same CodiceArticolo.
    ''' </summary>
    Private Sub RecuperaBolla_OLD()
        If ListView1.Items.Count = 0 Then
            Exit Sub
        End If

        If ListView1.SelectedIndices.Count = 0 Then
            Exit Sub
        End If

        Dim indice As Int16
        Dim idfile As Integer
        indice = ListView1.SelectedIndices(0)
        idfile = ListView1.Items(indice).SubItems(0).Text


        Dim filelet() As String
        Dim filname As String

        filname = files(idfile)

        filelet = File.ReadAllLines(filname)
        ArtsIn = Nothing
        ArtsOut = Nothing
        For i As Int16 = 0 To filelet.Length - 1 Step 2

            If i + 1 > filelet.Length - 1 Then
                Exit For
            End If


            If filelet(i).Substring(0, 2) = "AP" And (filelet(i + 1).Substring(0, 2) = "FO" Or filelet(i + 1).Substring(0, 2) = "FB") Then
                Dim ArticoliIn As New StrBollaIN
                ArticoliIn.Tipologia = filelet(i).Substring(0, 2)
                ArticoliIn.PrimoCodice = filelet(i).Substring(9, 6)
                ArticoliIn.SecondoCodice = filelet(i).Substring(27, 9)
                ArticoliIn.Uscita = filelet(i).Substring(36, 5)
                ArticoliIn.DataRilascio = filelet(i).Substring(44, 8)
                ArticoliIn.Descrizione = filelet(i).Substring(52, 40).Trim
                ArticoliIn.Cadenza = filelet(i).Substring(92, 2)
                If (ArticoliIn.Cadenza > 12 And ArticoliIn.Cadenza < 24) Or filelet(i + 1).Substring(0, 2) = "FB" Then
                    ArticoliIn.ContoDeposito = True
                Else
                    ArticoliIn.ContoDeposito = False
                End If
                ArticoliIn.PrezzoV = filelet(i).Substring(94, 6)
                ArticoliIn.PrezzoA = filelet(i).Substring(100, 10)
                ArticoliIn.CodiceArticolo = filelet(i).Substring(111, 9)
                ArticoliIn.Codbar = filelet(i).Substring(125, 13)
                ArticoliIn.TerzoCod = filelet(i).Substring(138, 17)
                ArticoliIn.Genere = filelet(i).Substring(139, 3)
                ArticoliIn.Tipologia2 = filelet(i + 1).Substring(0, 2)
                ArticoliIn.NumBolla = filelet(i + 1).Substring(19, 10)
                ArticoliIn.CodFO_01 = filelet(i + 1).Substring(29, 9)
                If filelet(i + 1).Substring(0, 2) = "FB" Then
                    ArticoliIn.ConsegnatoIN = filelet(i + 1).Substring(79, 7)
                Else
                    ArticoliIn.ConsegnatoIN = filelet(i + 1).Substring(61, 7)
                End If
                If ArtsIn Is Nothing Then
                    ReDim ArtsIn(0)
                    ArtsIn(0) = ArticoliIn
                Else
                    ReDim Preserve ArtsIn(ArtsIn.Length)
                    ArtsIn(ArtsIn.Length - 1) = ArticoliIn
                End If
            End If

            ' The movement line alone selects an ArtsOut record here, without checking that line i
            ' starts with AP.
            If filelet(i + 1).Substring(0, 2) = "RD" Or filelet(i + 1).Substring(0, 2) = "RR" Then
                Dim ArticoliOut As New StrBollaIN
                ArticoliOut.Tipologia = filelet(i).Substring(0, 2)
                ArticoliOut.PrimoCodice = filelet(i).Substring(9, 6)
                ArticoliOut.SecondoCodice = filelet(i).Substring(27, 9)
                ArticoliOut.Uscita = filelet(i).Substring(36, 5)
                ArticoliOut.DataRilascio = filelet(i).Substring(44, 8)
                ArticoliOut.Descrizione = filelet(i).Substring(52, 40).Trim
                ArticoliOut.Cadenza = filelet(i).Substring(92, 2)
                If ArticoliOut.Cadenza > 12 And ArticoliOut.Cadenza < 24 Then
                    ArticoliOut.ContoDeposito = True
                Else
                    ArticoliOut.ContoDeposito = False
                End If
                ArticoliOut.PrezzoV = filelet(i).Substring(94, 6)
                ArticoliOut.PrezzoA = filelet(i).Substring(100, 10)
                ArticoliOut.CodiceArticolo = filelet(i).Substring(111, 9)
                ArticoliOut.Codbar = filelet(i).Substring(125, 13)
                ArticoliOut.TerzoCod = filelet(i).Substring(138, 17)
                ArticoliOut.Genere = filelet(i).Substring(139, 3)
                ArticoliOut.Tipologia2 = filelet(i + 1).Substring(0, 2)
                ArticoliOut.NumBolla = filelet(i + 1).Substring(19, 10)
                ArticoliOut.CodReso1 = filelet(i + 1).Substring(61, 9)
                ArticoliOut.Forniti = filelet(i + 1).Substring(82, 7)
                ArticoliOut.PRG = filelet(i + 1).Substring(61, 3)
                If ArtsOut Is Nothing Then
                    ReDim ArtsOut(0)
                    ArtsOut(0) = ArticoliOut
                Else
                    ReDim Preserve ArtsOut(ArtsOut.Length)
                    ArtsOut(ArtsOut.Length - 1) = ArticoliOut
                End If
            End If
        Next

        For i As Int16 = filelet.Length - 3 To filelet.Length - 1
            If filelet(i).Substring(0, 2) = "BC" Then
                _Bolla = Nothing
                _Bolla.NumBolla = CInt(filelet(i).Substring(19, 10))
                Dim datainput As String
                datainput = filelet(i).Substring(9, 8)
                _Bolla.DataBolla = datainput.Substring(6, 2) + "/" + datainput.Substring(4, 2) + "/" + datainput.Substring(0, 4)
                _Bolla.Numerocopie = CInt(filelet(i).Substring(50, 7))

                _Bolla.tipobolla = filelet(i).Substring(29, 20).Trim
                Label3.Text = _Bolla.tipobolla & " n." & _Bolla.NumBolla & " del " & _Bolla.DataBolla
            End If
        Next


        Dim el(12) As String
        Dim riga As ListViewItem
        Dim indart As Int32 = 0
        ListView2.Items.Clear()
        Dim numerorighe As Int16 = 0
        If ArtsIn.Length > ArtsOut.Length Then
            numerorighe = ArtsIn.Length
        Else
            numerorighe = ArtsOut.Length
        End If
        ' Rows are added only when ArtsOut exists. Each row shows ArtsIn record i, and the ArtsOut
        ' columns are blank when no record shares its CodiceArticolo.
        For i As Int16 = 0 To numerorighe - 1
            Dim j As Integer
            j = i
            el(0) = ArtsIn(j).Uscita
            el(1) = ArtsIn(j).Descrizione
            el(2) = CInt(ArtsIn(j).ConsegnatoIN)
            el(3) = CInt(ArtsIn(j).PrezzoV.Substring(0, 4)) & "," & ArtsIn(j).PrezzoV.Substring(4, 2)
            el(4) = CInt(ArtsIn(j).PrezzoA.Substring(0, 4)) & "," & ArtsIn(j).PrezzoA.Substring(4, 6)
            If Not ArtsOut Is Nothing Then
                indart = -1
                For k As Int16 = 0 To ArtsOut.Length - 1
                    If ArtsIn(j).CodiceArticolo = ArtsOut(k).CodiceArticolo Then
                        indart = k
                        Exit For
                    End If
                Next
            End If
            If Not ArtsOut Is Nothing Then
                If indart >= 0 Then
                    Dim k As Integer
                    k = indart
                    el(5) = CInt(ArtsOut(k).PrezzoA.Substring(0, 4)) & "," & ArtsOut(k).PrezzoA.Substring(4, 6)
                    el(6) = ArtsOut(k).CodiceArticolo
                    el(7) = ArtsOut(k).Uscita
                    el(8) = ArtsOut(k).Descrizione
                    el(9) = CInt(ArtsOut(k).Forniti)
                    el(10) = CInt(ArtsOut(k).PrezzoV.Substring(0, 4)) & "," & ArtsOut(k).PrezzoV.Substring(4, 2)
                    el(11) = CInt(ArtsOut(k).PRG)
                    el(12) = CInt(ArtsOut(k).PrezzoA.Substring(0, 4)) & "," & ArtsOut(k).PrezzoA.Substring(4, 6)
                Else
                    el(5) = ""
                    el(6) = ""
                    el(7) = ""
                    el(8) = ""
                    el(9) = ""
                    el(10) = ""
                    el(11) = ""
                    el(12) = ""
                End If
                riga = New ListViewItem(el)
                ListView2.Items.Add(riga)
            End If
        Next
    End Sub
#End Region
End Class
