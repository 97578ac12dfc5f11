Partial Module RoutForm
    ''' <summary>
    ''' Tobacco quantities are kept in pieces; Rapporto is the grams of one piece. With Tipo Grammi
    ''' (the default) Return_ValType shows pieces as grams and Return_Pezzi turns grams back into
    ''' pieces; with Pezzi both return the value unchanged.
    ''' </summary>
    Public Class ClsGestTabacos
        Public Enum TipoScortaTabacchi
            Pezzi
            Grammi
        End Enum

        Public Tipo As TipoScortaTabacchi = TipoScortaTabacchi.Grammi

        Public Function Return_ValType(ByVal Pezzi As Double, ByVal Rapporto As Double) As Double
            If Tipo = TipoScortaTabacchi.Pezzi Then Return Pezzi
            Return Pezzi * Rapporto
        End Function

        Public Function Return_Pezzi(ByVal Valore As Double, ByVal Rapporto As Double) As Double
            If Tipo = TipoScortaTabacchi.Pezzi Or Rapporto = 0 Then Return Valore
            Return Valore / Rapporto
        End Function
    End Class

    ''' <summary>The file in Dati\ that holds the free PLU keys (FrmPlu).</summary>
    Public Const PuntLibero As String = "PuntLibero.csb"
End Module
