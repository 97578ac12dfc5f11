# GalvaLin's and Libreria's data files: lays out under <DatiPath> ($HOME/.config/Lanlara/Talnevel/Dati, as
# their Generale.Inizio finds it under Mono) each file that ships in 008_GalvaLin/src/Dati, when absent
# (ConfProg.ini, the settings that Inizio reads at every start; agenzie.csb, the distributors that frmInforiv
# lists: <code><name>, a delivery-note file of the distributor being a *.dat under PathInforiv whose name holds the code).
setup_galvalin_dati() {
    local dati="$HOME/.config/Lanlara/Talnevel/Dati" f
    mkdir -p "$dati"
    for f in "$ROOT"/008_GalvaLin/src/Dati/*; do
        [ -e "$dati/${f##*/}" ] || cp "$f" "$dati/"
    done
}
SETUP_STEPS+=(setup_galvalin_dati)
