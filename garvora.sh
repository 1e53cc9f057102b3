#!/usr/bin/env bash
# ./garvora.sh test   installs what a clean machine lacks, builds, and runs the tests
# ./garvora.sh start  builds and starts the program
# Both use the DISPLAY given, or start an Xvfb of their own when none is set.
set -e
cd "$(dirname "$0")"
if ! command -v mono >/dev/null || ! command -v Xvfb >/dev/null || ! command -v xdotool >/dev/null || [ ! -e /usr/include/X11/extensions/XTest.h ]; then
    apt-get update
    apt-get install -y --no-install-recommends mono-devel xvfb xauth xdotool gcc libx11-dev libxtst-dev
fi
mkdir -p stubs/bin
gcc -shared -fPIC -o stubs/bin/User32.dll stubs/user32.c -lX11 -lXtst
ln -sf User32.dll stubs/bin/libuser32.so
export MONO_IOMAP=all MONO_WINFORMS_XIM_STYLE=disabled
export LD_LIBRARY_PATH="$PWD/stubs/bin${LD_LIBRARY_PATH:+:$LD_LIBRARY_PATH}"
if [ -z "$DISPLAY" ]; then
    Xvfb :77 -screen 0 1024x768x24 >/dev/null 2>&1 &
    trap "kill $!" EXIT
    export DISPLAY=:77
    for i in $(seq 50); do xdotool getmouselocation >/dev/null 2>&1 && break; sleep 0.2; done
fi
case "$1" in
    test) dotnet test tests/GarvoRa.Tests.vbproj ;;
    start) dotnet build src/GarvoRa.vbproj && mono src/bin/Debug/net48/GarvoRa.exe ;;
    *) echo "usage: $0 test|start" >&2; exit 2 ;;
esac
