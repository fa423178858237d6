#!/bin/sh
# Stand-in for the program's updates and licence web server (QuavaLia.ini [URL] UpdatesLocation):
# serves the static files in www/ on 127.0.0.1 only, with python3's http.server.
#   Blacklist.txt                       blacklisted spectrometer serials, one a line, at most 10 (LibraryUpdateAsync.vb)
#   DBVer_2.txt, DBVer_SelladexFtir_1.txt, DBVer_SelladexSphere_1.txt
#                                       published library version files, one integer a line (Module1.2.vb, LibraryUpdateAsync.vb)
#   TempQuavaLia.accdb, TempSelladexFtir.accdb, TempSelladexSphere.accdb
#                                       library downloads (LibraryDownload.vb): built here from
#                                       003_PelvoVex/Database/schema.sql when missing, with the version of their version file
#   SWVer.txt                           published software versions and download addresses (UpgradeSoftware.vb)
#   LisQuery1.asp                       licence key lookup "LisQuery1.asp?magisn=<serial>" (License.vb; the query is
#                                       ignored): always "0", the answer the program reads as "no licence key found"
#   http:/www.google.com/index.html     made here: the answer to the program's connection probe (IsConnectionAvailable
#                                       asks http://www.google.com/) when the program runs with http_proxy pointing here
# Usage: stubs/updates-server/serve.sh [PORT]   (PORT 8765 unless given; needs python3 and sqlite3)
set -e
HERE=$(cd "$(dirname "$0")" && pwd)
PORT=${1:-8765}
ROOT="$HERE/www"
SCHEMA="$HERE/../../003_PelvoVex/Database/schema.sql"

build() {   # library file, version file
    [ -f "$ROOT/$1" ] && return 0
    rm -f "$ROOT/$1.new"
    sqlite3 -bail "$ROOT/$1.new" ".read '$SCHEMA'" ".parameter set @version $(head -n 1 "$ROOT/$2")" \
        "UPDATE DBVer SET Version = @version;"
    mv "$ROOT/$1.new" "$ROOT/$1"
}
build TempQuavaLia.accdb DBVer_2.txt
build TempSelladexFtir.accdb DBVer_SelladexFtir_1.txt
build TempSelladexSphere.accdb DBVer_SelladexSphere_1.txt

mkdir -p "$ROOT/http:/www.google.com"
echo "ok" > "$ROOT/http:/www.google.com/index.html"

exec python3 -m http.server "$PORT" --bind 127.0.0.1 --directory "$ROOT"
