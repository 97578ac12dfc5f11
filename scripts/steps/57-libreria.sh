# Libreria's (and GalvaLin's) delivery-note folder <AppLocal>\Edicola ($HOME/.config/Lanlara/Talnevel/Edicola
# under Mono), which the installer would have made: FrmEdicola keeps there the note being written
# (<number><date>_Carico.txt, _Reso.txt) and tempmodifica.txt, the note reopened for editing; Save archives each
# saved note in Edicola\Bolle (<ID>Bolla.xml, <ID>Arts.xml).
setup_libreria() {
    mkdir -p "$HOME/.config/Lanlara/Talnevel/Edicola/Bolle"
}
SETUP_STEPS+=(setup_libreria)
