#!/usr/bin/env bash
# Starts JALVOTRO under Mono: builds it, lays out a writable run folder (the install data from
# src/Install and the stand-ins from stubs/), writes the registry keys the program reads, and
# passes the arguments through, e.g. ./start.sh -AUTO "Fair Weather.thm".
# JALVOTRO_RUN names the run folder (default run/); JALVOTRO_PROGRAM=Form1 starts the cloud-map
# design utility, built from the same sources, instead of the main window.
set -euo pipefail
here=$(cd "$(dirname "$0")" && pwd)
run=${JALVOTRO_RUN:-$here/run}
if [ "${JALVOTRO_PROGRAM:-}" = Form1 ]; then
    dotnet build "$here/src" -p:Program=Form1 -nologo -v q >&2
    exe=$here/src/bin/Form1/net48/JALVOTRO.CloudMap.exe
else
    dotnet build "$here/src" -nologo -v q >&2
    exe=$here/src/bin/Debug/net48/JALVOTRO.exe
fi
if [ ! -d "$run/install" ]; then
    mkdir -p "$run"
    cp -a "$here/src/Install" "$run/install"
    cp -a "$here/stubs/fs9" "$run/fs9"
    cp -a "$here/stubs/weather" "$run/weather"
fi
# Mono keeps HKEY_LOCAL_MACHINE below MONO_REGISTRY_PATH and HKEY_CURRENT_USER below $HOME/.mono.
write_key() {
    mkdir -p "$1"
    printf '<values>\n<value name="%s" type="string">%s</value>\n</values>\n' "$2" "$3" > "$1/values.xml"
}
machine=$run/registry/LocalMachine/software
write_key "$machine/drarofen/asgraphics" Install_Path "$run/install\\"
write_key "$machine/microsoft/microsoft games/flight simulator/9.0" "EXE Path" "$run/fs9\\"
write_key "$machine/hifi/asv6" Install_Path "$run/weather\\"
write_key "$run/home/.mono/registry/CurrentUser/software/microsoft/windows/currentversion/explorer/shell folders" AppData "$run/fs9/AppData\\"
# The forms are laid out for Tahoma and MS Sans Serif: Debian's fonts-wine has look-alikes.
[ -d /usr/share/wine/fonts ] && ln -sfn /usr/share/wine/fonts "$run/home/.fonts"
export MONO_REGISTRY_PATH=$run/registry MONO_IOMAP=all XAUTHORITY=${XAUTHORITY:-$HOME/.Xauthority} HOME=$run/home
if [ -z "${DISPLAY:-}" ]; then
    exec xvfb-run -a -s "-screen 0 1600x1200x24" mono "$exe" "$@"
fi
exec mono "$exe" "$@"
