#!/usr/bin/env bash
# Builds PassX and starts it under Mono on X:   ./passx.sh [document.pxf]
# Builds it and runs its tests:                 ./passx.sh --test
set -euo pipefail
args=()
[ $# -gt 0 ] && [ "$1" != "--test" ] && args=("$(readlink -f "$1")")
cd "$(dirname "$0")"
here=$(pwd)
pids=()
trap 'for p in "${pids[@]}"; do kill "$p" 2>/dev/null || true; done' EXIT

dotnet build -nologo -v q stubs/UpdateServer/UpdateServer.vbproj >/dev/null
if [ "${1:-}" = "--test" ]; then
    dotnet build -nologo -v q tests/Tests.vbproj
else
    dotnet build -nologo -v q src/PassX.vbproj >/dev/null
fi

# A display: Xvfb where there is none.
if [ -z "${DISPLAY:-}" ]; then
    display=:$((90 + RANDOM % 100))
    Xvfb "$display" -screen 0 1280x1024x24 >/dev/null 2>&1 &
    pids+=($!)
    export DISPLAY=$display
    sleep 1
fi

# Mono's Clipboard.GetDataObject gives Nothing while nobody owns the X clipboard.
if ! xclip -selection clipboard -o >/dev/null 2>&1; then
    printf '' | xclip -selection clipboard >/dev/null 2>&1
fi

# The printer: CUPS with a cups-pdf queue as the default; each job becomes a PDF in ~/PDF.
if command -v lpadmin >/dev/null && [ "$(id -u)" = 0 ]; then
    if ! lpstat -r 2>/dev/null | grep -q "scheduler is running"; then
        cupsd
        for _ in $(seq 20); do lpstat -r 2>/dev/null | grep -q "scheduler is running" && break; sleep 0.5; done
    fi
    if ! lpstat -d 2>/dev/null | grep -q ': PDF$'; then
        lpadmin -p PDF -v cups-pdf:/ -E -P /usr/share/ppd/cups-pdf/CUPS-PDF_noopt.ppd 2>/dev/null
        lpadmin -d PDF
    fi
fi

# Mono's web requests honour http_proxy, which points at the update-server stand-in.
port=${PASSX_UPDATE_PORT:-18080}
mono stubs/UpdateServer/bin/Debug/net48/UpdateServer.exe stubs/UpdateServer/www "$port" >/dev/null 2>&1 &
pids+=($!)
export http_proxy=http://127.0.0.1:$port/
export MONO_IOMAP=all

if [ "${1:-}" = "--test" ]; then
    cd tests/bin/Debug/net48
    mono xunit.console.exe Tests.dll -parallel none -noappdomain
else
    # Mono names every other Mono process "mono-sgen"; a copy of its binary named PassX lets the
    # single-instance check find a second copy.
    out=$here/src/bin/Debug/net48
    ln -f "$(readlink -f "$(command -v mono)")" "$out/PassX" 2>/dev/null || cp -f "$(readlink -f "$(command -v mono)")" "$out/PassX"
    "$out/PassX" "$out/PassX.exe" "${args[@]}"
fi
