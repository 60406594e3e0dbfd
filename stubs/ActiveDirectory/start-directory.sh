#!/bin/bash
# STAND-IN for Active Directory: starts Debian's slapd on ldap://127.0.0.1/ (port 389, so as
# root) with ad.schema and directory.ldif (domain xia.test); anonymous reads are allowed.
# In the account selector, type 127.0.0.1 as the location (a DNS name with a dot), then search.
# Usage: stubs/ActiveDirectory/start-directory.sh [RUN_DIR] | start-directory.sh stop [RUN_DIR]
set -e
HERE=$(cd "$(dirname "$0")" && pwd)
if [ "${1:-}" = stop ]; then RUN=${2:-/tmp/xia-directory}; [ -f "$RUN/slapd.pid" ] && kill "$(cat "$RUN/slapd.pid")" || true; exit 0; fi
RUN=${1:-/tmp/xia-directory}
[ -f "$RUN/slapd.pid" ] && kill "$(cat "$RUN/slapd.pid")" 2>/dev/null && sleep 1 || true
rm -rf "$RUN" && mkdir -p "$RUN/data"
cat > "$RUN/slapd.conf" <<CONF
include /etc/ldap/schema/core.schema
include /etc/ldap/schema/cosine.schema
include /etc/ldap/schema/inetorgperson.schema
include $HERE/ad.schema
pidfile $RUN/slapd.pid
modulepath /usr/lib/ldap
moduleload back_mdb
defaultsearchbase "dc=xia,dc=test"
database mdb
suffix "dc=xia,dc=test"
rootdn "cn=admin,dc=xia,dc=test"
directory $RUN/data
index objectClass eq
CONF
slapadd -q -f "$RUN/slapd.conf" -l "$HERE/directory.ldif"
slapd -f "$RUN/slapd.conf" -h "ldap://127.0.0.1:389/"
for i in $(seq 50); do ldapsearch -x -H ldap://127.0.0.1 -b "" -s base >/dev/null 2>&1 && break; sleep 0.2; done
echo "Directory stand-in: ldap://127.0.0.1/ (domain xia.test)"
