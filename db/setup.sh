#!/bin/bash
# Creates and loads the program's databases on the local PostgreSQL, which stands in for SQL
# Server (see stubs/SqlServerOnPostgres): the system database expertis_sys and the application
# database expertis_app, both owned by the login role expertis (password expertis), the role that
# config/System.config and the xDataBase rows name. Drops and creates them anew on every run.
#
# Run as root (it becomes the postgres user) or as the postgres user, with the server started
# (service postgresql start). Usage: bash db/setup.sh
set -euo pipefail
cd "$(dirname "$0")"

ROLE=expertis
PASSWORD=expertis
SYSDB=expertis_sys
APPDB=expertis_app

if [ "$(id -un)" = "postgres" ]; then
    PSQL=(psql -X -q -v ON_ERROR_STOP=1)
else
    PSQL=(runuser -u postgres -- psql -X -q -v ON_ERROR_STOP=1)
fi

# psql as the superuser (the files are read by this shell, so the postgres user needs no access).
su_sql() { "${PSQL[@]}" -d "$1"; }
# psql as the owner role, so that everything created belongs to it.
own_sql() { PGOPTIONS="-c role=$ROLE" "${PSQL[@]}" -d "$1"; }

load_dir() {  # database, folder: every .sql file of the folder, in name order
    local f
    for f in "$2"/*.sql; do
        [ -e "$f" ] || continue
        echo "  $f"
        own_sql "$1" < "$f"
    done
}

echo "role $ROLE"
su_sql postgres <<SQL
DO \$\$
BEGIN
    IF NOT EXISTS (SELECT 1 FROM pg_roles WHERE rolname = '$ROLE') THEN
        CREATE ROLE $ROLE LOGIN PASSWORD '$PASSWORD';
    ELSE
        ALTER ROLE $ROLE LOGIN PASSWORD '$PASSWORD';
    END IF;
END
\$\$;
DROP DATABASE IF EXISTS $APPDB WITH (FORCE);
DROP DATABASE IF EXISTS $SYSDB WITH (FORCE);
CREATE DATABASE $SYSDB OWNER $ROLE ENCODING 'UTF8' TEMPLATE template0;
CREATE DATABASE $APPDB OWNER $ROLE ENCODING 'UTF8' TEMPLATE template0;
ALTER DATABASE $SYSDB SET search_path = public, standin;
ALTER DATABASE $APPDB SET search_path = public, standin;
SQL

for db in $SYSDB $APPDB; do
    echo "compat $db"
    su_sql $db < common/00_compat.sql
    su_sql $db <<SQL
ALTER SCHEMA standin OWNER TO $ROLE;
ALTER TABLE standin.name_case OWNER TO $ROLE;
SQL
done

echo "system database $SYSDB"
load_dir $SYSDB system/schema
own_sql $SYSDB < common/90_fold_names.sql
load_dir $SYSDB system/procedures
load_dir $SYSDB system/seed

echo "application database $APPDB"
load_dir $APPDB app/schema
own_sql $APPDB < common/90_fold_names.sql
# The engine also reads and writes system tables through the application connection
# (AdminData.GetData("xUser", ...), the access log): they are reached there as foreign tables.
su_sql $APPDB <<SQL
CREATE EXTENSION IF NOT EXISTS postgres_fdw;
CREATE SERVER expertis_system FOREIGN DATA WRAPPER postgres_fdw
    OPTIONS (host 'localhost', dbname '$SYSDB');
CREATE USER MAPPING FOR $ROLE SERVER expertis_system OPTIONS (user '$ROLE', password '$PASSWORD');
GRANT USAGE ON FOREIGN SERVER expertis_system TO $ROLE;
SQL
own_sql $APPDB <<SQL
IMPORT FOREIGN SCHEMA public FROM SERVER expertis_system INTO public;
CREATE SCHEMA standin_system;
IMPORT FOREIGN SCHEMA standin LIMIT TO (name_case) FROM SERVER expertis_system INTO standin_system;
INSERT INTO standin.name_case SELECT lname, name FROM standin_system.name_case ON CONFLICT (lname) DO NOTHING;
SQL
load_dir $APPDB app/procedures
load_dir $APPDB app/seed
# The autonumeric counter (xautonumerico_seq, AdminData.GetAutoNumeric) starts past every integer key
# that the seeds give by hand, so that the keys it gives meet no seeded row.
own_sql $APPDB <<'SQL'
DO $$
DECLARE r record; m bigint; top bigint := 0;
BEGIN
    FOR r IN SELECT DISTINCT c.oid::regclass AS tbl, a.attname AS col
             FROM pg_index i JOIN pg_class c ON c.oid = i.indrelid
             JOIN pg_namespace n ON n.oid = c.relnamespace AND n.nspname = 'public'
             JOIN pg_attribute a ON a.attrelid = c.oid AND a.attnum = ANY (i.indkey)
             WHERE (i.indisprimary OR i.indisunique) AND a.atttypid IN ('int4'::regtype, 'int8'::regtype)
    LOOP
        EXECUTE format('SELECT max(%I) FROM %s', r.col, r.tbl) INTO m;
        top := greatest(top, coalesce(m, 0));
    END LOOP;
    PERFORM setval('xautonumerico_seq', greatest(top, (SELECT last_value FROM xautonumerico_seq)));
END
$$;
SQL
echo "done: $SYSDB and $APPDB on localhost (role $ROLE)"
