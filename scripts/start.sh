#!/usr/bin/env bash
# Builds and starts Inventory Manager under Mono, with its stand-ins (see README.md).
. "$(dirname "$0")/common.sh"
install_packages
build
printer
database "$APP"
standins "$APP"
cd "$APP"
if [ -n "${DISPLAY:-}" ]; then mono InventoryManager.exe; else on_xvfb mono InventoryManager.exe; fi
