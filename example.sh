#!/usr/bin/env bash
# Runs the downjd example: a caller shows the dialog with ADDRESS, and the outcome is printed.
# The stand-in web server serves run/www, with a sample file at kbsupdate/sample.zip.
# Usage: ./example.sh [ADDRESS]   e.g. ./example.sh http://www.evterix.example/kbsupdate/sample.zip
set -eu
cd "$(dirname "$0")"
dotnet build 002_gpscaradmin/example/downjdexample.vbproj -v q -nologo >/dev/null
RUN=$PWD/run
. stubs/serve.sh
mkdir -p "$RUN/www/kbsupdate"
[ -f "$RUN/www/kbsupdate/sample.zip" ] || head -c 100000 /dev/urandom >"$RUN/www/kbsupdate/sample.zip"
$X mono 002_gpscaradmin/example/bin/Debug/net48/downjdexample.exe "$@"
