# Sourced by start.sh and test.sh: puts the stand-ins within reach (iexplore.exe on PATH, the
# native ole32 stand-in on LD_LIBRARY_PATH) and starts, when they are not already running, Xvfb
# (only when there is no DISPLAY) and the SQL Server stand-in on localhost:1433 with the database
# file .data/WHMISTraining.db, made from the program's schema script on first start.
root=$(cd "$(dirname "${BASH_SOURCE[0]}")/.." && pwd)
export PATH="$root/stubs/iexplore:$PATH"
export LD_LIBRARY_PATH="$root/stubs/Com/bin/Debug/net48${LD_LIBRARY_PATH:+:$LD_LIBRARY_PATH}"
export MONO_IOMAP=all
mkdir -p "$root/.data"
if [ -z "${DISPLAY:-}" ]; then
  # A socket left by an Xvfb that is gone does not answer: reuse only a server that still runs,
  # else let a new Xvfb take the first free display and say which (-displayfd).
  read -r xpid xdisplay 2>/dev/null < "$root/.data/xvfb" || true # none noted yet
  if [ -z "${xpid:-}" ] || ! kill -0 "$xpid" 2>/dev/null; then
    : > "$root/.data/xvfb.display"
    nohup Xvfb -displayfd 1 -screen 0 1280x1024x24 > "$root/.data/xvfb.display" 2> "$root/.data/xvfb.log" &
    xpid=$!
    for _ in $(seq 300); do [ -s "$root/.data/xvfb.display" ] && break; sleep 0.1; done
    xdisplay=$(head -n 1 "$root/.data/xvfb.display")
    echo "$xpid $xdisplay" > "$root/.data/xvfb"
  fi
  export DISPLAY=":$xdisplay"
fi
if ! (exec 3<>/dev/tcp/127.0.0.1/1433) 2>/dev/null; then
  nohup dotnet "$root/stubs/SqlServer/bin/Debug/net10.0/SqlServerStandIn.dll" "$root/.data/WHMISTraining.db" \
    "$root/001_MSDSManagement/src/WHMISTraining.sql" > "$root/.data/sqlserver.log" 2>&1 &
  for _ in $(seq 100); do (exec 3<>/dev/tcp/127.0.0.1/1433) 2>/dev/null && break; sleep 0.1; done
fi
