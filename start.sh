#!/usr/bin/env bash
# Builds callaVik and the cbIPfRDP stand-in, publishes the hash list that QuickGen wrote
# (nextgen.wfb) on the Verdane stand-in, and runs callaVik under Mono with this script's arguments.
set -euo pipefail
root=$(cd "$(dirname "$0")" && pwd)
port=${VERDANE_PORT:-8765}
out="$root/src/bin/Debug/net48"
dotnet build "$root/src/callaVik.vbproj"
dotnet build "$root/stubs/cbIPfRDP/cbIPfRDP.vbproj"
cp "$root/stubs/cbIPfRDP/bin/Debug/net48/cbIPfRDP.exe" "$out/"
mkdir -p "$out/verdane"
cp "$out/nextgen.wfb" "$out/verdane/nextgen.inf" 2>/dev/null || : > "$out/verdane/nextgen.inf"
"$root/stubs/verdane.sh" "$out/verdane" "$port" &
server=$!
trap 'kill $server' EXIT
sed -i "s|<value>.*nextgen.inf</value>|<value>http://127.0.0.1:$port/nextgen.inf</value>|" "$out/callaVik.exe.config"
cd "$out"
MONO_IOMAP=all mono callaVik.exe "$@"
