#!/bin/bash
# Starts the built program under Mono on the stand-in Windows host (see README.md).
# The host's state (registry, event log, Windows folder, TEMP) lives in $WS2003_STATE, by default
# ~/.ws2003-host; it is seeded from stubs/registry on first start. Arguments are passed on.
here=$(cd "$(dirname "$0")" && pwd)
state=${WS2003_STATE:-$HOME/.ws2003-host}
if [ ! -d "$state" ]; then
  mkdir -p "$state/registry" "$state/home/.mono/registry" "$state/eventlog" "$state/windows"
  cp -r "$here/stubs/registry/LocalMachine" "$here/stubs/registry/ClassesRoot" "$state/registry/"
  cp -r "$here/stubs/registry/CurrentUser" "$state/home/.mono/registry/"
  # msconfig where Windows keeps it, under the Help Center's folder.
  mkdir -p "$state/windows/PCHEALTH/HELPCTR/Binaries"
  cp "$here/stubs/bin/msconfig.exe" "$state/windows/PCHEALTH/HELPCTR/Binaries/"
fi
# The user's TEMP folder, which Windows always sets.
mkdir -p "$state/temp"
state=$(cd "$state" && pwd)
export TEMP="$state/temp"
export MONO_IOMAP=all
export MONO_REGISTRY_PATH="$state/registry"
export HOME="$state/home"
export MONO_EVENTLOG_TYPE="local:$state/eventlog"
export windir="$state/windows"
# The stand-in Windows programs (stubs/programs) are on PATH and note each start here.
export PATH="$here/stubs/bin:$PATH" WS2003_STARTED="$state/started.log"
exec mono "$here/src/bin/Debug/net48/WindowsServer2003.exe" "$@"
