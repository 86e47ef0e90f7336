#!/bin/sh
# Builds the program when needed and runs it under Mono the way Windows 7 would have it, with a
# stand-in registry and Windows folder in .standin/ (made once, when absent) and the stand-ins
# of stubs/ first on PATH.
set -e
root=$(cd "$(dirname "$0")" && pwd)
exe="$root/src/bin/Debug/net48/TweakPrefetch.exe"
if [ ! -f "$exe" ] || [ -n "$(find "$root/src" "$root/stubs" -newer "$exe" -type f -not -path '*/obj/*' -not -path '*/bin/*' | head -n 1)" ]; then
    dotnet build "$root/src/TweakPrefetch.vbproj" >&2
fi
standin="$root/.standin"
export WINDOWS_NAME="${WINDOWS_NAME:-Microsoft Windows 7 Professional}"
export WINDOWS_VERSION="${WINDOWS_VERSION:-6.1.7601.65536}"
export MONO_REGISTRY_PATH="$standin/registry"
export windir="$standin/Windows"
export MONO_IOMAP=all
export PATH="$root/stubs:$PATH"
value() { echo "<value name=\"$1\" type=\"int\">$2</value>"; }
if [ ! -d "$MONO_REGISTRY_PATH" ]; then
    machine="$MONO_REGISTRY_PATH/LocalMachine/system/currentcontrolset"
    mkdir -p "$machine/control/session manager/memory management/prefetchparameters" "$machine/services/sysmain"
    printf '<values>\n%s\n%s\n</values>\n' "$(value EnablePrefetcher 3)" "$(value EnableSuperfetch 3)" \
        > "$machine/control/session manager/memory management/prefetchparameters/values.xml"
    printf '<values>\n%s\n</values>\n' "$(value Start 2)" > "$machine/services/sysmain/values.xml"
fi
if [ ! -d "$windir" ]; then
    mkdir -p "$windir/Prefetch/ReadyBoot"
    for f in NOTEPAD.EXE-D8414F97.pf EXPLORER.EXE-A80E4F97.pf ReadyBoot/Trace1.fx; do
        echo "stand-in prefetch data" > "$windir/Prefetch/$f"
    done
    echo "stand-in layout" > "$windir/Prefetch/Layout.ini"
fi
# Mono starts only files with the execute bit, and File.WriteAllText keeps an existing file's
# mode, so an empty executable PIT.bat lets Rebuild Layout.ini start its batch.
cd "$standin"
[ -f PIT.bat ] || : > PIT.bat
chmod +x PIT.bat
exec mono "$exe" "$@"
