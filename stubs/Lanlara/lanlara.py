#!/usr/bin/env python3
# Stand-in for the software house's licence and activation server (Generale.URLServerWeb and URLServerFTP
# of 007_Talnevel): the web server of preattiva.php, modifica.php, control.php, append.php, urlmsg.txt
# and the FTP server where InviaPrimaAttivazione uploads the firm's data. It always refuses: every web
# request gets 403, every FTP login 530. It gives no key and activates nothing.
# It is also the update server of FrmUpdate, https://download.example/public/<file>: a GET or HEAD for that host
# over TLS (the certificate and its key given as the second and third arguments) gets the file of that name from
# the folder given as the first argument, as it is, or 404.
# Listens on 127.0.0.1 (HTTP port LANLARA_HTTP_PORT, default 80; HTTPS port LANLARA_HTTPS_PORT, default 443;
# FTP port LANLARA_FTP_PORT, default 21);
# scripts/steps/70-lanlara.sh starts it and points the code's host names at 127.0.0.1 in /etc/hosts.
import os
import socketserver
import ssl
import sys
import threading
from http.server import BaseHTTPRequestHandler, ThreadingHTTPServer
from urllib.parse import unquote


class Refuse(BaseHTTPRequestHandler):
    def answer(self):
        body, code, kind = "Attivazione rifiutata\r\n".encode(), 403, "text/plain"
        if self.headers.get("Host", "").split(":")[0].lower() == "download.example" and self.command in ("GET", "HEAD") \
                and isinstance(self.connection, ssl.SSLSocket):
            body, code, kind = b"Not found\r\n", 404, "text/plain"
            name = unquote(self.path.split("?")[0][len("/public/"):])
            if self.path.startswith("/public/") and name and "/" not in name and name not in (".", ".."):
                f = os.path.join(sys.argv[1], name)
                if os.path.isfile(f):
                    with open(f, "rb") as h:
                        body, code, kind = h.read(), 200, "application/octet-stream"
        self.send_response(code)
        self.send_header("Content-Type", kind)
        self.send_header("Content-Length", str(len(body)))
        self.end_headers()
        if self.command != "HEAD":
            self.wfile.write(body)

    do_GET = do_POST = do_PUT = do_HEAD = answer

    def log_message(self, fmt, *args):
        print("http", self.requestline, flush=True)


class FtpRefuse(socketserver.StreamRequestHandler):
    def handle(self):
        self.wfile.write(b"220 Lanlara stand-in\r\n")
        for line in self.rfile:
            cmd = line.decode(errors="replace").strip().split(" ")[0].upper()
            print("ftp", cmd, flush=True)
            if cmd == "QUIT":
                self.wfile.write(b"221 Bye\r\n")
                return
            reply = b"331 Password required\r\n" if cmd == "USER" else b"530 Login incorrect\r\n"
            self.wfile.write(reply)


class Ftp(socketserver.ThreadingMixIn, socketserver.TCPServer):
    allow_reuse_address = True
    daemon_threads = True


if __name__ == "__main__":
    ftp = Ftp(("127.0.0.1", int(os.environ.get("LANLARA_FTP_PORT", "21"))), FtpRefuse)
    threading.Thread(target=ftp.serve_forever, daemon=True).start()
    https = ThreadingHTTPServer(("127.0.0.1", int(os.environ.get("LANLARA_HTTPS_PORT", "443"))), Refuse)
    tls = ssl.SSLContext(ssl.PROTOCOL_TLS_SERVER)
    tls.load_cert_chain(sys.argv[2], sys.argv[3])
    https.socket = tls.wrap_socket(https.socket, server_side=True)
    threading.Thread(target=https.serve_forever, daemon=True).start()
    http = ThreadingHTTPServer(("127.0.0.1", int(os.environ.get("LANLARA_HTTP_PORT", "80"))), Refuse)
    print("Lanlara stand-in: refusing on HTTP", http.server_address[1], "and FTP", ftp.server_address[1],
          "; update files over HTTPS", https.server_address[1], "from", sys.argv[1], flush=True)
    http.serve_forever()
