# Talnevel's data files: lays out under <AppLocal> ($HOME/.config/Lanlara/Talnevel, as
# 007's Generale.vb finds it under Mono) each file that ships in 007_Talnevel/src/Dati (into Dati: e.g.
# Lingua/MsgBox.csb, the messages ClsLanguage reads; DbServer.csb, the SQL instance and database that Splash
# reads; update.csb, when the last update was taken (day, hour), its date on the server and its logout flag, which
# the update notice rewrites; PuntLibero.csb, PLU's six categories, and PrzLib.csb, the free-price menu's six: a 0
# each, none chosen yet),
# 007_Talnevel/src/Documenti (into Documenti: the payment types, terms and reasons the documents
# read), 007_Talnevel/src/PrimaNota (the cash book's payees, none yet) and 007_Talnevel/src/Sfondi (the splash picture that Splash loads, SetApp's SplashScreen: a blank
# placeholder), when absent; and the post-it font that the installer would lay down (orologio\FRHND591.TTF:
# a plain DejaVu font from Debian). Mono's Image.FromFile hands the code's backslash path to libgdiplus as
# written, so the splash picture is also linked under that very name in $HOME/.config; the code also
# names the Documenti folder as documenti, which a link gives on a case-sensitive file system; so too movimenti
# (the till's day files, TOTALE's and the credit sales' XMLDebiti.xml, which VedoCrediti reads) and dati (PLU's
# files) for Movimenti and Dati. It also lays out the folders that the code writes into and nothing
# makes: Movimenti with conto, ConsInt, Lotterie and subtotale, Dati\Temp (the update's downloads), Note (the
# post-its), Planner with Appuntamenti, Email\OutBox and Note; and, as blank placeholders (placeholders/), the
# till's sounds suoni\boop.wav (an unknown code) and suoni\Windows Information Bar.wav and the picture that the
# desktop shows after a program update, HomeImages\Accessori\VLC.png.
PACKAGES="$PACKAGES fonts-dejavu-core"

setup_talnevel_dati() {
    local app="$HOME/.config/Lanlara/Talnevel" f rel d
    for d in Dati Documenti PrimaNota Sfondi; do
        while IFS= read -r f; do
            rel="${f#"$ROOT"/007_Talnevel/src/$d/}"
            if [ ! -e "$app/$d/$rel" ]; then mkdir -p "$(dirname "$app/$d/$rel")" && cp "$f" "$app/$d/$rel"; fi
        done < <(find "$ROOT/007_Talnevel/src/$d" -type f)
    done
    ln -sfn "$app/Sfondi/SplashScreen/Lanlarascreen.jpg" "$HOME/.config\\Lanlara\\Talnevel\\Sfondi\\SplashScreen\\Lanlarascreen.jpg"
    [ -e "$app/documenti" ] || ln -s Documenti "$app/documenti"
    mkdir -p "$app"/Movimenti/{conto,ConsInt,Lotterie,subtotale} "$app/Dati/Temp" "$app/Note" "$app"/Planner/{Appuntamenti,Email/OutBox,Note} \
        "$app/suoni" "$app/HomeImages/Accessori"
    [ -e "$app/movimenti" ] || ln -s Movimenti "$app/movimenti"
    [ -e "$app/dati" ] || ln -s Dati "$app/dati"
    for f in "suoni/boop.wav" "suoni/Windows Information Bar.wav" "HomeImages/Accessori/VLC.png"; do
        [ -e "$app/$f" ] || cp "$ROOT/placeholders/blank.${f##*.}" "$app/$f"
    done
    mkdir -p "$app/orologio"
    [ -e "$app/orologio/FRHND591.TTF" ] || cp /usr/share/fonts/truetype/dejavu/DejaVuSans.ttf "$app/orologio/FRHND591.TTF"
}
SETUP_STEPS+=(setup_talnevel_dati)

# The first start's migrations (007 Generale.VerificaAggiornamentiSplash), so that the database holds the tables
# and columns they add, which the screens and named queries read: when Dati\logupdate.csb does not exist yet,
# Talnevel.exe runs once until its activation (FrmPrimo) shows, and is then stopped.
migrate_talnevel() {
    local pid
    [ -f "$HOME/.config/Lanlara/Talnevel/Dati/logupdate.csb" ] && return 0
    [ -f "$ROOT/bin/Talnevel.exe" ] || dotnet build "$ROOT/007_Talnevel/src/Talnevel.vbproj" -nologo -v:q -clp:ErrorsOnly
    (cd "$ROOT/bin" && exec mono Talnevel.exe) >/dev/null 2>&1 & pid=$!
    for _ in $(seq 240); do
        kill -0 "$pid" 2>/dev/null || break
        xdotool search --onlyvisible --name '^Attivazione di Talnevel$' >/dev/null 2>&1 && break
        sleep 0.5
    done
    kill "$pid" 2>/dev/null || true
    wait "$pid" 2>/dev/null || true
}
SETUP_STEPS+=(migrate_talnevel)
