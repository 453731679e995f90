#!/usr/bin/env bash
# Installs and starts what the programs need (Mono, Xvfb, Firebird 3 with the code's databases,
# CUPS with a PDF printer), then builds and either runs the tests or starts one program.
# Use: ./run.sh test | ./run.sh 001 | ./run.sh 002 | ./run.sh 003
set -e
top=$(cd "$(dirname "$0")" && pwd)
pkgs="mono-complete xvfb firebird3.0-server firebird3.0-utils cups printer-driver-cups-pdf poppler-utils"
if ! dpkg -s $pkgs >/dev/null 2>&1; then
  apt-get update
  DEBIAN_FRONTEND=noninteractive apt-get install -y $pkgs
fi

# Firebird: the code's Windows paths are aliases of files in the server's data folder.
conf=/etc/firebird/3.0/databases.conf
data=/var/lib/firebird/3.0/data
grep -qF 'KUP.gdb' $conf || echo "D:\\programing\\KUP.gdb = $data/KUP.fdb" >> $conf
grep -qF 'PROBA.gdb' $conf || echo "D:\\gardalix\\baze\\PROBA.gdb = $data/PROBA.fdb" >> $conf
if ! pgrep -x fbguard >/dev/null; then
  mkdir -p /run/firebird3.0 && chown firebird:firebird /run/firebird3.0
  echo "alter user SYSDBA password 'masterkey'; exit;" | runuser -u firebird -- isql-fb -q -user SYSDBA security.db
  runuser -u firebird -- /usr/sbin/fbguard -daemon -forever >/dev/null 2>&1
  for i in $(seq 30); do (echo > /dev/tcp/localhost/3050) 2>/dev/null && break; sleep 1; done
fi
[ -f $data/PROBA.fdb ] || isql-fb -q -i "$top/002_proba/src/PROBA.sql"
[ -f $data/KUP.fdb ] || isql-fb -q -i "$top/001_KASAUZAJAMNEPOMOCI/src/KUP.sql"

# CUPS with cups-pdf as the default printer: a print lands as a PDF in ~/PDF.
# Waits for the scheduler, and starts it again should it have stopped before it was ready.
for i in $(seq 30); do
  lpstat -r 2>/dev/null | grep -q 'is running' && break
  pgrep -x cupsd >/dev/null || cupsd >/dev/null 2>&1 || true
  sleep 1
done
lpstat -d 2>/dev/null | grep -q PDF || { lpadmin -p PDF -v cups-pdf:/ -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd -E; lpadmin -d PDF; }

# The display the windows open on.
if [ -z "$DISPLAY" ]; then
  export DISPLAY=:99
  pgrep -x Xvfb >/dev/null || { Xvfb :99 -screen 0 1280x1024x24 -noreset >/dev/null 2>&1 & }
  for i in $(seq 30); do [ -S /tmp/.X11-unix/X99 ] && break; sleep 1; done
fi
export MONO_IOMAP=all

case "$1" in
  test)
    dotnet build "$top/tests/Tests.vbproj"
    cd "$top/tests/bin/Debug/net48"
    # In the runner's own process: under Mono its separate agent sometimes dies as it is stopped.
    mono ~/.nuget/packages/nunit.consolerunner/3.16.3/tools/nunit3-console.exe Tests.dll --noresult --inprocess ;;
  001)
    dotnet build "$top/001_KASAUZAJAMNEPOMOCI/src/KASAUZAJAMNEPOMOCI.vbproj"
    mono "$top/001_KASAUZAJAMNEPOMOCI/src/bin/Debug/net48/KASAUZAJAMNEPOMOCI.exe" ;;
  002)
    dotnet build "$top/002_proba/src/proba.vbproj"
    mono "$top/002_proba/src/bin/Debug/net48/proba.exe" ;;
  003)
    dotnet build "$top/003_HighlightingRowInDataGrid/src/HighlightingRowInDataGrid.vbproj"
    cd "$top/003_HighlightingRowInDataGrid/src"
    mono bin/Debug/net48/HighlightingRowInDataGrid.exe ;;
  *) echo "use: $0 test|001|002|003"; exit 2 ;;
esac
