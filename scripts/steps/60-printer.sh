# Printer stand-in (a device, not rebuilt): Debian's CUPS with cups-pdf, so a print becomes a PDF.
# The step starts cupsd when it does not run, adds the queue PDF (backend cups-pdf:/) and makes it the
# default printer, which Mono's PrinterSettings/PrintDialog take. cups-pdf writes each job to ~/PDF of the
# user that prints (the passwd home, e.g. /root/PDF; "Out ${HOME}/PDF" in /etc/cups/cups-pdf.conf).
# Also CodBar's logo folder C:\Immagini: Mono (6.8, MONO_IOMAP=all) takes "C:\..." as a path relative to the
# working folder; its directory checks use the name as written (one entry "C:\Immagini"), its file opens turn
# the backslashes into slashes ("C:/Immagini/..."). So the working folder bin/ gets the folder C:/Immagini
# and the entry "C:\Immagini", a link to it: both name the same folder.
PACKAGES="$PACKAGES cups printer-driver-cups-pdf"

start_printer() {
    pgrep -x cupsd >/dev/null || cupsd
    for _ in $(seq 50); do lpstat -r 2>/dev/null | grep -q 'is running' && break; sleep 0.1; done
    lpstat -v PDF >/dev/null 2>&1 || lpadmin -p PDF -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd 2>/dev/null
    cupsenable PDF; cupsaccept PDF; lpadmin -d PDF
    if [ -L "$ROOT/bin/C:" ]; then rm "$ROOT/bin/C:"; fi
    mkdir -p "$ROOT/bin/C:/Immagini"
    ln -sfn "C:/Immagini" "$ROOT/bin/C:\\Immagini"
}
SETUP_STEPS+=(start_printer)
