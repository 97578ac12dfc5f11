''' <summary>
''' Holds one operator's identity, group and per-section permission list, and answers whether a
''' section is enabled for that operator. Both default indexers look the section up by ID or by
''' description in Autorizzazioni. Group 1 is granted everything. When the section is not listed,
''' they fall back to COperatori.GetValueDefaultPermesso. Autorizzazioni must be assigned before a
''' lookup can return per-operator values rather than defaults.
''' </summary>
Public Class ClsOperatore
    ''' <summary>
    ''' Defaults describe an operator that has not been set: name "Non Attivo", empty password and
    ''' ID 0.
    ''' </summary>
    Private _Nome As String = "Non Attivo", _Pass As String = ""
    Private _ID As Integer = 0
    Private _abilitato As Boolean = False
    Private _IDGruppoOperatore As Integer
    Property ID() As Integer
        Get
            Return _ID
        End Get
        Set(ByVal value As Integer)
            _ID = value
        End Set
    End Property
    Property Nome() As String
        Get
            Return _Nome
        End Get
        Set(ByVal Value As String)
            _Nome = Value
        End Set
    End Property
    Property password() As String
        Get
            Return _Pass
        End Get
        Set(ByVal Value As String)
            _Pass = Value
        End Set
    End Property
    Property abilitato() As Boolean
        Get
            Return _abilitato
        End Get
        Set(ByVal Value As Boolean)
            _abilitato = Value
        End Set
    End Property
    Property Autorizzazioni() As PermessiOperatore()
        Get
            Return _Permessi
        End Get
        Set(ByVal value As PermessiOperatore())
            _Permessi = value
        End Set
    End Property
    Property IDGruppoOperatore() As Integer
        Get
            Return _IDGruppoOperatore
        End Get
        Set(ByVal value As Integer)
            _IDGruppoOperatore = value
        End Set
    End Property
    Private _Permessi As PermessiOperatore()
   
    Public Structure AssoPermessi
        Public ID As Integer
        Public IDPermesso As Integer
        Public IDGruppoOperatore As Integer
        Public abilitato As Boolean
    End Structure
    ''' <summary>
    ''' One entry of Autorizzazioni: a section identified by ID or by Descrizione, and whether this
    ''' operator may enter it.
    ''' </summary>
    Public Structure PermessiOperatore
        Public ID As Integer
        Public Descrizione As String
        Public abilitato As Boolean
    End Structure
    Sub MsgNoAbilita()
        MsgBox("Sezione non abilitata per l'Operatore corrente!", MsgBoxStyle.Information)
    End Sub
    ''' <summary>
    ''' Scans Autorizzazioni in order and returns abilitato of the first entry whose ID matches; for
    ''' example, entries {3, True} then {3, False} give True for section 3.
    ''' </summary>
    Private Function RitornaValorePermesso(ByVal IDSezione As Integer) As Boolean
        If _IDGruppoOperatore = 1 Then Return True 'Amministrazione non verifica le autorizzazioni
        ' If Autorizzazioni was never assigned, every section takes the default, as with an
        ' empty array.
        If _Permessi Is Nothing Then Return COperatori.GetValueDefaultPermesso(IDSezione)
        For Each p As PermessiOperatore In _Permessi
            If IDSezione = p.ID Then Return p.abilitato
        Next
        Return COperatori.GetValueDefaultPermesso(IDSezione)
    End Function
    Private Function RitornaValorePermesso(ByVal Sezione As String) As Boolean
        If _IDGruppoOperatore = 1 Then Return True 'Amministrazione non verifica le autorizzazioni
        If _Permessi Is Nothing Then Return COperatori.GetValueDefaultPermesso(Sezione)

        For Each p As PermessiOperatore In _Permessi
            ' The comparison ignores case and surrounding spaces, so " Vendite" matches "vendite".
            If Sezione.Trim.ToLower = p.Descrizione.Trim.ToLower Then Return p.abilitato
        Next
        Return COperatori.GetValueDefaultPermesso(Sezione)
    End Function
    ''' <summary>
    ''' Indexer by section name; the Integer overload below takes the ID path, so op("Vendite") and
    ''' op(5) use different lookups.
    ''' </summary>
    Default Public ReadOnly Property SezioneAbilitata(ByVal Sezione As String) As Boolean
        Get
            Return RitornaValorePermesso(Sezione)
        End Get
    End Property
    Default Public ReadOnly Property SezioneAbilitata(ByVal IDSezione As Integer) As Boolean
        Get
            Return RitornaValorePermesso(IDSezione)
        End Get
    End Property
End Class
