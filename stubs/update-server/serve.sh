#!/usr/bin/env bash
# Stand-in for the update server: Python's http.server serves this folder on 127.0.0.1, with
# Version.txt ("version;changelog") and GENETIX.exe, a copy of the built program given as the
# argument, as the build to download. It starts that program under Mono with the Updater's
# settings pointed at it, and stops when the program ends.
set -u
here=$(cd "$(dirname "$0")" && pwd)
port=${UPDATER_PORT:-8765}
cp "$1" "$here/GENETIX.exe"
python3 -m http.server "$port" --bind 127.0.0.1 --directory "$here" 2>/dev/null &
trap 'kill $!' EXIT
sleep 1
UPDATER_PING_HOST=${UPDATER_PING_HOST:-127.0.0.1} UPDATER_VERSION_URL=http://127.0.0.1:$port/Version.txt \
  UPDATER_BUILD_URL=http://127.0.0.1:$port/GENETIX.exe mono "$1"
