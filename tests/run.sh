#!/usr/bin/env bash
# Builds src/, stubs/ and tests/, then runs the tests under Mono with German culture.
# Uses $DISPLAY when set, else starts its own Xvfb through xvfb-run.
set -e
cd "$(dirname "$0")/.."
dotnet build ITManager.slnx -nologo -v q -clp:ErrorsOnly
export LANG=de_DE.UTF-8 MONO_IOMAP=all
# a native crash prints its stack and ends the process; without this, Mono's crash reporter can
# hang in its thread summary and the run never ends
export MONO_DEBUG=no-gdb-backtrace
# the stand-ins for the outside services: directory (slapd), support site, net on the PATH
. stubs/start-services.sh
packages=$(dotnet nuget locals global-packages --list | sed 's/^global-packages: //')
bin=tests/ITManager.Tests/bin/Debug/net48
# the runner beside the tests, so that the program's own folder (logs, temp.mh) is the test folder
cp "$packages/xunit.runner.console/2.9.3/tools/net48/"xunit.* "$bin/"
# a home of their own for the registry settings that the program keeps
export HOME=$(mktemp -d)
run=(timeout -k 10 1800 mono "$bin/xunit.console.exe" "$bin/ITManager.Tests.dll" -noappdomain -parallel none)
[ -n "$DISPLAY" ] || run=(xvfb-run -a -s "-screen 0 1280x1024x24" "${run[@]}")
set +e
# into a file, not a pipe: a process that a test starts and leaves behind keeps no pipe open
"${run[@]}" >/tmp/itmanager-tests.log 2>&1
rc=$?
cat /tmp/itmanager-tests.log
sed -nE 's/.*Total: ([0-9]+), Errors: ([0-9]+), Failed: ([0-9]+), Skipped: ([0-9]+).*/\1 \2 \3 \4/p' /tmp/itmanager-tests.log |
  awk '{print $1-$2-$3-$4 " passed, " $2+$3 " failed, " $4 " skipped"}'
exit $rc
