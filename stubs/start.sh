#!/usr/bin/env bash
# Starts the program with its stand-ins: the update server (a static HTTPS server on 127.0.0.1:8765
# over stubs/update, its certificate for localhost made and trusted by stubs/update/cert.sh in
# /tmp/hem/tls, the program's settings folder XDG_CONFIG_HOME), the stand-in controller
# (stubs/device on a socat pty pair under /tmp/hem) and the stand-in browser (stubs/bin/xdg-open),
# with settings (HEM.ini beside the program) pointing at them.
set -euo pipefail
cd "$(dirname "$0")/.."
gcc -shared -fPIC -o stubs/modemlines.so stubs/modemlines.c -ldl
dotnet build stubs/device/HEMDevice.vbproj -nologo -v q
dotnet build HEM4100/src/HEM4100.vbproj -nologo -v q
out=HEM4100/src/bin/Debug/net48
mkdir -p /tmp/hem
cp -n stubs/device/store.txt /tmp/hem/store.txt || true
su=$(sed -n 's/^StartUpdate=\([01]\).*/\1/p' "$out/HEM.ini" 2>/dev/null || true)
printf 'Language=%s\nStartUpdate=%s\nPortName=/tmp/hem/com\nBaudRate=9600\nModAddr=1\nComStyle=0\nUpdateServer=localhost:8765\n' "${HEM_LANGUAGE:-0}" "${su:-1}" > "$out/HEM.ini"
rm -rf /tmp/hem/tls && bash stubs/update/cert.sh /tmp/hem/tls
python3 -c 'import functools, http.server, ssl
s = http.server.ThreadingHTTPServer(("127.0.0.1", 8765), functools.partial(http.server.SimpleHTTPRequestHandler, directory="stubs/update"))
c = ssl.SSLContext(ssl.PROTOCOL_TLS_SERVER); c.load_cert_chain("/tmp/hem/tls/cert.pem", "/tmp/hem/tls/key.pem")
s.socket = c.wrap_socket(s.socket, server_side=True); s.serve_forever()' >/tmp/hem/update.log 2>&1 &
socat pty,raw,echo=0,link=/tmp/hem/dev pty,raw,echo=0,link=/tmp/hem/com &
trap 'kill $(jobs -p) 2>/dev/null' EXIT
sleep 1
mono stubs/device/bin/Debug/net48/HEMDevice.exe /tmp/hem/store.txt /tmp/hem/dev > /tmp/hem/device.log &
export MONO_IOMAP=all PATH="$PWD/stubs/bin:$PATH" LD_PRELOAD="$PWD/stubs/modemlines.so" XDG_CONFIG_HOME=/tmp/hem/tls
if [ -n "${DISPLAY:-}" ]; then mono "$out/HEM4100.exe"; else xvfb-run -a mono "$out/HEM4100.exe"; fi
