#!/usr/bin/env bash
# Builds the client, the stand-ins and the tests; with --test it then runs the tests under Xvfb.
set -euo pipefail
cd "$(dirname "$0")"
# No build server or node outlives the build (it would keep a caller's pipe open).
export MSBUILDDISABLENODEREUSE=1 DOTNET_CLI_USE_MSBUILD_SERVER=0
dotnet build --disable-build-servers -nologo -v q src/CTIclient2.vbproj
dotnet build --disable-build-servers -nologo -v q stubs/CtiUpdate/CtiUpdate.vbproj
dotnet build --disable-build-servers -nologo -v q stubs/CtiServer/CtiServer.vbproj
dotnet build --disable-build-servers -nologo -v q tests/CTIclient2.Tests/CTIclient2.Tests.vbproj
# user32 stand-in beside each copy of the client; the updater stand-in served as both downloads.
for d in src/bin/Debug/net48 tests/CTIclient2.Tests/bin/Debug/net48; do
  gcc -shared -fPIC -o "$d/libuser32.so" stubs/user32/user32.c
done
www=stubs/CtiServer/bin/Debug/net48/data/www
cp stubs/CtiUpdate/bin/Debug/net48/CtiUpdate.exe "$www/CtiUpdate.exe"
cp stubs/CtiUpdate/bin/Debug/net48/CtiUpdate.exe "$www/CtiClientNeu.exe"
if [ "${1:-}" = "--test" ]; then
  cd tests/CTIclient2.Tests/bin/Debug/net48
  # A window manager activates windows, as on a desktop: the hot key copies from the active one.
  xvfb-run -a -s "-screen 0 1280x800x24" sh -c 'openbox >/dev/null 2>&1 & sleep 1
    mono "$HOME/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" CTIclient2.Tests.exe -noappdomain'
fi
