# The TalnevelArch database and its named queries. Lays out the Query\<name>.txt files that
# QueryGest reads (shipped in 007_Talnevel/src/Query, 008_GalvaLin/src/Query, 002_Libreria/src/Query) under
# <AppLocal>\Query, i.e. $HOME/.config/Lanlara/Talnevel/Query under Mono, each when absent; and the first time,
# when <AppLocal>\Dati\TalnevelDB\TalnevelArch_dat.mdf does not exist, creates the database as the installer
# does: AddDB.exe attaches TalnevelArch with that data file, which the SQL Server stand-in makes from
# SQLSERVER_CREATE_SCRIPT (007_Talnevel/src/Dati/TalnevelArch.sql, see 20-sqlserver.sh). AddDB ends on a
# message box titled "Trasfert" (DBNet's assembly) or "SQL Error": the step presses Enter on it, and stops AddDB after 60 s at most.
# Runs after start_sqlserver.
PACKAGES="$PACKAGES xdotool"

setup_database() {
    local app=$HOME/.config/Lanlara/Talnevel f pid w
    mkdir -p "$app/Query"
    for f in "$ROOT"/007_Talnevel/src/Query/*.txt "$ROOT"/008_GalvaLin/src/Query/*.txt "$ROOT"/002_Libreria/src/Query/*.txt; do
        [ -e "$app/Query/${f##*/}" ] || cp "$f" "$app/Query/"
    done
    [ -f "$app/Dati/TalnevelDB/TalnevelArch_dat.mdf" ] && return 0
    [ -f "$ROOT/bin/AddDB.exe" ] || dotnet build "$ROOT/012_InstallSQL2005/AddDB/AddDB.vbproj" -nologo -v:q -clp:ErrorsOnly
    (cd "$ROOT/bin" && exec mono AddDB.exe) & pid=$!
    for _ in $(seq 120); do
        kill -0 "$pid" 2>/dev/null || break
        for w in $(xdotool search --onlyvisible --name '^(Trasfert|SQL Error|General Error)$' 2>/dev/null); do
            xdotool key --window "$w" Return 2>/dev/null || true
        done
        sleep 0.5
    done
    kill "$pid" 2>/dev/null || true
    wait "$pid" 2>/dev/null || true
    [ -f "$app/Dati/TalnevelDB/TalnevelArch_dat.mdf" ] || echo "setup_database: AddDB did not create $app/Dati/TalnevelDB/TalnevelArch_dat.mdf" >&2
}
SETUP_STEPS+=(setup_database)
