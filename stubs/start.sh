#!/usr/bin/env bash
# Starts what MelneRen needs from stubs/: the SQL Server stand-in (stubs/SqlServer, over PostgreSQL,
# with a fresh database) and Debian's aiosmtpd as the SMTP stand-in on 127.0.0.1:2525, which prints
# each mail it takes to $SMTP_LOG.
set -e
here=$(cd "$(dirname "$0")" && pwd)
bash "$here/SqlServer/start.sh"
export SMTP_LOG=${SMTP_LOG:-/tmp/melneren-smtp.log}
pkill -f "aiosmtpd -n -l 127.0.0.1:2525" || true
nohup /usr/bin/python3 -u -m aiosmtpd -n -l 127.0.0.1:2525 > "$SMTP_LOG" 2>&1 &
for _ in $(seq 50); do
    (exec 3<>/dev/tcp/127.0.0.1/2525) 2>/dev/null && exit 0
    sleep 0.2
done
echo "the SMTP stand-in did not start" >&2
exit 1
