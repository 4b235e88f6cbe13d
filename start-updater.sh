#!/bin/bash
# Starts the updater with everything it needs: PostgreSQL and the SQL Server stand-in (creating the
# database from 002_POSVelraTec/Database when it is new), the web stand-in (which also writes
# out/POS_VelraTec.csz), then the updater POS_VelraTec_AutoDownload.exe under Mono (in a virtual display when there is none).
set -e
cd "$(dirname "$0")"
for p in 001_NewTexBoxControl/src/NewTexBoxControl.vbproj 002_POSVelraTec/src/POSVelraTec.vbproj 003_POSVelraTecAutoDownload/src/POSVelraTecAutoDownload.vbproj stubs/SqlServer/SqlServer.vbproj stubs/WebService/WebService.vbproj; do
  dotnet build "$p" -nologo -v q >/dev/null || { echo "build failed: $p" >&2; exit 1; }
done
bash stubs/SqlServer/start.sh
bash stubs/WebService/start.sh "$@"   # e.g. UpdateFolder=/path/of/files AuthKey=...
export MONO_IOMAP=all
cd out
if [ -n "$DISPLAY" ]; then
  exec mono POS_VelraTec_AutoDownload.exe
else
  exec xvfb-run -a -s "-screen 0 1280x1024x24" bash -c "openbox >/dev/null 2>&1 & mono POS_VelraTec_AutoDownload.exe
    # the display stays while the POS the updater started runs
    while pgrep -f 'mono.*[P]OS_VelraTec[.]exe' >/dev/null; do sleep 1; done"
fi
