#!/usr/bin/env bash
# ./test.sh : build the solution, start the services, run every test under Mono and Xvfb, stop.
set -eu
cd "$(dirname "$0")"
export MONO_IOMAP=all
dotnet build Enterprise.sln -nologo -v q
./services.sh start
trap './services.sh stop' EXIT
# A document a program opens goes to the stand-in opener stubs/xdg-open (.services/opened.log).
export PATH="$PWD/stubs/xdg-open:$PATH" LD_PRELOAD="$PWD/stubs/xdg-open/bin/shellopen.so"
# One test project at a time (they share the services' data). A test still running after 5 minutes
# ends its project's run (vstest's blame: the test host is killed and the test named); the whole run
# is ended after an hour.
timeout -k 60 3600 xvfb-run -a -s "-screen 0 1366x768x24" dotnet test Enterprise.sln --no-build -nologo -m:1 \
  --blame-hang --blame-hang-timeout 5min --blame-hang-dump-type none
