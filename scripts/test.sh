#!/usr/bin/env bash
# Builds everything, then runs the tests with Mono under Xvfb (two screens joined by Xinerama), with HOME
# and the working folder of their own. Ends with the line "N passed, N failed".
set -e
top=$(cd "$(dirname "$0")/.." && pwd)
dotnet build "$top/VCherry.slnx" -nologo -v q
runner=$(ls "$HOME"/.nuget/packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe)
export HOME=$(mktemp -d) MONO_IOMAP=all
export VCHERRY_TRABAJO="$HOME/trabajo"
"$top/scripts/start.sh" preparar
# The download server stand-in on the port that Lang/S_Config.xml names, ended with the run.
python3 -m http.server 8765 --bind 127.0.0.1 --directory "$top/stubs/servidor" >/dev/null 2>&1 &
servidor=$!
# The X server (two screens joined by Xinerama) writes its free display number once it is ready; it does
# not reset when a client leaves, and it is ended and waited for with the run.
Xvfb -displayfd 3 -noreset -screen 0 1280x800x24 -screen 1 1280x800x24 +xinerama 3>"$HOME/pantalla" >/dev/null 2>&1 &
xvfb=$!
trap 'kill $servidor $xvfb 2>/dev/null; wait $servidor $xvfb || true' EXIT
for i in $(seq 50); do (exec 3<>/dev/tcp/127.0.0.1/8765) 2>/dev/null && [ -s "$HOME/pantalla" ] && break; sleep 0.2; done
export DISPLAY=:$(cat "$HOME/pantalla")
set +e
# The time bound is only a safety net: the run ends by itself.
timeout -k 10 900 mono "$runner" "$top/tests/VCherry.Tests/bin/Debug/VCherry.Tests.dll" -noshadow -noappdomain -parallel none -xml "$HOME/resultado.xml"
estado=$?
set -e
linea=$(grep -o '<assembly [^>]*>' "$HOME/resultado.xml" 2>/dev/null | head -1)
pasaron=$(echo "$linea" | grep -o ' passed="[0-9]*"' | grep -o '[0-9]*')
fallaron=$(echo "$linea" | grep -o ' failed="[0-9]*"' | grep -o '[0-9]*')
echo "${pasaron:-0} passed, ${fallaron:-0} failed"
[ "$estado" = 0 ] && [ "${pasaron:-0}" -gt 0 ]
