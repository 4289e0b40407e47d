#!/usr/bin/env bash
# Starts the program (002) the way an installed till starts: the stand-ins first, then QuaneTec.exe
# from its output folder under Xvfb (or on $DISPLAY when one is set). A new working folder gets the
# files that an installation brings: pos.txt (point 1), "Setup mass.txt" (1: run the first-run
# wizard, which creates the database on the SQL Server stand-in and writes CS.txt),
# LoginLanguage.txt (1 English, 2 Arabic), Tos.txt ("server" only on the head-office machine) and
# water.txt (1 limits each waiter to his own tables).
# The program writes and reads dates day first, as the tills' regional format does: en-GB here.
set -euo pipefail
root="$(cd "$(dirname "$0")/.." && pwd)"
dotnet build "$root/QuaneTec/src/QuaneTec.vbproj" -v q -nologo >/dev/null
"$root/stubs/start-standins.sh"
cd "$root/QuaneTec/src/bin/Debug"
[ -f pos.txt ] || printf '1' > pos.txt
[ -f "Setup mass.txt" ] || printf '1' > "Setup mass.txt"
[ -f Tos.txt ] || printf 'till' > Tos.txt
[ -f water.txt ] || printf '0' > water.txt
[ -f LoginLanguage.txt ] || printf '%s' "${POS_LANGUAGE:-1}" > LoginLanguage.txt
# The login's internet check pings the host in the appSettings key InternetCheckHost (8.8.8.8 when
# it is not set): here it is this machine.
if ! grep -q 'key="InternetCheckHost"' QuaneTec.exe.config; then
  grep -q '<appSettings>' QuaneTec.exe.config || sed -i 's|</configuration>|  <appSettings>\n  </appSettings>\n</configuration>|' QuaneTec.exe.config
  sed -i 's|<appSettings>|<appSettings>\n    <add key="InternetCheckHost" value="127.0.0.1" />|' QuaneTec.exe.config
fi
export LANG=en_GB.UTF-8 MONO_IOMAP=all LD_LIBRARY_PATH="$PWD${LD_LIBRARY_PATH:+:$LD_LIBRARY_PATH}" PATH="$root/stubs/Programs:$PATH" POS_SPOOL="${POS_SPOOL:-$PWD/spool}"
cp -f "$root/stubs/Programs/opendrw" . 2>/dev/null || true
if [ -n "${DISPLAY:-}" ]; then exec mono QuaneTec.exe; else exec xvfb-run -a mono QuaneTec.exe; fi
