#!/bin/bash
# Starts the web stand-in (stubs/WebService: connection lookup, bisplservice.asmx, the updater's
# Service1.asmx, SMS gateway) in the background and writes out/POS_VelraTec.csz beside the exes:
# the stand-in's Host:Port setting, base64 three times as the file format has it.
# Idempotent: when the stand-in already answers, only the .csz is written again.
# Settings: out/WebService.exe.config; Name=Value arguments override them (e.g. Port=8091
# AuthKey=other UpdateFolder=/some/dir) and are passed on to the stand-in.
# It logs to out/WebService.log and keeps its process id in out/WebService.pid.
set -e
root="$(cd "$(dirname "$0")/../.." && pwd)"
out="$root/out"
[ -f "$out/WebService.exe" ] || dotnet build -v q -nologo "$root/stubs/WebService/WebService.vbproj" >/dev/null
setting() {
    local v
    for a in "${args[@]}"; do [ "${a%%=*}" = "$1" ] && v="${a#*=}"; done
    [ -n "$v" ] || v=$(sed -n "s/.*key=\"$1\" value=\"\([^\"]*\)\".*/\1/p" "$out/WebService.exe.config")
    printf '%s' "$v"
}
args=("$@")
host=$(setting Host); port=$(setting Port)
printf '%s' "$host:$port" | base64 -w0 | base64 -w0 | base64 -w0 > "$out/POS_VelraTec.csz"
folder=$(setting UpdateFolder)
case "$folder" in /*) mkdir -p "$folder" ;; *) mkdir -p "$out/$folder" ;; esac

answers() { curl -s -o /dev/null --max-time 2 "http://$host:$port/GetInfo/ObviDor25.aspx"; }
if answers; then
    echo "web stand-in already answers on $host:$port"
    exit 0
fi
cd "$out"
nohup mono "$out/WebService.exe" "$@" >> "$out/WebService.log" 2>&1 &
echo $! > "$out/WebService.pid"
for i in $(seq 1 60); do
    if answers; then
        echo "web stand-in started on $host:$port (pid $(cat "$out/WebService.pid"))"
        exit 0
    fi
    sleep 0.5
done
echo "web stand-in did not answer on $host:$port; see $out/WebService.log" >&2
exit 1
