#!/usr/bin/env bash
# RALBETRA's commands:
#   bash build.sh test    install what is missing, build, load a fresh test database, run the tests
#   bash build.sh start   install what is missing, build, create the program's database once, start
set -euo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all

setup() {
  local missing=()
  for p in mono-devel xvfb xauth mariadb-server fonts-wqy-microhei openbox; do
    dpkg -s "$p" >/dev/null 2>&1 || missing+=("$p")
  done
  if [ ${#missing[@]} -gt 0 ]; then
    apt-get update -qq
    DEBIAN_FRONTEND=noninteractive apt-get install -y -qq --no-install-recommends "${missing[@]}" >/dev/null
  fi
  # Table names without regard to case, as SQL Server takes them (the code writes TB and tb).
  local cnf=/etc/mysql/mariadb.conf.d/60-ralbetra.cnf
  if [ ! -f "$cnf" ]; then
    printf '[mysqld]\nlower_case_table_names=1\n' > "$cnf"
    service mariadb stop >/dev/null 2>&1 || true
  fi
  mysqladmin ping >/dev/null 2>&1 || service mariadb start >/dev/null
  for _ in $(seq 30); do mysqladmin ping >/dev/null 2>&1 && break; sleep 1; done
  mysql -e "CREATE USER IF NOT EXISTS 'ralbetra'@'localhost' IDENTIFIED BY 'ralbetra';
    GRANT ALL ON ralbetra.* TO 'ralbetra'@'localhost';
    GRANT ALL ON ralbetra_test.* TO 'ralbetra'@'localhost';
    GRANT ALL ON dbo.* TO 'ralbetra'@'localhost';"
  # The stand-in opener of stubs/ takes the addresses the link buttons hand to the system.
  export PATH="$PWD/stubs/opener:$PATH"
}

load_db() { # database name
  mysql -e "DROP DATABASE IF EXISTS $1; CREATE DATABASE $1 CHARACTER SET utf8mb4;"
  mysql "$1" < db/schema.sql
  mysql "$1" < db/seed.sql
}

case "${1:-}" in
  test)
    setup
    dotnet build tests/RALBETRA.Tests.vbproj -nologo -v q
    load_db ralbetra_test
    export RALBETRA_CONN="Server=localhost;Database=ralbetra_test;User ID=ralbetra;Password=ralbetra;Character Set=utf8mb4"
    runner=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe)
    # A window manager, as on a desktop, so that the active window is known (Form.ActiveForm).
    xvfb-run -a sh -c 'openbox & sleep 1; mono "$0" tests/bin/Debug/net48/RALBETRA.Tests.dll -noshadow -parallel none' "$runner"
    ;;
  start)
    setup
    dotnet build src/RALBETRA.vbproj -nologo -v q
    mysql -e "USE ralbetra" 2>/dev/null || load_db ralbetra
    if [ -n "${DISPLAY:-}" ]; then
      mono src/bin/Debug/net48/RALBETRA.exe
    else
      xvfb-run -a sh -c 'openbox & sleep 1; mono src/bin/Debug/net48/RALBETRA.exe'
    fi
    ;;
  *)
    echo "usage: bash build.sh test|start" >&2
    exit 2
    ;;
esac
