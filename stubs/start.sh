#!/usr/bin/env bash
# Starts the stand-ins that the program reaches on this machine: the printer (CUPS with its PDF
# printer), the whois server (127.0.0.1:4343) and the update server (127.0.0.1:18765).
here=$(dirname "$(readlink -f "$0")")
bash "$here/printer/start.sh"
pgrep -f whois_server.py >/dev/null || (python3 "$here/whois/whois_server.py" >/dev/null 2>&1 &)
pgrep -f update-server/server.py >/dev/null || (python3 "$here/update-server/server.py" --version 0.0.0.1 --changes none >/dev/null 2>&1 &)
