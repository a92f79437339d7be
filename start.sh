#!/usr/bin/env bash
# Starts the program under Mono with its stand-ins: the device in run/device (laid out on first
# use; GPSCARADMIN_DEVICE names another folder, or none when set empty), the web server serving
# run/www, the FTP server serving run/ftp, the browser, and the updater beside the program.
set -eu
cd "$(dirname "$0")"
dotnet build gpscaradmin.slnx -v q -nologo
RUN=$PWD/run
[ -f "$RUN/device/debug/appdata.db" ] || stubs/device.sh "$RUN/device"
. stubs/serve.sh
app=001_gpscaradmin/src/bin/Debug/net48
cp stubs/gpscaradminup/bin/Debug/net48/gpscaradminup.exe "$app/"
export GPSCARADMIN_DEVICE="${GPSCARADMIN_DEVICE-$RUN/device}"
$X mono "$app/gpscaradmin.exe"
