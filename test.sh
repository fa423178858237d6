#!/bin/bash
# Installs what is missing, builds the whole solution and runs every test under Mono and Xvfb.
set -eo pipefail
cd "$(dirname "$0")"
need=""
for p in mono-devel libgdiplus xvfb xauth gcc sqlite3 python3 poppler-utils; do
  dpkg -s "$p" >/dev/null 2>&1 || need="$need $p"
done
if [ -n "$need" ]; then
  apt-get update && DEBIAN_FRONTEND=noninteractive apt-get install -y $need
fi
export MONO_IOMAP=all
log=$(mktemp)
dotnet build PelvoVex.sln 2>&1 | tail -n 3
# The C# parts' tests run through dotnet test.
xvfb-run -a dotnet test PelvoVex.sln --no-build 2>&1 | tee "$log"
# The program's tests run in xunit's console runner beside PelvoVex.exe, whose folder is the program's own;
# each test class in a program of its own, as the program keeps its state in one process.
# Mono may fail in finalizers as the runner exits, so each runner's summary decides.
# Xvfb runs with -noreset: the program's process disconnects and connects again at once, and a connection
# made while Xvfb resets after its last client left fails with "Could not open display".
app=003_PelvoVex/src/bin/Debug
classes=$(sed -n 's/^Public Class \([A-Za-z]*Tests\)$/\1/p' 003_PelvoVex/tests/*.vb)
one=$(mktemp)
for c in $classes; do
  (cd $app && timeout 1200 xvfb-run -a -s "-screen 0 1280x1024x24 -noreset" mono xunit.console.exe PelvoVex.Tests.dll -noappdomain -parallel none -class PelvoVex.Tests.$c) > "$one" 2>&1 || true
  cat "$one" | tee -a "$log"
  grep -q "PelvoVex.Tests  Total:" "$one" || echo "PelvoVex.Tests  Total: 1, Errors: 1, Failed: 0 ($c did not finish)" | tee -a "$log"
done
passed=$(grep -Eo 'Failed: +[0-9]+, Passed: +[0-9]+' "$log" | awk '{s+=$4} END {print s+0}')
failed=$(grep -Eo 'Failed: +[0-9]+, Passed: +[0-9]+' "$log" | awk '{s+=$2} END {print s+0}')
read -r total errors vbfailed < <(grep -Eo 'PelvoVex.Tests  Total: [0-9]+, Errors: [0-9]+, Failed: [0-9]+' "$log" | tr -dc '0-9 \n' | awk '{t+=$1; e+=$2; f+=$3} END {print t+0, e+0, f+0}')
passed=$((passed + total - errors - vbfailed)); failed=$((failed + errors + vbfailed))
echo "$passed passed, $failed failed"
[ "$failed" -eq 0 ]
