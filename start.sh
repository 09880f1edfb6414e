#!/usr/bin/env bash
# Starts the program on Baidu's speech stand-in: builds both into run/, starts the stand-in on 127.0.0.1:$PORT
# (8765 unless set), points run/BaiduAiPlat.xml at it, and opens the window. Headless: xvfb-run -a ./start.sh
set -euo pipefail
cd "$(dirname "$0")"
port="${PORT:-8765}"
dotnet build src/Asr.vbproj -c Release -o run
dotnet build stubs/BaiduSpeechServer/BaiduSpeechServer.vbproj -c Release -o run/stand-in
mono run/stand-in/BaiduSpeechServer.exe "$port" stand-in-key stand-in-secret &
trap "kill $!" EXIT
url="http://127.0.0.1:$port"
cat > run/BaiduAiPlat.xml <<XML
<?xml version="1.0" encoding="utf-8"?>
<BaiduAiPlat>
  <app_id>stand-in</app_id>
  <app_key>stand-in-key</app_key>
  <secret_key>stand-in-secret</secret_key>
  <token_url>$url/oauth/2.0/token</token_url>
  <asr_url>$url/server_api</asr_url>
  <tts_url>$url/text2audio</tts_url>
</BaiduAiPlat>
XML
MONO_IOMAP=all mono run/Asr.exe
