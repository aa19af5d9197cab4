#!/bin/bash
# Runs a command against the stand-in for the MRD2 reader, which answers on COM1.
#   stubs/run-with-reader.sh COMMAND [ARGS...]
# socat joins a pseudo-terminal to the stand-in's stdin/stdout; the pty is linked as COM1 in the
# current directory and in each directory of COM1_DIRS (colon separated), since Mono opens port
# COM1 as ./COM1 in the program's working directory. The saved port setting is pointed at COM1,
# the command runs with the pty ioctl library preloaded and MONO_IOMAP=all, and what was started
# here is stopped afterwards. The command's exit code is returned.
set -eu
stubs=$(cd "$(dirname "$0")" && pwd)
exe=$stubs/ReaderStandIn/bin/Debug/net48/ReaderStandIn.exe
so=$stubs/bin/ptyioctl.so

if [ ! -f "$exe" ] || [ -n "$(find "$stubs/ReaderStandIn" -maxdepth 1 -name '*.vb*' -newer "$exe")" ]; then
    out=$(dotnet build "$stubs/ReaderStandIn" -nologo -v q 2>&1) || { echo "$out" >&2; exit 1; }
fi
if [ ! -f "$so" ] || [ "$stubs/ptyioctl.c" -nt "$so" ]; then
    mkdir -p "$stubs/bin"
    gcc -shared -fPIC -O2 -o "$so" "$stubs/ptyioctl.c" -ldl
fi

run=$(mktemp -d)
socat "pty,raw,echo=0,link=$run/pty" "EXEC:mono $exe" &
socat_pid=$!
links=()
cleanup() {
    exec 3<&- 2>/dev/null || true
    kill "$socat_pid" 2>/dev/null || true
    wait "$socat_pid" 2>/dev/null || true
    for l in "${links[@]}"; do
        [ "$(readlink "$l")" = "$pty" ] && rm -f "$l"
    done
    rm -rf "$run"
}
pty=
trap cleanup EXIT
for _ in $(seq 50); do
    [ -L "$run/pty" ] && break
    sleep 0.1
done
pty=$(readlink "$run/pty")
# Held open here so the stand-in's side stays up while the program has the port closed.
exec 3<>"$pty"

IFS=: read -ra dirs <<< "$PWD${COM1_DIRS:+:$COM1_DIRS}"
for d in "${dirs[@]}"; do
    mkdir -p "$d"
    ln -sfn "$pty" "$d/COM1"
    links+=("$d/COM1")
done

reg=$HOME/.mono/registry/CurrentUser/software/cylator_mrd2
mkdir -p "$reg"
echo '<values><value name="Port" type="string">COM1</value></values>' > "$reg/values.xml"

rc=0
LD_PRELOAD="$so${LD_PRELOAD:+:$LD_PRELOAD}" MONO_IOMAP=all "$@" 3<&- || rc=$?
exit $rc
