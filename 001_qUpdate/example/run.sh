#!/usr/bin/env bash
# Starts the qUpdate example. The host program is installed in $WORK/app with the version given as $1 (default
# 1.0); the update folder, served on 127.0.0.1:$PORT (default: a free port), offers version 2.0. So 1.0 opens the
# update dialog (Installieren unpacks the update into $WORK/app and starts the program again), 2.0 the "no update"
# dialog (OK starts the program again). Needs a display (headless: xvfb-run -a -s "-noreset" bash run.sh, see the README).
set -euo pipefail
cd "$(dirname "$0")"
VERSION=${1:-1.0}
PORT=${PORT:-$(python3 -c 'import socket; s = socket.socket(); s.bind(("127.0.0.1", 0)); print(s.getsockname()[1])')}
WORK=${WORK:-/tmp/qupdate-example}

dotnet build -nologo -v q qUpdateExample.csproj
rm -rf "$WORK"
mkdir -p "$WORK/app" "$WORK/server" "$WORK/package" "$WORK/config"
cp bin/Debug/net48/* "$WORK/app/"
printf %s "$VERSION" > "$WORK/app/version.txt"

# The update folder: version.txt, changes.txt, update.zip and its signature.sgn.
printf 2.0 > "$WORK/server/version.txt"
printf 'Version 2.0:\n- neue Datei neu.txt\n- Versionsnummer 2.0\n' > "$WORK/server/changes.txt"
printf 2.0 > "$WORK/package/version.txt"
echo "Diese Datei kam mit dem Update auf Version 2.0." > "$WORK/package/neu.txt"
(cd "$WORK/package" && python3 -m zipfile -c ../server/update.zip version.txt neu.txt)
mono "$WORK/app/qUpdateExample.exe" --sign "$WORK/server"

python3 -m http.server --bind 127.0.0.1 --directory "$WORK/server" "$PORT" > "$WORK/server.log" 2>&1 &
SERVER=$!
trap 'kill $SERVER' EXIT
until python3 -c "import urllib.request; urllib.request.urlopen('http://127.0.0.1:$PORT/version.txt')" 2> /dev/null; do
    kill -0 $SERVER
    sleep 0.2
done

# The application data folder of this run: UpdateManager writes install.exe and Ionic.Zip.dll there.
export XDG_CONFIG_HOME="$WORK/config"
mono "$WORK/app/qUpdateExample.exe" "http://127.0.0.1:$PORT/"

# The closed dialog (or, after Installieren, the installer) starts the program again: it notes its start.
for _ in $(seq 40); do
    [ -s "$WORK/app/start.log" ] && break
    sleep 0.5
done
echo "--- $WORK/app/start.log:"
cat "$WORK/app/start.log"
echo "--- $WORK/app:"
ls "$WORK/app"
