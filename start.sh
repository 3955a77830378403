#!/usr/bin/env bash
# Builds and starts Currency Converter with the rates stand-in (stubs/RatesServer) answering its
# online look-ups through http_proxy, under Xvfb when there is no display.
set -eu
cd "$(dirname "$0")"
dotnet build src -v q -nologo
dotnet build stubs/RatesServer -v q -nologo
port=${RATES_PORT:-18099}
mono stubs/RatesServer/bin/Debug/net48/RatesServer.exe "$port" &
trap "kill $!" EXIT
export http_proxy="http://127.0.0.1:$port"
if [ -n "${DISPLAY:-}" ]; then
  mono src/bin/Debug/net48/CurrencyConverter.exe
else
  xvfb-run -a mono src/bin/Debug/net48/CurrencyConverter.exe
fi
