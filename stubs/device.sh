#!/usr/bin/env bash
# Lays out a stand-in device in FOLDER: builds the stand-ins gpsdll.dll and gpscar.exe, puts them
# in FOLDER/debug with the id file id.txt, and makes FOLDER/debug/appdata.db, keyed with Form1's
# password, from mkdevice/appdata.sql with the program's own database provider.
# Usage: stubs/device.sh FOLDER [id sn sn1 sn2]
set -eu
here=$(dirname "$0")
dotnet build "$here/mkdevice/mkdevice.vbproj" -v q -nologo >/dev/null
mono "$here/mkdevice/bin/Debug/net48/mkdevice.exe" "$@"
