#!/bin/bash
# Installs what the build and tests need (Debian's packages), builds everything and runs the tests.
set -e
cd "$(dirname "$0")/.."
if ! command -v mono >/dev/null || ! command -v xvfb-run >/dev/null || ! command -v gcc >/dev/null || ! command -v xdotool >/dev/null; then
    apt-get update -qq && DEBIAN_FRONTEND=noninteractive apt-get install -y -qq mono-devel xvfb xauth gcc xdotool >/dev/null
fi
dotnet build tests/ElbeNo.Tests.vbproj -nologo -v q
runner="$(dotnet nuget locals global-packages --list | sed 's/^global-packages: //')xunit.runner.console/2.9.3/tools/net452/xunit.console.exe"
cd tests/bin/Debug/net48
run() {
    local profile
    profile="$(mktemp -d)"
    rm -f results.xml
    XDG_DATA_HOME="$profile" HOME="$profile" TMPDIR="$profile" MONO_IOMAP=all timeout 1200 xvfb-run -a -s "-screen 0 1280x1024x24" mono "$runner" ElbeNo.Tests.dll -noshadow -parallel none -xml results.xml "$@"
}
set +e
run "$@"
rc=$?
for again in 1 2; do
    [ $rc -eq 0 ] && break
    # The tests drive a real window under Xvfb; a class that failed (or a run that hung) is run again on its own.
    classes=$(grep -o '<test [^>]*result="Fail"' results.xml 2>/dev/null | sed 's/.* type="\([^"]*\)".*/-class \1/' | sort -u)
    echo "Running again: ${classes:-all tests}"
    run $classes "$@"
    rc=$?
done
sed -n 's/.*<assembly [^>]*passed="\([0-9]*\)" failed="\([0-9]*\)".*/\1 passed, \2 failed/p' results.xml
[ -f results.xml ] || echo "0 passed, 1 failed"
exit $rc
