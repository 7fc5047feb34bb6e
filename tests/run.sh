#!/usr/bin/env bash
# The test command: installs what is missing, starts the stand-in database, builds and runs the tests.
set -e
cd "$(dirname "$0")/.."
dpkg -s mono-complete xvfb postgresql fonts-ipafont-gothic >/dev/null 2>&1 || {
    apt-get update -qq && DEBIAN_FRONTEND=noninteractive apt-get install -y -qq mono-complete xvfb postgresql fonts-ipafont-gothic >/dev/null; }
bash stubs/orca-db.sh
dotnet build tests/Tests.vbproj -nologo -v q
runner=$(ls -d ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
# A fresh home: the trial's first start is recorded in the user's settings.
home=$(mktemp -d)
set -o pipefail
rc=0
HOME=$home LANG=ja_JP.UTF-8 MONO_IOMAP=all timeout 900 xvfb-run -a mono "$runner" tests/bin/Debug/net48/Tests.dll -parallel none -noshadow | tee "$home/out.txt" || rc=$?
sed -n 's/.*Total: \([0-9]*\), Errors: \([0-9]*\), Failed: \([0-9]*\), Skipped: \([0-9]*\).*/echo "$((\1-\2-\3-\4)) passed, $((\2+\3)) failed, \4 skipped"/p' "$home/out.txt" | sh
exit $rc
