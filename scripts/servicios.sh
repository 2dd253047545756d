# Sourced by iniciar.sh and tests/probar.sh: starts what PlayLot needs on this machine, each only
# if it isn't running yet. Arguments: the database, the port of the backend stand-in and, for
# the tests, the time its clock starts at ("HH:mm").
#   MariaDB, with the database, its schema (db/schema.sql) and, while it is empty, the sample
#   data (stubs/datos.sql); CUPS with the cups-pdf printer as the default printer (a printed
#   ticket becomes a PDF in ~/PDF); an X display when there is none (Xvfb :99); and the backend
#   stand-in (stubs/api) on 127.0.0.1.
BASE=$1 PUERTO=$2 HORA=${3:-}
RAIZ=$(cd "$(dirname "${BASH_SOURCE[0]}")/.." && pwd)
export PLAYLOT_BD="server=127.0.0.1;port=3306;database=$BASE;user id=playlot;password=playlot;SslMode=None"

mysqladmin ping >/dev/null 2>&1 || service mariadb start </dev/null >/dev/null 2>&1 || service mysql start </dev/null >/dev/null 2>&1
mysql -e "CREATE DATABASE IF NOT EXISTS $BASE;
  CREATE USER IF NOT EXISTS 'playlot'@'localhost' IDENTIFIED BY 'playlot';
  CREATE USER IF NOT EXISTS 'playlot'@'127.0.0.1' IDENTIFIED BY 'playlot';
  GRANT ALL ON $BASE.* TO 'playlot'@'localhost'; GRANT ALL ON $BASE.* TO 'playlot'@'127.0.0.1';"
[ -n "$(mysql -N -e "SHOW TABLES LIKE 'users'" "$BASE")" ] || mysql "$BASE" < "$RAIZ/db/schema.sql"
[ "$(mysql -N -e "SELECT COUNT(*) FROM users" "$BASE")" != 0 ] || mysql "$BASE" < "$RAIZ/stubs/datos.sql"

lpstat -r 2>/dev/null | grep -q "^scheduler is running" || { cupsd </dev/null >/dev/null 2>&1; sleep 1; }
lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -E -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd 2>/dev/null
lpadmin -d PDF

if [ -z "${DISPLAY:-}" ]; then
  export DISPLAY=:99
  # A second Xvfb on :99 leaves at once when one already serves it.
  Xvfb :99 -screen 0 1280x800x24 </dev/null >/dev/null 2>&1 &
  sleep 1
fi

if ! curl -s "http://127.0.0.1:$PUERTO/configuracion/hora/" >/dev/null; then
  PLAYLOT_HORA=$HORA mono "$RAIZ/stubs/api/bin/Debug/net48/PlayLotApi.exe" "$PUERTO" </dev/null >/tmp/playlot-api-$PUERTO.log 2>&1 &
  API_PID=$!
  for _ in $(seq 50); do curl -s "http://127.0.0.1:$PUERTO/configuracion/hora/" >/dev/null && break; sleep 0.2; done
fi
