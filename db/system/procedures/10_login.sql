-- System procedures behind the login and the session (089 AdminData, 088 ApplicationService,
-- 089 SessionManager). SQL Server procedures become PostgreSQL functions of the same name
-- (PostgreSQL keeps the name in lower case; the SQL Server stand-in calls them with the
-- arguments in the order the callers pass them). Result columns are quoted so that they come back
-- under the names the callers read. Bodies use unquoted names: db/common/90_fold_names.sql has
-- folded every table and column to lower case before this file is loaded.

-- The login row (AdminData.CopyLoginData, ApplicationService.GetAndValidateTokenInfo,
-- DatabaseInfo(DataRow)) of one user: user, current database, group, enterprise and menu.
CREATE OR REPLACE FUNCTION standin.user_login_row(p_user uuid)
RETURNS TABLE ("IDUsuario" uuid, "CUsuario" varchar, "IDAutentication" integer, "IDIdioma" uuid,
               "Pwd" varchar, "Locked" boolean, "LoginAttempts" integer, "ExpirationDate" timestamp,
               "LastPwdChange" timestamp,
               "IDBaseDatos" uuid, "BaseDatos" varchar, "DescBaseDatos" varchar, "Imagen" varchar,
               "ModoImagen" integer, "StatusBarColor" integer, "StatusBarIcon" varchar,
               "IDGrupo" uuid, "DescGrupo" varchar, "IsGroupAdmin" boolean,
               "IDEmpresa" uuid, "DescEmpresa" varchar, "IsEnterpriseAdmin" boolean,
               "IDMenu" uuid, "CounterId" uuid)
LANGUAGE sql STABLE AS $$
    SELECT u.idusuario, u.cusuario, u.idautentication, u.ididioma,
           u.pwd, coalesce(u.locked, false), coalesce(u.loginattempts, 0), u.expirationdate,
           u.lastpwdchange,
           d.idbasedatos, d.basedatos, coalesce(d.descbasedatos, d.basedatos), d.imagen,
           coalesce(d.modoimagen, 0), d.statusbarcolor, d.statusbaricon,
           g.idgrupo, g.descgrupo, coalesce(g.admin, false),
           e.idempresa, e.descempresa, coalesce(e.admin, false),
           coalesce(ud.idmenu, u.idmenu, g.idmenu, d.idmenu, e.idmenu),
           coalesce(u.counterid, g.counterid)
      FROM xuser u
      LEFT JOIN xdatabase d ON d.idbasedatos = u.idbasedatos
      LEFT JOIN xuserdb ud ON ud.idusuario = u.idusuario AND ud.idbasedatos = u.idbasedatos
      LEFT JOIN xgroup g ON g.idgrupo = coalesce(ud.idgrupo, u.idgrupo)
      LEFT JOIN xenterprise e ON e.idempresa = u.idempresa
     WHERE u.idusuario = p_user
$$;

-- AdminData.GetAuthentication: column 0 the authentication mode; column 1 the user name when the
-- mode asks for one. A machine listed in xMachine for the enterprise sets its own mode and user;
-- any other takes the application's mode.
CREATE OR REPLACE FUNCTION getauthenticationmode(p_machine varchar, p_enterprise uuid)
RETURNS TABLE ("IDAutentication" integer, "CUsuario" varchar)
LANGUAGE sql STABLE AS $$
    SELECT m.idautentication, u.cusuario
      FROM xmachine m LEFT JOIN xuser u ON u.idusuario = m.idusuario
     WHERE lower(m.descmaquina) = lower(p_machine) AND m.idempresa = p_enterprise
    UNION ALL
    SELECT a.idautentication, NULL::varchar
      FROM (SELECT idautentication FROM xapplication ORDER BY idautentication LIMIT 1) a
     WHERE NOT EXISTS (SELECT 1 FROM xmachine m
                        WHERE lower(m.descmaquina) = lower(p_machine) AND m.idempresa = p_enterprise)
$$;

-- AdminData.ValidateUser: the user's authentication mode and stored password.
CREATE OR REPLACE FUNCTION validateuser(p_user varchar, p_enterprise uuid)
RETURNS TABLE ("IDUsuario" uuid, "IDAutentication" integer, "Pwd" varchar)
LANGUAGE sql STABLE AS $$
    SELECT u.idusuario, u.idautentication, u.pwd
      FROM xuser u
     WHERE lower(u.cusuario) = lower(p_user) AND u.idempresa = p_enterprise
$$;

-- AdminData.GetLoginData: the login row of the user with that name, authentication mode and
-- enterprise (a user set up for one mode is not found through another).
CREATE OR REPLACE FUNCTION login(p_user varchar, p_authentication integer, p_enterprise uuid)
RETURNS TABLE ("IDUsuario" uuid, "CUsuario" varchar, "IDAutentication" integer, "IDIdioma" uuid,
               "Pwd" varchar, "Locked" boolean, "LoginAttempts" integer, "ExpirationDate" timestamp,
               "LastPwdChange" timestamp,
               "IDBaseDatos" uuid, "BaseDatos" varchar, "DescBaseDatos" varchar, "Imagen" varchar,
               "ModoImagen" integer, "StatusBarColor" integer, "StatusBarIcon" varchar,
               "IDGrupo" uuid, "DescGrupo" varchar, "IsGroupAdmin" boolean,
               "IDEmpresa" uuid, "DescEmpresa" varchar, "IsEnterpriseAdmin" boolean,
               "IDMenu" uuid, "CounterId" uuid)
LANGUAGE sql STABLE AS $$
    SELECT r.*
      FROM xuser u, standin.user_login_row(u.idusuario) r
     WHERE lower(u.cusuario) = lower(p_user) AND u.idempresa = p_enterprise
       AND u.idautentication = p_authentication
$$;

-- AdminData.GetJobLoginData: the login row of the user who queued the job.
CREATE OR REPLACE FUNCTION loginjob(p_job uuid)
RETURNS TABLE ("IDUsuario" uuid, "CUsuario" varchar, "IDAutentication" integer, "IDIdioma" uuid,
               "Pwd" varchar, "Locked" boolean, "LoginAttempts" integer, "ExpirationDate" timestamp,
               "LastPwdChange" timestamp,
               "IDBaseDatos" uuid, "BaseDatos" varchar, "DescBaseDatos" varchar, "Imagen" varchar,
               "ModoImagen" integer, "StatusBarColor" integer, "StatusBarIcon" varchar,
               "IDGrupo" uuid, "DescGrupo" varchar, "IsGroupAdmin" boolean,
               "IDEmpresa" uuid, "DescEmpresa" varchar, "IsEnterpriseAdmin" boolean,
               "IDMenu" uuid, "CounterId" uuid)
LANGUAGE sql STABLE AS $$
    SELECT r."IDUsuario", r."CUsuario", coalesce(j.idautentication, r."IDAutentication"), r."IDIdioma",
           r."Pwd", r."Locked", r."LoginAttempts", r."ExpirationDate", r."LastPwdChange",
           d.idbasedatos, d.basedatos, coalesce(d.descbasedatos, d.basedatos), d.imagen,
           coalesce(d.modoimagen, 0), d.statusbarcolor, d.statusbaricon,
           r."IDGrupo", r."DescGrupo", r."IsGroupAdmin", r."IDEmpresa", r."DescEmpresa",
           r."IsEnterpriseAdmin", r."IDMenu", r."CounterId"
      FROM xjob j
      JOIN LATERAL standin.user_login_row(j.idusuario) r ON true
      LEFT JOIN xdatabase d ON d.idbasedatos = coalesce(j.iddatabase, r."IDBaseDatos")
     WHERE j.idjob = p_job
$$;

-- AdminData.SetDataBase: GetUserProfile gives the login row again after the database changed.
CREATE OR REPLACE FUNCTION getuserprofile(p_user uuid)
RETURNS TABLE ("IDUsuario" uuid, "CUsuario" varchar, "IDAutentication" integer, "IDIdioma" uuid,
               "Pwd" varchar, "Locked" boolean, "LoginAttempts" integer, "ExpirationDate" timestamp,
               "LastPwdChange" timestamp,
               "IDBaseDatos" uuid, "BaseDatos" varchar, "DescBaseDatos" varchar, "Imagen" varchar,
               "ModoImagen" integer, "StatusBarColor" integer, "StatusBarIcon" varchar,
               "IDGrupo" uuid, "DescGrupo" varchar, "IsGroupAdmin" boolean,
               "IDEmpresa" uuid, "DescEmpresa" varchar, "IsEnterpriseAdmin" boolean,
               "IDMenu" uuid, "CounterId" uuid)
LANGUAGE sql STABLE AS $$
    SELECT * FROM standin.user_login_row(p_user)
$$;

-- AdminData.SetDataBase: the user works on another of its databases from now on.
CREATE OR REPLACE FUNCTION setdatabase(p_database uuid, p_user uuid)
RETURNS void
LANGUAGE sql AS $$
    UPDATE xuser SET idbasedatos = p_database
     WHERE idusuario = p_user
       AND (EXISTS (SELECT 1 FROM xuserdb WHERE idusuario = p_user AND idbasedatos = p_database)
            OR EXISTS (SELECT 1 FROM xdatabase d JOIN xuser u ON u.idempresa = d.idempresa
                        WHERE u.idusuario = p_user AND d.idbasedatos = p_database
                          AND NOT EXISTS (SELECT 1 FROM xuserdb WHERE idusuario = p_user)))
$$;

-- AdminData.GetUserDataBases (DatabaseInfo(DataRow)): the databases listed for the user in
-- xUserDb; a user with none listed works on every database of its enterprise.
CREATE OR REPLACE FUNCTION getuserdatabases(p_user uuid)
RETURNS TABLE ("IDBaseDatos" uuid, "BaseDatos" varchar, "DescBaseDatos" varchar, "Imagen" varchar,
               "ModoImagen" integer, "StatusBarColor" integer, "StatusBarIcon" varchar,
               "IDMenu" uuid, "IDGrupo" uuid)
LANGUAGE sql STABLE AS $$
    SELECT d.idbasedatos, d.basedatos, coalesce(d.descbasedatos, d.basedatos), d.imagen,
           coalesce(d.modoimagen, 0), d.statusbarcolor, d.statusbaricon,
           coalesce(ud.idmenu, d.idmenu), ud.idgrupo
      FROM xdatabase d
      JOIN xuser u ON u.idusuario = p_user
      LEFT JOIN xuserdb ud ON ud.idusuario = u.idusuario AND ud.idbasedatos = d.idbasedatos
     WHERE ud.idusuario IS NOT NULL
        OR (d.idempresa = u.idempresa AND NOT EXISTS (SELECT 1 FROM xuserdb x WHERE x.idusuario = p_user))
     ORDER BY 3
$$;

-- AdminData.GetEnterpriseData.
CREATE OR REPLACE FUNCTION enterpriseget(p_enterprise uuid)
RETURNS TABLE ("IDEmpresa" uuid, "DescEmpresa" varchar, "Admin" boolean, "IDMenu" uuid, "CIF" varchar,
               "RegistrationDate" timestamp, "TrialExpirationDate" timestamp,
               "ContractDate" timestamp, "ExpirationDate" timestamp)
LANGUAGE sql STABLE AS $$
    SELECT idempresa, descempresa, admin, idmenu, cif, registrationdate, trialexpirationdate,
           contractdate, expirationdate
      FROM xenterprise WHERE idempresa = p_enterprise
$$;

-- AdminData.UpdateEnterpriseAccount.
CREATE OR REPLACE FUNCTION enterpriseregister(p_enterprise uuid, p_account varchar,
                                              p_registration timestamp, p_expiration timestamp)
RETURNS TABLE ("IDEmpresa" uuid, "DescEmpresa" varchar, "Admin" boolean, "IDMenu" uuid, "CIF" varchar,
               "RegistrationDate" timestamp, "TrialExpirationDate" timestamp,
               "ContractDate" timestamp, "ExpirationDate" timestamp)
LANGUAGE sql AS $$
    UPDATE xenterprise SET cif = p_account, registrationdate = p_registration,
                           expirationdate = p_expiration
     WHERE idempresa = p_enterprise;
    SELECT idempresa, descempresa, admin, idmenu, cif, registrationdate, trialexpirationdate,
           contractdate, expirationdate
      FROM xenterprise WHERE idempresa = p_enterprise
$$;

-- ApplicationService.GetSessionDescriptor: the machine's own settings.
CREATE OR REPLACE FUNCTION getmachinesettings(p_enterprise uuid, p_machine varchar)
RETURNS TABLE ("IDMaquina" uuid, "SessionIdleTimeout" integer, "UseReportService" integer,
               "ReportExecutionMode" integer, "UseFastData" boolean)
LANGUAGE sql STABLE AS $$
    SELECT idmaquina, coalesce(sessionidletimeout, 0), coalesce(usereportservice, 0),
           coalesce(reportexecutionmode, 0), coalesce(usefastdata, true)
      FROM xmachine
     WHERE idempresa = p_enterprise AND lower(descmaquina) = lower(p_machine)
$$;

-- ApplicationService: a wrong password counts, and locks the user once the application's
-- number of attempts is reached (xApplication.LoginAttempts, 0 = never).
CREATE OR REPLACE FUNCTION setbadlogin(p_user uuid)
RETURNS void
LANGUAGE sql AS $$
    UPDATE xuser u
       SET loginattempts = coalesce(u.loginattempts, 0) + 1,
           locked = coalesce(u.locked, false)
                    OR coalesce((SELECT a.loginattempts FROM xapplication a
                                  ORDER BY a.idautentication LIMIT 1), 0) BETWEEN 1 AND coalesce(u.loginattempts, 0) + 1
     WHERE u.idusuario = p_user
$$;

CREATE OR REPLACE FUNCTION clearbadlogins(p_user uuid)
RETURNS void
LANGUAGE sql AS $$
    UPDATE xuser SET loginattempts = 0 WHERE idusuario = p_user
$$;

-- AdminData.SetUserPassword: new password (already encrypted by the caller) and its history.
CREATE OR REPLACE FUNCTION setuserpassword(p_user uuid, p_pwd varchar, p_date timestamp)
RETURNS void
LANGUAGE sql AS $$
    UPDATE xuser SET pwd = p_pwd, lastpwdchange = p_date, loginattempts = 0 WHERE idusuario = p_user;
    INSERT INTO xuserpassword (idusuario, fecha, pwd) VALUES (p_user, localtimestamp, p_pwd)
        ON CONFLICT (idusuario, fecha) DO UPDATE SET pwd = excluded.pwd;
$$;

-- AdminData.SetInitialProgram.
CREATE OR REPLACE FUNCTION setinitialprogram(p_user uuid, p_program uuid)
RETURNS void
LANGUAGE sql AS $$
    UPDATE xuser SET idprograma = p_program WHERE idusuario = p_user
$$;

-- Sessions (AdminData.UpdateAppState, SessionManager.InitAppState).
CREATE OR REPLACE FUNCTION setappstate(p_token uuid, p_product uuid, p_username varchar, p_user uuid,
                                       p_machine varchar, p_database uuid, p_logindate timestamp,
                                       p_language uuid, p_group uuid, p_enterprise uuid,
                                       p_menu uuid, p_application varchar)
RETURNS void
LANGUAGE sql AS $$
    INSERT INTO xappstate (idsession, productid, username, userid, machine, idbasedatos, logindate,
                           languajeid, idgrupo, identerprise, idmenu, applicationname)
    VALUES (p_token, p_product, p_username, p_user, p_machine, p_database, p_logindate,
            p_language, p_group, p_enterprise, p_menu, p_application)
    ON CONFLICT (idsession) DO UPDATE
       SET productid = excluded.productid, username = excluded.username, userid = excluded.userid,
           machine = excluded.machine, idbasedatos = excluded.idbasedatos,
           logindate = excluded.logindate, languajeid = excluded.languajeid,
           idgrupo = excluded.idgrupo, identerprise = excluded.identerprise,
           idmenu = excluded.idmenu, applicationname = excluded.applicationname
$$;

CREATE OR REPLACE FUNCTION deleteappstate(p_token uuid)
RETURNS void
LANGUAGE sql AS $$
    DELETE FROM xappstate WHERE idsession = p_token
$$;

CREATE OR REPLACE FUNCTION getappstate()
RETURNS TABLE ("IdSession" uuid, "ProductId" uuid, "UserName" varchar, "UserID" uuid, "Machine" varchar,
               "LoginDate" timestamp, "LanguajeId" uuid, "IDMenu" uuid, "ApplicationName" varchar,
               "IDBaseDatos" uuid, "BaseDatos" varchar, "DescBaseDatos" varchar, "Imagen" varchar,
               "IdGrupo" uuid, "DescGrupo" varchar, "AdminGroup" boolean,
               "IdEnterprise" uuid, "DescEmpresa" varchar, "Admin" boolean)
LANGUAGE sql STABLE AS $$
    SELECT s.idsession, s.productid, s.username, s.userid, s.machine, s.logindate, s.languajeid,
           coalesce(s.idmenu, '00000000-0000-0000-0000-000000000000'::uuid), s.applicationname,
           s.idbasedatos, d.basedatos, d.descbasedatos, d.imagen,
           s.idgrupo, g.descgrupo, coalesce(g.admin, false),
           s.identerprise, e.descempresa, coalesce(e.admin, false)
      FROM xappstate s
      LEFT JOIN xdatabase d ON d.idbasedatos = s.idbasedatos
      LEFT JOIN xgroup g ON g.idgrupo = s.idgrupo
      LEFT JOIN xenterprise e ON e.idempresa = s.identerprise
$$;

-- AdminData.GetEnums (095 EnumData): Name, MemberName, Value and the text in the user's language.
CREATE OR REPLACE FUNCTION getuserenumerates(p_language uuid)
RETURNS TABLE ("Name" varchar, "MemberName" varchar, "Value" integer, "Text" varchar)
LANGUAGE sql STABLE AS $$
    SELECT e.nombenum, e.nombmiembro, e.valor, coalesce(t.traduccion, e.nombmiembro)
      FROM xenumerate e
      LEFT JOIN xenumeratetraslation t
             ON t.nombenum = e.nombenum AND t.nombmiembro = e.nombmiembro AND t.ididioma = p_language
     ORDER BY e.nombenum, e.valor
$$;
