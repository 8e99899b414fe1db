#!/usr/bin/env bash
# Brings up recorder stand-ins (Recorder/Recorder.vb), each on its own cable: a pseudo-terminal
# pair made by socat whose program end is linked as /dev/ttyS<n> (n from 8 up, in the order
# given) and whose other end is the stand-in's standard input and output. It builds the stand-in
# and the pty shim (ptyshim.c, to be preloaded into the program) when they are missing.
#   stubs/recorders.sh MODEL:OPTIONS:WAVEFILE ...   e.g. stubs/recorders.sh 8835:1,1,1,1,:stubs/wave.txt
#   stubs/recorders.sh none        (a cable with no recorder at its end)
#   stubs/recorders.sh stop
# The stand-ins share one trigger cable and log the commands they receive in $RECORDER_DIR
# (default /tmp/recorders): trigger, ttyS<n>.log.
set -e
here=$(cd "$(dirname "$0")" && pwd)
run=${RECORDER_DIR:-/tmp/recorders}
pkill -f "socat pty,link=/dev/ttyS" 2>/dev/null || true
for n in 8 9 10 11 12 13 14 15; do rm -f /dev/ttyS$n; done
[ "$1" = stop ] && exit 0
mkdir -p "$here/bin" "$run"
rm -f "$run"/*
[ -f "$here/bin/ptyshim.so" ] || gcc -shared -fPIC -O2 -o "$here/bin/ptyshim.so" "$here/ptyshim.c" -ldl
exe="$here/Recorder/bin/Debug/net48/Recorder.exe"
[ -f "$exe" ] || dotnet build -v q "$here/Recorder" >/dev/null
n=8
for spec in "$@"; do
  if [ "$spec" = none ]; then
    cmd="sleep 100000"
  else
    model=${spec%%:*}; rest=${spec#*:}; opts=${rest%%:*}; wave=$(realpath "${rest#*:}")
    printf '#!/bin/sh\nexec mono "%s" %s "%s" "%s" "%s" "%s"\n' "$exe" "$model" "$opts" "$wave" "$run/trigger" "$run/ttyS$n.log" > "$run/ttyS$n.sh"
    chmod +x "$run/ttyS$n.sh"
    cmd="$run/ttyS$n.sh"
  fi
  setsid socat pty,link=/dev/ttyS$n,raw,echo=0 EXEC:"$cmd" </dev/null >/dev/null 2>&1 &
  for _ in $(seq 50); do [ -e /dev/ttyS$n ] && break; sleep 0.1; done
  n=$((n + 1))
done
