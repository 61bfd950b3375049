#!/bin/sh
# Stand-in for the LDAP / Active Directory server: a throwaway Debian slapd on 127.0.0.1.
# Usage: slapd.sh start|stop   (port: $CALNENIX_LDAP_PORT, default 3389)
# Directory: suffix dc=example,dc=org, entry ou=people, manager cn=admin,dc=example,dc=org / secret.
# Tests add their own user entries under ou=people.
set -e
PORT="${CALNENIX_LDAP_PORT:-3389}"
DIR="/tmp/calnenix-slapd-$PORT"
case "$1" in
start)
    [ -f "$DIR/slapd.pid" ] && kill "$(cat "$DIR/slapd.pid")" 2>/dev/null && sleep 1
    rm -rf "$DIR"; mkdir -p "$DIR/db"
    cat > "$DIR/slapd.conf" <<CONF
include /etc/ldap/schema/core.schema
include /etc/ldap/schema/cosine.schema
include /etc/ldap/schema/nis.schema
include /etc/ldap/schema/inetorgperson.schema
pidfile $DIR/slapd.pid
modulepath /usr/lib/ldap
moduleload back_mdb
database mdb
maxsize 10485760
suffix "dc=example,dc=org"
rootdn "cn=admin,dc=example,dc=org"
rootpw secret
directory $DIR/db
CONF
    /usr/sbin/slapd -f "$DIR/slapd.conf" -h "ldap://127.0.0.1:$PORT/"
    i=0
    until ldapwhoami -x -H "ldap://127.0.0.1:$PORT/" -D "cn=admin,dc=example,dc=org" -w secret >/dev/null 2>&1; do
        i=$((i+1)); [ $i -gt 50 ] && { echo "slapd did not start" >&2; exit 1; }; sleep 0.2
    done
    ldapadd -x -H "ldap://127.0.0.1:$PORT/" -D "cn=admin,dc=example,dc=org" -w secret >/dev/null <<LDIF
dn: dc=example,dc=org
objectClass: dcObject
objectClass: organization
dc: example
o: example

dn: ou=people,dc=example,dc=org
objectClass: organizationalUnit
ou: people
LDIF
    echo "slapd listening on 127.0.0.1:$PORT"
    ;;
stop)
    [ -f "$DIR/slapd.pid" ] && kill "$(cat "$DIR/slapd.pid")" 2>/dev/null || true
    rm -rf "$DIR"
    ;;
*) echo "usage: $0 start|stop" >&2; exit 2 ;;
esac
