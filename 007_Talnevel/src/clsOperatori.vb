''' <summary>
''' Loads operators, permission types, permission groups and group-to-permission links from four
''' tables at construction, and exposes the operators by index. After loading, each operator carries
''' the permissions linked to its group. GetValueDefaultPermesso gives a permission's default for
''' sections an operator has no entry for. The tables are read once, so later changes are not seen
''' until a new instance is built.
''' </summary>
Public Class clsOperatori
    Private _operatori() As ClsOperatore
    Private _Gruppi() As GruppoPermessi
    Private _Permessi() As TipoPermessi
    Private _Count As Int16
    Private dtAssoP As DataTable
    Public Sub New()
        Me.caricaOperatori()
    End Sub
    Public ReadOnly Property Count() As Int16
        Get
            Return _Count
        End Get
    End Property
    ''' <summary>
    ''' The index is zero-based and must be below Count; it reads the same array as GetOperatore.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal index As Int16) As ClsOperatore
        Get
            Return _operatori(index)
        End Get
    End Property
    '******************************************************************************
    'Nome Procedura: GetValueDefaultPermesso
    'Descrizione: Ottiene il valore dafault assegnato all'autorizzazione per poter 
    'accedere all'interno di una sezione dell'applicazione 
    '******************************************************************************
    Public Function GetValueDefaultPermesso(ByVal IDPermesso As Integer) As Boolean
        ' An unknown ID, or an empty permission table, yields True, so an unlisted section is open
        ' by default.
        For i As Int16 = 0 To _Permessi.Length - 1
            If _Permessi(i).ID = IDPermesso Then Return _Permessi(i).DefaultValue
        Next
        Return True
    End Function
    '******************************************************************************
    'Nome Procedura: GetValueDefaultPermesso
    'Descrizione: Ottiene il valore dafault assegnato all'autorizzazione per poter 
    'accedere all'interno di una sezione dell'applicazione 
    '******************************************************************************
    Public Function GetValueDefaultPermesso(ByVal Permesso As String) As Boolean
        For i As Int16 = 0 To _Permessi.Length - 1
            ' Matches ignoring case and surrounding spaces, like the name lookup in ClsOperatore.
            If _Permessi(i).Descrizione.ToLower.Trim = Permesso.ToLower.Trim Then Return _Permessi(i).DefaultValue
        Next
        Return True
    End Function
    Private Sub caricaOperatori()
        Dim qg As New QueryGest("Operatori")
        Dim dt As DataTable = qg.Dtable
        _Count = dt.Rows.Count
        ' With no rows this allocates an empty array, so Count is 0 and the loop below does
        ' nothing.
        ReDim _operatori(_Count - 1)

        Dim o As ClsOperatore
        Dim i As Int16 = 0
        For Each r As DataRow In dt.Rows
            o = New ClsOperatore()
            With o
                .ID = r("ID")
                .Nome = r("NomeOperatore").ToString.Trim
                .password = r("Password").ToString.Trim
                .IDGruppoOperatore = r("IDGruppoOperatori")
            End With
            _operatori(i) = o
            i += 1
        Next

        qg = New QueryGest("Opera_Permessi")
        dt = qg.Dtable

        i = 0

        ReDim _Permessi(dt.Rows.Count - 1)
        For Each r As DataRow In dt.Rows
            Dim p As New TipoPermessi
            With p
                .ID = r("ID")
                .Descrizione = r("Descrizione").ToString.Trim
                .IDGruppoPermessi = r("IDGruppoPermessi")
                .DefaultValue = r("default")
            End With
            _Permessi(i) = p
            i += 1
        Next

        qg = New QueryGest("Opera_Gruppi")
        dt = qg.Dtable
        i = 0

        ReDim _Gruppi(dt.Rows.Count - 1)
        For Each r As DataRow In dt.Rows
            Dim p As New GruppoPermessi
            With p
                .ID = r("ID")
                .Descrizione = r("Descrizione").ToString.Trim
                .abilita = r("abilita")
            End With
            _Gruppi(i) = p
            i += 1
        Next

        qg = New QueryGest("Opera_AssoPermessi")
        dtAssoP = qg.Dtable
        ' Scratch array sized for the worst case, in which every link row belongs to one group.
        Dim P1(dtAssoP.Rows.Count - 1) As ClsOperatore.PermessiOperatore
        Dim prm As ClsOperatore.PermessiOperatore
        For Each lOper As ClsOperatore In _operatori
            ' Clears every field of the structure so no value carries over from the previous
            ' operator.
            prm = Nothing
            i = 0
            ' The filter is built from the group ID, so only the links of this operator's group
            ' are copied.
            For Each r As DataRow In dtAssoP.Select("IDGruppoOperatore = " & lOper.IDGruppoOperatore)
                With prm
                    .ID = r("IDPermesso")
                    .Descrizione = r("Descrizione").ToString.Trim
                    .abilitato = r("abilitato")
                    P1(i) = prm
                    i += 1
                End With
            Next
            ' Trims to the rows actually found: with 5 link rows and 2 for this group, P1 goes
            ' from 5 slots to 2. With none, i is 0 and the operator gets an empty array rather
            ' than Nothing.
            ReDim Preserve P1(i - 1)
            lOper.Autorizzazioni = P1
            ' A fresh array is needed because P1 now belongs to the operator; writing into it
            ' again would change that operator's permissions.
            ReDim P1(dtAssoP.Rows.Count - 1)
        Next

    End Sub
    Function GetOperatore(ByVal index As Int16) As ClsOperatore
        Return _operatori(index)
    End Function
    Public Structure TipoPermessi
        Public Descrizione As String
        Public ID As Integer
        Public IDGruppoPermessi As Integer
        Public DefaultValue As Boolean
    End Structure
    Public Structure GruppoPermessi
        Public Descrizione As String
        Public ID As Integer
        Public abilita As Boolean
    End Structure
End Class
