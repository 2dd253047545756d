#!/usr/bin/env bash
# Installs what a fresh machine (one with the dotnet SDK only) lacks to build, run and test
# PlayLot: Mono to run it, an X display, MariaDB, and CUPS with a PDF printer. NuGet packages come
# with the first build.
set -euo pipefail
export DEBIAN_FRONTEND=noninteractive
apt-get update
apt-get install -y --no-install-recommends mono-devel libgdiplus fonts-dejavu-core xvfb xauth \
  curl mariadb-server mariadb-client cups cups-client cups-bsd printer-driver-cups-pdf poppler-utils
