#!/usr/bin/env bash
# Stand-in for the ERP database (SQL Server, schema CDN): PostgreSQL on this machine.
# Where none is running on the port yet, it starts one, loads schemat.sql and dane.sql into the
# database erp; then it points the program's settings (provider and connection string) at it.
set -eu
here=$(cd "$(dirname "$0")" && pwd)
port=${JK_BAZA_PORT:-54329}
dir=${JK_BAZA_DIR:-/tmp/jk_baza}
bin=/usr/lib/postgresql/15/bin
jako_postgres() { if [ "$(id -u)" = 0 ]; then runuser -u postgres -- "$@"; else "$@"; fi; }
sql() { PGOPTIONS="-c client_min_messages=warning" psql -h localhost -p "$port" -U postgres -v ON_ERROR_STOP=1 -q "$@"; }

if ! "$bin/pg_isready" -h localhost -p "$port" -q; then
    rm -rf "$dir" && mkdir -p "$dir"
    [ "$(id -u)" = 0 ] && chown postgres "$dir"
    jako_postgres "$bin/initdb" -D "$dir/data" -A trust -U postgres -E UTF8 >/dev/null
    jako_postgres "$bin/pg_ctl" -D "$dir/data" -l "$dir/log" -w -o "-p $port -k $dir -c listen_addresses=localhost" start >/dev/null
    sql -c "CREATE DATABASE erp"
    sql -d erp -f "$here/schemat.sql" -f "$here/dane.sql"
fi

# The program's settings live in Mono's registry files: HKCU\Software\JK\<program>.
for program in "${@:-JKZalaczniki}"; do
    reg="$HOME/.mono/registry/CurrentUser/software/jk/$(echo "$program" | tr 'A-Z' 'a-z')"
    mkdir -p "$reg"
    [ -f "$reg/values.xml" ] || echo '<values></values>' >"$reg/values.xml"
    sed -z -i -e 's|<value name="Baza - [^<]*</value>||g' \
        -e "s|</values>|<value name=\"Baza - dostawca\" type=\"string\">Npgsql</value><value name=\"Baza - connection string\" type=\"string\">Host=localhost;Port=$port;Database=erp;Username=postgres</value></values>|" \
        "$reg/values.xml"
done
# Mono's file dialog falls back to the desktop folder, which Windows always has; without it, it refuses every file.
mkdir -p "$HOME/Desktop"
echo "stand-in database: localhost:$port/erp"
