#!/usr/bin/env python3
"""Stand-in for the vendor's licence server and version web service (not the real service).

It listens on 127.0.0.1 and is reached as the HTTP proxy of the program (http_proxy=http://127.0.0.1:PORT),
so the URLs in the code stay as written. It always refuses a licence:
  /licenses/check, /licenses/trial     -> {"result": "ko"}
  /license/disable                     -> "ko" (the transfer is never confirmed)
  /license/check_limit_mk2, /get-date  -> today's date (no licence time is left)
  other licence calls                  -> "ko"
The version service answers the versions it was started with:
  /app/version -> --app-version, /licensor/version -> --licensor-version
A download (/appdownload/NAME) answers a small text that names what was asked for.
Usage: licence_server.py [--port 18080] [--app-version 4] [--licensor-version 3]
"""
import argparse, datetime, json
from http.server import BaseHTTPRequestHandler, ThreadingHTTPServer
from urllib.parse import urlsplit

ARGS = None


def answer(path):
    path = "/" + path.lstrip("/")
    if path in ("/licenses/check", "/licenses/trial"):
        return json.dumps({"result": "ko"})
    if path in ("/license/check_limit_mk2", "/get-date"):
        return datetime.date.today().strftime("%Y-%m-%d")
    if path == "/app/version":
        return str(ARGS.app_version)
    if path == "/licensor/version":
        return str(ARGS.licensor_version)
    if path.startswith("/appdownload/"):
        return "stand-in download of " + path
    return "ko"


class Handler(BaseHTTPRequestHandler):
    def reply(self):
        length = int(self.headers.get("Content-Length") or 0)
        if length:
            self.rfile.read(length)
        body = answer(urlsplit(self.path).path).encode()
        self.send_response(200)
        self.send_header("Content-Type", "text/plain; charset=utf-8")
        self.send_header("Content-Length", str(len(body)))
        self.end_headers()
        self.wfile.write(body)

    do_GET = do_POST = reply

    def log_message(self, *args):
        pass


if __name__ == "__main__":
    p = argparse.ArgumentParser()
    p.add_argument("--port", type=int, default=18080)
    p.add_argument("--app-version", type=int, default=4)
    p.add_argument("--licensor-version", type=int, default=3)
    ARGS = p.parse_args()
    ThreadingHTTPServer(("127.0.0.1", ARGS.port), Handler).serve_forever()
