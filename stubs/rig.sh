# Stand-ins for what the program needs beyond Mono (see README): sourced by start.sh and tests/run.sh.
# rig_build builds them into stubs/bin; rig_start DIR starts, for a run of the program in DIR, a pty
# pair linked there as COM3 and the rotator controller stand-in on its far end (log DIR/controller.log),
# and sets RIG_ENV to the environment the program's Mono needs.
RIG=$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)

rig_build() {
    mkdir -p "$RIG/bin"
    gcc -shared -fPIC -o "$RIG/bin/libptyioctl.so" "$RIG/ptyioctl.c" -ldl &&
    gcc -shared -fPIC -o "$RIG/bin/libuser32.so" "$RIG/user32.c" -lX11 &&
    dotnet build -nologo -v q -c Release -o "$RIG/bin/Controller" "$RIG/Controller/Controller.vbproj" >/dev/null
}

rig_start() {
    rm -f "$1/COM3" "$1/ROTATOR" "$1/controller.log"
    socat pty,raw,echo=0,link="$1/COM3" pty,raw,echo=0,link="$1/ROTATOR" &
    RIG_PIDS=$!
    for _ in $(seq 50); do [ -e "$1/ROTATOR" ] && break; sleep 0.1; done
    mono "$RIG/bin/Controller/Controller.exe" "$1/ROTATOR" "$1/controller.log" &
    RIG_PIDS="$RIG_PIDS $!"
    trap 'kill $RIG_PIDS 2>/dev/null' EXIT
    RIG_ENV=(MONO_IOMAP=all LANG=ja_JP.UTF-8 TZ=Asia/Tokyo LD_PRELOAD="$RIG/bin/libptyioctl.so" LD_LIBRARY_PATH="$RIG/bin" FONTCONFIG_FILE="$RIG/fonts.conf")
}
