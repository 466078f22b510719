#!/usr/bin/env bash
# Starts CALDATO on the X display in DISPLAY, with the SBWS stand-in (stubs/SBWS) serving its
# articles and help topics through http_proxy; the stand-in stops when the program ends.
# Arguments go to the program: [<debug token> [level]]. SBWS_PORT sets the stand-in's port.
set -euo pipefail
cd "$(dirname "$0")"
port=${SBWS_PORT:-8731}
dotnet build stubs/SBWS/SBWSStub.vbproj -v q -nologo -clp:ErrorsOnly
mono stubs/SBWS/bin/Debug/net48/SBWSStub.exe "$port" stubs/SBWS/data &
service=$!
trap 'kill $service' EXIT
for _ in $(seq 50); do (exec 3<>"/dev/tcp/127.0.0.1/$port") 2>/dev/null && break; sleep 0.2; done
http_proxy=http://127.0.0.1:$port MONO_IOMAP=all FONTCONFIG_FILE="$PWD/stubs/fonts.conf" \
  mono src/bin/Debug/net48/CALDATO.exe "$@"
