#!/usr/bin/env bash
# Installs what HazComWriter needs on a new Debian machine and is not there yet: Mono, Xvfb,
# CUPS with the cups-pdf printer, the Liberation fonts and poppler-utils (the print test reads
# the PDF). The .NET SDK builds the program; the machine brings it.
set -e
packages=(mono-complete xvfb xauth cups printer-driver-cups-pdf fonts-liberation poppler-utils)
missing=()
for package in "${packages[@]}"; do
  dpkg -s "$package" >/dev/null 2>&1 || missing+=("$package")
done
if [ ${#missing[@]} -gt 0 ]; then
  apt-get update
  DEBIAN_FRONTEND=noninteractive apt-get install -y "${missing[@]}"
fi
