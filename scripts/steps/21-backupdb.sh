# BackupDB (009_BackupDB): lays out Dati\pathBackup.csb (backup folder or empty, server, database) in
# Talnevel's app-data folder, where BackupDB reads it ($HOME/.config/Lanlara/Talnevel/Dati under Mono),
# and, while the SQL Server stand-in's catalog has no TalnevelArch, attaches it from the file that
# BackupDB copies: <AllUsersApplicationData cut at "BackupDB">\Lanlara\Database\TalnevelArch_dat.mdf,
# i.e. /usr/share/Lanlara/Database under Mono. With no creation script (SQLSERVER_CREATE_SCRIPT, see
# 20-sqlserver.sh) the database starts empty. Runs after start_sqlserver.
layout_backupdb() {
    local dati=$HOME/.config/Lanlara/Talnevel/Dati db=/usr/share/Lanlara/Database
    mkdir -p "$dati"
    [ -f "$dati/pathBackup.csb" ] || cp "$ROOT/009_BackupDB/src/Dati/pathBackup.csb" "$dati/"
    grep -qi "^TalnevelArch	" "$SQLSERVER_STANDIN_DIR/catalog.tsv" 2>/dev/null && return 0
    mkdir -p "$db"
    [ -f "$db/TalnevelArch_dat.mdf" ] || [ -n "${SQLSERVER_CREATE_SCRIPT:-}" ] || : > "$db/TalnevelArch_dat.mdf"
    csharp -r:System.Data -e "var c = new System.Data.SqlClient.SqlConnection(@\"Data Source=.\SQLEXPRESS;Integrated Security=True\"); c.Open();
        new System.Data.SqlClient.SqlCommand(@\"EXECUTE sp_attach_db @dbname = N'TalnevelArch', @filename1 = N'$db/TalnevelArch_dat.mdf', @filename2 = N'$db/TalnevelArch_dat_log.LDF'\", c).ExecuteNonQuery(); c.Close();" >/dev/null
}
SETUP_STEPS+=(layout_backupdb)
