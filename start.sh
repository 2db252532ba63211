#!/usr/bin/env bash
# Runs the example host: ./start.sh COMMAND ... (see README.md).
cd "$(dirname "$0")"
export MONO_IOMAP=all
if [ -f bin/StubServer.exe ]; then
  mono bin/StubServer.exe 8089 >/dev/null 2>&1 & server=$!
  trap 'kill $server 2>/dev/null' EXIT
  export http_proxy=http://127.0.0.1:8089/
  sleep 1
fi
mono bin/Host.exe "$@"
