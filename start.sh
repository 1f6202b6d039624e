#!/bin/sh
# Builds TextTrans and starts it against the stand-in platform (stubs/Platform) on 127.0.0.1, with
# a demo app_id and app_key stored in a copy of the program's config; no tracked file is changed.
# Pass TextTrans to open the TextTrans form. The stand-in stops when the program closes.
set -e
cd "$(dirname "$0")"
port=${PORT:-18080}
dotnet build src/TextTrans.vbproj -nologo -v q
dotnet build stubs/Platform/Platform.vbproj -nologo -v q
run=$(mktemp -d)
cp -r src/bin/Debug/net48/. "$run"
cat > "$run/TextTrans.exe.config" <<EOF
<configuration>
  <appSettings>
    <add key="AiPlat.Url" value="http://127.0.0.1:$port/fcgi-bin/" />
    <add key="Tts.app_id" value="1000001" />
    <add key="Tts.app_key" value="demo_key" />
  </appSettings>
</configuration>
EOF
mono stubs/Platform/bin/Debug/net48/Platform.exe "http://127.0.0.1:$port/fcgi-bin/" 1000001 demo_key &
platform=$!
trap 'kill $platform; rm -rf "$run"' EXIT
mono "$run/TextTrans.exe" "$@"
