#!/usr/bin/env bash
# Builds ReturnForm52, starts the stand-in of the department's web service on this machine, points
# the built program at it and starts the program under Mono: bash start.sh [D|C|F]
set -euo pipefail
cd "$(dirname "$0")"
port=${RF52_PORT:-8052}
dotnet build -nologo -v q src/ReturnForm52.vbproj >/dev/null
bash stubs/EReturnService/start.sh "$port" "${RF52_STORE:-$HOME/.local/share/ReturnForm52-service}"
config=src/bin/Debug/net48/ReturnForm52.exe.config
sed -i "s#<value>http[^<]*UploadXMLFile_Form52.asmx</value>#<value>http://127.0.0.1:$port/ereturnwebservice/UploadXMLFile_Form52.asmx</value>#" "$config"
export MONO_IOMAP=all http_proxy=http://127.0.0.1:$port no_proxy=localhost,127.0.0.1
exec mono src/bin/Debug/net48/ReturnForm52.exe "${1:-D}"
