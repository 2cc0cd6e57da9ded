#!/usr/bin/env bash
# Starts the database stand-in and the stand-ins on loopback (stubs/), then the POS (./run.sh) or
# the revision program (./run.sh revision). Without a display: xvfb-run -a ./run.sh
# Scans for the barcode stand-in: echo 4600000000015 >> .data/barcode.in
set -e
cd "$(dirname "$0")"
export LANG=ru_RU.UTF-8 MONO_IOMAP=all
stubs/SqlServer/start-db.sh
d=$PWD/.data/stand-ins
export REPORT_PRINTER_DIR=$d/reports
mkdir -p "$d" && touch .data/barcode.in
cd build
up() { (exec 3<>"/dev/tcp/127.0.0.1/$1") 2>/dev/null; }
start() { setsid sh -c "$2" >"$d/$1.log" 2>&1 < /dev/null & }
up 9310 || start devices "exec mono DeviceServer.exe 9310 '$d/devices'"
up 9311 || start barcode "tail -n0 -f '$PWD/../.data/barcode.in' | mono BarcodeServer.exe 9311"
up 9320 || start address "exec mono AddressService.exe 9320"
up 9330 || start content "exec mono soldaro.contentserver.exe 9330 '$d/content'"
up 9340 || start autopiter "exec mono Autopiter.exe 9340"
up 9350 || start webprice "exec mono WebPrice.exe 9350 '$d/reloadprices.log'"
up 9360 || start payroll "exec mono PayrollServer.exe 9360 'Server=127.0.0.1;Port=${SOLDARO_DB_PORT:-3307};Database=de;User ID=admin;Password=admin'"
sleep 1
exec mono "soldaro.${1:-pos}.exe"
