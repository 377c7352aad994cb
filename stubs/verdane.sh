#!/usr/bin/env bash
# Stand-in for the Verdane server, which can't be had here: serves the files of folder $1
# (nextgen.inf, the hash list) over HTTP on 127.0.0.1, port $2.
exec python3 -m http.server "$2" --bind 127.0.0.1 --directory "$1"
