#!/usr/bin/env bash
# Brings up what evleDor needs here (the database, the stand-ins of stubs/ and the registry values
# they hold) and builds it.
set -e
here=$(cd "$(dirname "$0")/.." && pwd)
"$here/scripts/db.sh"
for p in src/evleDor.vbproj stubs/Cmd stubs/Xcopy stubs/Taskschd stubs/NdpRegistry; do
  dotnet build "$here/$p" -nologo -v q -clp:"ErrorsOnly;NoSummary"
done
mono "$here/stubs/bin/NdpRegistry.exe"
