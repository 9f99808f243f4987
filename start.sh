#!/usr/bin/env bash
# Builds and starts GALTEVIO from its output folder, with the stand-ins of stubs/ (see README).
set -e
cd "$(dirname "$0")"
source stubs/rig.sh
rig_build
dotnet build -nologo -v q -c Release src/GALTEVIO.vbproj >/dev/null
cd src/bin/Release/net48
rig_start "$PWD"
env "${RIG_ENV[@]}" mono GALTEVIO.exe
