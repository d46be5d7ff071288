#!/usr/bin/env bash
# Builds, starts the site on 127.0.0.1:$TEST_PORT (default 8090) with a fresh data folder, runs the
# tests against it, stops it and exits with the tests' status. Last line: "N passed, N failed".
cd "$(dirname "$0")"
# Its own folder beside out/site and out/data of ./start.sh, so that both can run at once.
export TORDEVIK_OUT=$PWD/out/test
export TORDEVIK_SITE_DIR=$TORDEVIK_OUT/site
export TORDEVIK_SA_PASSWORD=${TORDEVIK_SA_PASSWORD:-Sa-Pass-1}
export PORT=${TEST_PORT:-8090}
export TORDEVIK_URL=http://127.0.0.1:$PORT/
rm -rf "$TORDEVIK_OUT/data" "$TORDEVIK_OUT/site" "$TORDEVIK_OUT/mail" "$TORDEVIK_OUT/dotnet-test.log"
trap './start.sh stop' EXIT

if ./start.sh; then
    dotnet test --no-build 002_TordevikWeb/tests 2>&1 | tee "$TORDEVIK_OUT/dotnet-test.log"
    status=${PIPESTATUS[0]}
else
    status=1
fi
summary=$(grep -oE 'Failed: +[0-9]+, Passed: +[0-9]+' "$TORDEVIK_OUT/dotnet-test.log" 2>/dev/null | tail -n 1)
failed=$(echo "$summary" | grep -oE 'Failed: +[0-9]+' | grep -oE '[0-9]+')
passed=$(echo "$summary" | grep -oE 'Passed: +[0-9]+' | grep -oE '[0-9]+')
echo "${passed:-0} passed, ${failed:-0} failed"
exit $status
