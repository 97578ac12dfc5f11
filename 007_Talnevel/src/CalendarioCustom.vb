''' <summary>
''' Draws a month or week planner as a grid of day controls and fills each cell from per-day
''' appointment XML files. On load it reads a holiday table and makes sure the Planner folders
''' exist. Then, by the chosen view, it builds an array of StrDate records (dates, colours, header
''' text, first open appointment) and creates one control per record under the column labels of
''' TableLayoutPanel2. Setting MeseRiferimento rebuilds the month records and pushes them into the
''' controls already created, so the month view must have been loaded first. Clicks on any cell go
''' through Mouse_DownCtrl, which tracks one selected cell by the index in its control name and
''' restores the previous cell's header colours from the records.
''' </summary>
Public Class CalendarioCustom
    Private Enum enuSettimana
        Domenica
        Lunedi
        Martedi
        Mercoledi
        Giovedi
        Venerdi
        Sabato
    End Enum
    ''' <summary>
    ''' Holds everything one day cell needs, computed once by the loaders and copied into the
    ''' controls. Oggetti and Count hold column 5 of every appointment row and the row count, while
    ''' Icona, TestoGr and TestoNor come from a single chosen row.
    ''' </summary>
    Private Structure StrDate
        Dim dataRiferimento As Date
        Dim Icona As CtrlSingleDay.EnuIcona
        Dim TestoGr As String
        Dim TestoNor As String
        Dim Testata As String
        Dim colorLeft As Color
        Dim colorRight As Color
        Dim BorderColor As Color
        Dim TestatacolorL As Color
        Dim TestatacolorR As Color
        Dim Oggetti() As String
        Dim Count As Short
    End Structure
    ''' <summary>
    ''' Month grid records, indexes 0 to 42 (43 cells), starting on the Monday on or before the
    ''' first of the month; the index matches the number in the control name dayNN.
    ''' </summary>
    Private _GiorniMese(42) As StrDate
    ''' <summary>
    ''' Week records; only indexes 0 to 6 are filled, Monday to Sunday.
    ''' </summary>
    Private _GiorniSettimana(7) As StrDate
    ''' <summary>
    ''' Any day of the week to show; the week loader walks back from it to that week's Monday.
    ''' </summary>
    Private DataSettimanaCorrente As DateTime = Date.Today
    Private MeseCorrente As Short = Date.Today.Month
    Private Annocorrente As Short = Date.Today.Year
    ''' <summary>
    ''' Index of the highlighted cell, taken from its control name; -1 means nothing is selected
    ''' yet.
    ''' </summary>
    Private IndexSelected As Short = -1
    ''' <summary>
    ''' Holiday flags indexed directly by month 1-12 and day 1-31, so index 0 of either dimension is
    ''' never set; the array stays all False if the holiday file cannot be read.
    ''' </summary>
    Private Fest(12, 31) As Boolean
    ''' <summary>
    ''' Setting this rebuilds the month records and updates the existing month controls. Fest is not
    ''' reloaded and Visualizzazione is not consulted, so the controls named day00 to day42 must
    ''' already exist.
    ''' </summary>
    Public WriteOnly Property MeseRiferimento() As DateTime
        Set(ByVal value As DateTime)
            MeseCorrente = value.Month
            Annocorrente = value.Year
            CaricaGiorniInStruttura()
            CaricaControlliAfter()
        End Set
    End Property
    Public Enum EnuTipoVisione
        Mensile
        Settimanale
        Giornaliero
    End Enum
    Private _TipoVisione As EnuTipoVisione = EnuTipoVisione.Mensile
    ''' <summary>
    ''' The value is only stored here and read once by ImpostazioniIniziali during Load, so it must
    ''' be set before the control loads to change which grid gets built.
    ''' </summary>
    Public Property Visualizzazione() As EnuTipoVisione
        Get
            Return _TipoVisione
        End Get
        Set(ByVal value As EnuTipoVisione)
            _TipoVisione = value
        End Set
    End Property
    ''' <summary>
    ''' Any exception escaping setup is swallowed, leaving the control with whatever cells were
    ''' built before it.
    ''' </summary>
    Private Sub CalendarioCustom_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ImpostazioniIniziali()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ImpostazioniIniziali()
        ' Holidays are read before the folder check, so on a first run with no Planner folder the
        ' table stays all False until the next load.
        CalcolaFestivi()
        Call VerificaSistemaDirectory()
        ' Giornaliero builds nothing, so the control stays empty in that mode.
        Select Case _TipoVisione
            Case EnuTipoVisione.Mensile
                CaricaGiorniInStruttura()
                CaricaControlli()
            Case EnuTipoVisione.Settimanale
                CaricaGiorniInStrutturaSettimanale()
                CaricaControlliSettimana()
            Case EnuTipoVisione.Giornaliero
        End Select
    End Sub
    Private Sub CalcolaFestivi()
        Try
            ' Each row of the holiday file gives a month in field 0 and a day in field 1, which
            ' set the matching Fest flag. A value outside 1-12 or 1-31 throws, and the catch stops
            ' loading at that row while keeping the flags already set.
            Dim fFes As New FileText(AppLocal & "Planner\festivi.csb")
            With fFes
                .CharOpen = "<"
                .CharClose = ">"
                .Open()
                For K As Short = 0 To .numeroRighe - 1
                    Fest(.Riga(K, 0), .Riga(K, 1)) = True
                Next
            End With

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The subfolders are only created together with a missing Planner folder; if Planner already
    ''' exists, none of its subfolders are checked.
    ''' </summary>
    Private Sub VerificaSistemaDirectory()
        Try
            If Not IO.Directory.Exists(AppLocal & "Planner") Then
                IO.Directory.CreateDirectory(AppLocal & "Planner")
                IO.Directory.CreateDirectory(AppLocal & "Planner\Appuntamenti")
                IO.Directory.CreateDirectory(AppLocal & "Planner\Email")
                IO.Directory.CreateDirectory(AppLocal & "Planner\Email\OutBox")
                IO.Directory.CreateDirectory(AppLocal & "Planner\Note")
                ' The shared folder under AppPath is only considered for a network station, and
                ' only when the local Planner folder was just created.
                If SetApp.Default.PostazionediRete Then
                    If Not IO.Directory.Exists(AppPath & "Planner") Then
                        IO.Directory.CreateDirectory(AppPath & "Planner")
                        IO.Directory.CreateDirectory(AppPath & "Planner\Appuntamenti")
                        IO.Directory.CreateDirectory(AppPath & "Planner\Email")
                        IO.Directory.CreateDirectory(AppPath & "Planner\Note")
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CaricaGiorniInStrutturaSettimanale()
        Try
            Dim LunedI, martedI, mercolecI As DateTime
            LunedI = Me.DataSettimanaCorrente
            martedI = Me.DataSettimanaCorrente
            mercolecI = Me.DataSettimanaCorrente
            ' Walks back from the anchor date to the Monday of its week, treating Sunday as the
            ' last day: a Sunday goes back 6 days, a Thursday goes back 3.
            Select Case LunedI.DayOfWeek
                Case DayOfWeek.Sunday
                    martedI = LunedI.AddDays(-6)
                Case DayOfWeek.Monday
                    martedI = LunedI
                Case DayOfWeek.Tuesday
                    martedI = LunedI.AddDays(-1)
                Case DayOfWeek.Wednesday
                    martedI = LunedI.AddDays(-2)
                Case DayOfWeek.Thursday
                    martedI = LunedI.AddDays(-3)
                Case DayOfWeek.Friday
                    martedI = LunedI.AddDays(-4)
                Case DayOfWeek.Saturday
                    martedI = LunedI.AddDays(-5)
            End Select
            mercolecI = martedI.AddDays(6)
            For I As Short = 0 To 6
                Dim str1 As New StrDate
                str1.dataRiferimento = martedI.AddDays(I)
                ' Today wins outright. Otherwise the cell is first styled for inside or outside
                ' MeseCorrente, then Saturday, Sunday and finally a holiday flag override it, so a
                ' holiday falling on a Saturday ends with the holiday border.
                If str1.dataRiferimento = Date.Today Then
                    str1.BorderColor = Color.Teal
                    str1.colorLeft = Color.LightBlue
                    str1.colorRight = Color.Azure
                    str1.TestatacolorL = Color.SaddleBrown
                    str1.TestatacolorR = Color.SandyBrown
                Else
                    ' Days outside MeseCorrente get the muted palette; in the week view this
                    ' compares against whatever month MeseCorrente holds, not the week being
                    ' shown.
                    If str1.dataRiferimento.Month <> MeseCorrente Then
                        str1.BorderColor = Color.Tan
                        str1.colorLeft = Color.LightGoldenrodYellow
                        str1.colorRight = Color.White
                        str1.TestatacolorR = Color.FromKnownColor(KnownColor.ButtonShadow)
                        str1.TestatacolorL = Color.FromKnownColor(KnownColor.ButtonFace)
                        If str1.dataRiferimento.DayOfWeek = DayOfWeek.Saturday Then
                            str1.colorLeft = Color.FromArgb(215, 249, 199)
                            str1.colorRight = Color.MintCream
                            str1.BorderColor = Color.FromArgb(153, 246, 110)
                        End If
                        If str1.dataRiferimento.DayOfWeek = DayOfWeek.Sunday Then
                            str1.colorLeft = Color.FromArgb(215, 249, 199)
                            str1.colorRight = Color.MintCream
                            str1.BorderColor = Color.LightCoral
                        End If
                        If Fest(str1.dataRiferimento.Month, str1.dataRiferimento.Day) Then
                            str1.colorLeft = Color.FromArgb(215, 249, 199)
                            str1.colorRight = Color.MintCream
                            str1.BorderColor = Color.LightCoral
                        End If
                    Else
                        str1.BorderColor = Color.Orange
                        str1.colorLeft = Color.PaleGoldenrod
                        str1.colorRight = Color.LightYellow
                        str1.TestatacolorL = Color.FromKnownColor(KnownColor.ControlDark)
                        str1.TestatacolorR = Color.FromKnownColor(KnownColor.ActiveCaption)
                        If str1.dataRiferimento.DayOfWeek = DayOfWeek.Saturday Then
                            str1.colorLeft = Color.FromArgb(215, 249, 199)
                            str1.colorRight = Color.MintCream
                            str1.BorderColor = Color.FromArgb(153, 246, 110)
                        End If
                        If str1.dataRiferimento.DayOfWeek = DayOfWeek.Sunday Then
                            str1.colorLeft = Color.FromArgb(215, 249, 199)
                            str1.colorRight = Color.MintCream
                            str1.BorderColor = Color.Brown
                        End If
                        If Fest(str1.dataRiferimento.Month, str1.dataRiferimento.Day) Then
                            str1.colorLeft = Color.FromArgb(215, 249, 199)
                            str1.colorRight = Color.MintCream
                            str1.BorderColor = Color.Brown
                        End If

                    End If
                End If
                Dim dDay As Date = str1.dataRiferimento
                ' The file name is the two-digit year, month and day plus the two-digit station
                ' number NR: year ending 31, month 3, day 5 and NR 1 give 31030501.xml.
                Dim sufCop As String = Format(SetApp.Default.NR, "00")
                Dim AA As Int32 = dDay.Year
                Dim Fil As String = AA.ToString.Substring(2, 2) & Format(dDay.Month, "00") & Format(dDay.Day, "00") & sufCop
                If IO.File.Exists(AppLocal & "Planner\Appuntamenti\" & Fil & ".xml") Then
                    Dim DS As New DataSet
                    ' A read error is shown but not rethrown; the DataSet then has no "Scheda"
                    ' table, so the day falls into the empty case below.
                    Try
                        DS.ReadXml(AppLocal & "Planner\Appuntamenti\" & Fil & ".xml")
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                    Dim dt As New DataTable
                    dt = DS.Tables("Scheda")
                    If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                        str1.TestoGr = "" : str1.TestoNor = "" : str1.Icona = CtrlSingleDay.EnuIcona.Nessuna
                        str1.Testata = Format(str1.dataRiferimento, "dd MMMM")
                        Me._GiorniSettimana(I) = str1
                        Continue For
                    End If
                    ' The header adds the total number of appointments after the day and month
                    ' name, for example "(3)" for three rows.
                    str1.Testata = Format(str1.dataRiferimento, "dd MMMM") & "     (" & dt.Rows.Count & ")"
                    Dim idx As Short = 0
                    ' Chooses the first row whose Fatto is False; if every row is done, idx stays
                    ' 0 and the first row is shown.
                    For J As Short = 0 To dt.Rows.Count - 1
                        If dt.Rows(J).Item("Fatto") = False Then idx = J : Exit For
                    Next
                    str1.Icona = dt.Rows(idx).Item("IDIcona")
                    str1.TestoGr = dt.Rows(idx).Item("TxtGr")
                    str1.TestoNor = dt.Rows(idx).Item("TxtNr")
                    ' Obj gets one slot per row and reads column 5 by position, not by name.
                    Dim Obj(dt.Rows.Count - 1) As String
                    Dim riga As Short = 0
                    For Each am As DataRow In dt.Rows
                        Obj(riga) = am.Item(5)
                        riga += 1
                    Next
                    str1.Oggetti = Obj
                    str1.Count = dt.Rows.Count
                Else
                    ' There is no file for this day, so the cell shows only the day and month,
                    ' with Count left at 0 and Oggetti Nothing.
                    str1.TestoGr = "" : str1.TestoNor = "" : str1.Icona = CtrlSingleDay.EnuIcona.Nessuna
                    str1.Testata = Format(str1.dataRiferimento, "dd MMMM")
                End If
                Me._GiorniSettimana(I) = str1
            Next

        Catch ex As Exception
            ' An error here stops the loop, leaving later days of the week at their default record
            ' values.
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the 43 month records with the same colour and file rules as the week loader, starting
    ''' from the Monday on or before the first of MeseCorrente/Annocorrente.
    ''' </summary>
    Private Sub CaricaGiorniInStruttura()
        Try
            Dim dIni, dFin As DateTime
            ' The first of the month is built as a day/month/year string, so CDate reads it as
            ' intended only under a day-first date culture.
            dIni = CDate("01/" & MeseCorrente & "/" & Annocorrente)
            dFin = DateAdd(DateInterval.Month, 1, dIni)
            Dim currDate As DateTime = DateAdd(DateInterval.Day, -1, dFin)
            ' ReDim clears every record, so nothing from the previous month survives into the new
            ' one.
            ReDim _GiorniMese(42)
            Dim martedI As DateTime
            martedI = CDate("01/" & MeseCorrente & "/" & Annocorrente)
            Select Case dIni.DayOfWeek
                Case DayOfWeek.Sunday
                    martedI = dIni.AddDays(-6)
                Case DayOfWeek.Monday
                    martedI = dIni
                Case DayOfWeek.Tuesday
                    martedI = dIni.AddDays(-1)
                Case DayOfWeek.Wednesday
                    martedI = dIni.AddDays(-2)
                Case DayOfWeek.Thursday
                    martedI = dIni.AddDays(-3)
                Case DayOfWeek.Friday
                    martedI = dIni.AddDays(-4)
                Case DayOfWeek.Saturday
                    martedI = dIni.AddDays(-5)
            End Select
            ' That makes 43 cells: six full weeks of 42, plus one more that begins a seventh row.
            For I As Short = 0 To 42
                Dim str1 As New StrDate
                str1.dataRiferimento = martedI.AddDays(I)
                If str1.dataRiferimento = Date.Today Then
                    str1.BorderColor = Color.Teal
                    str1.colorLeft = Color.LightBlue
                    str1.colorRight = Color.Azure
                    str1.TestatacolorL = Color.SaddleBrown
                    str1.TestatacolorR = Color.SandyBrown
                Else
                    If str1.dataRiferimento.Month <> MeseCorrente Then
                        str1.BorderColor = Color.Tan
                        str1.colorLeft = Color.LightGoldenrodYellow
                        str1.colorRight = Color.White
                        str1.TestatacolorR = Color.FromKnownColor(KnownColor.ButtonShadow)
                        str1.TestatacolorL = Color.FromKnownColor(KnownColor.ButtonFace)
                        If str1.dataRiferimento.DayOfWeek = DayOfWeek.Saturday Then
                            str1.colorLeft = Color.FromArgb(215, 249, 199)
                            str1.colorRight = Color.MintCream
                            str1.BorderColor = Color.FromArgb(153, 246, 110)
                        End If
                        If str1.dataRiferimento.DayOfWeek = DayOfWeek.Sunday Then
                            str1.colorLeft = Color.FromArgb(215, 249, 199)
                            str1.colorRight = Color.MintCream
                            str1.BorderColor = Color.LightCoral
                        End If
                        If Fest(str1.dataRiferimento.Month, str1.dataRiferimento.Day) Then
                            str1.colorLeft = Color.FromArgb(215, 249, 199)
                            str1.colorRight = Color.MintCream
                            str1.BorderColor = Color.LightCoral
                        End If
                    Else
                        str1.BorderColor = Color.Orange
                        str1.colorLeft = Color.PaleGoldenrod
                        str1.colorRight = Color.LightYellow
                        str1.TestatacolorL = Color.FromKnownColor(KnownColor.ControlDark)
                        str1.TestatacolorR = Color.FromKnownColor(KnownColor.ActiveCaption)
                        If str1.dataRiferimento.DayOfWeek = DayOfWeek.Saturday Then
                            str1.colorLeft = Color.FromArgb(215, 249, 199)
                            str1.colorRight = Color.MintCream
                            str1.BorderColor = Color.FromArgb(153, 246, 110)
                        End If
                        If str1.dataRiferimento.DayOfWeek = DayOfWeek.Sunday Then
                            str1.colorLeft = Color.FromArgb(215, 249, 199)
                            str1.colorRight = Color.MintCream
                            str1.BorderColor = Color.Brown
                        End If
                        ' In the month view a holiday inside MeseCorrente only changes the border
                        ' to Brown and keeps the weekday fill; outside the month it also gets the
                        ' green fill.
                        If Fest(str1.dataRiferimento.Month, str1.dataRiferimento.Day) Then
                            str1.BorderColor = Color.Brown
                        End If
                    End If
                End If
                Dim dDay As Date = str1.dataRiferimento
                Dim sufCop As String = Format(SetApp.Default.NR, "00")
                Dim AA As Int32 = dDay.Year
                Dim Fil As String = AA.ToString.Substring(2, 2) & Format(dDay.Month, "00") & Format(dDay.Day, "00") & sufCop
                If IO.File.Exists(AppLocal & "Planner\Appuntamenti\" & Fil & ".xml") Then
                    Dim DS As New DataSet
                    Try
                        DS.ReadXml(AppLocal & "Planner\Appuntamenti\" & Fil & ".xml")
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                    Dim dt As New DataTable
                    dt = DS.Tables("Scheda")
                    If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                        str1.TestoGr = "" : str1.TestoNor = "" : str1.Icona = CtrlSingleDay.EnuIcona.Nessuna
                        str1.Testata = Format(str1.dataRiferimento, "dd MMMM")
                        Me._GiorniMese(I) = str1
                        Continue For
                    End If
                    str1.Testata = Format(str1.dataRiferimento, "dd MMMM") & "     (" & dt.Rows.Count & ")"
                    Dim idx As Short = 0
                    For J As Short = 0 To dt.Rows.Count - 1
                        If dt.Rows(J).Item("Fatto") = False Then idx = J : Exit For
                    Next
                    ' An empty or missing "Scheda" table was handled above as an empty day, so
                    ' at least one row exists here.
                    str1.Icona = dt.Rows(idx).Item("IDIcona")
                    str1.TestoGr = dt.Rows(idx).Item("TxtGr")
                    str1.TestoNor = dt.Rows(idx).Item("TxtNr")
                    Dim Obj(dt.Rows.Count - 1) As String
                    Dim riga As Short = 0
                    For Each am As DataRow In dt.Rows
                        Obj(riga) = am.Item(5)
                        riga += 1
                    Next
                    str1.Oggetti = Obj
                    str1.Count = dt.Rows.Count
                Else
                    str1.TestoGr = "" : str1.TestoNor = "" : str1.Icona = CtrlSingleDay.EnuIcona.Nessuna
                    str1.Testata = Format(str1.dataRiferimento, "dd MMMM")
                End If
                Me._GiorniMese(I) = str1
            Next

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Creates seven CtrlSingleDaySettimana controls named day00 to day06. Each is a seventh of the
    ''' width and fills the height below TableLayoutPanel2, aligned with the column label lab0N
    ''' above it.
    ''' </summary>
    Private Sub CaricaControlliSettimana()
        Try
            Dim D, D1, ritorno As Short
            D = 0 : D1 = 0 : ritorno = 0
            For I As Short = 0 To 6
                Dim ctrl As New CtrlSingleDaySettimana
                With ctrl
                    .Name = "day" & Format(ritorno, "00")
                    ' Me.Width / 7 is rounded to an integer width; a 700-pixel control gives
                    ' 100-pixel columns.
                    .Width = Me.Width / 7
                    .Height = Me.Height - TableLayoutPanel2.Height
                    .TextTestata = Me._GiorniSettimana(ritorno).Testata
                    .Data = Me._GiorniSettimana(ritorno).dataRiferimento
                    .Location = New Point(TableLayoutPanel2.Controls("lab0" & D).Left, _
                                          TableLayoutPanel2.Top + TableLayoutPanel2.Height + 1)
                    .ColorBorder = Me._GiorniSettimana(ritorno).BorderColor
                    .ColorLeft = Me._GiorniSettimana(ritorno).colorLeft
                    .ColorRight = Me._GiorniSettimana(ritorno).colorRight
                    .Count = Me._GiorniSettimana(ritorno).Count
                    .Oggetti = Me._GiorniSettimana(ritorno).Oggetti
                    Dim TS As CtrlSingleDay.StrColor
                    TS.ColorLeft = Me._GiorniSettimana(ritorno).TestatacolorL
                    TS.ColorRight = Me._GiorniSettimana(ritorno).TestatacolorR
                    .TestataColor = TS
                End With
                D = D + 1 : If D = 7 Then D = 0
                ' Every cell routes its MouseDownControl event to the shared selection handler.
                AddHandler ctrl.MouseDownControl, AddressOf Mouse_DownCtrl
                Me.Controls.Add(ctrl)
                ritorno = ritorno + 1
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Creates 43 CtrlSingleDay controls named day00 to day42. D is the column 0-6 used to find
    ''' label lab0D, and D1 is the row, which goes up each time D wraps back to 0.
    ''' </summary>
    Private Sub CaricaControlli()
        Try
            Dim D, D1, ritorno As Short
            D = 0 : D1 = 0 : ritorno = 0
            For I As Short = 0 To 42
                Dim ctrl As New CtrlSingleDay
                With ctrl
                    .Name = "day" & Format(ritorno, "00")
                    .TextTestata = Me._GiorniMese(ritorno).Testata
                    .TextGrassetto = Me._GiorniMese(ritorno).TestoGr
                    .TextNormale = Me._GiorniMese(ritorno).TestoNor
                    .Data = Me._GiorniMese(ritorno).dataRiferimento
                    .Icona = Me._GiorniMese(ritorno).Icona
                    ' Top is the row times the control's own default height, plus 23 pixels. Index
                    ' 8 lands in column 1 of row 1, and index 42 in column 0 of a seventh row.
                    .Location = New Point(TableLayoutPanel2.Controls("lab0" & D).Left, _
                                          D1 * ctrl.Height + 23)
                    .ColorBorder = Me._GiorniMese(ritorno).BorderColor
                    .ColorLeft = Me._GiorniMese(ritorno).colorLeft
                    .ColorRight = Me._GiorniMese(ritorno).colorRight
                    .Count = Me._GiorniMese(ritorno).Count
                    .Oggetti = Me._GiorniMese(ritorno).Oggetti
                    Dim TS As CtrlSingleDay.StrColor
                    TS.ColorLeft = Me._GiorniMese(ritorno).TestatacolorL
                    TS.ColorRight = Me._GiorniMese(ritorno).TestatacolorR
                    .TestataColor = TS
                End With
                D = D + 1 : If D = 7 Then D = 0 : D1 = D1 + 1
                AddHandler ctrl.MouseDownControl, AddressOf Mouse_DownCtrl
                Me.Controls.Add(ctrl)
                ritorno = ritorno + 1
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Refreshes the month controls in place rather than recreating them. Each dayNN is found by
    ''' name, given record NN and repainted, for indexes 0 to 42, matching CaricaControlli.
    ''' </summary>
    Private Sub CaricaControlliAfter()
        Dim ctrlx As CtrlSingleDay
        Dim ritorno As Short = 0
        Do
            ' A lookup by name returns Nothing for a missing control, so this relies on
            ' CaricaControlli having created all 43 cells.
            ctrlx = Me.Controls("day" & Format(ritorno, "00"))
            With ctrlx
                .Name = "day" & Format(ritorno, "00")
                .TextTestata = Me._GiorniMese(ritorno).Testata
                .TextGrassetto = Me._GiorniMese(ritorno).TestoGr
                .TextNormale = Me._GiorniMese(ritorno).TestoNor
                .Data = Me._GiorniMese(ritorno).dataRiferimento
                .Icona = Me._GiorniMese(ritorno).Icona
                .ColorBorder = Me._GiorniMese(ritorno).BorderColor
                .ColorLeft = Me._GiorniMese(ritorno).colorLeft
                .ColorRight = Me._GiorniMese(ritorno).colorRight
                .Count = Me._GiorniMese(ritorno).Count
                .Oggetti = Me._GiorniMese(ritorno).Oggetti
                Dim TS As CtrlSingleDay.StrColor
                TS.ColorLeft = Me._GiorniMese(ritorno).TestatacolorL
                TS.ColorRight = Me._GiorniMese(ritorno).TestatacolorR
                .TestataColor = TS
                .Refresh()
            End With
            ritorno = ritorno + 1
        Loop Until ritorno > 42
    End Sub
    ''' <summary>
    ''' Acts on left clicks only. The clicked cell's header turns Coral/AliceBlue, and the
    ''' previously selected cell, if different, gets its header colours back from the record array.
    ''' </summary>
    Private Sub Mouse_DownCtrl(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim TS As CtrlSingleDay.StrColor
            TS.ColorLeft = Color.Coral : TS.ColorRight = Color.AliceBlue
            ' sender is typed Object, so TestataColor is resolved at run time and works for both
            ' day control types.
            sender.TestataColor = TS
            ' The index is the two digits after "day" in the control name: "day17" gives 17, which
            ' is also its record index.
            Dim idx As Short = CInt(sender.name.ToString.Substring(3, 2))
            If IndexSelected <> idx And IndexSelected <> -1 Then
                Dim ctrls As Object = Me.Controls("day" & Format(IndexSelected, "00"))
                Dim TD As CtrlSingleDay.StrColor
                ' The previous cell's colours come from the week or month records according to the
                ' clicked control's type.
                If TypeOf sender Is CtrlSingleDaySettimana Then
                    TD.ColorLeft = Me._GiorniSettimana(IndexSelected).TestatacolorL
                    TD.ColorRight = Me._GiorniSettimana(IndexSelected).TestatacolorR
                Else
                    TD.ColorLeft = Me._GiorniMese(IndexSelected).TestatacolorL
                    TD.ColorRight = Me._GiorniMese(IndexSelected).TestatacolorR
                End If
                ctrls.TestataColor = TD
            End If
            ' Clicking the same cell again keeps it highlighted and selected.
            IndexSelected = idx
        End If
    End Sub

End Class
