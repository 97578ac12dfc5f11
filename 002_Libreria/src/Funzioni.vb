Imports System.Windows.Forms
Imports System.Data.SqlClient

Module Funzioni

    Public Function TrovaApice(ByVal Stringa As String)
        Dim stringa2 As String
        stringa2 = Stringa.Replace("'", "''")
        Return stringa2
    End Function

    Public Function TrovaAnd(ByVal Stringa As String)
        Dim stringa2 As String
        stringa2 = Stringa.Replace("&", "&&")
        Return stringa2
    End Function

    Public Function CambiaApice(ByVal Stringa As String)
        Dim stringa2 As String
        stringa2 = Stringa.Replace("'", "`")
        Return stringa2
    End Function

    Public Function NullStr(ByVal Stringa As Object)
        Dim stringa2 As String = ""
        If Stringa Is DBNull.Value Then
            stringa2 = ""
        Else
            stringa2 = Stringa
        End If
        Return stringa2
    End Function

    ''' <summary>
    ''' Aggiunge http:// all'inizio di un controllo testo in caso non sia presente
    ''' </summary>
    ''' <param name="controllo">Controllo Textbox da controllare</param>
    ''' <remarks></remarks>
    Public Sub CtrlUrl(ByVal controllo As TextBox)
        Try
            If controllo.Text = "" OrElse controllo.Text.ToLower.StartsWith("http://") Then
                'Non aggiungere
            Else
                'Aggiungere
                controllo.Text = "http://" & controllo.Text
            End If
        Catch ex As Exception
            'la textbox è vuota
        End Try
    End Sub

    ''' <summary>
    ''' Verifica se il valore è numerico, altrimenti ritorna il valore inserito nel parametro ritorno
    ''' </summary>
    ''' <param name="value">Valore in oggetto</param>
    ''' <param name="Ritorno">Valore di ritorno in caso non sia numerico</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CtrlNU(ByVal value As Object, ByVal Ritorno As Double)
        Dim retVal As Double
        If IsNumeric(value) Then
            retVal = value
        Else
            retVal = Ritorno
        End If
        Return retVal
    End Function

    Public Function CtrlNU(ByVal value As Object)
        Dim ret As Double
        If IsNumeric(value) Then
            ret = value
        Else
            ret = 0
        End If
        Return ret
    End Function

    Public Function CtrlNU1(ByVal value As Object)
        Dim ret As Double
        If IsNumeric(value) Then
            ret = value
        Else
            ret = "1"
        End If
        Return ret
    End Function

    Public Function CtrlNUEuro(ByVal value As String)
        Dim ret As String
        If IsNumeric(value) And Not value = "0,00" Then
            ret = Format(CDbl(value), "###0.00")
        Else
            ret = "0,00"
        End If
        Return ret
    End Function


    Public Function CtrlNDec(ByVal numero As Double, ByVal CifreDecimali As Short)
        Dim retVal As Double = 0
        Dim FormatCifre As String = ""
        For i As Short = 1 To CifreDecimali
            FormatCifre = FormatCifre & "0"
        Next
        Return Format(numero, "###0." & FormatCifre)
    End Function

    Public Function NullNum(ByVal valore As Object, ByVal ValoreRitornoIfNull As Double)
        Dim Ret As Double = 0
        If valore Is DBNull.Value Then
            Return ValoreRitornoIfNull
        Else
            Return valore
        End If
    End Function

    ''' <summary>
    ''' Formatto codici direttore
    ''' </summary>
    ''' <param name="stringa"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function FormatCodDir(ByVal stringa As String)
        Return CInt(stringa).ToString("000")
    End Function

    ''' <summary>
    ''' Ritorna l'ultimo giorno corrente del mese corrente
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function UltimoGiornoMese()
        Dim Dt As DateTime = DateTime.Today
        Return New Date(Dt.Year, Dt.Month, DateTime.DaysInMonth(Dt.Year, Dt.Month))
    End Function
    ''' <summary>
    ''' Ritorna l'ultimo giorno del mese in base alla nuova DataRiferimento
    ''' </summary>
    ''' <param name="DataRiferimento">Data relativa al mese da considerare per calcolare l'ultimo giorno</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function UltimoGiornoMese(ByVal DataRiferimento As Date)
        Dim Dt As DateTime = DataRiferimento
        Return New Date(Dt.Year, Dt.Month, DateTime.DaysInMonth(Dt.Year, Dt.Month))
    End Function

    ''' <summary>
    ''' Ritorna il primo giorno del mese in base alle impostazioni del server
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function PrimoGiornoMese()
        Dim Dt As DateTime = DateTime.Today
        Return Date.Parse("01/" & DateTime.Today.Month & "/" & Dt.Year)
    End Function

    ''' <summary>
    ''' Ritorna il primo giorno del mese in base alla nuova DataRiferimento
    ''' </summary>
    ''' <param name="DataRiferimento">Data relativa al mese da considerare per calcolare il primo giorno</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function PrimoGiornoMese(ByVal DataRiferimento As Date)
        Return Date.Parse("01/" & DataRiferimento.Month & "/" & DataRiferimento.Year)
    End Function

    ''' <summary>
    ''' Verifica se la data passata è valida oppure è uan data di default
    ''' </summary>
    ''' <param name="Valore"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function DataValida(ByVal Valore As Date) As Boolean
        If Valore.Year > 1 Then
            Return True
        Else
            Return False
        End If
    End Function
End Module
