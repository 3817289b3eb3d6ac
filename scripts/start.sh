#!/usr/bin/env bash
# Starts VCherry (or, with "ejemplo", the example host of CompartirVentana) with Mono on the current display.
# The program reads C:/MelraTix/VCherry/...: it runs in a working folder (.run, or $VCHERRY_TRABAJO) that
# holds a copy of the shipped data (made once, kept between runs) and a link "C:" to it, with the updater
# stand-in placed in Updates as an installed update would be. The download server stand-in
# (stubs/servidor, on the port that Lang/S_Config.xml names) is started when it is not running.
# "preparar" only prepares the working folder.
set -e
top=$(cd "$(dirname "$0")/.." && pwd)
work=${VCHERRY_TRABAJO:-$top/.run}
data="$work/disco/MelraTix/VCherry"
[ -f "$top/src/VCherry/bin/Debug/VCherry.exe" ] || dotnet build "$top/VCherry.slnx" -nologo -v q
if [ ! -d "$data" ]; then
  mkdir -p "$work/disco"
  cp -r "$top/src/VCherry/MelraTix" "$work/disco/"
  mkdir -p "$data/Updates/2"
  cp "$top/stubs/UpdateApp/bin/Debug/UpdateApp.exe" "$data/Updates/2/"
  printf 2 > "$data/Updates/Version.ini"
fi
ln -sfn disco "$work/C:"
[ "$1" = preparar ] && exit 0
port=$(grep -o 'CancionesLinks="http://127.0.0.1:[0-9]*' "$data/Lang/S_Config.xml" | grep -o '[0-9]*$')
if ! (exec 3<>"/dev/tcp/127.0.0.1/$port") 2>/dev/null; then
  nohup python3 -m http.server "$port" --bind 127.0.0.1 --directory "$top/stubs/servidor" >"$work/servidor.log" 2>&1 &
  sleep 1
fi
cd "$work"
# XmlDocument.Load turns "C:/..." into "C:\..."; Mono maps those back when MONO_IOMAP is set.
export MONO_IOMAP=all
if [ "$1" = ejemplo ]; then
  exec mono "$top/examples/EjemploCompartirVentana/bin/Debug/EjemploCompartirVentana.exe"
fi
exec mono "$top/src/VCherry/bin/Debug/VCherry.exe"
