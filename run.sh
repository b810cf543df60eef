#!/usr/bin/env bash
# Starts the program under Mono with the stand-ins it needs from stubs/: the update server, reached
# as the HTTP proxy on a free loopback port, and the help viewer. Arguments go to the program
# (for example /reset). HAT_UPDATE_VERSION and HAT_UPDATE_FILE set what the update server offers.
set -u
here=$(cd "$(dirname "$0")" && pwd)
bin=$here/src/bin/Debug/net48
server=$here/stubs/UpdateServer/bin/Debug/net48/UpdateServer.exe
if [ ! -f "$bin/TheHat.exe" ] || [ ! -f "$server" ]; then
    dotnet build "$here/src/TheHat.vbproj" -v q && dotnet build "$here/stubs/UpdateServer/UpdateServer.vbproj" -v q || exit 1
fi
for port in $(shuf -i 20000-60000 -n 50); do
    (exec 3<>"/dev/tcp/127.0.0.1/$port") 2>/dev/null || break
done
mono "$server" "$port" "${HAT_UPDATE_VERSION:-1.0.0.0}" "${HAT_UPDATE_FILE:-$bin/TheHat.exe}" &
trap 'kill $! 2>/dev/null' EXIT
cd "$bin" || exit 1
http_proxy=http://127.0.0.1:$port MONO_IOMAP=all MONO_HELP_VIEWER=$here/stubs/helpviewer mono TheHat.exe "$@"
