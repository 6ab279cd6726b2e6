-- Seed of the system database: the application settings, one language, one enterprise, one data
-- database on this machine, an administrators' group, the administrator and the root of the menu.
-- Names are unquoted (the tables are folded to lower case by db/common/90_fold_names.sql).
--
-- Administrator: user "admin", password "admin". The password is stored the way
-- AdminData.Encrypt stores it: System.config names no CryptoAssembly/CryptoClass (the program
-- ships no ICryptoService), and then Encrypt gives the value back unchanged.
--
-- Authentication mode 1 (AuthenticationMode.ExpertisAuthentication): user name and password.

INSERT INTO xapplication (idautentication, assemblypath, reportpath, usereportservice, profileclass,
                          profileassembly, securitymode, iconspath, sessionlifetime, sessionidletimeout,
                          allowchangepwd, pwdexpiredays, pwdhistorycount, loginattempts,
                          reportexecutionmode, viewsmallmenuicon, overrideprocesses, mailserverssl,
                          usefastdata, dictionaryversion)
VALUES (1, '.', 'Reports', 0, NULL, NULL, 0, 'Icons', 30, 0,
        true, 0, 0, 5, 0, false, false, false, false, NULL);

INSERT INTO xlanguage (ididioma, descidioma)
VALUES ('a0000000-0000-0000-0000-000000000001', 'Español');

-- Root of the menu: every screen's menu items hang below it (see seed/README.md).
INSERT INTO xmenuitem (menuitemid, menuitemdesc, basemenuitemid, type, image, designdescription)
VALUES ('b0000000-0000-0000-0000-000000000001', 'Menú principal', NULL, 0, NULL, 'Menú principal');

INSERT INTO xenterprise (idempresa, descempresa, admin, idmenu, cif)
VALUES ('e0000000-0000-0000-0000-000000000001', 'Empresa', true,
        'b0000000-0000-0000-0000-000000000001', NULL);

-- The data database: a SQL Server connection string, as the settings of a SQL Server site hold it;
-- the stand-in reads it as the local PostgreSQL database expertis_app (see db/setup.sh).
INSERT INTO xdatabase (idbasedatos, basedatos, connectionstring, descbasedatos, imagen, idempresa,
                       idmenu, modoimagen, statusbarcolor, statusbaricon)
VALUES ('d0000000-0000-0000-0000-000000000001', 'expertis_app',
        'Data Source=localhost;Initial Catalog=expertis_app;User ID=expertis;Password=expertis',
        'Datos', NULL, 'e0000000-0000-0000-0000-000000000001', NULL, 0, NULL, NULL);

INSERT INTO xgroup (idgrupo, descgrupo, idempresa, admin, idmenu, counterid)
VALUES ('90000000-0000-0000-0000-000000000001', 'Administradores',
        'e0000000-0000-0000-0000-000000000001', true, NULL, NULL);

INSERT INTO xuser (idusuario, cusuario, idautentication, ididioma, idgrupo, vermenucontextualgrid,
                   idempresa, idbasedatos, idmenu, idprograma, pwd, lastpwdchange, locked,
                   loginattempts, expirationdate, counterid)
VALUES ('c0000000-0000-0000-0000-000000000001', 'admin', 1, 'a0000000-0000-0000-0000-000000000001',
        '90000000-0000-0000-0000-000000000001', true, 'e0000000-0000-0000-0000-000000000001',
        'd0000000-0000-0000-0000-000000000001', NULL, NULL, 'admin', localtimestamp, false, 0,
        NULL, NULL);

INSERT INTO xgroupuser (idgrupo, idusuario)
VALUES ('90000000-0000-0000-0000-000000000001', 'c0000000-0000-0000-0000-000000000001');

INSERT INTO xuserdb (idusuario, idbasedatos, idmenu, idgrupo)
VALUES ('c0000000-0000-0000-0000-000000000001', 'd0000000-0000-0000-0000-000000000001', NULL,
        '90000000-0000-0000-0000-000000000001');
