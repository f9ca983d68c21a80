#!/bin/bash
# Builds everything and runs the tests under Xvfb on a fresh stand-in Windows host.
set -e
here=$(cd "$(dirname "$0")" && pwd)
dotnet build "$here/tests/WindowsServer2003.Tests.vbproj"
# The runner is copied beside the tests, so that Application.StartupPath is the tests' folder.
cp -r ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net452/. "$here/tests/bin/Debug/net48/"
state=$(mktemp -d)
mkdir -p "$state/registry" "$state/home" "$state/eventlog"
export MONO_IOMAP=all MONO_REGISTRY_PATH="$state/registry" HOME="$state/home" MONO_EVENTLOG_TYPE="local:$state/eventlog"
export PATH="$here/stubs/bin:$PATH" WS2003_STARTED="$state/started.log"
cd "$here/tests/bin/Debug/net48"
set +e
# The forms need a display: a virtual X server on a free display number, once it is ready.
d=90
while [ -e /tmp/.X$d-lock ] || [ -e /tmp/.X11-unix/X$d ]; do d=$((d + 1)); done
Xvfb :$d -screen 0 1024x768x24 -nolisten tcp > /dev/null 2>&1 &
xvfb=$!
for i in $(seq 100); do [ -e /tmp/.X11-unix/X$d ] && break; sleep 0.1; done
DISPLAY=:$d timeout 1200 mono xunit.console.exe WindowsServer2003.Tests.dll -parallel none -noshadow -noappdomain "$@" | tee "$state/out.txt"
rc=${PIPESTATUS[0]}
kill $xvfb
# The plain closing line: N passed, N failed.
grep -oP 'Total: \K\d+, Errors: \d+, Failed: \d+' "$state/out.txt" | awk -F', ' '{split($2,e,": "); split($3,f,": "); print $1-e[2]-f[2] " passed, " e[2]+f[2] " failed"}'
rm -rf "$state"
exit $rc
