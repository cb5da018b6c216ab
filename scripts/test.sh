#!/usr/bin/env bash
# Builds everything and runs the tests under Mono and Xvfb; the last line counts passed and failed.
. "$(dirname "$0")/common.sh"
install_packages
build
printer
TESTS=$ROOT/tests/bin/Release
database "$TESTS"
# The tests change what the web stand-in serves in their own copy of its files.
rm -rf "$TESTS/www" && cp -r "$ROOT/stubs/UpdateServer/www" "$TESTS/www"
standins "$TESTS" "$TESTS/www"
cd "$TESTS"
cp ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net472/* .
rm -f results.xml
set +e
on_xvfb mono InventoryManager.Tests.exe InventoryManager.Tests.exe -parallel none -noappdomain -xml results.xml "$@"
rc=$?
set -e
python3 - results.xml <<'PY'
import sys, xml.etree.ElementTree as ET
a = ET.parse(sys.argv[1]).getroot().find('assembly')
print(f"{a.get('passed')} passed, {a.get('failed')} failed")
PY
exit $rc
