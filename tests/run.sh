#!/usr/bin/env bash
# Builds everything and runs the tests under Mono and Xvfb against MariaDB (started when it is
# not running, schema loaded). Prints "N passed, N failed"; exits non-zero on any failure.
# Usage, from anywhere: bash tests/run.sh
set -uo pipefail
cd "$(dirname "$0")/.."
dotnet build frmMT2_SYOHN_SELECT.slnx -nologo -v q || exit 1
mysqladmin -uroot status >/dev/null 2>&1 || service mariadb start >/dev/null || exit 1
mysql -uroot < src/DB/schema.sql || exit 1

cd tests/bin/Debug/net48
rm -f TestResult.xml
# In process, so that Application.StartupPath is this folder, where INI\ lies.
MONO_IOMAP=all xvfb-run -a mono nunit3-console.exe tests.dll --inprocess
rc=$?
[ -f TestResult.xml ] || exit 1
run=$(grep -m1 -o '<test-run [^>]*>' TestResult.xml)
passed=$(sed 's/.* passed="\([0-9]*\)".*/\1/' <<<"$run")
failed=$(sed 's/.* failed="\([0-9]*\)".*/\1/' <<<"$run")
echo "$passed passed, $failed failed"
[ "$rc" = 0 ] && [ "$failed" = 0 ] && [ "$passed" != 0 ]
