# Sourced by test.sh, start.sh and example.sh, with RUN set to a folder of the run.
# Starts the stand-in web server (serving $RUN/www) and FTP server (serving $RUN/ftp) on 127.0.0.1,
# stops them when the calling script ends, and points the program at them and at the stand-in
# browser. X is the prefix that gives Mono a display (xvfb-run where there is none).
mkdir -p "$RUN/www" "$RUN/ftp"
freeport() { python3 -c 'import socket; s = socket.socket(); s.bind(("127.0.0.1", 0)); print(s.getsockname()[1])'; }
WWW_PORT=$(freeport)
FTP_PORT=$(freeport)
python3 stubs/www.py "$RUN/www" "$WWW_PORT" >"$RUN/www.log" 2>&1 &
/usr/bin/python3 stubs/ftp.py "$RUN/ftp" "$FTP_PORT" >"$RUN/ftp.log" 2>&1 &
trap 'kill $(jobs -p) 2>/dev/null || true' EXIT
for port in "$WWW_PORT" "$FTP_PORT"; do
  for i in $(seq 100); do (exec 3<>"/dev/tcp/127.0.0.1/$port") 2>/dev/null && break; sleep 0.1; done
done
export http_proxy="http://127.0.0.1:$WWW_PORT" no_proxy=127.0.0.1,localhost
export GPSCARADMIN_FTP="127.0.0.1:$FTP_PORT" STUB_WWW="$RUN/www" STUB_FTP="$RUN/ftp"
export PATH="$PWD/stubs/browser:$PATH" MONO_IOMAP=all
X=$([ -n "${DISPLAY:-}" ] || echo "xvfb-run -a")
