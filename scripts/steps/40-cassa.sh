# Cash registers: lays out under <AppLocal>\Cassa (AppLocal = $HOME/.config/Lanlara/Talnevel,
# as 007's Generale.vb finds it under Mono) the helpers that Talnevel runs from there
# (reg_nofiscale.exe, regfattura.exe, Galdara.exe, ConfigReg.exe and the stand-in regcassa.exe), the ECR configuration files
# that ship in 007_Talnevel/src/Cassa/ECR (when absent; %CASSA% stands for the Cassa folder),
# and the register stand-ins: Cassa/Ditron, the folder the Ditron driver takes SCONTRINO.TXT from,
# and Cassa/RCH with the RCH driver stand-in (stubs/Registers).
setup_cassa() {
    local cassa="$HOME/.config/Lanlara/Talnevel/Cassa" f
    mkdir -p "$cassa/ECR" "$cassa/Ditron" "$cassa/RCH"
    for f in reg_nofiscale.exe regfattura.exe regcassa.exe Galdara.exe ConfigReg.exe VedoCrediti.exe; do
        if [ -e "$ROOT/bin/$f" ]; then cp "$ROOT/bin/$f" "$cassa/"; fi
    done
    if [ -e "$ROOT/bin/RCHDriver.exe" ]; then cp "$ROOT/bin/RCHDriver.exe" "$cassa/RCH/"; fi
    for f in "$ROOT"/007_Talnevel/src/Cassa/ECR/*.txt; do
        if [ ! -e "$cassa/ECR/${f##*/}" ]; then sed "s|%CASSA%|$cassa|g" "$f" > "$cassa/ECR/${f##*/}"; fi
    done
}
SETUP_STEPS+=(setup_cassa)
