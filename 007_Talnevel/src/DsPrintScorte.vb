Partial Class DsPrintScorte
    Partial Class DTScorteDataTable

    End Class

End Class
