#!/usr/bin/env bash
# Stand-in for the serial hardware: COM ports with the switching board on their DTR and RTS lines.
# Makes COM1 and COM2 (or COM1 to COMn: comports.sh n) as pseudo-terminals (socat) in a new, empty
# working folder, builds modemlines.c beside this script into a library that keeps their DTR and
# RTS lines, and runs the program there with it preloaded, or the command given after n.
#   bash stubs/comports.sh [n] [command ...]
set -eu
here=$(cd "$(dirname "$0")" && pwd)
count=2
if [[ ${1:-} =~ ^[0-9]+$ ]]; then count=$1; shift; fi
[ $# -gt 0 ] || set -- mono "$here/../src/bin/Debug/net48/ComSwitcherII.exe"
folder=$(mktemp -d)
cd "$folder"
cc -shared -fPIC -O2 -o libmodemlines.so "$here/modemlines.c" -ldl
pids=()
for ((n = 1; n <= count; n++)); do
  socat PTY,link="COM$n",rawer PTY,rawer &
  pids+=($!)
done
trap 'kill "${pids[@]}" 2>/dev/null; rm -rf "$folder"' EXIT
for ((n = 1; n <= count; n++)); do
  for _ in $(seq 50); do [ -e "COM$n" ] && break; sleep 0.1; done
done
LD_PRELOAD="$folder/libmodemlines.so" "$@"
