#!/usr/bin/env bash
# ./services.sh start|stop : the servers the programs reach, all on this machine.
#   MariaDB (127.0.0.1:3307), holding one database per SQL Server database the code names;
#   the schema (db/<database>/*.sql) and db/seed.sql are loaded when the data folder is new.
set -u
export LC_ALL=C
here=$(cd "$(dirname "$0")" && pwd)
data=${SERVICES_DATA:-$here/.services}
mkdir -p "$data"

start_mariadb() {
  local fresh=0
  mariadb-admin --no-defaults -uroot --socket="$data/mysql.sock" ping >/dev/null 2>&1 && return 0
  if [ ! -d "$data/mysql/mysql" ]; then
    mkdir -p "$data/mysql"
    mariadb-install-db --no-defaults --user=root --datadir="$data/mysql" >"$data/mariadb-install.log" 2>&1 || return 1
    fresh=1
  fi
  mariadbd --no-defaults --user=root --datadir="$data/mysql" --port=3307 --bind-address=127.0.0.1 \
    --socket="$data/mysql.sock" --pid-file="$data/mysql.pid" --lower-case-table-names=1 \
    --character-set-server=utf8mb4 --collation-server=utf8mb4_general_ci --sql-mode=NO_ENGINE_SUBSTITUTION \
    --log-bin-trust-function-creators=1 --skip-log-bin >"$data/mariadb.log" 2>&1 &
  for _ in $(seq 1 60); do
    mariadb-admin --no-defaults -uroot --socket="$data/mysql.sock" ping >/dev/null 2>&1 && break
    sleep 0.5
  done
  if [ $fresh = 1 ]; then
    mariadb --no-defaults -uroot --socket="$data/mysql.sock" -e \
      "CREATE USER IF NOT EXISTS 'sa'@'%' IDENTIFIED BY 'sa'; GRANT ALL ON *.* TO 'sa'@'%' WITH GRANT OPTION;
       CREATE USER IF NOT EXISTS 'sa'@'localhost' IDENTIFIED BY 'sa'; GRANT ALL ON *.* TO 'sa'@'localhost' WITH GRANT OPTION;"
    load_schema
  fi
}

load_schema() {
  local d f
  for d in "$here"/db/*/; do
    [ -d "$d" ] || continue
    mariadb --no-defaults -uroot --socket="$data/mysql.sock" -e "CREATE DATABASE IF NOT EXISTS \`$(basename "$d")\`"
    for f in "$d"*.sql; do
      [ -f "$f" ] || continue
      mariadb --no-defaults -uroot --socket="$data/mysql.sock" "$(basename "$d")" <"$f" || echo "schema: $f failed" >&2
    done
  done
  [ -f "$here/db/seed.sql" ] && mariadb --no-defaults -uroot --socket="$data/mysql.sock" <"$here/db/seed.sql"
}

# port_open N: something listens on 127.0.0.1:N; wait_port N: wait for that (up to 30 s).
port_open() { (exec 3<>/dev/tcp/127.0.0.1/"$1") 2>/dev/null; }
wait_port() { for _ in $(seq 1 60); do port_open "$1" && return 0; sleep 0.5; done; echo "port $1 did not open" >&2; return 1; }

# SMTP (127.0.0.1:2525): Debian's python3-aiosmtpd writes each message into the maildir $data/mail
# (new/ holds one file per message). No STARTTLS or AUTH: the callers' SmtpClient sets no EnableSsl.
start_smtp() {
  port_open 2525 && return 0
  mkdir -p "$data/mail/tmp" "$data/mail/new" "$data/mail/cur"
  /usr/bin/python3 -m aiosmtpd -n -l 127.0.0.1:2525 -c aiosmtpd.handlers.Mailbox "$data/mail" >"$data/smtp.log" 2>&1 &
  echo $! >"$data/smtp.pid"
  wait_port 2525
}

# FTP (127.0.0.1:2121): Debian's python3-pyftpdlib, one writable folder $data/ftp. The parts log in
# under different user names, so every user name and password the callers send is let in to that folder.
# Halltickets/ is the folder 010's Email Hallticket uploads into, PerformanceIntRep/ the one 011's
# Performance Interview > Import Image files makes its folders in.
start_ftp() {
  port_open 2121 && return 0
  mkdir -p "$data/ftp/Halltickets" "$data/ftp/PerformanceIntRep"
  /usr/bin/python3 - "$data/ftp" >"$data/ftp.log" 2>&1 <<'PY' &
import sys
from pyftpdlib.authorizers import DummyAuthorizer
from pyftpdlib.handlers import FTPHandler
from pyftpdlib.servers import FTPServer
class AnyUser(DummyAuthorizer):
    def validate_authentication(self, username, password, handler):
        if not self.has_user(username):
            self.add_user(username, "", sys.argv[1], perm="elradfmwMT")
FTPHandler.authorizer = AnyUser()
FTPServer(("127.0.0.1", 2121), FTPHandler).serve_forever()
PY
  echo $! >"$data/ftp.pid"
  wait_port 2121
}

# HTTP gateways (127.0.0.1:8081): stubs/Gateways under Mono; SMS in $data/gateways/sms.log,
# downloads served from $data/gateways/files, 002's uploads joined in $data/gateways/uploads.
start_gateways() {
  port_open 8081 && return 0
  local exe="$here/stubs/Gateways/bin/Debug/net48/Gateways.exe"
  [ -f "$exe" ] || dotnet build "$here/stubs/Gateways/Gateways.csproj" -nologo -v q >"$data/gateways-build.log" 2>&1
  mono "$exe" "$data/gateways" >"$data/gateways.log" 2>&1 &
  echo $! >"$data/gateways.pid"
  wait_port 8081
}

# SQL Server (127.0.0.1:1433, SQL Browser UDP 1434): stubs/SqlServer under Mono, a TDS listener that
# hands each statement, translated from T-SQL, on to MariaDB above.
start_sqlserver() {
  port_open 1433 && return 0
  local exe="$here/stubs/SqlServer/bin/Debug/net48/SqlServer.exe"
  [ -f "$exe" ] || dotnet build "$here/stubs/SqlServer/SqlServer.csproj" -nologo -v q >"$data/sqlserver-build.log" 2>&1
  mono "$exe" >"$data/sqlserver.log" 2>&1 &
  echo $! >"$data/sqlserver.pid"
  wait_port 1433
}

# Printer: the machine's CUPS (Debian's cups) with Debian's printer-driver-cups-pdf as the default
# printer "PDF"; a print lands as a PDF file in $data/print. One cupsd serves the whole machine
# (through /run/cups/cups.sock), so it is started only when none runs and is left running at stop;
# its PDFs go to the folder of the checkout whose services were started last.
start_printer() {
  [ -x /usr/sbin/cupsd ] || return 0
  lpstat -r 2>/dev/null | grep -q 'is running' || { /usr/sbin/cupsd || return 1; }
  for _ in $(seq 1 20); do lpstat -r 2>/dev/null | grep -q 'is running' && break; sleep 0.5; done
  mkdir -p "$data/print"
  sed -i "s|^Out .*|Out $data/print|" /etc/cups/cups-pdf.conf
  lpstat -d 2>/dev/null | grep -q ': PDF$' && return 0
  { lpadmin -p PDF -E -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd && lpadmin -d PDF; } 2>>"$data/printer.log"
}

# The document opener: stubs/xdg-open (see there), its shellopen.so built with Debian's gcc when missing or older than shellopen.c.
build_shellopen() {
  local so="$here/stubs/xdg-open/bin/shellopen.so"
  [ "$so" -nt "$here/stubs/xdg-open/shellopen.c" ] || { mkdir -p "$(dirname "$so")" && gcc -shared -fPIC -o "$so" "$here/stubs/xdg-open/shellopen.c" -ldl; }
}

# Fonts: stubs/fonts/99-windows-fonts.conf (the Windows fonts the forms name, by Debian's) in fontconfig.
install_fonts() {
  cmp -s "$here/stubs/fonts/99-windows-fonts.conf" /etc/fonts/conf.d/99-windows-fonts.conf && return 0
  cp "$here/stubs/fonts/99-windows-fonts.conf" /etc/fonts/conf.d/ && fc-cache >/dev/null 2>&1
}

stop_pid() { [ -f "$1" ] && kill "$(cat "$1")" 2>/dev/null; rm -f "$1"; }

case "${1:-}" in
  start)
    start_mariadb
    start_sqlserver
    start_smtp
    start_ftp
    start_gateways
    start_printer
    build_shellopen
    install_fonts
    ;;
  stop)
    stop_pid "$data/sqlserver.pid"
    stop_pid "$data/mysql.pid"
    stop_pid "$data/smtp.pid"
    stop_pid "$data/ftp.pid"
    stop_pid "$data/gateways.pid"
    ;;
  *) echo "usage: $0 start|stop" >&2; exit 2 ;;
esac
