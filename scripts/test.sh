# Starts the services and runs the tests (they reload the database and make their own settings file).
set -e
top=$(cd "$(dirname "$0")/.." && pwd)
. "$top/scripts/services.sh"
dotnet test "$top/tests/Callerex.Tests.vbproj"
