#!/usr/bin/env bash
# Builds every part and runs the tests or a program under Mono.
#   ./run.sh test                  install what is missing, build, run all tests under Xvfb
#   ./run.sh DuplicateFileFinder   start a program (on $DISPLAY, or inside xvfb-run without one)
#   ./run.sh SpaceChecker
#   ./run.sh UserControl1          the example program of Space Checker's bar-chart control
set -euo pipefail
cd "$(dirname "$0")"

if ! command -v mono >/dev/null || ! command -v xvfb-run >/dev/null; then
    sudo=""; [ "$(id -u)" = 0 ] || sudo=sudo
    $sudo apt-get update -qq
    DEBIAN_FRONTEND=noninteractive $sudo apt-get install -y -qq \
        mono-devel libmono-system-windows-forms4.0-cil libgdiplus xvfb >/dev/null
fi
dotnet build Programs.slnx -nologo -v q -clp:ErrorsOnly
export PATH="$PWD/stubs/bin:$PATH"

display() { if [ -n "${DISPLAY:-}" ]; then "$@"; else xvfb-run -a -s "-screen 0 1280x1024x24" "$@"; fi; }

case "${1:-}" in
test)
    runner=$(ls "${NUGET_PACKAGES:-$HOME/.nuget/packages}"/xunit.runner.console/2.9.3/tools/net452/xunit.console.exe)
    report=$(mktemp)
    status=0
    # A home of their own: the tests begin with no saved settings (unregistered, no ShowSteps).
    (cd bin && HOME=$(mktemp -d) display mono "$runner" Tests.dll -parallel none -noshadow -xml "$report") || status=$?
    python3 - "$report" <<'PY'
import sys, xml.etree.ElementTree as ET
tests = ET.parse(sys.argv[1]).getroot().iter('test')
results = [t.get('result') for t in tests]
print(f"{results.count('Pass')} passed, {results.count('Fail')} failed, {results.count('Skip')} skipped")
PY
    exit $status ;;
DuplicateFileFinder|SpaceChecker|UserControl1)
    # From bin/, where Space Checker finds DuplicateFileFinder.exe by its bare name.
    cd bin && display mono "$1.exe" ;;
*)
    sed -n 2,6p "$0"; exit 2 ;;
esac
