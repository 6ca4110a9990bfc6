#!/bin/bash
# Stand-in altimeter runner: makes the pseudo-terminal pair (program end $PORT, default /dev/ttyUSB0;
# altimeter end $DEVICE, default /tmp/altimeter), builds the stand-in if needed and runs it in the
# foreground on a data folder until Ctrl-C, then removes the pair.
# Usage: run.sh [-i] [-l LOGFILE] [DATAFOLDER]
#   DATAFOLDER  default: the sample, stubs/Altimeter/data
#   -i          use the folder in place (default: work on a copy in a scratch folder)
#   -l LOGFILE  log there instead of stdout
set -e
HERE="$(cd "$(dirname "$0")" && pwd)"
PORT="${PORT:-/dev/ttyUSB0}" DEVICE="${DEVICE:-/tmp/altimeter}" INPLACE= LOG=
while getopts "il:" o; do case $o in i) INPLACE=1 ;; l) LOG="$OPTARG" ;; *) exit 2 ;; esac; done
shift $((OPTIND - 1))
DATA="${1:-$HERE/data}"
[ -d "$DATA" ] || { echo "no data folder $DATA" >&2; exit 2; }
for t in socat mono dotnet; do command -v $t >/dev/null || { echo "$t is missing (apt-get install -y socat mono-complete)" >&2; exit 1; }; done

EXE="$HERE/bin/Debug/net48/Altimeter.exe"
if [ ! -f "$EXE" ] || [ -n "$(find "$HERE" -maxdepth 1 \( -name '*.vb' -o -name '*.vbproj' \) -newer "$EXE")" ]; then
  dotnet build "$HERE/Altimeter.vbproj" -nologo -v q >&2
fi
if [ -z "$INPLACE" ]; then
  WORK="$(mktemp -d /tmp/altimeter-data.XXXXXX)"; cp -r "$DATA"/. "$WORK"; DATA="$WORK"
  echo "data copied to $DATA" >&2
fi

for l in "$PORT" "$DEVICE"; do
  if [ -L "$l" ]; then rm -f "$l"; elif [ -e "$l" ]; then echo "$l exists and is not a link" >&2; exit 1; fi
done
socat pty,raw,echo=0,link="$PORT" pty,raw,echo=0,link="$DEVICE" &
SOCAT=$!
ALT=
trap 'kill $ALT $SOCAT 2>/dev/null; wait 2>/dev/null; rm -f "$PORT" "$DEVICE"' EXIT
trap 'exit 0' INT TERM HUP
for i in $(seq 50); do [ -e "$PORT" ] && [ -e "$DEVICE" ] && break; sleep 0.1; done
[ -e "$DEVICE" ] || { echo "socat did not make $PORT / $DEVICE" >&2; exit 1; }
echo "pty pair: program uses $PORT, altimeter on $DEVICE" >&2

# In the background so a signal to this script stops the altimeter and the pair at once.
if [ -n "$LOG" ]; then mono "$EXE" "$DEVICE" "$DATA" >"$LOG" 2>&1 & else mono "$EXE" "$DEVICE" "$DATA" & fi
ALT=$!
wait $ALT
