#!/usr/bin/env bash
# Builds SeltaLio and its SharePoint stand-in, runs the tests, or starts the program
# against the stand-ins in stubs/.
#   ./build.sh          build
#   ./build.sh test     build and run all tests (under mono, in xvfb)
#   ./build.sh run      start SeltaLio with the sample store and the update/image servers
#   ./build.sh run dealer   the same in dealer mode (with the sample Dealer.ini)
set -euo pipefail
here=$(cd "$(dirname "$0")" && pwd)
export MONO_IOMAP=all

build() { dotnet build "$here/$1" -c Release -nologo -v q; }

case "${1:-build}" in
  build)
    build src/SeltaLio.vbproj ;;
  test)
    build tests/SeltaLio.Tests.vbproj
    # the runner sits beside the program so that Application.StartupPath holds its templates
    bin="$here/tests/bin/Release/net48"
    cp "$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')"xunit.runner.console/2.9.3/tools/net472/* "$bin/"
    xvfb-run -a -s "-screen 0 1280x1024x24" mono "$bin/xunit.console.exe" "$bin/SeltaLio.Tests.exe" -noappdomain -parallel none "${@:2}" ;;
  run)
    build src/SeltaLio.vbproj
    run=${SELTALIO_RUN:-/tmp/seltalio}
    rm -rf "$run" && mkdir -p "$run/root" "$run/update"
    cp -r "$here/src/bin/Release/net48/." "$run/root/"
    cp -r "$here/stubs/store" "$run/store"
    cp -r "$here/stubs/root/ORDERS" "$here/stubs/root/INI" "$here/stubs/root/SeltaLio.ini" "$run/root/"
    if [ "${2:-}" = dealer ]; then cp "$here/stubs/root/Dealer.ini" "$run/root/"; fi
    # update server: the published SeltaLio.exe and its updater, older than the installed one
    cp "$here/stubs/update/"* "$run/update/"
    touch -d 2020-01-01 "$run/update/"*
    sed -e "s|C:\\\\SeltaLio|$run/root|" -e "s|http://203.0.113.10:3380/|http://127.0.0.1:8081/|" \
        -e "s|http://media.company.example/|http://127.0.0.1:8082/|" "$here/src/App.config" > "$run/root/SeltaLio.exe.config"
    python3 -m http.server 8081 --bind 127.0.0.1 --directory "$run/update" >/dev/null 2>&1 & up=$!
    python3 -m http.server 8082 --bind 127.0.0.1 --directory "$here/stubs/media" >/dev/null 2>&1 & media=$!
    trap 'kill $up $media' EXIT
    export SHAREPOINT_STORE="$run/store"
    cd "$run/root"
    if [ -n "${DISPLAY:-}" ]; then mono SeltaLio.exe; else xvfb-run -a -s "-screen 0 1280x1024x24" mono SeltaLio.exe; fi ;;
  *) echo "usage: $0 [build|test|run [dealer]]" >&2; exit 2 ;;
esac
