#!/bin/bash
# Builds the program with its stand-ins and starts it from its output folder.
set -e
cd "$(dirname "$0")"
dotnet build src
mkdir -p "/My Documents"
cd src/bin/Debug/net48
MONO_IOMAP=all mono Webcams.exe
