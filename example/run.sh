#!/usr/bin/env bash
# Starts the example caller of the 商品選択 dialog (example/Program.vb): builds it, starts MariaDB
# when it is not running, loads the schema and the sample rows, and runs the example, under
# xvfb-run when there is no display. What is picked is printed to standard output.
# Usage: bash example/run.sh [--multi] [--initial] [--commdb]
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build example/example.vbproj -nologo -v q >&2
mysqladmin -uroot status >/dev/null 2>&1 || service mariadb start >&2
mysql -uroot < src/DB/schema.sql
mysql -uroot MATE < example/sample.sql

# The fonts the form was laid out for, yen prices, and the form's "\INI\..." paths.
export FONTCONFIG_FILE="$PWD/example/fonts.conf" LANG=ja_JP.UTF-8 MONO_IOMAP=all
exe=example/bin/Debug/net48/example.exe
if [ -n "${DISPLAY:-}" ]; then exec mono "$exe" "$@"; else exec xvfb-run -a mono "$exe" "$@"; fi
