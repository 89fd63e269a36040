#!/bin/sh
# Starts SelreRex as users do. Without a display it starts its own Xvfb and Debian's trayer, the
# tray that hosts SelreRex's icon. The code builds paths with "\" (MONO_IOMAP) and opens addresses
# through xdg-open (the stand-in in stubs/).
cd "$(dirname "$0")"
if [ -z "$DISPLAY" ]; then
    export DISPLAY=:${SELREREX_DISPLAY:-42}
    Xvfb "$DISPLAY" -screen 0 1024x768x24 >/dev/null 2>&1 &
    sleep 2
    rm -f "/tmp/kernel32-atoms$DISPLAY"
fi
pgrep -x trayer >/dev/null || { trayer --edge bottom --align right --widthtype pixel --width 100 --height 24 & sleep 1; }
export LANG=zh_CN.UTF-8 MONO_IOMAP=all MONO_PATH="$PWD/bin" PATH="$PWD/stubs:$PATH"
exec mono bin/SelreRex.exe "$@"
