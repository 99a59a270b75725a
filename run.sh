#!/usr/bin/env bash
# priveVik: build and test, or start the program.
#   bash run.sh test            install what is missing, fresh databases from db/, build, run the tests
#   bash run.sh start [args]    install what is missing, databases from db/ if absent, build, run priveVik.exe
set -euo pipefail
cd "$(dirname "$0")"
ROOT=$PWD
export MONO_IOMAP=all MONO_ENV_OPTIONS=--debug DOTNET_CLI_TELEMETRY_OPTOUT=1 DOTNET_NOLOGO=1

need() { for p in "$@"; do dpkg -s "$p" >/dev/null 2>&1 || echo "$p"; done; }

packages() {
  local missing
  missing=$(need mono-devel libmono-system-windows-forms4.0-cil xvfb xauth x11-utils mariadb-server mariadb-client \
    fonts-nanum cups printer-driver-cups-pdf poppler-utils)
  if [ -n "$missing" ]; then
    apt-get update -qq
    DEBIAN_FRONTEND=noninteractive apt-get install -y -qq --no-install-recommends $missing >/dev/null
  fi
  test -f /usr/lib/mono/4.5/Microsoft.VisualBasic.dll || test -d /usr/lib/mono/gac/Microsoft.VisualBasic ||
    { echo "The Visual Basic runtime for Mono is missing (no Debian package has it)." >&2; exit 1; }
}

database() {   # $1 = fresh: drop and reload the databases
  install -m 644 db/mariadb.cnf /etc/mysql/mariadb.conf.d/99-privevik.cnf
  if ! mysqladmin ping >/dev/null 2>&1; then
    service mariadb start >/dev/null 2>&1 || service mysql start >/dev/null
    for _ in $(seq 50); do mysqladmin ping >/dev/null 2>&1 && break; sleep 0.2; done
  fi
  if [ "$(mysql -N -e 'SELECT @@lower_case_table_names')" != 1 ]; then   # started before the settings were in place
    service mariadb restart >/dev/null 2>&1 || service mysql restart >/dev/null
    for _ in $(seq 50); do mysqladmin ping >/dev/null 2>&1 && break; sleep 0.2; done
  fi
  if [ "${1:-}" = fresh ] || ! mysql -e "USE cs2002" 2>/dev/null; then
    for d in cs2002 cs2002log consultdb jinryo01 hjinryo01 pvtemplate; do mysql -e "DROP DATABASE IF EXISTS $d"; done
    for f in db/*.sql; do mysql < "$f"; done
  fi
}

printer() {   # CUPS with a PDF printer: a printed receipt lands in ~/PDF
  service cups start >/dev/null 2>&1 || true
  for _ in $(seq 50); do lpstat -r 2>/dev/null | grep -q "is running" && break; sleep 0.2; done
  lpstat -p PDF >/dev/null 2>&1 || { lpadmin -p PDF -E -v cups-pdf:/ -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd && lpadmin -d PDF; } || true
  mkdir -p ~/PDF
}

display() {   # one Xvfb, waited for
  if [ -z "${DISPLAY:-}" ] || ! xdpyinfo >/dev/null 2>&1; then
    export DISPLAY=:99
    xdpyinfo >/dev/null 2>&1 || { Xvfb :99 -screen 0 1280x1024x24 -nolisten tcp >/dev/null 2>&1 & }
    for _ in $(seq 100); do xdpyinfo >/dev/null 2>&1 && break; sleep 0.1; done
  fi
  mkdir -p ~/Desktop   # a file dialog whose last folder is gone opens there
}

build() { dotnet build priveVik.slnx -v q -nologo -clp:ErrorsOnly; }

case "${1:-}" in
  test)
    packages; database fresh; printer; build; display
    set +e
    dotnet test tests/priveVik.Tests.vbproj --no-build -v q 2>&1 | tee /tmp/privevik-test.log
    rc=${PIPESTATUS[0]}
    awk 'match($0,/Failed: +([0-9]+), Passed: +([0-9]+)/,m){f+=m[1];p+=m[2]} END{printf "%d passed, %d failed\n",p,f}' /tmp/privevik-test.log
    exit $rc ;;
  start)
    shift; packages; database; printer; build; display
    exec mono src/bin/Debug/net48/priveVik.exe "$@" ;;
  *) echo "usage: bash run.sh test | start [--user ID] [trust CHART IBYMD YMD | receipt CHART YMD]"; exit 2 ;;
esac
