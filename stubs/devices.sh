#!/bin/sh
# Starts the stand-in devices beside the program in the folder $1:
# - the printer: CUPS with a cups-pdf printer "PDF" (prints land as PDF files in ~/PDF);
# - the indicator: the pty $1/COM3, answered by scale/indicator.sh from the file $1/indicator.txt;
# - the semaphore: the pty $1/COM4;
# - $1/serialpty.so, which the program needs in LD_PRELOAD so that Mono's SerialPort opens ptys.
set -e
dir=$(cd "$1" && pwd)
stubs=$(cd "$(dirname "$0")" && pwd)
pgrep -x cupsd >/dev/null || /usr/sbin/cupsd
for i in $(seq 20); do lpstat -r >/dev/null 2>&1 && break; sleep 0.5; done
lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -E -v cups-pdf:/ -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd 2>/dev/null
gcc -shared -fPIC -o "$dir/serialpty.so" "$stubs/scale/serialpty.c" -ldl
[ -f "$dir/indicator.txt" ] || echo "ST 0" > "$dir/indicator.txt"
pkill -f "link=$dir/COM" || true
setsid socat pty,raw,echo=0,link="$dir/COM3" EXEC:"$stubs/scale/indicator.sh $dir/indicator.txt" </dev/null >/dev/null 2>&1 &
setsid socat pty,raw,echo=0,link="$dir/COM4" SYSTEM:"cat >/dev/null" </dev/null >/dev/null 2>&1 &
for i in $(seq 20); do [ -e "$dir/COM3" ] && [ -e "$dir/COM4" ] && break; sleep 0.2; done
