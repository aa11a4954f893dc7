#!/usr/bin/env bash
# Builds MelneRen and runs every test: installs what is missing (Debian's packages), starts Xvfb and
# the stand-ins of stubs/, then `dotnet test` runs the xunit project under Mono.
set -e
cd "$(dirname "$0")/.."
if ! command -v mono >/dev/null || ! command -v Xvfb >/dev/null || ! command -v pg_ctlcluster >/dev/null \
        || ! /usr/bin/python3 -c "import aiosmtpd" 2>/dev/null; then
    apt-get update -qq
    DEBIAN_FRONTEND=noninteractive apt-get install -y -qq mono-complete xvfb postgresql python3-aiosmtpd >/dev/null
fi
export SMTP_LOG=/tmp/melneren-smtp.log MONO_IOMAP=all
bash stubs/start.sh
if [ -z "${DISPLAY:-}" ]; then
    Xvfb :97 -screen 0 1280x1024x24 >/dev/null 2>&1 &
    export DISPLAY=:97
    sleep 1
fi
set +e
dotnet test tests/MelneRen.Tests 2>&1 | tee /tmp/melneren-test.log
status=${PIPESTATUS[0]}
passed=$(grep -oP 'Passed:\s+\K\d+' /tmp/melneren-test.log | tail -1)
failed=$(grep -oP 'Failed:\s+\K\d+' /tmp/melneren-test.log | tail -1)
echo "${passed:-0} passed, ${failed:-0} failed"
exit $status
