#!/bin/bash
# Builds and runs all tests under Xvfb. A window manager runs there too: without one, Mono does not
# activate a form, and msgboxX fills in its text on activation.
cd "$(dirname "$0")"
export MONO_IOMAP=all
xvfb-run -a sh -c 'openbox & timeout 1800 dotnet test tests "$@"; r=$?; kill $!; exit $r' sh "$@"
