#!/bin/sh
# Builds JalnoTor and starts it under Mono against a run copy of the stand-in data (stubs/data).
# The run folder ($JALNOTOR_RUN, default ~/.jalnotor-run) is made once and kept, so settings and
# presets last from run to run; delete it to start from the seed again.
# Usage: ./start.sh [key=value,...]     e.g. ./start.sh input-file=PRDAPY,PORT=5100,SID=A1B2C3
set -e
here=$(cd "$(dirname "$0")" && pwd)
run=${JALNOTOR_RUN:-$HOME/.jalnotor-run}
dotnet build "$here/src/JalnoTor.vbproj" -nologo -v q >/dev/null
if [ ! -d "$run" ]; then mkdir -p "$run" && cp -R "$here/stubs/data/." "$run/"; fi
run=$(cd "$run" && pwd)
export TELTANOR_DATA="$run" PATH="$here/stubs/bin:$PATH"
exec mono "$here/src/bin/Debug/net48/JalnoTor.exe" "$@"
