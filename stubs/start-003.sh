#!/usr/bin/env bash
# Starts 003_YubinUpdate against the stand-ins in this folder: builds them and the program, serves
# run/003/site with VendorServer on 127.0.0.1:${PORT:-18089} (DateFile_Yubin.txt holding
# ${SERVER_DATE:-2026/12/01}, and the SS_YubinDic stand-in), runs YubinUpdate.exe in run/003 with
# http_proxy pointing at that server, and stops the server when the program ends.
set -euo pipefail
root=$(cd "$(dirname "$0")/.." && pwd)
port=${PORT:-18089}
for project in stubs/VendorServer stubs/SS_YubinDic 003_YubinUpdate/src; do
  dotnet build -nologo -v q "$root/$project"
done
work=$root/run/003
site=$work/site/software/download/SS
mkdir -p "$site"
echo "${SERVER_DATE:-2026/12/01}" > "$site/DateFile_Yubin.txt"
cp "$root/stubs/SS_YubinDic/bin/Debug/net48/SS_YubinDic.exe" "$site/"
# The program saves the installer as one file named after Save_Path (C:\a\b\SS_YubinDic.exe) in
# its working folder, while Mono's Process.Start reads that path as /a/b/SS_YubinDic.exe.
save=$(grep -o 'Save_Path As String = "[^"]*"' "$root/003_YubinUpdate/src/Yubin_Update.vb" | cut -d'"' -f2)
link=$(printf '%s' "${save#C:}" | tr '\\' /)
mkdir -p "$(dirname "$link")"
ln -sfn "$work/$save" "$link"
mono "$root/stubs/VendorServer/bin/Debug/net48/VendorServer.exe" "$work/site" "$port" &
server=$!
trap 'kill $server' EXIT
until (: > "/dev/tcp/127.0.0.1/$port") 2>/dev/null; do sleep 0.2; done
cd "$work"
http_proxy=http://127.0.0.1:$port mono "$root/003_YubinUpdate/src/bin/Debug/net48/YubinUpdate.exe"
