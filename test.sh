#!/usr/bin/env bash
# Builds every part, stubs/ and tests (All.slnx), then runs all tests under Mono and Xvfb.
# Extra arguments go to the xunit console runner (for instance: -namespace Tests.Licence).
set -euo pipefail
cd "$(dirname "$0")"
# FTP server for the FileBox QR tests: pure-ftpd on 127.0.0.1:21, user zalvara / zalvara, files under /tmp/zalvara-ftp/root.
if ! (exec 3<>/dev/tcp/127.0.0.1/21) 2>/dev/null; then
  d=/tmp/zalvara-ftp; mkdir -p $d/root; chown nobody:nogroup $d/root; rm -f $d/passwd $d/passwd.pdb
  printf 'zalvara\nzalvara\n' | pure-pw useradd zalvara -u nobody -g nogroup -d $d/root -f $d/passwd -m -F $d/passwd.pdb >/dev/null
  pure-ftpd -B -S 127.0.0.1,21 -l puredb:$d/passwd.pdb -E -u 1 -c 200 -p 30000:31000
  sleep 1
fi
# SQL Server stand-in for the configurator tests and the pane's update check: PostgreSQL and stubs/TdsServer on
# 127.0.0.1:1433 (idempotent), with the login of the update check and IXDAZA (user sa, their password); the update
# check's server name (sql.vendor.example, looked up by the pane's Load) is mapped to this machine.
grep -q ' sql.vendor.example$' /etc/hosts || echo '127.0.0.1 sql.vendor.example' >> /etc/hosts
TDS_SA_PASSWORD='<password>' bash stubs/TdsServer/start.sh
# Licence-server and version stand-in (stubs/LicenceServer) on 127.0.0.1:18080, reached as the HTTP proxy.
if ! (exec 3<>/dev/tcp/127.0.0.1/18080) 2>/dev/null; then
  python3 stubs/LicenceServer/licence_server.py --port 18080 &
  licence_server=$!
  trap 'kill $licence_server' EXIT
  sleep 1
fi
export http_proxy=http://127.0.0.1:18080 no_proxy=127.0.0.1,localhost
dotnet build All.slnx -nologo -v q -clp:ErrorsOnly
export MONO_IOMAP=all
packages=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
runner="$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
out=$(mktemp)
# Each area of tests runs in its own runner process: Mono's WinForms (X11) now and then dies of a native crash
# (SIGSEGV) once many windows and worker threads have come and gone in one process, or stalls in its X11 driver or
# its crash report when windows come and go on two threads at once (the licence classes and the Export Tool show
# their messages from worker threads); an area whose runner dies that way, or is stopped after 5 minutes (with a
# thread dump), is run again, up to twice.
areas=$(ls -d tests/*/ | xargs -n1 basename | grep -vE '^(Common|data|bin.*|obj.*)$')
[ $# -gt 0 ] && areas=ALL
rc=0
set +e
for area in $areas; do
  filter=(-namespace "Tests.$area"); [ "$area" = ALL ] && filter=("$@")
  for try in 1 2 3; do
    xvfb-run -a -s "-screen 0 1280x1024x24" timeout -s QUIT -k 10 300 mono "$runner" tests/bin/Debug/net48/Tests.dll -noshadow -parallel none "${filter[@]}" > "$out.$area" 2>&1
    r=$?
    grep -q "Native Crash Reporting" "$out.$area" || [ $r -eq 124 ] || [ $r -eq 137 ] || break
    [ $try -lt 3 ] && echo "$area: the runner crashed or stalled (exit $r); it runs again" >&2
  done
  cat "$out.$area" | tee -a "$out"
  [ $r -ne 0 ] && rc=$r
done
set -e
# The closing line: N passed, N failed (from the runners' summaries).
python3 - "$out" <<'PY'
import re, sys
t = open(sys.argv[1], errors="replace").read()
m = re.findall(r"Total: (\d+), Errors: (\d+), Failed: (\d+), Skipped: (\d+)", t)
total, errors, failed, skipped = (sum(int(x[i]) for x in m) for i in range(4))
print(f"{total - errors - failed - skipped} passed, {failed + errors} failed, {skipped} skipped")
PY
rm -f "$out" "$out".*
exit $rc
