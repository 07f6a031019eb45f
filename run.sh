#!/bin/bash
# Starts the pad stand-in (stubs/Pad) behind a pseudo-terminal linked at /dev/ttyUSB0, where
# SerialPort.GetPortNames lists it as the pad's USB serial adapter would appear, then runs
# QUARORIX on it and stops the stand-in when QUARORIX ends, building both first if they have not
# been built. `./run.sh --test` builds everything and runs the tests.
#
# Press a button while it runs, from another shell (button 2, peak 850 g, 300 ms):
#     echo "press 2 850 300" >> /tmp/quarorix-pad.in
# and change a TTL input with:
#     echo "ttl 1 on" >> /tmp/quarorix-pad.in        (and "ttl 1 off")
# PAD_PORT and PAD_INPUT name another port link or press file.
#
# Mono's SerialPort cannot open a pseudo-terminal as it stands: setting DTR and RTS goes through
# MonoPosixHelper's set_signal, which a pty refuses. QUARORIX runs with MONO_CONFIG pointing at a
# copy of Mono's config in which set_signal is mapped to libc's isatty, a line that must come
# before the line that maps MonoPosixHelper itself.

cd "$(dirname "$0")" || exit 1
MONO_CONFIG_COPY=$(mktemp /tmp/quarorix-mono-config.XXXXXX)
sed '/<dllmap dll="MonoPosixHelper"/i\
	<dllmap dll="MonoPosixHelper"><dllentry dll="libc.so.6" name="set_signal" target="isatty"/></dllmap>' \
    /etc/mono/config > "$MONO_CONFIG_COPY"

# --test builds everything and runs the tests, which start the pad's stand-in themselves.
if [ "$1" = "--test" ]; then
    # The test host may end without stopping the stand-in's socat (/dev/ttyUSB9 and the test run's id), so the
    # orphaned ones are stopped here.
    trap 'pkill -P 1 -f "link=/dev/ttyUSB9" 2>/dev/null; rm -f "$MONO_CONFIG_COPY"' EXIT
    dotnet build stubs/Pad/Pad.vbproj || exit 1
    MONO_IOMAP=all MONO_CONFIG="$MONO_CONFIG_COPY" dotnet test tests/QUARORIX.Tests.vbproj
    exit
fi

[ -f stubs/Pad/bin/Debug/net48/Pad.exe ] || dotnet build stubs/Pad/Pad.vbproj
[ -f src/bin/Debug/net48/QUARORIX.exe ] || dotnet build src/QUARORIX.vbproj
PAD_PORT=${PAD_PORT:-/dev/ttyUSB0}
PAD_INPUT=${PAD_INPUT:-/tmp/quarorix-pad.in}

# The stand-in reads the press file from its start, so it starts empty.
: > "$PAD_INPUT"

socat "pty,raw,echo=0,link=$PAD_PORT" EXEC:"mono $PWD/stubs/Pad/bin/Debug/net48/Pad.exe $PAD_INPUT" &
SOCAT_PID=$!
trap 'kill $SOCAT_PID 2>/dev/null; wait $SOCAT_PID 2>/dev/null; rm -f "$MONO_CONFIG_COPY"' EXIT

for i in $(seq 50); do
    [ -e "$PAD_PORT" ] && break
    sleep 0.1
done

MONO_IOMAP=all MONO_CONFIG="$MONO_CONFIG_COPY" mono src/bin/Debug/net48/QUARORIX.exe "$@"
