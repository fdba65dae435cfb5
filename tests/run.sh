#!/bin/bash
# Builds VisorCocina, its stand-ins and its tests, runs the tests under Mono and Xvfb, and closes
# with the line "N passed, N failed".
cd "$(dirname "$0")/.." || exit 1
dotnet build tests/VisorCocina.Tests.vbproj -c Release -v q -nologo || exit 1
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
salida=$(mktemp)
# The tests make orders up to 40 minutes old and the program shows only today's: they run on a clock
# at noon (Etc/GMT+N is UTC-N), so that at no hour do those orders fall on the day before.
export TZ=Etc/GMT$(printf %+d $(( $(date -u +%-H) - 12 )))
LANG=es_ES.UTF-8 xvfb-run -a -s "-screen 0 1280x1024x24" mono "$runner" tests/bin/Release/net48/VisorCocina.Tests.dll 2>&1 | tee "$salida"
estado=${PIPESTATUS[0]}
totales=$(grep -o "Total: [0-9]*, Errors: [0-9]*, Failed: [0-9]*, Skipped: [0-9]*" "$salida" | tail -1 | tr -dc '0-9,' )
rm -f "$salida"
IFS=, read -r total errores fallos saltados <<< "$totales"
[ -n "$total" ] || { echo "0 passed, 1 failed"; exit 1; }
echo "$((total - errores - fallos - saltados)) passed, $((errores + fallos)) failed"
exit "$estado"
