# Builds Callerex if needed, starts its services and runs it.
set -e
top=$(cd "$(dirname "$0")/.." && pwd)
. "$top/scripts/services.sh"
out="$top/src/bin/Debug/net48"
[ -f "$out/Callerex.exe" ] || dotnet build "$top/src/Callerex.vbproj"
[ -f "$out/callerex.db" ] || sqlite3 "$out/callerex.db" < "$top/db/callerex_config.sql"
cd "$out" && exec mono Callerex.exe
