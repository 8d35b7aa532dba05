#!/bin/bash
# Starts the controller STAND-IN (not the real device): builds stubs/Controller (dotnet) and the
# pty shim (cc) when needed, then links the stand-in to a pseudo-terminal named COM1 in a folder
# with socat, and by default runs the program there with the shim preloaded.
#
#   stubs/start.sh [-d DIR] [-v] [--only] [MODEL [TYPE]]
#     MODEL  84-90 hand, 50/61-66 rotary, 30-33 slider (default 84); TYPE 0 point, 1 pulse (default 0)
#     -d DIR folder that gets COM1 (default: a new temporary folder); the program runs there
#     -v     log the stand-in's traffic to DIR/controller.log
#     --only start only the stand-in, in the background; prints "DIR=... PID=..." and returns
#            (stop it with: kill PID). Open DIR/COM1 with LD_PRELOAD=stubs/libptyshim.so.
# Without --only: runs mono src/bin/Debug/net48/EVVIZO.exe (built if missing; PROGRAM=path to
# override) with cwd DIR, LD_PRELOAD of the shim, MONO_IOMAP=all, under xvfb-run -a when DISPLAY
# is unset; the stand-in stops when the program exits.
set -e
HERE=$(cd "$(dirname "$0")" && pwd)
ROOT=$(dirname "$HERE")
DIR= VERBOSE= ONLY= ARGS=()
while [ $# -gt 0 ]; do
    case "$1" in
        -d) DIR=$2; shift 2 ;;
        -v) VERBOSE=-v; shift ;;
        --only) ONLY=1; shift ;;
        -h|--help) sed -n '2,15p' "$0"; exit 0 ;;
        *) ARGS+=("$1"); shift ;;
    esac
done
MODEL=${ARGS[0]:-84} TYPE=${ARGS[1]:-0}
case "$MODEL/$TYPE" in 3[0-3]/[01]|50/[01]|6[1-6]/[01]|8[4-9]/[01]|90/[01]) ;;
    *) echo "start.sh: model must be 84-90, 50, 61-66 or 30-33 and type 0 or 1" >&2; exit 2 ;; esac
for t in socat mono cc dotnet; do
    command -v $t >/dev/null || { echo "start.sh: $t is missing (apt-get install -y socat mono-devel gcc; .NET SDK for dotnet)" >&2; exit 1; }
done

# Build the stand-in and the shim when missing or older than their sources.
EXE=$HERE/Controller/bin/Debug/net48/Controller.exe
if [ ! -f "$EXE" ] || [ -n "$(find "$HERE/Controller" -maxdepth 1 -newer "$EXE" \( -name '*.vb' -o -name '*.vbproj' \))" ]; then
    dotnet build -nologo -v q "$HERE/Controller/Controller.vbproj" >&2
fi
SHIM=$HERE/libptyshim.so
if [ ! -f "$SHIM" ] || [ "$HERE/ptyshim.c" -nt "$SHIM" ]; then
    cc -shared -fPIC -o "$SHIM" "$HERE/ptyshim.c" -ldl
fi

[ -n "$DIR" ] || DIR=$(mktemp -d "${TMPDIR:-/tmp}/controller.XXXXXX")
mkdir -p "$DIR"
DIR=$(cd "$DIR" && pwd)
rm -f "$DIR/COM1"
LOG=/dev/null
[ -n "$VERBOSE" ] && LOG=$DIR/controller.log
# socat's EXEC talks to the stand-in over a socket pair: binary, no echo, no buffering
# (the stand-in flushes each reply). The pty side is raw with echo off.
socat PTY,link="$DIR/COM1",raw,echo=0 EXEC:"mono $EXE $MODEL $TYPE $VERBOSE" </dev/null >>"$LOG" 2>&1 &
PID=$!
for _ in $(seq 50); do [ -e "$DIR/COM1" ] && break; sleep 0.1; done
[ -e "$DIR/COM1" ] || { echo "start.sh: socat did not create $DIR/COM1" >&2; kill $PID 2>/dev/null; exit 1; }
# Wait until the stand-in answers, so that the program's first command is not lost to its start-up.
for _ in $(seq 20); do
    timeout 2 bash -c "exec 3<>'$DIR/COM1'; printf '@?VER\r\n' >&3; read -r -t 1 _ <&3 && read -r -t 1 _ <&3" 2>/dev/null && break
done

if [ -n "$ONLY" ]; then
    echo "DIR=$DIR PID=$PID"
    exit 0
fi

trap 'kill $PID 2>/dev/null || true' EXIT
PROGRAM=${PROGRAM:-$ROOT/src/bin/Debug/net48/EVVIZO.exe}
[ -f "$PROGRAM" ] || dotnet build -nologo -v q "$ROOT/src/EVVIZO.vbproj" >&2
X=()
[ -n "$DISPLAY" ] || X=(xvfb-run -a)
echo "stand-in: model $MODEL type $TYPE on $DIR/COM1 (socat pid $PID); program: $PROGRAM" >&2
cd "$DIR"
"${X[@]}" env LD_PRELOAD="$SHIM" MONO_IOMAP=all mono "$PROGRAM"
