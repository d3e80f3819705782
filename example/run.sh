#!/usr/bin/env bash
# Builds everything, starts the gateway replacement, runs the example on each service with the
# account "demo" of stubs/accounts.txt (and once with a wrong password), then stops it.
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build SMSDLL.slnx -v q -nologo
exec 3< <(exec mono stubs/bin/GatewayStub.exe 18790)
gateway=$!
trap 'kill $gateway' EXIT
read -r started <&3
for service in 0 1 2 3 4; do
  echo "== service $service"
  mono example/bin/Debug/net48/SMSDLL.Example.exe $service demo demo123 5000100 5000100 "Hello from service $service"
done
echo "== service 0, wrong password"
mono example/bin/Debug/net48/SMSDLL.Example.exe 0 demo wrong 5000100 09121234567 "Hello"
