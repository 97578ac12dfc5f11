# SQL Server stand-in (stubs/SqlServer): a throwaway Kerberos realm on loopback, so that Mono's
# SqlClient can log in to .\SQLEXPRESS with integrated security, then the stand-in itself.
# Sourced by scripts/env.sh; the setup step runs with HOME set and exports to the program:
#   KRB5_CONFIG, KRB5CCNAME   the realm's configuration and the user's ticket cache ($HOME/.krb5cc_sqlserver)
#   SQLSERVER_STANDIN_DIR     the stand-in's catalog and database files: $HOME/.sqlserver-standin
#   SQLSERVER_CREATE_SCRIPT   T-SQL script that makes the database when sp_attach_db names a data file
#                             that does not exist yet (default: 007_Talnevel/src/Dati/TalnevelArch.sql
#                             when that file is there; set it beforehand to use another)
# The realm lives in $HOME/.sqlserver-standin/krb5; the KDC listens on 127.0.0.1:$SQLSERVER_KDC_PORT,
# the stand-in on UDP port 1434 (browser) and a TCP port of its own, on loopback and on the machine's own
# addresses (Mono takes the machine's name for those). One stand-in serves a network namespace (its ports are
# the namespace's): when one runs there already for this HOME (/tmp/talnevel-sqlserver-<namespace>.pids: the
# HOME it was started with, then the pids of the KDC and of the stand-in), this run uses it, its realm and its
# catalog; one started for another HOME is stopped first. Runs side by side: each in a namespace (unshare -n).
PACKAGES="$PACKAGES krb5-kdc krb5-admin-server krb5-user"
SQLSERVER_KDC_PORT=${SQLSERVER_KDC_PORT:-18088}
SQLSERVER_PIDS=${SQLSERVER_PIDS:-/tmp/talnevel-sqlserver-$(readlink /proc/self/ns/net | tr -dc 0-9).pids}

sqlserver_realm() {
    local d=$1 realm=TALNEVEL.TEST
    mkdir -p "$d"
    cat > "$d/krb5.conf" <<EOF
[libdefaults]
    default_realm = $realm
    dns_lookup_realm = false
    dns_lookup_kdc = false
    dns_canonicalize_hostname = false
    rdns = false
    udp_preference_limit = 1
[realms]
    $realm = {
        kdc = 127.0.0.1:$SQLSERVER_KDC_PORT
    }
[domain_realm]
    localhost = $realm
EOF
    cat > "$d/kdc.conf" <<EOF
[kdcdefaults]
    kdc_listen = 127.0.0.1:$SQLSERVER_KDC_PORT
    kdc_tcp_listen = 127.0.0.1:$SQLSERVER_KDC_PORT
[realms]
    $realm = {
        database_name = $d/principal
        key_stash_file = $d/stash
        acl_file = $d/kadm5.acl
    }
EOF
    : > "$d/kadm5.acl"
    export KRB5_CONFIG=$d/krb5.conf KRB5_KDC_PROFILE=$d/kdc.conf
    if [ ! -f "$d/principal" ]; then
        kdb5_util create -s -r $realm -P "$(head -c 12 /dev/urandom | base64)" >/dev/null
        kadmin.local -q "addprinc -randkey $(id -un)" >/dev/null 2>&1
        kadmin.local -q "ktadd -k $d/user.keytab $(id -un)" >/dev/null 2>&1
    fi
    # the SPN that Mono's SqlClient asks for: MSSQLSvc/<server>:sqlexpress, the server as given (lower-cased:
    # localhost for ".", the machine's name for My.Computer.Name) or as the machine resolves it
    local h
    for h in localhost "$(hostname)" "$(hostname -f 2>/dev/null)"; do
        [ -n "$h" ] || continue
        kadmin.local -q "addprinc -randkey MSSQLSvc/$h:sqlexpress" >/dev/null 2>&1
        kadmin.local -q "addprinc -randkey MSSQLSvc/${h,,}:sqlexpress" >/dev/null 2>&1
    done
}

# A stand-in that runs already for this HOME (started by an earlier run in this namespace, pids in
# $SQLSERVER_PIDS) is used as it is when its realm gives this run a ticket.
sqlserver_running() {
    [ -f "$SQLSERVER_PIDS" ] && [ "$(head -n 1 "$SQLSERVER_PIDS")" = "$HOME" ] || return 1
    local pid
    for pid in $(tail -n +2 "$SQLSERVER_PIDS"); do kill -0 "$pid" 2>/dev/null || return 1; done
}

start_sqlserver() {
    local d=$HOME/.sqlserver-standin pid
    export KRB5CCNAME=FILE:$HOME/.krb5cc_sqlserver
    if [ -z "${SQLSERVER_CREATE_SCRIPT:-}" ] && [ -f "$ROOT/007_Talnevel/src/Dati/TalnevelArch.sql" ]; then
        export SQLSERVER_CREATE_SCRIPT=$ROOT/007_Talnevel/src/Dati/TalnevelArch.sql
    fi
    if ! sqlserver_running || ! KRB5_CONFIG=$d/krb5/krb5.conf kinit -k -t "$d/krb5/user.keytab" "$(id -un)" 2>/dev/null; then
        local dll=$ROOT/stubs/SqlServer/bin/SqlServer.dll
        [ -f "$dll" ] && [ -z "$(find "$ROOT/stubs/SqlServer" -maxdepth 1 -name '*.cs' -newer "$dll")" ] ||
            dotnet build "$ROOT/stubs/SqlServer/SqlServer.csproj" -nologo -v:q -clp:ErrorsOnly
        if [ -f "$SQLSERVER_PIDS" ]; then
            for pid in $(tail -n +2 "$SQLSERVER_PIDS"); do
                kill "$pid" 2>/dev/null || continue
                for _ in $(seq 100); do kill -0 "$pid" 2>/dev/null || break; sleep 0.1; done
            done
        fi
        sqlserver_realm "$d/krb5"
        rm -f "$d/krb5/kdc.pid"
        krb5kdc -P "$d/krb5/kdc.pid"
        for _ in $(seq 50); do [ -s "$d/krb5/kdc.pid" ] && break; sleep 0.1; done
        SQLSERVER_STANDIN_DIR=$d dotnet "$dll" > "$d/server.log" 2>&1 &
        printf '%s\n%s\n%s\n' "$HOME" "$(cat "$d/krb5/kdc.pid")" "$!" > "$SQLSERVER_PIDS"
        for _ in $(seq 100); do grep -q "instance SQLEXPRESS" "$d/server.log" && break; sleep 0.1; done
        grep -q "instance SQLEXPRESS" "$d/server.log" || { echo "SQL Server stand-in did not start:" >&2; cat "$d/server.log" >&2; }
    fi
    export SQLSERVER_STANDIN_DIR=$d KRB5_CONFIG=$d/krb5/krb5.conf
    kinit -k -t "$d/krb5/user.keytab" "$(id -un)"
}
SETUP_STEPS+=(start_sqlserver)
