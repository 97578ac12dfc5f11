' Shows one day of a week view as a panel stacked with one CtrlSingleDay per appointment. On Load,
' CaricaEventi reads that day's XML file from the planner folder and adds a child control for each
' row of its "Scheda" table. A left double-click on the control or its panel opens
' FrmNuovaSchedaAgenda for the same day and header text. Unless the dialog is cancelled, the
' handler copies the header back, disposes the existing children and calls CaricaEventi again, so
' Data must be set before the control loads.
Imports System.Data.SqlClient
Imports System.Data
Imports System.Drawing
Imports System.Windows.Forms
Public Class CtrlSingleDaySettimana
    Inherits System.Windows.Forms.UserControl

#Region "Main Member"
    Private _data As Date
    Private _righe As Short = 0
    Private _Oggetti() As String
    ''' <summary>
    ''' Counter used to build child names. It is never reset, so after each reload the new children
    ''' keep counting up from where the last load stopped.
    ''' </summary>
    Private k As Short = 0
    Public Event MouseDownControl(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
#End Region
#Region "Site Property"
    Public Property Oggetti() As String()
        Get
            Return _Oggetti
        End Get
        Set(ByVal value As String())
            _Oggetti = value
        End Set
    End Property
    Public Property Data() As Date
        Get
            Return _data
        End Get
        Set(ByVal value As Date)
            _data = value
        End Set
    End Property
    Public Property TextTestata() As String
        Get
            Return PaneCaption1.Text
        End Get
        Set(ByVal value As String)
            PaneCaption1.Text = value
        End Set
    End Property
    Public Property ColorLeft() As Color
        Get
            Return CustomPanel2.BackColor
        End Get
        Set(ByVal value As Color)
            CustomPanel2.BackColor = value
        End Set
    End Property
    Public Property ColorRight() As Color
        Get
            Return CustomPanel2.BackColor2
        End Get
        Set(ByVal value As Color)
            CustomPanel2.BackColor2 = value
        End Set
    End Property
    Public Property ColorBorder() As Color
        Get
            Return CustomPanel2.BorderColor
        End Get
        Set(ByVal value As Color)
            CustomPanel2.BorderColor = value
        End Set
    End Property
    Public Structure StrColor
        Public ColorLeft As Color
        Public ColorRight As Color
    End Structure

    ''' <summary>
    ''' Maps the header gradient onto CtrlSingleDay's StrColor type, with ColorLeft as the high
    ''' colour and ColorRight as the low colour of PaneCaption1's inactive gradient.
    ''' </summary>
    Public Property TestataColor() As CtrlSingleDay.StrColor
        Get
            Dim str As CtrlSingleDay.StrColor
            str.ColorLeft = PaneCaption1.InactiveGradientHighColor
            str.ColorRight = PaneCaption1.InactiveGradientLowColor
            Return str
        End Get
        Set(ByVal value As CtrlSingleDay.StrColor)
            PaneCaption1.InactiveGradientHighColor = value.ColorLeft
            PaneCaption1.InactiveGradientLowColor = value.ColorRight
        End Set
    End Property
    ''' <summary>
    ''' Only stores the value; nothing in this control reads it back.
    ''' </summary>
    Public Property Count() As Short
        Get
            Return _righe
        End Get
        Set(ByVal value As Short)
            _righe = value
        End Set
    End Property
#End Region
    Private Sub CtrlSingleDaySettimana_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CaricaEventi()
    End Sub

    Private Sub CaricaEventi()
        Try
            Dim c As Date = Me.Data
            Dim NR As String = Format(SetApp.Default.NR, "00")


            ' The file name is the two-digit year, two-digit month and two-digit day, followed by
            ' NR padded to two digits. For month 3, day 7 and NR 4, the name ends in "030704".
            Dim strAppunto As String = c.Year.ToString.Substring(2, 2) & Format(c.Month, "00") & Format(c.Day, "00") & NR
            ' If there is no file for this day, the panel is left with no appointment children.
            If IO.File.Exists(AppLocal & "Planner\Appuntamenti\" & strAppunto & ".xml") Then
                Dim myScheda As New DataSet

                myScheda.ReadXml(AppLocal & "Planner\Appuntamenti\" & strAppunto & ".xml")
                Dim mytb As New DataTable
                mytb = myScheda.Tables("Scheda")
                Dim AP As Integer = 0
                ' Each row becomes one child control, with all of them sized to the panel width.
                For Each irw As DataRow In mytb.Rows
                    Dim CM As New CtrlSingleDay
                    With CM
                        .Name = "DaySD" & Format(k, "00")
                        .BackColor = Color.Transparent
                        .TestataVisibile = False
                        .PaneCaption1.Visible = False
                        .Icona = irw("IDIcona")
                        .TextGrassetto = irw("TxtGr")
                        .TextGrassetto = irw("TxtGr")
                        ' A timed appointment shows "start - end" and then the normal text after a
                        ' carriage return. A whole-day appointment shows only the normal text.
                        If irw("giornointero") = False Then
                            .TextNormale = irw("orainizio") & " - " & irw("orafine") & Chr(13) & irw("TxtNr")
                        Else
                            .TextNormale = irw("TxtNr")
                        End If
                        ' Takes the sixth column by position rather than by name, wrapped as a
                        ' one-element array.
                        .Oggetti = New String() {irw.Item(5)}
                        ' Every child gets the total row count of the table, not its own position.
                        .Count = mytb.Rows.Count
                        .TextTestata = irw("Oggetto")
                        .Width = Me.CustomPanel2.Width
                        .PaneCaption1.Height = .Height
                        .Data = c
                        .Left = 0
                        ' AP stacks the children with a 1-pixel gap. With children 40 pixels high,
                        ' their tops are 0, 41 and 82.
                        .Top = 0 + AP
                        CustomPanel2.Controls.Add(CM)
                    End With
                    AP = AP + CM.Height + 1
                    k = k + 1
                Next


            End If
        Catch e As Exception
        End Try
    End Sub

    Private Sub CustomPanel2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles CustomPanel2.DoubleClick
    End Sub

    ''' <summary>
    ''' Forwards double-clicks on the inner panel to the control's own handler, so clicking anywhere
    ''' on the day opens the editor.
    ''' </summary>
    Private Sub CustomPanel2_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CustomPanel2.MouseDoubleClick
        CtrlSingleDaySettimana_MouseDoubleClick(Me, e)
    End Sub

    Private Sub CustomPanel2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles CustomPanel2.Paint

    End Sub

    Private Sub CtrlSingleDaySettimana_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDoubleClick
        If e.Button = Windows.Forms.MouseButtons.Left Then

            Dim sk As New FrmNuovaSchedaAgenda
            With sk
                .CtrlSingleDay1.TextTestata = Me.TextTestata
                .CtrlSingleDay1.Data = Me.Data
            End With
            sk.ShowDialog()
            ' Cancelling disposes the dialog and leaves the header and children unchanged.
            If sk.DialogResult = System.Windows.Forms.DialogResult.Cancel Then sk.Dispose() : Exit Sub
            With sk.CtrlSingleDay1
                Me.TextTestata = .TextTestata
            End With
            sk.Close()
            sk.Dispose()
            ' Disposing a child removes it from the Controls collection, so walking backwards
            ' keeps the remaining indexes valid. Only CtrlSingleDay children are removed before
            ' CaricaEventi rebuilds them.
            For i As Integer = CustomPanel2.Controls.Count - 1 To 0 Step -1
                If TypeOf CustomPanel2.Controls(i) Is CtrlSingleDay Then CustomPanel2.Controls(i).Dispose()
            Next
            CaricaEventi()
        End If
    End Sub

End Class
