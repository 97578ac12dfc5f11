# BackupDB (009_BackupDB): lays out Dati\pathBackup.csb (backup folder or empty, server, database) in
# Talnevel's app-data folder, where BackupDB reads it ($HOME/.config/Lanlara/Talnevel/Dati under Mono),
# and the database file where BackupDB copies it from: <AllUsersApplicationData cut at "BackupDB">
# \Lanlara\Database\TalnevelArch_dat.mdf, i.e. /usr/share/Lanlara/Database under Mono. There it links the
# data and log files of TalnevelArch as the SQL Server stand-in's catalog has them (attached by
# 30-database.sh); while the catalog has no TalnevelArch, it attaches one from that folder (made from
# SQLSERVER_CREATE_SCRIPT, see 20-sqlserver.sh, or empty without one). Runs after 20 and 30.
PACKAGES="$PACKAGES xdotool"

layout_backupdb() {
    local dati=$HOME/.config/Lanlara/Talnevel/Dati db=/usr/share/Lanlara/Database file out
    mkdir -p "$dati" "$db"
    [ -f "$dati/pathBackup.csb" ] || cp "$ROOT/009_BackupDB/src/Dati/pathBackup.csb" "$dati/"
    file=$(grep -i "^TalnevelArch	" "$SQLSERVER_STANDIN_DIR/catalog.tsv" 2>/dev/null | cut -f2 || true)
    if [ -n "$file" ]; then
        if [ ! "$db/TalnevelArch_dat.mdf" -ef "$file" ]; then
            ln -sfn "$file" "$db/TalnevelArch_dat.mdf"
            ln -sfn "$(dirname "$file")/TalnevelArch_dat_log.LDF" "$db/TalnevelArch_dat_log.LDF"
        fi
        return 0
    fi
    [ -L "$db/TalnevelArch_dat.mdf" ] && rm -f "$db/TalnevelArch_dat.mdf" "$db/TalnevelArch_dat_log.LDF"
    [ -f "$db/TalnevelArch_dat.mdf" ] || [ -n "${SQLSERVER_CREATE_SCRIPT:-}" ] || : > "$db/TalnevelArch_dat.mdf"
    out=$(csharp -r:System.Data -e "var c = new System.Data.SqlClient.SqlConnection(@\"Data Source=.\SQLEXPRESS;Integrated Security=True\"); c.Open();
        new System.Data.SqlClient.SqlCommand(@\"EXECUTE sp_attach_db @dbname = N'TalnevelArch', @filename1 = N'$db/TalnevelArch_dat.mdf', @filename2 = N'$db/TalnevelArch_dat_log.LDF'\", c).ExecuteNonQuery(); c.Close();" 2>&1 || true)
    case "$out" in *Exception*) echo "layout_backupdb: attaching TalnevelArch failed: $out" >&2 ;; esac
}
SETUP_STEPS+=(layout_backupdb)
