Module Funzioni
    ''' <summary>
    ''' Doubles each single quote, as a SQL string literal needs to hold one quote.
    ''' </summary>
    Public Function TrovaApice(ByVal Stringa As String)
        Dim strRitorno As String

        strRitorno = Stringa.Replace("'", "''")
        TrovaApice = strRitorno
    End Function

    Public Function TrovaAnd(ByVal Stringa As String)
        Dim strRitorno As String

        ' A doubled & shows as one literal & in WinForms control text instead of marking a
        ' mnemonic.
        strRitorno = Stringa.Replace("&", "&&")
        TrovaAnd = strRitorno
    End Function

    Public Function CambiaApice(ByVal Stringa As String)
        Dim strRitorno As String

        strRitorno = Stringa.Replace("'", "`")
        CambiaApice = strRitorno
    End Function

    Public Function NullStr(ByVal Stringa) As Object
        NullStr = ""
        If Stringa Is DBNull.Value Then
            NullStr = ""
        Else
            NullStr = CType(Stringa, String)
        End If
    End Function

    Public Sub CtrlUrl(ByVal controllo As TextBox)
        Try
            ' Text that does not already start with "http://" gets the prefix.
            If controllo.Text <> "" AndAlso Not controllo.Text.ToLower().StartsWith("http://") Then
                controllo.Text = "http://" + controllo.Text
            End If
        Catch ex As Exception
        End Try
    End Sub

    'Converte null o caratteri (non numerici o "") in Double
    Public Function CtrlNU(ByVal value As Object, ByVal Ritorno As Double)
        'Verifica il valore ed assegna alla property
        If (IsNumeric(value)) Then
            CtrlNU = CDbl(value)
        Else
            CtrlNU = Ritorno
        End If
    End Function

    Public Function CtrlNU(ByVal value)
        'Verifica il valore ed assegna alla property
        If (IsNumeric(value)) Then
            CtrlNU = CDbl(value)
        Else
            CtrlNU = 0.0
        End If
    End Function

    'Converte null o caratteri (non numerici o "") in Double
    Public Function CtrlNU1(ByVal value)
        'Verifica il valore ed assegna alla property
        If (IsNumeric(value)) Then
            CtrlNU1 = CDbl(value)
        Else
            CtrlNU1 = CDbl("1")
        End If
    End Function

    Public Function CtrlNUEuro(ByVal value As String)
        ' The "0,00" literals assume a comma as the decimal separator.
        If IsNumeric(value) And value <> "0,00" Then
            CtrlNUEuro = Format(CDbl(value), Generale.CifreDec)
        Else
            CtrlNUEuro = "0,00"
        End If
    End Function

    Public Function CtrlNDec(ByVal numero As Double, ByVal CifreDecimali As Short)
        Dim decimali As String = ""
        For i As Short = 1 To CifreDecimali
            decimali += "0"
        Next
        ' For 3.14159 and 2 digits the pattern is "###0.00", giving "3.14"; the 0 keeps a leading
        ' zero, so 0.5 gives "0.50".
        CtrlNDec = Format(numero, "###0." + decimali)
    End Function

    Public Function NullNum(ByVal valore As Object, Optional ByVal ValoreRitornoIfNull As Double = 0) As Object
        NullNum = 0
        If valore Is DBNull.Value Then
            NullNum = ValoreRitornoIfNull
        Else
            NullNum = valore
        End If
    End Function

    'Restituisce il codice direzione  formattato come stringa di 3 caratteri numerici
    Public Function FormatCodDir(ByVal stringa As String)
        ' "7" gives "007"; non-numeric text makes CInt throw.
        FormatCodDir = CInt(stringa).ToString("000")
    End Function

    'Restituisce l'ultimo giorno del mese corrente
    Public Function UltimoGiornoMese()
        ' Day 15 exists in every month; the month comes from today and the year from Annocorrente.
        Dim tmpData As Date = CDate("15" & "/" & Date.Today.Month & "/" & Annocorrente)

        ' For February 2024 this gives 29/2/2024.
        UltimoGiornoMese = New Date(tmpData.Year, tmpData.Month, Date.DaysInMonth(tmpData.Year, tmpData.Month))
    End Function

    'Restituisce l'ultimo giorno del mese di riferimento
    Public Function UltimoGiornoMese(ByVal DataRiferimento As Date)
        Dim tmpData As Date = DataRiferimento

        UltimoGiornoMese = New Date(tmpData.Year, tmpData.Month, Date.DaysInMonth(tmpData.Year, tmpData.Month))
    End Function

    'Restituisce il primo giorno del mese corrente
    Public Function PrimoGiornoMese()
        PrimoGiornoMese = Date.Parse("01" & "/" & Date.Today.Month & "/" & Annocorrente)
    End Function

    'Restituisce il primo giorno del mese di riferimento
    Public Function PrimoGiornoMese(ByVal DataRiferimento As Date)
        PrimoGiornoMese = Date.Parse("01" & "/" & DataRiferimento.Month & "/" & DataRiferimento.Year)
    End Function

    Public Function DataValida(ByVal Valore As Date) As Boolean
        ' Year 1 is the year of an unassigned Date, so it counts as invalid.
        If Valore.Year > 1 Then
            DataValida = True
        Else
            DataValida = False
        End If
    End Function

End Module
