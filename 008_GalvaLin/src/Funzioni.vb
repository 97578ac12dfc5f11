''' <summary>
''' Small standalone helpers that share no state: escaping text for SQL literals and control
''' captions, fallbacks for DBNull or non-numeric values read from data rows, number formatting, and
''' month-boundary dates.
''' </summary>
Module Funzioni

  ''' <summary>
  ''' Doubles every single quote, so O'Neil becomes O''Neil and can sit inside a quoted SQL literal.
  ''' </summary>
  Public Function TrovaApice(ByVal Stringa As String)
    Dim nuovaStringa As String = Stringa.Replace("'", "''")
    Return nuovaStringa

  End Function

  ''' <summary>
  ''' A doubled ampersand makes a Windows Forms caption show a literal &amp; instead of treating it
  ''' as a mnemonic marker.
  ''' </summary>
  Public Function TrovaAnd(ByVal Stringa As String)
    Dim nuovaStringa As String = Stringa.Replace("&", "&&")
    Return nuovaStringa
  End Function

  Public Function CambiaApice(ByVal Stringa As String)
    Dim nuovaStringa As String = Stringa.Replace("'", "`")
    Return nuovaStringa

  End Function

  Public Function NullStr(ByVal Stringa As Object)
    Dim nuovaStringa As String = ""
    ' DBNull becomes the empty string; any other object goes through CType to String.
    If Stringa Is DBNull.Value Then
      nuovaStringa = ""
    Else
      nuovaStringa = CType(Stringa, String)
    End If
    Return nuovaStringa
  End Function

  Public Sub CtrlUrl(ByVal controllo As TextBox)
    Try
      If controllo.Text <> "" AndAlso Not controllo.Text.ToLower.StartsWith("http://") Then
        controllo.Text = "http://" & controllo.Text
      End If
    Catch ex As Exception

    End Try
  End Sub

  Public Function CtrlNU(ByVal value As Object, ByVal Ritorno As Double)

    If IsNumeric(value) Then
      Return CType(value, Double)
    Else
      Return Ritorno
    End If

  End Function

  Public Function CtrlNU(ByVal value)

    If IsNumeric(value) Then
      Return CType(value, Double)
    Else
      Return 0.0
    End If

  End Function

  Public Function CtrlNU1(ByVal value)

    If IsNumeric(value) Then
      Return CType(value, Double)
    Else
      Return CType("1", Double)
    End If

  End Function

  Public Function CtrlNUEuro(ByVal value As String)

    ' Both the "0,00" test and the fallback use a comma decimal separator; under such a culture
    ' "12,5" comes back as "12,50".
    If IsNumeric(value) And Not value = "0,00" Then
      Return Format(CDbl(value), "###0.00")
    Else
      Return "0,00"
    End If

  End Function

  Public Function CtrlNDec(ByVal numero As Double, ByVal CifreDecimali As Int16)

    Dim numerResult As Double = 0
    Dim formatStr As String = ""
    ' Adds one zero per decimal digit, so CifreDecimali = 3 builds "###0.000".
    For i As Int16 = 1 To CifreDecimali
      formatStr &= "0"
    Next
    Return Format(numero, "###0." & formatStr)

  End Function

  Public Function NullNum(ByVal valore As Object, ByVal ValoreRitornoIfNull As Double)
    Dim rit As Double
    If valore Is DBNull.Value Then
      Return ValoreRitornoIfNull
    Else
      ' The value is returned as it is, without conversion to Double.
      Return valore
    End If


  End Function

  Public Function FormatCodDir(ByVal stringa As String)
    ' Pads an integer code to three digits: "7" gives "007", while "1234" keeps all four.
    Dim CodDir As String = CType(stringa, Integer).ToString("000")
    Return CodDir

  End Function

  Public Function UltimoGiornoMese()
    Dim DataCorrente As Date = Date.Today
    ' DaysInMonth accounts for leap years, so any date in February 2024 yields 29 February 2024.
    Return New Date(DataCorrente.Year, DataCorrente.Month, System.DateTime.DaysInMonth(DataCorrente.Year, DataCorrente.Month))

  End Function

  Public Function UltimoGiornoMese(ByVal DataRiferimento As Date)
    Dim DataCorrente As Date = DataRiferimento
    Return New Date(DataCorrente.Year, DataCorrente.Month, System.DateTime.DaysInMonth(DataCorrente.Year, DataCorrente.Month))

  End Function

  Public Function PrimoGiornoMese()
    Dim DataCorrente As Date = Date.Today
    ' Builds day/month/year text, so the result is the first of the month only where the current
    ' culture reads dates day first.
    Return Date.Parse("01/" & Date.Today.Month & "/" & DataCorrente.Year)

  End Function

  Public Function PrimoGiornoMese(ByVal DataRiferimento As Date)
    Return Date.Parse("01/" & DataRiferimento.Month & "/" & DataRiferimento.Year)

  End Function

  Public Function DataValida(ByVal Valore As Date) As Boolean
    ' An unset Date holds 1 January of year 1, so it counts as not valid.
    If Valore.Year > 1 Then Return True
    Return False
  End Function

End Module
