#!/usr/bin/env bash
# WelleDor's two commands:
#   ./welledor.sh test    installs what is missing, builds the database afresh and the program, runs the tests
#   ./welledor.sh start   the same preparation (keeping an existing database), then starts the program
set -euo pipefail
cd "$(dirname "$0")"
export LANG=C.UTF-8 MONO_IOMAP=all
need=""
for p in mono-complete xvfb xauth libgdiplus postgresql fonts-lao; do
  dpkg -s "$p" >/dev/null 2>&1 || need="$need $p"
done
if [ -n "$need" ]; then
  apt-get update -qq
  DEBIAN_FRONTEND=noninteractive apt-get install -y -qq $need >/dev/null
fi
pg_ctlcluster "$(ls /etc/postgresql | sort -V | tail -1)" main start 2>/dev/null || true
case "${1:-}" in
  test)
    db/build.sh --fresh
    dotnet build tests/WelleDor.Tests -nologo -v q
    xvfb-run -a -s "-noreset" dotnet test tests/WelleDor.Tests --no-build -nologo
    ;;
  start)
    db/build.sh
    dotnet build src -nologo -v q
    if [ -n "${DISPLAY:-}" ]; then
      mono src/bin/Debug/net48/WelleDor.exe
    else
      xvfb-run -a -s "-screen 0 1280x1024x24" mono src/bin/Debug/net48/WelleDor.exe
    fi
    ;;
  *) echo "usage: $0 test|start" >&2; exit 2 ;;
esac
