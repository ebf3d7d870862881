#!/usr/bin/env bash
# Starts the SQL Server stand-in (when it is not running) on a database that stays between runs,
# then the program under Mono (under Xvfb where there is no display).
cd "$(dirname "$0")"
export MONO_IOMAP=all
dotnet build src/SyvaNex.vbproj -v q || exit 1
if ! (exec 3<>/dev/tcp/127.0.0.1/14330) 2>/dev/null; then
  dotnet build stubs/SqlServer/SqlServer.vbproj -v q || exit 1
  mkdir -p data
  dotnet stubs/SqlServer/bin/Debug/net10.0/SqlServer.dll 14330 data/syvanex.db db syvanex syvanex > data/sqlserver.log 2>&1 &
  for i in $(seq 1 60); do grep -q listening data/sqlserver.log && break; sleep 1; done
fi
if [ -n "$DISPLAY" ]; then
  mono src/bin/Debug/net48/SyvaNex.exe
else
  xvfb-run -a -s "-screen 0 1280x1024x24" mono src/bin/Debug/net48/SyvaNex.exe
fi
