#!/usr/bin/env bash
# Installs the Debian packages the site needs: Mono with ASP.NET, its FastCGI server, nginx,
# PostgreSQL, Node.js's npm (for the page's third-party script) and Chromium (for looking at it).
set -euo pipefail
apt-get update -qq
DEBIAN_FRONTEND=noninteractive apt-get install -y -qq mono-fastcgi-server4 libmono-system-web-extensions4.0-cil \
    nginx-light postgresql python3 chromium >/dev/null
