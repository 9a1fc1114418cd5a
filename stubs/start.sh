#!/usr/bin/env bash
# Starts the built program as Instalador_VERSION.exe in the current folder, with stand-ins for what it reaches:
# - the update server: python3's http.server on 127.0.0.1, reached through http_proxy, serving from ./served;
# - C:\Windows\Temp: a link /windows/temp/install_VERSION.exe to the file that the download writes here;
# - the installer: stubs/Install, padded with zero bytes to SIZE (10000 unless given).
# Usage: bash stubs/start.sh VERSION [SIZE]   (under xvfb-run -a when no DISPLAY is set)
[ -n "$DISPLAY" ] || exec xvfb-run -a bash "$0" "$@"
set -e
root=$(cd "$(dirname "$0")/.." && pwd)
v=$1 port=$((20000 + RANDOM % 20000))
up="served/http:/www.updates-host.example/upd/$v"
mkdir -p "$up" /windows/temp
cp "$root/stubs/Install/bin/Release/net48/Install.exe" "$up/Install_$v.exe"
truncate -s ">${2:-10000}" "$up/Install_$v.exe"
cp "$root"/src/bin/Release/net48/*.dll .
cp "$root/src/bin/Release/net48/Instalador.exe" "Instalador_$v.exe"
ln -sfn "$PWD/c:\\windows\\temp\\install_$v.exe" "/windows/temp/install_$v.exe"
python3 -m http.server --bind 127.0.0.1 $port --directory served >/dev/null 2>&1 & server=$!
trap 'kill $server' EXIT
until (echo > /dev/tcp/127.0.0.1/$port) 2>/dev/null; do sleep 0.1; done
http_proxy=http://127.0.0.1:$port mono "Instalador_$v.exe"
