#!/usr/bin/env bash
# Starts ZenteVio here: MariaDB on 127.0.0.1 with the schema and start data, a build of src/,
# Veltatia.ini beside the exe, then the program under Mono (and Xvfb when there is no display).
# "bash start.sh --db" only brings the database up (used by .ci/run).
set -u
cd "$(dirname "$0")"
# the code names its tables in mixed case (Contas_RP, Vendac …), so the server folds names to lower case
if [ "$(mysql -N -e 'select @@lower_case_table_names' 2>/dev/null)" != "1" ]; then
  mysqladmin shutdown >/dev/null 2>&1
  for i in $(seq 1 30); do mysqladmin ping >/dev/null 2>&1 || break; sleep 1; done
  mkdir -p /run/mysqld && chown mysql:mysql /run/mysqld
  (mysqld_safe --user=mysql --bind-address=127.0.0.1 --lower-case-table-names=1 >/dev/null 2>&1 &)
  for i in $(seq 1 60); do mysqladmin ping >/dev/null 2>&1 && break; sleep 1; done
fi
[ -f db/setup.sh ] && { bash db/setup.sh || exit 1; }
[ "${1:-}" = "--db" ] && exit 0
dotnet build src/ZenteVio.vbproj -nologo -v q || exit 1
out=src/bin/Debug/net48
cp db/Veltatia.ini "$out/Veltatia.ini"
cd "$out"
# The folders a Windows install has on C:. Mono maps no drive letter: "C:\PNXML\x" is "C:/PNXML/x" under the
# working folder, and the code writes both "C:\" and "c:\".
mkdir -p C:/PNXML C:/SPED C:/VeltaTia/Sistema C:/VeltaTia/Conector/Entrada C:/VeltaTia/Conector/Saida C:/VeltaTia/Conector/Logs
[ -e c: ] || ln -s C: c:
export MONO_IOMAP=all LANG=pt_BR.UTF-8
if [ -z "${DISPLAY:-}" ]; then
  exec xvfb-run -a -s "-screen 0 1366x768x24" mono ZenteVio.exe
else
  exec mono ZenteVio.exe
fi
