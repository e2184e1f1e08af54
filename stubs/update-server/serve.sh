#!/usr/bin/env bash
# Stand-in for the game's update server: serves this folder, and so
# charity-shop-clicker/Version.txt (the newest version's number), over HTTP on 127.0.0.1.
# Usage: bash stubs/update-server/serve.sh [PORT]   (PORT defaults to 8000)
exec python3 -m http.server "${1:-8000}" --bind 127.0.0.1 --directory "$(dirname "$0")"
