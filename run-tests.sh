#!/usr/bin/env bash
# Builds every part and runs all tests under Mono with Xvfb, with the stand-ins (stubs/) the tests need
# started first and stopped after. Usage: bash run-tests.sh
set -euo pipefail
cd "$(dirname "$0")"
# Windows paths such as C:\GALNOTIA\Data\X.dat stay as written: under Mono (no MONO_IOMAP) each is a file of
# that literal name in the current folder, so every program started from one data folder finds the others' files.
export LANG=en_US.UTF-8
unset MONO_IOMAP
dotnet build All.slnx -v q -nologo
pids=()
cleanup() { for p in "${pids[@]}"; do kill "$p" 2>/dev/null || true; done; wait 2>/dev/null || true; }
trap cleanup EXIT
# stand-ins started here (each stops on SIGTERM)
# SQL Server stand-in (stubs/SqlServer) on a temp data dir; the login password is the machine setting's
conf=${RXPPM_CONF:-/etc/mivitia/rxppm.conf}
if [ ! -f "$conf" ]; then
  mkdir -p "$(dirname "$conf")"
  printf 'DB_PASSWORD=%s\nPOOL_LOCATION=%s\\SQLEXPRESS\n' "$(od -An -N12 -tx1 /dev/urandom | tr -d ' \n')" "$(hostname)" > "$conf"
fi
pw=$(sed -n 's/^DB_PASSWORD=//p' "$conf")
sqldata=$(mktemp -d)
dotnet stubs/SqlServer/bin/SqlServer.dll --data "$sqldata" --login "sa:$pw" --login "cxp:$pw" & pids+=($!)
for _ in $(seq 60); do (echo > /dev/tcp/127.0.0.1/49433) 2>/dev/null && break; sleep 0.5; done
# SMTP stand-in (stubs/Smtp; machine setting: stubs/Smtp/setup.sh): each mail lands as a file in MIVITIA_MAIL_DIR
export MIVITIA_MAIL_DIR="$(mktemp -d)"
OPENSSL_CONF=stubs/Smtp/openssl.cnf dotnet stubs/Smtp/bin/Smtp.dll --mail "$MIVITIA_MAIL_DIR" & pids+=($!)
# CUPS with cups-pdf as the default printer (the chart print test looks for its PDF in ~/PDF)
if command -v cupsd >/dev/null && ! lpstat -r 2>/dev/null | grep -q "is running"; then
  cupsd -f & pids+=($!)
  for i in $(seq 20); do lpstat -r 2>/dev/null | grep -q "is running" && break; sleep 0.5; done
fi
command -v cupsd >/dev/null && lpadmin -p PDF -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd -E 2>/dev/null && lpadmin -d PDF || echo "no PDF printer: the chart print test fails"
# PPCSignedByCA2 with its private key in Mono's LocalMachine\My, as 003 installs it (Mono's X509Store.Add
# keeps no key; its certmgr does): the POS's payment channel (PaymentTests) takes its client certificate there
certmgr -add -c -m -p CERT-PASSWORD-PLACEHOLDER My out/PPCSignedByCA2.pfx >/dev/null
xvfb-run -a dotnet test All.slnx --no-build -m:1
