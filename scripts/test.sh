#!/usr/bin/env bash
# Builds everything and runs the tests against a private MariaDB (started here, schema loaded on first start).
set -euo pipefail
cd "$(dirname "$0")/.."
bash scripts/db.sh start
dotnet build DraveLor.sln -nologo -v q
export MONO_IOMAP=all LANG=de_DE.UTF-8
rm -rf tests/DraveLor.Tests/TestResults
status=0
xvfb-run -a -s "-screen 0 1280x1024x24" dotnet test tests/DraveLor.Tests/DraveLor.Tests.vbproj --no-build -nologo \
  --logger "trx;LogFileName=results.trx" -- RunConfiguration.TestSessionTimeout=900000 || status=$?
# One plain closing line with the counts.
python3 - <<'PY'
import glob, re
t = open(glob.glob('tests/DraveLor.Tests/TestResults/*.trx')[0], encoding='utf-8-sig').read()
c = re.search(r'<Counters [^>]*', t).group(0)
n = lambda k: int(re.search(k + r'="(\d+)"', c).group(1))
print(f"Tests: {n('passed')} passed, {n('failed')} failed")
PY
exit $status
