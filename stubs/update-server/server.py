#!/usr/bin/env python3
"""Stand-in for the program's update server: a small HTTP server on this machine.

Every GET is answered with the version and the list of changes it was started with, joined by
the separator the update check splits on (UpdateCheckForm.GetAvailableUpdates: the version comes
before the first separator, the changes after it). The separator is a hidden text of the program;
its default here is the text the hidden-string stand-in gives for that id (the id's digits).

Point the program at it with the UpdateServerUrl setting (App.exe.config), e.g.
http://127.0.0.1:18765/

    python3 server.py --port 18765 --version 99.0.0.0 --changes "new tools"   # answers "newer"
    python3 server.py --port 18765 --version 0.0.0.1 --changes "old build"    # answers "not newer"
"""
import argparse
from http.server import BaseHTTPRequestHandler, HTTPServer

parser = argparse.ArgumentParser(description=__doc__, formatter_class=argparse.RawDescriptionHelpFormatter)
parser.add_argument("--port", type=int, default=18765)
parser.add_argument("--version", required=True, help="version the server announces, e.g. 2.0.0.0")
parser.add_argument("--changes", default="", help="text of the changes shown with the version")
parser.add_argument("--separator", default="-118243303", help="text between version and changes")
args = parser.parse_args()


class UpdateHandler(BaseHTTPRequestHandler):
    def do_GET(self):
        body = (args.version + args.separator + args.changes).encode("utf-8")
        self.send_response(200)
        self.send_header("Content-Type", "text/plain; charset=utf-8")
        self.send_header("Content-Length", str(len(body)))
        self.end_headers()
        self.wfile.write(body)


if __name__ == "__main__":
    print("update server on 127.0.0.1:%d announcing %s" % (args.port, args.version), flush=True)
    HTTPServer(("127.0.0.1", args.port), UpdateHandler).serve_forever()
