#!/usr/bin/env bash
# bash run.sh       installs what is missing, builds, and starts the program
# bash run.sh test  installs what is missing, builds, and runs the tests
set -euo pipefail
cd "$(dirname "$0")"

packages="mono-runtime libmono-system-windows-forms4.0-cil libmono-system-data4.0-cil
  libmono-system-configuration4.0-cil libmono-sqlite4.0-cil libmono-system-runtime4.0-cil
  xvfb fonts-arphic-uming sqlite3"
missing=$(for p in $packages; do dpkg -s "$p" >/dev/null 2>&1 || echo "$p"; done)
if [ -n "$missing" ]; then
  apt-get update -qq
  DEBIAN_FRONTEND=noninteractive apt-get install -y -qq $missing >/dev/null
fi

# What Mono lacks of Windows: the stand-ins in stubs/.
export MONO_IOMAP=all FONTCONFIG_FILE="$PWD/stubs/fonts.conf"
registry="$HOME/.mono/registry/CurrentUser/control panel/desktop/windowmetrics"
mkdir -p "$registry"
[ -f "$registry/values.xml" ] || cp stubs/windowmetrics.xml "$registry/values.xml"
if [ -z "${DISPLAY:-}" ]; then
  Xvfb :99 -screen 0 1280x1024x24 >/dev/null 2>&1 &
  trap "kill $! 2>/dev/null" EXIT
  export DISPLAY=:99
  sleep 1
fi

if [ "${1:-}" = test ]; then
  dotnet build tests/tests.vbproj -v q -nologo
  runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/nunit.consolerunner/3.16.3/tools/nunit3-console.exe"
  log=$(mktemp)
  status=0
  mono "$runner" tests/bin/Debug/net48/tests.dll --noresult | tee "$log" || status=$?
  # The closing line, in the plain form that CI reads.
  sed -n 's/.*Test Count: [0-9]*, Passed: \([0-9]*\), Failed: \([0-9]*\).*/\1 passed, \2 failed/p' "$log"
  exit $status
else
  dotnet build src/part.vbproj -v q -nologo
  app=src/bin/Debug/net48
  # A new database from the schema; its path reaches a program that has no saved settings yet
  # through the program's own first-start import.
  database="${QUOTATION_DB:-$HOME/quotation.db}"
  if [ ! -f "$database" ] || ! ls "$HOME"/.local/share/part/*/user.config >/dev/null 2>&1; then
    [ -f "$database" ] || sqlite3 "$database" < src/schema.sql
    printf '\n\n\n%s\n\n\n' "$database" > "$app/temp.txt"
  fi
  mono "$app/part.exe"
fi
