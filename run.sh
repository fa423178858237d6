#!/bin/bash
# Starts PelvoVex (under Xvfb when there is no display) with the updates-server stand-in running on
# 127.0.0.1:8765. Arguments go to the program: -uvn, -ftir, -emerald, -diamond.
cd "$(dirname "$0")"
app=003_PelvoVex/src/bin/Debug
[ -f $app/PelvoVex.exe ] || dotnet build PelvoVex.sln
stubs/updates-server/serve.sh 8765 >/dev/null 2>&1 &
server=$!
trap 'kill $server' EXIT
export MONO_IOMAP=all http_proxy=http://127.0.0.1:8765 no_proxy=127.0.0.1,localhost
cd $app
# Library Composition saves its pictures in the fixed folder C:/QuavaLiaSpectrumFiles/532/images/ (SpectrumAdmin.vb);
# under Mono that is a folder named "C:" below the working directory.
mkdir -p "C:/QuavaLiaSpectrumFiles/532/images"
if [ -n "$DISPLAY" ]; then mono PelvoVex.exe "$@"; else xvfb-run -a -s "-screen 0 1600x1000x24 -noreset" mono PelvoVex.exe "$@"; fi
