#!/usr/bin/env python3
"""Stand-in file host for trying and testing upload scripts (real file hosts cannot be reached here).

    python3 stubs/filehost.py PORT [id:pw ...] [--proxy id:pw]

Listens on 127.0.0.1:PORT. GET /?account=ID is the front page: an upload form with a fresh
one-time token, naming the account when one is given. POST /login (id, pw) checks the
accounts given on the command line and sets a session cookie. POST /upload (multipart:
token, account, desc, file) needs a valid token, and a logged-in cookie for the account when
the form names one; it stores the file and answers with a download link (GET /d/KEY/NAME,
the same bytes back) and a delete link (GET /del/KEY/SECRET, removes the file).
It also serves as a proxy: a request in proxy form (an absolute URL in the request line) is
served like any other, and, when --proxy id:pw is given, answered 407 unless it carries that
account as Basic Proxy-Authorization.
"""
import base64
import secrets
import sys
from http.server import BaseHTTPRequestHandler, ThreadingHTTPServer
from urllib.parse import parse_qs, quote, unquote, urlsplit, urlunsplit

ARGS = sys.argv[2:]
PROXY = ARGS.pop(ARGS.index("--proxy") + 1) if "--proxy" in ARGS else None
ACCOUNTS = dict(a.split(":", 1) for a in ARGS if a != "--proxy")
TOKENS = set()
SESSIONS = {}  # cookie value -> account
FILES = {}  # key -> (name, bytes, delete secret)


def parse_multipart(body, content_type):
    """Returns {name: (filename or None, bytes)} for a multipart/form-data body."""
    boundary = content_type.split("boundary=", 1)[1].strip('"').encode()
    parts = {}
    for chunk in body.split(b"--" + boundary)[1:]:
        if chunk.startswith(b"--"):
            break
        head, _, data = chunk[2:].partition(b"\r\n\r\n")
        disposition = head.decode("utf-8", "replace")
        name = disposition.split('name="', 1)[1].split('"', 1)[0]
        filename = disposition.split('filename="', 1)[1].split('"', 1)[0] if 'filename="' in disposition else None
        parts[name] = (filename, data[:-2])
    return parts


class Handler(BaseHTTPRequestHandler):
    def reply(self, code, body, ctype="text/html; charset=utf-8", headers=()):
        data = body if isinstance(body, bytes) else body.encode()
        self.send_response(code)
        self.send_header("Content-Type", ctype)
        self.send_header("Content-Length", str(len(data)))
        for name, value in headers:
            self.send_header(name, value)
        self.end_headers()
        self.wfile.write(data)

    def session(self):
        for part in (self.headers.get("Cookie") or "").split(";"):
            name, _, value = part.strip().partition("=")
            if name == "session":
                return SESSIONS.get(value)
        return None

    def proxy_refused(self):
        """Takes a request in proxy form back to its path; True when it lacks the proxy account."""
        if not self.path.startswith("http://"):
            return False
        url = urlsplit(self.path)
        self.path = urlunsplit(("", "", url.path, url.query, ""))
        if PROXY and self.headers.get("Proxy-Authorization") != "Basic " + base64.b64encode(PROXY.encode()).decode():
            self.close_connection = True
            self.reply(407, "<html><body>proxy account needed</body></html>\n",
                       headers=[("Proxy-Authenticate", 'Basic realm="filehost"')])
            return True
        if PROXY:
            self.log_message("as proxy account %s", PROXY.split(":", 1)[0])
        return False

    def do_GET(self):
        if self.proxy_refused():
            return
        url = urlsplit(self.path)
        path = [unquote(p) for p in url.path.split("/")[1:]]
        if url.path == "/":
            token = secrets.token_hex(8)
            TOKENS.add(token)
            account = parse_qs(url.query).get("account", [""])[0]
            self.reply(200, '<html><body><form action="/upload" method="post" enctype="multipart/form-data">\n'
                       f'<input type="hidden" name="token" value="{token}">\n'
                       f'<input type="hidden" name="account" value="{account}">\n'
                       '<input type="text" name="desc"><input type="file" name="file"></form></body></html>\n')
        elif len(path) == 3 and path[0] == "d" and path[1] in FILES:
            self.reply(200, FILES[path[1]][1], "application/octet-stream")
        elif len(path) == 3 and path[0] == "del" and path[1] in FILES and FILES[path[1]][2] == path[2]:
            del FILES[path[1]]
            self.reply(200, "<html><body>deleted</body></html>\n")
        else:
            self.reply(404, "<html><body>not found</body></html>\n")

    def do_POST(self):
        body = self.rfile.read(int(self.headers.get("Content-Length") or 0))
        if self.proxy_refused():
            return
        if self.path == "/login":
            form = {k: v[0] for k, v in parse_qs(body.decode()).items()}
            user = form.get("id", "")
            if user in ACCOUNTS and ACCOUNTS[user] == form.get("pw"):
                cookie = secrets.token_hex(8)
                SESSIONS[cookie] = user
                self.reply(200, f"<html><body>login ok: {user}</body></html>\n",
                           headers=[("Set-Cookie", f"session={cookie}; Path=/")])
            else:
                self.reply(200, "<html><body>login refused</body></html>\n")
        elif self.path == "/upload":
            parts = parse_multipart(body, self.headers.get("Content-Type", ""))
            token = parts.get("token", (None, b""))[1].decode()
            account = parts.get("account", (None, b""))[1].decode()
            if token not in TOKENS:
                return self.reply(403, "<html><body>bad token</body></html>\n")
            TOKENS.discard(token)
            if account and self.session() != account:
                return self.reply(403, "<html><body>not logged in</body></html>\n")
            if "file" not in parts:
                return self.reply(400, "<html><body>no file</body></html>\n")
            name, data = parts["file"]
            key, secret = secrets.token_hex(6), secrets.token_hex(6)
            FILES[key] = (name, data, secret)
            host = "http://" + self.headers.get("Host", "127.0.0.1")
            self.reply(200, f'<html><body>uploaded {len(data)} bytes\n'
                       f'<a id="download" href="{host}/d/{key}/{quote(name)}">download</a>\n'
                       f'<a id="delete" href="{host}/del/{key}/{secret}">delete</a></body></html>\n')
        else:
            self.reply(404, "<html><body>not found</body></html>\n")


if __name__ == "__main__":
    ThreadingHTTPServer(("127.0.0.1", int(sys.argv[1])), Handler).serve_forever()
