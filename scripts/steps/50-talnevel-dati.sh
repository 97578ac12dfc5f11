# Talnevel's data files (issue 15): lays out under <DatiPath> ($HOME/.config/Lanlara/Talnevel/Dati, as
# 007's Generale.vb finds it under Mono) each file that ships in 007_Talnevel/src/Dati, when absent
# (e.g. Lingua/MsgBox.csb, the messages ClsLanguage reads).
setup_talnevel_dati() {
    local dati="$HOME/.config/Lanlara/Talnevel/Dati" f rel
    while IFS= read -r f; do
        rel="${f#"$ROOT"/007_Talnevel/src/Dati/}"
        if [ ! -e "$dati/$rel" ]; then mkdir -p "$(dirname "$dati/$rel")" && cp "$f" "$dati/$rel"; fi
    done < <(find "$ROOT/007_Talnevel/src/Dati" -type f)
}
SETUP_STEPS+=(setup_talnevel_dati)
