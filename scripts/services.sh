# Starts what Callerex needs on this machine; safe to run again. Source it: it sets DISPLAY.
#   MariaDB (loads db/callerex.sql when the database is missing), the CUPS queue PDF (the
#   printer's stand-in; its files land in $CALLEREX_PDF_DIR) and Xvfb when no display is set.
top=$(cd "$(dirname "${BASH_SOURCE[0]}")/.." && pwd)
export CALLEREX_PDF_DIR=${CALLEREX_PDF_DIR:-/tmp/callerex-pdf}

if ! mysqladmin ping >/dev/null 2>&1; then
  mkdir -p /run/mysqld && chown mysql:mysql /run/mysqld
  (mysqld_safe --user=mysql >/dev/null 2>&1 &)
  for i in $(seq 60); do mysqladmin ping >/dev/null 2>&1 && break; sleep 1; done
fi
mysql -e "USE callerex" 2>/dev/null || mysql < "$top/db/callerex.sql"

mkdir -p "$CALLEREX_PDF_DIR" && chmod 1777 "$CALLEREX_PDF_DIR"
if ! grep -q "^Out $CALLEREX_PDF_DIR\$" /etc/cups/cups-pdf.conf; then
  sed -i -e '/^#\?Out /d' -e '/^#\?AnonDirName /d' /etc/cups/cups-pdf.conf
  printf 'Out %s\nAnonDirName %s\n' "$CALLEREX_PDF_DIR" "$CALLEREX_PDF_DIR" >> /etc/cups/cups-pdf.conf
fi
if ! lpstat -r 2>/dev/null | grep -q "scheduler is running"; then
  cupsd
  for i in $(seq 30); do lpstat -r 2>/dev/null | grep -q "scheduler is running" && break; sleep 1; done
fi
lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -v cups-pdf:/ -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd -E

if [ -z "${DISPLAY:-}" ]; then
  export DISPLAY=:99
  xdpyinfo >/dev/null 2>&1 || { (Xvfb :99 -screen 0 1280x1024x24 >/dev/null 2>&1 &); sleep 2; }
fi
