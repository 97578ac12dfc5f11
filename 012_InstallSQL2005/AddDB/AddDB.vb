' AddDB: the installer's step that attaches the TalnevelArch database (DBNet.AgganciaDatabase: sp_attach_db unless
' already attached) with its data file Dati\TalnevelDB\TalnevelArch_dat.mdf in Talnevel's application-data folder.
Module AddDB
    Sub Main()
        Dim AppData As String = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData
        Dim Db As New Trasfert.DBNet("TalnevelArch", "SQLEXPRESS")
        Db.PercorsoFileDatabase = AppData.Substring(0, InStr(AppData, "Lanlara Software") - 2) & "\Lanlara\Talnevel\Dati\TalnevelDB\TalnevelArch_dat.mdf"
        Db.AgganciaDatabase()
    End Sub
End Module
