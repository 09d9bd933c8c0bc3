#!/usr/bin/env bash
# Installs what the Insurance desk needs on a fresh Debian machine: Mono's ASP.NET, nginx,
# PostgreSQL and Chromium from apt, the NuGet packages, and the client libraries from npm, which
# it copies to where the master page asks for them.
set -euo pipefail
cd "$(dirname "$0")"
apt-get update -q
DEBIAN_FRONTEND=noninteractive apt-get install -y -q mono-devel mono-fastcgi-server4 nginx-light postgresql curl chromium chromium-driver
dotnet restore src/App.vbproj
npm ci --no-audit --no-fund
mkdir -p src/js src/Css src/Scripts
cp node_modules/jquery/jquery.js src/js/jquery-1.9.1.js
cp node_modules/jquery-migrate/dist/jquery-migrate.js src/js/jquery-migrate-1.4.1.js
cp node_modules/jquery-ui-dist/jquery-ui.min.js src/js/
cp node_modules/jquery-ui-dist/jquery-ui.css src/Css/
cp -r node_modules/jquery-ui-dist/images src/Css/
cp node_modules/moment/moment.js src/js/
cp node_modules/sweetalert/lib/sweet-alert.min.js node_modules/jquery-blockui/jquery.blockUI.js src/Scripts/
cp node_modules/sweetalert/lib/sweet-alert.css src/Css/
