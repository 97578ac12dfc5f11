# The mail server: FrmNewEmail sends through SmtpClient to SetAgenda's SMTP (set in Impostazioni
# edicola), port 25, no login, no TLS. Debian's aiosmtpd (python3-aiosmtpd, run by Debian's own python3) listens on
# localhost:25 and stores each message it gets, as received, in the Maildir $HOME/mail (a file in mail/new, with
# the envelope's sender and recipients added as X-MailFrom and X-RcptTo). One receiver serves a network namespace
# (/tmp/talnevel-mail-<namespace>.pid); one started for another HOME is stopped first. Its log: $HOME/mail.log.
PACKAGES="$PACKAGES python3-aiosmtpd"
MAIL_PID=${MAIL_PID:-/tmp/talnevel-mail-$(readlink /proc/self/ns/net | tr -dc 0-9).pid}

start_mail() {
    local pid
    if [ -f "$MAIL_PID" ] && pid=$(cat "$MAIL_PID") && kill -0 "$pid" 2>/dev/null; then
        tr '\0' ' ' < "/proc/$pid/cmdline" | grep -qF " $HOME/mail " && return 0
        kill "$pid"
        sleep 0.5
    fi
    /usr/bin/python3 -m aiosmtpd -n -l localhost:25 -c aiosmtpd.handlers.Mailbox "$HOME/mail" > "$HOME/mail.log" 2>&1 &
    echo $! > "$MAIL_PID"
    for _ in $(seq 50); do (exec 3<>/dev/tcp/127.0.0.1/25) 2>/dev/null && return 0; sleep 0.1; done
    echo "mail server did not start:" >&2; cat "$HOME/mail.log" >&2
}
SETUP_STEPS+=(start_mail)
