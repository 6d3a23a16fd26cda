#!/usr/bin/env bash
# Starts the stand-in server and, under Xvfb, the client pointed at it (build first: bash build.sh).
# The server reads this terminal: each line typed goes to the client (see README). With
# "--try <user id>" the client starts behind the key check with that user ID, as the tests do.
set -euo pipefail
cd "$(dirname "$0")"
CTI_PORT=${CTI_PORT:-12345}
HTTP_PORT=${HTTP_PORT:-8080}
if [ "${1:-}" = "--try" ]; then
  client="tests/CTIclient2.Tests/bin/Debug/net48/CTIclient2.Tests.exe $2 $CTI_PORT ${*:3}"
else
  client="src/bin/Debug/net48/CTIclient2.exe /IP127.0.0.1 /PORT$CTI_PORT $*"
fi
export MONO_IOMAP=all http_proxy=http://127.0.0.1:$HTTP_PORT
# No window manager, so every window shows as the program means it; trayer holds the tray icon.
exec xvfb-run -a -s "-screen 0 1280x800x24" sh -c "trayer --edge bottom --align right --widthtype pixel --width 60 --height 24 >/dev/null 2>&1 & (sleep 2; mono $client) &
  exec mono stubs/CtiServer/bin/Debug/net48/CtiServer.exe $CTI_PORT $HTTP_PORT"
