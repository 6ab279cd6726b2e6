-- 110 Help: the help page (frmHelp, a browser on the program's address) and the online support
-- questions (CIIncidencias, through 121 HelpOnline) under Empresa > Herramientas, the aliases the
-- Shell's Ayuda menu opens (InitAction); the enumerations their boxes list.
SELECT standin.seed_program('Empresa', 'Herramientas', 'CIHELP', 'Ayuda', 'Expertis.Application.ERP.Help',
                            'Cyrinex.Expertis.Application.ERP.Help.frmHelp');
UPDATE xprogram SET url = 'http://localhost/Expertis/Ayuda/index.htm' WHERE alias = 'CIHELP';
SELECT standin.seed_program('Empresa', 'Herramientas', 'CIONLINEHELP', 'Soporte Online', 'Expertis.Application.ERP.Help',
                            'Cyrinex.Expertis.Application.ERP.Help.CIIncidencias');

-- The kinds of help item (121 xHelp.enumHelpType) and the states of a support question (097
-- enumEstadoIncidenciaCRM).
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('enumHelpType', 'Help', 0), ('enumHelpType', 'eLearning', 1), ('enumEstadoIncidenciaCRM', 'Registrado', 0)
ON CONFLICT DO NOTHING;
INSERT INTO xenumeratetraslation (nombenum, nombmiembro, ididioma, traduccion)
SELECT e.nombenum, e.nombmiembro, 'a0000000-0000-0000-0000-000000000001', t.texto
  FROM (VALUES ('enumHelpType', 'Help', 'Ayuda'), ('enumHelpType', 'eLearning', 'eLearning'),
               ('enumEstadoIncidenciaCRM', 'Registrado', 'Registrado'))
       AS t (nombenum, nombmiembro, texto)
  JOIN xenumerate e ON e.nombenum = t.nombenum AND e.nombmiembro = t.nombmiembro
ON CONFLICT DO NOTHING;
