#!/usr/bin/env bash
# Starts ZenteVio here: MariaDB on 127.0.0.1 with the schema and start data, a build of src/,
# Veltatia.ini beside the exe, then the program under Mono (and Xvfb with openbox when there is no display).
# "bash start.sh --db" only brings the database and the FTP stand-in up (used by .ci/run).
set -u
cd "$(dirname "$0")"
# what the program and its outside programs need here (.ci/run installs the same): a window manager, the
# desktop's document opener with a PDF viewer, 7-Zip and an FTP server
need=""
for p in mono-complete xvfb xauth mariadb-server fonts-liberation openbox xdg-utils mupdf p7zip-full vsftpd; do
  dpkg -s "$p" >/dev/null 2>&1 || need="$need $p"
done
[ -n "$need" ] && { apt-get update -qq && DEBIAN_FRONTEND=noninteractive apt-get install -y -qq $need >/dev/null || exit 1; }
# the code names its tables in mixed case (Contas_RP, Vendac …), so the server folds names to lower case
if [ "$(mysql -N -e 'select @@lower_case_table_names' 2>/dev/null)" != "1" ]; then
  mysqladmin shutdown >/dev/null 2>&1
  for i in $(seq 1 30); do mysqladmin ping >/dev/null 2>&1 || break; sleep 1; done
  mkdir -p /run/mysqld && chown mysql:mysql /run/mysqld
  (mysqld_safe --user=mysql --bind-address=127.0.0.1 --lower-case-table-names=1 >/dev/null 2>&1 &)
  for i in $(seq 1 60); do mysqladmin ping >/dev/null 2>&1 && break; sleep 1; done
fi
[ -f db/setup.sh ] && { bash db/setup.sh || exit 1; }
# the maker's FTP server's stand-in (stubs/ftp, see README): Debian's vsftpd on 127.0.0.1, serving src/bin/ftp
ftp="$(pwd)/src/bin/ftp"
mkdir -p "$ftp" /var/run/vsftpd/empty && chown ftp "$ftp" && cp stubs/ftp/vsftpd.pam /etc/pam.d/zentevio-ftp || exit 1
(: </dev/tcp/127.0.0.1/21) 2>/dev/null || vsftpd "$(pwd)/stubs/ftp/vsftpd.conf" -olocal_root="$ftp" || exit 1
[ "${1:-}" = "--db" ] && exit 0
dotnet build src/ZenteVio.vbproj -nologo -v q || exit 1
# the fiscal Conector's stand-in (stubs/Conector, see README)
dotnet build stubs/Conector/Conector.vbproj -nologo -v q || exit 1
conector="$(pwd)/stubs/Conector/bin/Debug/net48/Conector.exe"
out=src/bin/Debug/net48
cp db/Veltatia.ini "$out/Veltatia.ini"
cd "$out"
# The folders a Windows install has on C:. Mono maps no drive letter: "C:\PNXML\x" is "C:/PNXML/x" under the
# working folder, and the code writes both "C:\" and "c:\".
mkdir -p C:/PNXML C:/SPED C:/VeltaTia/Sistema C:/VeltaTia/Conector/Entrada C:/VeltaTia/Conector/Saida C:/VeltaTia/Conector/Logs
[ -e c: ] || ln -s C: c:
# 7-Zip, mysqldump and the PDF viewer where the code starts them (C:\VeltaTia\P.Auxiliares\...): Debian's p7zip,
# MariaDB client and mupdf
mkdir -p C:/VeltaTia/P.Auxiliares/7Zip C:/VeltaTia/P.Auxiliares/SumatraPDF
ln -sf /usr/bin/mupdf C:/VeltaTia/P.Auxiliares/SumatraPDF/SumatraPDF.exe
ln -sf /usr/bin/7z C:/VeltaTia/P.Auxiliares/7Zip/7z.exe
ln -sf "$(command -v mysqldump)" C:/VeltaTia/P.Auxiliares/mysqldump.exe
export MONO_IOMAP=all LANG=pt_BR.UTF-8
# it answers the requests the program leaves in C:\VeltaTia\Conector\Entrada, and ends with this process ($$ becomes
# the program, or xvfb-run, at exec)
mono "$conector" 'C:\VeltaTia\Conector\' $$ >/dev/null 2>&1 &
# the program opens PDFs and XMLs (NF-e) with the desktop's program for the type (xdg-open): both in mupdf
xdg-mime default mupdf.desktop application/pdf application/xml text/xml
if [ -z "${DISPLAY:-}" ]; then
  # a window manager (openbox), so that windows behave as on a desktop (Mono raises Activated only under one)
  exec xvfb-run -a -s "-screen 0 1920x1080x24" sh -c 'openbox & exec mono ZenteVio.exe'
else
  exec mono ZenteVio.exe
fi
