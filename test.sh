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
xvfb-run -a dotnet test PelvoVex.sln 2>&1 | tee /tmp/pelvovex-test.log
grep -Eo 'Failed: +[0-9]+, Passed: +[0-9]+' /tmp/pelvovex-test.log |
  awk '{f+=$2; p+=$4} END {print p " passed, " f " failed"}'
