#!/usr/bin/env bash
# Builds and starts Vehicle Maintenance. On the first start it creates the database where the
# program opens it, the part that the installer plays on Windows.
set -e
cd "$(dirname "$0")"
data="${XDG_CONFIG_HOME:-$HOME/.config}/RenreRel/Vehicle Maintenance"
if [ ! -f "$data/VehicleMaintenance.accdb" ]; then
    mkdir -p "$data"
    sqlite3 "$data/VehicleMaintenance.accdb" < src/VehicleMaintenance.sql
fi
dotnet build src --nologo -v quiet
exec mono src/bin/Debug/net48/VehicleMaintenance.exe
