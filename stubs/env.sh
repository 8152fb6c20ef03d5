# Sourced by the start and test commands: sets up the stand-ins of stubs/ for the program.
#   . stubs/env.sh PROGRAM_FOLDER
# Builds libuser32.so, puts stubs/ on PATH and the library where Mono finds it, sets LANG,
# starts the update site (reached through http_proxy), the job script launcher and, when
# DISPLAY is unset, an Xvfb display, and ends them when the shell that sourced this exits.
stubs=$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)
mkdir -p "$stubs/build"
[ "$stubs/build/libuser32.so" -nt "$stubs/user32.c" ] || gcc -shared -fPIC -o "$stubs/build/libuser32.so" "$stubs/user32.c"
export PATH="$stubs:$PATH" LD_LIBRARY_PATH="$stubs/build${LD_LIBRARY_PATH:+:$LD_LIBRARY_PATH}" LANG=en_US.UTF-8
coproc SITE { exec python3 "$stubs/update-site" 0 "${UPDATE_PAGES:-$stubs/pages}"; }
read -r port <&"${SITE[0]}"
export http_proxy="http://127.0.0.1:$port/"
"$stubs/batlaunch" "$1" &
launcher=$!
if [ -z "$DISPLAY" ]; then
    # Xvfb picks a free display and writes its number once it takes connections; without
    # -noreset it resets when its last client leaves, and a client connecting then fails
    exec {xfd}< <(exec Xvfb -displayfd 1 -screen 0 1280x1024x24 -nolisten tcp -noreset 2>/dev/null)
    xvfb=$!
    read -r n <&$xfd
    export DISPLAY=:$n
fi
trap 'kill $SITE_PID $launcher $xvfb 2>/dev/null' EXIT
