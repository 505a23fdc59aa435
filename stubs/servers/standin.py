#!/usr/bin/env python3
# Stand-in for Raven Security's servers (run on this machine, reached as an HTTP proxy):
# the update server updates.example (serves the files of a data folder, http and https)
# and the licence servers northwindlabs.example and fenterio.example (always refuse, 403).
# Any other host is refused (502); nothing is ever connected outward. Each request is logged on stderr.
# Usage: standin.py [--port 8631] [--data DIR] [--certs DIR]   (listens on 127.0.0.1)
import argparse, os, ssl, urllib.parse
from http.server import BaseHTTPRequestHandler, ThreadingHTTPServer

UPDATE_HOST = "updates.example"
LICENCE_HOSTS = ("northwindlabs.example", "fenterio.example")


def kind(host):
    host = (host or "").lower().rsplit(":", 1)[0].rstrip(".")
    if host == UPDATE_HOST:
        return "update"
    if any(host == h or host.endswith("." + h) for h in LICENCE_HOSTS):
        return "licence"
    return "other"


class Handler(BaseHTTPRequestHandler):
    protocol_version = "HTTP/1.1"
    tunnel_host = None

    def refuse(self, code):
        self.send_response(code)
        self.send_header("Content-Length", "0")
        self.end_headers()

    def do_CONNECT(self):
        host = self.path.rsplit(":", 1)[0]
        if kind(host) != "update":
            self.close_connection = True
            return self.refuse(403 if kind(host) == "licence" else 502)
        self.send_response(200, "Connection established")
        self.end_headers()
        self.wfile.flush()
        try:
            tls = self.server.tls.wrap_socket(self.connection, server_side=True)
        except (ssl.SSLError, OSError):
            self.close_connection = True
            return
        self.connection = tls
        self.rfile = tls.makefile("rb")
        self.wfile = tls.makefile("wb")
        self.tunnel_host = host
        self.close_connection = False
        while not self.close_connection:
            self.handle_one_request()
        self.close_connection = True

    def do_GET(self):
        url = urllib.parse.urlsplit(self.path)
        host = self.tunnel_host or url.hostname or self.headers.get("Host", "")
        k = kind(host)
        if k != "update":
            return self.refuse(403 if k == "licence" else 502)
        root = os.path.realpath(self.server.data)
        name = os.path.realpath(os.path.join(root, urllib.parse.unquote(url.path).lstrip("/")))
        if not name.startswith(root + os.sep) or not os.path.isfile(name):
            return self.refuse(404)
        with open(name, "rb") as f:
            body = f.read()
        self.send_response(200)
        self.send_header("Content-Type", "application/octet-stream")
        self.send_header("Content-Length", str(len(body)))
        self.end_headers()
        self.wfile.write(body)


def main():
    here = os.path.dirname(os.path.abspath(__file__))
    p = argparse.ArgumentParser()
    p.add_argument("--port", type=int, default=8631)
    p.add_argument("--data", default=os.path.join(here, "data"))
    p.add_argument("--certs", default=os.environ.get("RAVEN_STANDIN_CERTS",
                                                     os.path.expanduser("~/.cache/raven-stand-in")))
    a = p.parse_args()
    server = ThreadingHTTPServer(("127.0.0.1", a.port), Handler)
    server.daemon_threads = True
    server.data = a.data
    server.tls = ssl.create_default_context(ssl.Purpose.CLIENT_AUTH)
    server.tls.load_cert_chain(os.path.join(a.certs, UPDATE_HOST + ".crt"),
                               os.path.join(a.certs, UPDATE_HOST + ".key"))
    server.serve_forever()


if __name__ == "__main__":
    main()
