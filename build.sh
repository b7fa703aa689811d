#!/usr/bin/env bash
# Builds the page into site/bin and brings the page's third-party script and CSS from npm.
set -euo pipefail
root=$(cd "$(dirname "$0")" && pwd)
dotnet build "$root/src/App.vbproj" -c Release -o "$root/site/bin" -nologo -v q -clp:ErrorsOnly
cd "$root/build"
npm install --no-audit --no-fund --silent
mkdir -p "$root/site/js" "$root/site/jqueryui/css/cupertino"
cp node_modules/jquery/dist/jquery.min.js "$root/site/js/jquery.min.js"
cp node_modules/jquery-ui/dist/jquery-ui.min.js "$root/site/js/jquery-ui.min.js"
cp node_modules/jquery-datetimepicker/build/jquery.datetimepicker.full.min.js "$root/site/js/jquery.datetimepicker.full.min.js"
cp node_modules/jquery-datetimepicker/build/jquery.datetimepicker.min.css "$root/site/CSS/jquery.datetimepicker.css"
cp -r node_modules/jquery-ui-themes/themes/cupertino/images "$root/site/jqueryui/css/cupertino/"
cp node_modules/jquery-ui-themes/themes/cupertino/jquery-ui.min.css "$root/site/jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
