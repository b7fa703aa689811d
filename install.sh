#!/usr/bin/env bash
# Installs the Debian packages the site needs: Mono with ASP.NET, its FastCGI server, nginx,
# PostgreSQL and Python (for the build step that makes the page's resource).
set -euo pipefail
apt-get update -qq
DEBIAN_FRONTEND=noninteractive apt-get install -y -qq mono-fastcgi-server4 libmono-system-web-extensions4.0-cil \
    nginx-light postgresql python3 >/dev/null
