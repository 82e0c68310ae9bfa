#!/bin/bash
# Starts VelnoLia's ASMX services (WS, EOrder, WS_EOrder, WS_IL91, WS_Tio, WS_TioSeek) on http://127.0.0.1:8080/
# with Mono's ASP.NET: fastcgi-mono-server4 (Debian mono-fastcgi-server4) behind nginx. Debian's xsp4 4.2 does
# not start under Mono 6.8 (TypeLoadException on Mono.Security.Protocol.Tls, mono/mono#18500); the FastCGI
# server is the same Mono.WebServer code without that TLS part.
#   web/start.sh [VelnoLia build folder]   start (default: VelnoLia/src/bin/<config>/net48), wait until it answers
#   web/start.sh stop                      stop what a start began
# The site is put together in $VELNOLIA_WEB_RUN (default /tmp/velnolia-web): the .asmx files, Global.asax and web.config of
# this folder, and bin/ holding the built VelnoLia.exe with the assemblies beside it.
# Databases: Global.asax (VelnoLia.WS_Global) sets config.HostConnStr = config.SMARTconnStr at the application's start,
# as the desktop start does when it stands in for the host server; the OleDb stand-in keeps that SQLOLEDB catalog as
# the SQLite file site/SMARTDB. Text encoding: the services read Encoding.Default, on the Korean Windows they were
# written for the ANSI code page 949; Mono takes it from the locale (LC_ALL=ko_KR.EUC-KR, made with
# `localedef -i ko_KR -f EUC-KR ko_KR.EUC-KR`, gives euc-kr, the same bytes for Hangul; Mono does not know the name
# CP949). This start keeps the UTF-8 default the clients have too, so both ends agree; FEncry's DES key is not
# 8 bytes under any code page (15 under 949, 21 under UTF-8), so no code page makes its user keys.
set -e
HERE=$(cd "$(dirname "$0")" && pwd)
RUN=${VELNOLIA_WEB_RUN:-/tmp/velnolia-web}

stop() {
    for p in nginx fastcgi; do
        if [ -f "$RUN/$p.pid" ]; then kill -- "-$(cat "$RUN/$p.pid")" 2>/dev/null || kill "$(cat "$RUN/$p.pid")" 2>/dev/null || true; rm -f "$RUN/$p.pid"; fi
    done
}

if [ "$1" = "stop" ]; then stop; exit 0; fi

BUILD=${1:-$(ls -d "$HERE"/../VelnoLia/src/bin/*/net48 2>/dev/null | head -1)}
if [ ! -f "$BUILD/VelnoLia.exe" ]; then echo "VelnoLia.exe not found in '$BUILD': build VelnoLia first" >&2; exit 1; fi

stop
rm -rf "$RUN/site"
mkdir -p "$RUN/site/bin" "$RUN/tmp"
cp "$HERE"/*.asmx "$HERE/Global.asax" "$HERE/web.config" "$RUN/site/"
cp "$BUILD"/*.exe "$BUILD"/*.dll "$RUN/site/bin/" 2>/dev/null || true
cp "$HERE/nginx.conf" "$RUN/nginx.conf"

# The service classes create WinForms controls (WS_IL91), which need a display under Mono.
XVFB=""
if [ -z "$DISPLAY" ]; then XVFB="xvfb-run -a"; fi
cd "$RUN"
MONO_IOMAP=all setsid $XVFB fastcgi-mono-server4 /applications=/:"$RUN/site" /socket=tcp:127.0.0.1:9000 \
    > "$RUN/fastcgi.log" 2>&1 &
echo $! > "$RUN/fastcgi.pid"
nginx -p "$RUN/" -c "$RUN/nginx.conf" -g "daemon on;"

for i in $(seq 1 120); do
    code=$(curl -s -m 60 -o /dev/null -w '%{http_code}' "http://127.0.0.1:8080/WS_EOrder.asmx?wsdl" || true)
    if [ "$code" = 200 ]; then
        echo "VelnoLia web services at http://127.0.0.1:8080/ (WS_EOrder.asmx, EOrder.asmx, WS.asmx, WS_IL91.asmx, WS_Tio.asmx, WS_TioSeek.asmx)"
        exit 0
    fi
    if [ "$code" = 500 ]; then break; fi
    sleep 1
done
echo "the web services did not answer (HTTP $code); see $RUN/fastcgi.log and $RUN/nginx-error.log" >&2
exit 1
