-- Part of the SQL Server stand-in that hands the work to PostgreSQL (see stubs/SqlServerOnPostgres).
-- Loaded by db/setup.sh after each database's schema files. Tables, views and columns are declared
-- there in their own case ("xUser"."IDUsuario", as SQL Server keeps them); PostgreSQL matches
-- unquoted names in lower case only, and SQL Server matches names in any case, so each name is
-- renamed here to lower case and its declared case is kept in standin.name_case, from which the
-- stand-in gives result columns back under the declared name. A name declared in two cases (a column
-- "IDOrden" of one table, "IdOrden" of another) keeps the case of the table created first, on every load.
DO $$
DECLARE
    r record;
BEGIN
    FOR r IN SELECT c.oid, c.relname, c.relkind
               FROM pg_class c JOIN pg_namespace n ON n.oid = c.relnamespace
              WHERE n.nspname = 'public' AND c.relkind IN ('r', 'v', 'm', 'p')
              ORDER BY c.oid
    LOOP
        INSERT INTO standin.name_case (lname, name) VALUES (lower(r.relname), r.relname)
            ON CONFLICT (lname) DO NOTHING;
        DECLARE
            a record;
        BEGIN
            FOR a IN SELECT attname FROM pg_attribute
                      WHERE attrelid = r.oid AND attnum > 0 AND NOT attisdropped
                      ORDER BY attnum
            LOOP
                INSERT INTO standin.name_case (lname, name) VALUES (lower(a.attname), a.attname)
                    ON CONFLICT (lname) DO NOTHING;
                IF a.attname <> lower(a.attname) THEN
                    EXECUTE format('ALTER TABLE public.%I RENAME COLUMN %I TO %I',
                                   r.relname, a.attname, lower(a.attname));
                END IF;
            END LOOP;
        END;
        IF r.relname <> lower(r.relname) THEN
            EXECUTE format('ALTER TABLE public.%I RENAME TO %I', r.relname, lower(r.relname));
        END IF;
    END LOOP;
END
$$;
