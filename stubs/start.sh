#!/bin/sh
# Starts the built galravel under Mono with the stand-ins for the Windows host in this folder:
# libwinmm.so (sound, MCI), libuser32.so and libadvapi32.so (log off, shut down, reboot) and
# system32/rundll32.exe (screen lock). None of them touches the real session or makes a sound.
# "start.sh test [args]" builds and runs the tests instead, with the same settings, in a new home and registry.
set -e
here=$(cd "$(dirname "$0")" && pwd)
for lib in winmm user32 advapi32; do
    [ -f "$here/lib$lib.so" ] || gcc -shared -fPIC -O2 -o "$here/lib$lib.so" "$here/$lib.c"
done
export LD_LIBRARY_PATH="$here${LD_LIBRARY_PATH:+:$LD_LIBRARY_PATH}"
export Systemroot="$here"
export MONO_IOMAP=all
mode=start
if [ "$1" = test ]; then
    shift
    mode=test
    dotnet build --nologo -v q "$here/../tests"
    export DOTNET_CLI_HOME="$HOME" NUGET_PACKAGES="${NUGET_PACKAGES:-$HOME/.nuget/packages}"
    HOME=$(mktemp -d)
    export HOME MONO_REGISTRY_PATH="$HOME/registry"
    # a window manager, as on a desktop, so that the bar can be minimized
    openbox >/dev/null 2>&1 &
fi
# Windows has the key CurrentVersion\Run for the machine and for each user; Mono's registry doesn't.
mkdir -p "${MONO_REGISTRY_PATH:-/etc/mono/registry}/LocalMachine/software/microsoft/windows/currentversion/run" \
         "$HOME/.mono/registry/CurrentUser/software/microsoft/windows/currentversion/run"
[ $mode = start ] || exec dotnet test --no-build "$here/../tests" "$@"
exec mono "$here/../src/bin/Debug/net48/galravel.exe" "$@"
