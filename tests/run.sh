#!/usr/bin/env bash
# The README's test command: builds every project of the solution, starts the database and the
# web-service stand-in (stubs/DBService/start.sh), then runs every test: the Visual Basic tests under
# Mono with xunit's console runner (forms under Xvfb), the C# tests with dotnet test.
set -uo pipefail
cd "$(dirname "$0")/.."
dotnet build AllaNia.sln -v q -clp:NoSummary -nologo || exit 1
# The tests run on a database of their own, made afresh each run from the schema and seed files: any
# stand-in already running on the default ports is stopped first (its data is kept), and the tests' one
# is stopped at the end.
bash stubs/DBService/stop.sh
export ALLANIA_PGDATA=/tmp/allania-test-pgdata
bash stubs/DBService/stop.sh
rm -rf "$ALLANIA_PGDATA" "$ALLANIA_PGDATA".*
trap 'bash stubs/DBService/stop.sh' EXIT
bash stubs/DBService/start.sh || exit 1
pkgs=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
export MONO_IOMAP=all
# The program's regional settings: its code writes and reads dates as dd/MM/yyyy.
export LANG=en_GB.UTF-8
out=$(mktemp -d)
rc=0
# The runner goes beside the tests, so that Application.StartupPath is the folder with the program's files.
vb=tests/AllaNia.Tests/bin/Debug/net48
cp "$pkgs"/xunit.runner.console/2.9.3/tools/net48/* "$vb/"
# Mono 6.8 can fault in its timer thread as it shuts down, after the results are written, and exit
# with 1: then the results decide. no-gdb-backtrace leaves out the crash report's thread dump,
# which can wait forever on the runner's other threads.
export MONO_DEBUG=no-gdb-backtrace
xvfb-run -a -s "-screen 0 1280x1024x24" mono "$vb/xunit.console.exe" "$vb/AllaNia.Tests.dll" -noappdomain -xml "$out/vb.xml" || {
  a=$(grep -o '<assembly [^>]*' "$out/vb.xml" 2>/dev/null)
  [[ "$a" == *' total="'[1-9]* && "$a" == *' failed="0"'* && "$a" == *' errors="0"'* ]] || rc=1; }
[ -s "$out/vb.xml" ] || { echo "The VB test runner ended without results"; echo '<assembly failed="1" />' >"$out/vb.xml"; }
for p in tests/*/*.csproj; do
  [ -e "$p" ] || continue
  n=$(basename "$p" .csproj)
  dotnet test "$p" --no-build --logger "trx;LogFileName=$out/$n.trx" || rc=1
done
python3 - "$out" <<'PY'
import sys, glob, re
passed = failed = skipped = 0
for f in glob.glob(sys.argv[1] + '/*.xml'):
    for m in re.finditer(r'<assembly [^>]*', open(f).read()):
        a = dict(re.findall(r'(\w+)="([^"]*)"', m.group(0)))
        passed += int(a.get('passed', 0)); failed += int(a.get('failed', 0)) + int(a.get('errors', 0)); skipped += int(a.get('skipped', 0))
for f in glob.glob(sys.argv[1] + '/**/*.trx', recursive=True):
    m = re.search(r'<Counters [^>]*', open(f).read())
    if m:
        a = dict(re.findall(r'(\w+)="([^"]*)"', m.group(0)))
        passed += int(a.get('passed', 0)); failed += int(a.get('failed', 0)) + int(a.get('error', 0)); skipped += int(a.get('notExecuted', 0))
print(f"{passed} passed, {failed} failed, {skipped} skipped")
PY
exit $rc
