#!/usr/bin/env bash
# Stand-in for the ERP's SQL Server: starts PostgreSQL 15 on 127.0.0.1 and (re)creates the ERP
# company database from schemat.sql when it is missing. Usage: bash stubs/erp/baza.sh [database] ...
# JK_ERP_PORT (55432) and JK_ERP_DANE (/tmp/jk_erp) choose the port and the data folder.
set -e
PORT=${JK_ERP_PORT:-55432}
DANE=${JK_ERP_DANE:-/tmp/jk_erp}
BIN=/usr/lib/postgresql/15/bin
TU=$(cd "$(dirname "$0")" && pwd)
jako() { if [ "$(id -u)" = 0 ]; then runuser -u postgres -- "$@"; else "$@"; fi; }
if [ ! -f "$DANE/PG_VERSION" ]; then
  mkdir -p "$DANE"; [ "$(id -u)" = 0 ] && chown postgres "$DANE"
  jako $BIN/initdb -D "$DANE" -U postgres --auth=trust -E UTF8 >/dev/null
fi
if ! jako $BIN/pg_ctl -D "$DANE" status >/dev/null 2>&1; then
  jako $BIN/pg_ctl -D "$DANE" -l "$DANE/log" -w start \
    -o "-c listen_addresses=127.0.0.1 -p $PORT -k $DANE" >/dev/null
fi
psql() { command psql -h 127.0.0.1 -p "$PORT" -U postgres -v ON_ERROR_STOP=1 -q "$@"; }
psql -d postgres -c "do \$\$ begin if not exists (select from pg_roles where rolname = 'jk') then create role jk login password 'jk'; end if; end \$\$;"
for BAZA in "${@:-jk_erp}"; do
  if [ -z "$(psql -d postgres -tAc "select 1 from pg_database where datname = '$BAZA'")" ]; then
    psql -d postgres -c "create database $BAZA owner jk"
    psql -d "$BAZA" -U jk -f "$TU/schemat.sql"
  fi
done
