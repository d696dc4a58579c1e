#!/bin/bash
# Builds the program with its stand-ins, starts the stand-in web server as its HTTP proxy and
# starts the program from its output folder.
set -e
cd "$(dirname "$0")"
dotnet build src
mkdir -p "/My Documents"
mono stubs/Server/bin/Debug/net48/Server.exe 8080 &
trap "kill $!" EXIT
cd src/bin/Debug/net48
http_proxy=http://127.0.0.1:8080 MONO_IOMAP=all MONO_WINFORMS_XIM_STYLE=disabled mono Webcams.exe
