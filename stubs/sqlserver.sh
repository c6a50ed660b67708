#!/bin/sh
# Stand-in for SQL Server (TDS over SQLite) for this project's runs and tests, with a local Kerberos KDC standing
# in for Windows sign-in ("Integrated Security=true").
#   sh stubs/sqlserver.sh up [port] [datadir]   build if needed, start KDC + ticket + server, wait for the port
#   sh stubs/sqlserver.sh down                  stop the server and the KDC by process id
# Defaults: port 1433, datadir /tmp/officeauto-sql. Run as root (writes /etc/krb5.conf, installs krb5 if missing).
set -eu
HERE=$(cd "$(dirname "$0")" && pwd)
PROJ=$HERE/SqlServer
RUN=${OFFICEAUTO_SQL_RUN:-/tmp/officeauto-sql-run}
K=$RUN/krb5
REALM=OFFICE.TEST
export KRB5_KDC_PROFILE=$K/kdc.conf

kdc_up() {   # $1 = port
  command -v krb5kdc >/dev/null && command -v kadmin.local >/dev/null && command -v kinit >/dev/null ||
    DEBIAN_FRONTEND=noninteractive apt-get install -y --no-install-recommends krb5-kdc krb5-admin-server krb5-user >/dev/null
  mkdir -p $K
  [ -f /etc/krb5.conf ] && [ ! -f $K/krb5.conf.bak ] && cp /etc/krb5.conf $K/krb5.conf.bak
  cat > /etc/krb5.conf <<EOF
[libdefaults]
    default_realm = $REALM
    dns_lookup_kdc = false
    dns_lookup_realm = false
    dns_canonicalize_hostname = false
    rdns = false
[realms]
    $REALM = {
        kdc = 127.0.0.1
    }
[domain_realm]
    localhost = $REALM
EOF
  cat > $KRB5_KDC_PROFILE <<EOF
[kdcdefaults]
    kdc_listen = 127.0.0.1:88
    kdc_tcp_listen = 127.0.0.1:88
[realms]
    $REALM = {
        database_name = $K/principal
        key_stash_file = $K/stash
        max_life = 1d
    }
[logging]
    kdc = FILE:$K/kdc.log
EOF
  rm -f $K/principal* $K/stash $K/*.keytab
  kdb5_util create -s -r $REALM -P "$(od -An -N16 -tx1 /dev/urandom | tr -d ' \n')" >/dev/null
  # SPNs Mono's client asks for: MSSQLSvc/<host> (no port in Data Source) and MSSQLSvc/<host>:<port>;
  # <host> is localhost for "", ".", "(local)", "localhost", else the name as given: add every name of 127.0.0.1.
  U=$(id -un)
  SPNS=""
  for h in localhost $(getent hosts 127.0.0.1 | awk '{for (i = 2; i <= NF; i++) print $i}') \
           $(awk '$1 == "127.0.0.1" {for (i = 2; i <= NF; i++) print $i}' /etc/hosts 2>/dev/null); do
    case " $SPNS " in *" MSSQLSvc/$h "*) continue ;; esac
    SPNS="$SPNS MSSQLSvc/$h MSSQLSvc/$h:1433"
    [ "$1" != 1433 ] && SPNS="$SPNS MSSQLSvc/$h:$1"
  done
  for p in "$U" $SPNS; do kadmin.local -q "addprinc -randkey $p" >/dev/null 2>&1; done
  kadmin.local -q "ktadd -k $K/user.keytab $U" >/dev/null 2>&1
  krb5kdc -P $K/kdc.pid
  i=0; until kinit -k -t $K/user.keytab "$U" 2>/dev/null; do i=$((i+1)); [ $i -lt 50 ] || { echo "kinit failed" >&2; exit 1; }; sleep 0.2; done
}

kdc_down() {
  kdestroy 2>/dev/null || true
  if [ -f $K/kdc.pid ]; then kill "$(cat $K/kdc.pid)" 2>/dev/null || true; rm -f $K/kdc.pid; fi
  if [ -f $K/krb5.conf.bak ]; then mv $K/krb5.conf.bak /etc/krb5.conf; fi
}

case "${1:-up}" in
up)
  PORT=${2:-1433}
  DATA=${3:-/tmp/officeauto-sql}
  mkdir -p $RUN
  if [ -f $RUN/server.pid ] && kill -0 "$(cat $RUN/server.pid)" 2>/dev/null; then
    echo "already running (pid $(cat $RUN/server.pid)); run '$0 down' first" >&2; exit 1
  fi
  DLL=$PROJ/bin/Release/net10.0/SqlServer.dll
  if [ ! -f "$DLL" ] || [ -n "$(find "$PROJ" -maxdepth 1 -newer "$DLL" \( -name '*.vb' -o -name '*.vbproj' -o -name '*.props' \))" ]; then
    dotnet build -c Release "$PROJ/SqlServer.vbproj" >$RUN/build.log 2>&1 || { cat $RUN/build.log >&2; exit 1; }
  fi
  kdc_down
  kdc_up "$PORT"
  nohup dotnet "$DLL" "$PORT" "$DATA" >$RUN/server.log 2>&1 &
  echo $! > $RUN/server.pid
  i=0
  until bash -c "exec 3<>/dev/tcp/127.0.0.1/$PORT" 2>/dev/null; do
    i=$((i+1))
    if [ $i -ge 150 ] || ! kill -0 "$(cat $RUN/server.pid)" 2>/dev/null; then
      echo "server did not start:" >&2; cat $RUN/server.log >&2; exit 1
    fi
    sleep 0.2
  done
  echo "SQL Server stand-in up on 127.0.0.1:$PORT (pid $(cat $RUN/server.pid), data $DATA, log $RUN/server.log)"
  ;;
down)
  if [ -f $RUN/server.pid ]; then kill "$(cat $RUN/server.pid)" 2>/dev/null || true; rm -f $RUN/server.pid; fi
  kdc_down
  ;;
*)
  echo "usage: $0 up [port] [datadir] | down" >&2; exit 2
  ;;
esac
