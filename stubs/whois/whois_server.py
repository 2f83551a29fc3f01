#!/usr/bin/env python3
"""Stand-in whois server for this machine (a test stub, not part of the program).

It answers the whois protocol of RFC 3912 (the client sends one query, the server sends the reply
as text and closes the connection) on 127.0.0.1, TCP port 4343 by default, from the small set of
records in records.txt next to this file. A query naming no record gets a not-found reply.

The program reaches it through two settings (My.Settings): WhoisServer = 127.0.0.1 (every whois
server the program names is replaced by it) and WhoisPort = 4343.

    python3 whois_server.py [--host 127.0.0.1] [--port 4343] [--records records.txt]

A query ends at the first CR or LF; a client that sends no line end is answered once it has been
silent for a second. A record is found when the query is its key (case ignored) or begins with
the key followed by a character that cannot continue a name or an address (so whatever terminator
the client appends does not hide the name). Each query is logged to standard output.
"""
import argparse
import os
import re
import socket
import socketserver


def load_records(path):
    """records.txt: a line [key] starts a record; the lines up to the next [key] are its text."""
    records = {}
    key = None
    with open(path, encoding="utf-8") as f:
        for line in f:
            m = re.match(r"^\[(.+)\]\s*$", line)
            if m:
                key = m.group(1).strip().lower()
                records[key] = []
            elif key is not None:
                records[key].append(line.rstrip("\r\n"))
    return {k: "\r\n".join(v).strip("\r\n") + "\r\n" for k, v in records.items()}


def find_record(records, query):
    q = query.strip().lower()
    if q in records:
        return records[q]
    for key in sorted(records, key=len, reverse=True):
        if q.startswith(key) and not re.match(r"[a-z0-9.]", q[len(key):len(key) + 1]):
            return records[key]
    return None


class Handler(socketserver.BaseRequestHandler):
    def handle(self):
        data = b""
        self.request.settimeout(1.0)
        try:
            while len(data) < 1024 and not re.search(rb"[\r\n]", data):
                chunk = self.request.recv(1024)
                if not chunk:
                    break
                data += chunk
        except socket.timeout:
            pass
        query = re.split(r"[\r\n]", data.decode("ascii", "replace"))[0].strip()
        record = find_record(self.server.records, query)
        if record is None:
            reply = '%% No match for "%s".\r\n%% This stand-in knows: %s\r\n' % (
                query, ", ".join(sorted(self.server.records)))
        else:
            reply = "%% Stand-in whois record for %s\r\n\r\n%s" % (query, record)
        print("query %r -> %s" % (query, "found" if record else "not found"), flush=True)
        self.request.sendall(reply.encode("ascii", "replace"))


class Server(socketserver.ThreadingTCPServer):
    allow_reuse_address = True
    daemon_threads = True


def main():
    here = os.path.dirname(os.path.abspath(__file__))
    p = argparse.ArgumentParser(description="Stand-in whois server (RFC 3912) for this machine.")
    p.add_argument("--host", default="127.0.0.1")
    p.add_argument("--port", type=int, default=4343)
    p.add_argument("--records", default=os.path.join(here, "records.txt"))
    a = p.parse_args()
    with Server((a.host, a.port), Handler) as srv:
        srv.records = load_records(a.records)
        print("whois stand-in on %s:%d, %d records" % (a.host, a.port, len(srv.records)), flush=True)
        srv.serve_forever()


if __name__ == "__main__":
    main()
