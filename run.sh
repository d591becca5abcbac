#!/bin/bash
# Builds the suite, starts what the programs need from stubs/ and then runs one of them:
#   ./run.sh 001 | 002 | 003   start that program (in X: DISPLAY set, or under xvfb-run -a)
#   ./run.sh test [args]       run every test (under its own Xvfb); args go to dotnet test
# The working folder run/ holds the SQLite stand-ins for the .mdb files, the carrier stand-in
# server's log and browser.log, the URLs the browser stand-in was asked to open.
set -e
top=$(cd "$(dirname "$0")" && pwd)
run="$top/run"
bin=bin/Debug/net48

dotnet build "$top/Suite.sln" -nologo -v q
"$top/000_Common/db/make_db.sh" "$run"
cd "$run"
# 001's TestForm opens fixed Windows paths; here they are file names in the working folder.
ln -sf RaldeVia.mdb 'C:\RaldeVia\RaldeVia.mdb'
ln -sf Reports.mdb 'c:\raldevia\Reports.mdb'
ln -sf RaldeVia_DropOffPackages.mdb 'c:\raldevia\RaldeVia_DropOffPackages.mdb'

mono "$top/stubs/CarrierServer/$bin/CarrierServer.exe" > carrier.log 2>&1 &
server=$!
place="$run/browser/https:/www.google.com/maps/place"
fusermount -u "$place" 2>/dev/null || true
/usr/bin/python3 "$top/stubs/browser/browser.py" "$run/browser" "$run/browser.log" &
trap 'kill $server 2>/dev/null; fusermount -u "$place" 2>/dev/null' EXIT
for i in $(seq 50); do
    grep -q listening carrier.log && mountpoint -q "$place" && break
    sleep 0.2
done
export PATH="$run/browser:$PATH"
export STUB_RUN="$run"
# The store's amounts are dollars: Mono takes the currency from the locale.
export LANG=en_US.UTF-8
export FONTCONFIG_FILE="$top/fonts.conf"

case "$1" in
    001) mono "$top/001_DropOff/src/$bin/DropOff.exe" ;;
    002) mono "$top/002_ShipAddressEntry/src/$bin/ShipAddressEntry.exe" ;;
    003) mono "$top/003_UPSWeb/src/$bin/UPSWeb.exe" ;;
    # -noreset: Xvfb would reset whenever its last client leaves, failing the next one to connect.
    test) shift; xvfb-run -a -s "-screen 0 1280x1024x24 -noreset" dotnet test "$top/Suite.sln" --no-build "$@" ;;
    *) echo "usage: $0 001|002|003|test" >&2; exit 2 ;;
esac
