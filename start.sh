#!/usr/bin/env bash
# Starts evleDor as its users start `evleDor.exe [argument]` (none, A<n>, B, C, D or 1), here under
# Mono against the local MariaDB. The working folder is stubs/bin, where the stand-ins for CMD,
# xcopy and the task scheduler console are found and "c:\" leads back to them.
set -e
here=$(cd "$(dirname "$0")" && pwd)
"$here/scripts/build.sh"
export MONO_IOMAP=all LANG=ko_KR.UTF-8 PATH="$here/stubs/bin:$PATH"
cd "$here/stubs/bin"
exec mono "$here/src/bin/Debug/net48/evleDor.exe" "$@"
