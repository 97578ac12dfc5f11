Imports System.Data.SqlClient
Imports Trasfert

' Trasfert's DBNet on TalnevelArch (.\SQLEXPRESS, the SQL Server stand-in): creates a table, adds two
' records, updates one, reads them back, deletes one and drops the table, printing the rows it reads.
Module Esempio

    Sub Stampa(ByVal db As DBNet)
        Dim r As SqlDataReader = db.EseguiQuery("select ID, Nome, Prezzo from Esempio order by ID")
        While r.Read()
            Console.WriteLine("  {0}  {1,-10} {2}", r("ID"), r("Nome"), r("Prezzo"))
        End While
        r.Close()
    End Sub

    Sub Main()
        Dim db As New DBNet("TalnevelArch", "SQLEXPRESS")
        db.TableCreate("Esempio", {"Nome", "Prezzo", ""}, {"varchar(30)", "decimal(8,2)", ""})
        db.SQLAddrecord("Esempio", {"Nome", "Prezzo", ""}, {"'Pane'", "1.20", ""})
        db.SQLAddrecord("Esempio", {"Nome", "Prezzo", ""}, {"'Latte'", "0.90", ""})
        Console.WriteLine("Aggiunti, ultimo ID: " & db.LastID("Esempio").ToString)
        db.SQLUpdateRecord("Esempio", {"Prezzo", ""}, {"1.35", ""}, "Nome = 'Pane'")
        Console.WriteLine("Dopo la modifica:")
        Stampa(db)
        db.SQLDelRecord("Esempio", "Nome = 'Latte'")
        Console.WriteLine("Dopo la cancellazione:")
        Stampa(db)
        db.TableDelete("Esempio")
    End Sub

End Module
