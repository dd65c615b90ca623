#!/usr/bin/env bash
# Builds each program with its tests and runs the tests under Mono and Xvfb. Exits non-zero when a
# test fails. As root it first installs the Debian packages that are missing.
set -euo pipefail
cd "$(dirname "$0")"

pacchetti="mono-devel libgdiplus libmono-system-windows-forms4.0-cil libmono-system-data4.0-cil
  libmono-sqlite4.0-cil xvfb xauth cups printer-driver-cups-pdf"
if [ "$(id -u)" = 0 ]; then
  mancanti=$(for p in $pacchetti; do dpkg -s "$p" >/dev/null 2>&1 || echo "$p"; done)
  if [ -n "$mancanti" ]; then
    apt-get update
    DEBIAN_FRONTEND=noninteractive apt-get install -y --no-install-recommends $mancanti
  fi
fi

bash stubs/stampante.sh

pacchetti_nuget=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
console="$pacchetti_nuget/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
passati=0
falliti=0
for programma in 00*_Operazioni; do
  [ -d "$programma/tests" ] || continue
  dotnet build "$programma/tests/Operazioni.Tests.vbproj" -nologo -v q
  esito=0
  MONO_IOMAP=all xvfb-run -a -s "-screen 0 1280x1024x24" \
    mono "$console" "$programma/tests/bin/Debug/net48/Operazioni.Tests.dll" -parallel none | tee /tmp/xunit-$$.log || esito=$?
  riga=$(grep -o 'Total: [0-9]*, Errors: [0-9]*, Failed: [0-9]*, Skipped: [0-9]*' /tmp/xunit-$$.log | tail -n 1)
  rm -f /tmp/xunit-$$.log
  if [ -z "$riga" ]; then
    echo "$programma: the test run ended without a summary (exit $esito)"
    falliti=$((falliti + 1))
    continue
  fi
  read -r totale errori falliti_qui saltati <<<"$(echo "$riga" | tr -dc '0-9 ' | tr -s ' ')"
  passati=$((passati + totale - errori - falliti_qui - saltati))
  falliti=$((falliti + errori + falliti_qui))
  [ "$esito" = 0 ] || [ $((errori + falliti_qui)) -gt 0 ] || falliti=$((falliti + 1))
done
echo "$passati passed, $falliti failed"
[ "$falliti" = 0 ]
