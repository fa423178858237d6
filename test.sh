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
# The program's tests run in xunit's console runner beside PelvoVex.exe, whose folder is the program's own.
# Mono may fail in finalizers as the runner exits, so the runner's summary decides.
app=003_PelvoVex/src/bin/Debug
(cd $app && xvfb-run -a mono xunit.console.exe PelvoVex.Tests.dll -noappdomain -parallel none) 2>&1 | tee -a "$log" || true
grep -q "PelvoVex.Tests  Total:" "$log"
passed=$(grep -Eo 'Failed: +[0-9]+, Passed: +[0-9]+' "$log" | awk '{s+=$4} END {print s+0}')
failed=$(grep -Eo 'Failed: +[0-9]+, Passed: +[0-9]+' "$log" | awk '{s+=$2} END {print s+0}')
read -r total errors vbfailed < <(grep -Eo 'PelvoVex.Tests  Total: [0-9]+, Errors: [0-9]+, Failed: [0-9]+' "$log" | tr -dc '0-9 ' | awk '{print $1, $2, $3}')
passed=$((passed + total - errors - vbfailed)); failed=$((failed + errors + vbfailed))
echo "$passed passed, $failed failed"
[ "$failed" -eq 0 ]
