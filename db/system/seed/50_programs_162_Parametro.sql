-- 162 Parametro: the parameter groups and subgroups (174 General) and the three screens under
-- Maestros > Generales: the parameters (MntoParametro), their groups (MntoGrupoParametro) and the
-- parameters by group (CIParametros); the enumerations the parameters screen lists.
SELECT standin.seed_entity('ParametroGrupo', 'tbParametroGrupo', 'Cyrinex.Expertis.Business.General.ParametroGrupo',
                           'Expertis.Business.General', 'DescGrupoParametro', '{IDGrupoParametro}', '{DescGrupoParametro}');
SELECT standin.seed_entity('ParametroSubgrupo', 'tbParametroSubgrupo', 'Cyrinex.Expertis.Business.General.ParametroSubgrupo',
                           'Expertis.Business.General', 'DescSubgrupoParametro', '{IDSubgrupoParametro}',
                           '{IDGrupoParametro,DescSubgrupoParametro}');
SELECT standin.seed_program('Maestros', 'Generales', 'MPARAMETRO', 'Parámetros', 'Expertis.Application.ERP.Parametro',
                            'Cyrinex.Expertis.Application.ERP.Parametro.MntoParametro');
SELECT standin.seed_program('Maestros', 'Generales', 'MGRUPOPARAMETRO', 'Grupos de parámetros', 'Expertis.Application.ERP.Parametro',
                            'Cyrinex.Expertis.Application.ERP.Parametro.MntoGrupoParametro');
SELECT standin.seed_program('Maestros', 'Generales', 'CIPARAMETROS', 'Parámetros por grupo', 'Expertis.Application.ERP.Parametro',
                            'Cyrinex.Expertis.Application.ERP.Parametro.CIParametros');

-- A parameter's type (097 enumprtTipoParametro) and the yes/no values of a yes/no parameter.
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('enumprtTipoParametro', 'prtBoolean', 0), ('enumprtTipoParametro', 'prtString', 1),
       ('enumprtTipoParametro', 'prtDate', 2), ('enumprtTipoParametro', 'prtInteger', 3),
       ('enumprtTipoParametro', 'prtDouble', 4), ('enumprtTipoParametro', 'prtEnumerado', 5),
       ('enumprtTipoParametro', 'prtEntidad', 6), ('enumSiNo', 'No', 0), ('enumSiNo', 'Si', 1)
ON CONFLICT DO NOTHING;
INSERT INTO xenumeratetraslation (nombenum, nombmiembro, ididioma, traduccion)
SELECT e.nombenum, e.nombmiembro, 'a0000000-0000-0000-0000-000000000001', t.texto
  FROM (VALUES ('enumprtTipoParametro', 'prtBoolean', 'Sí/No'), ('enumprtTipoParametro', 'prtString', 'Texto'),
               ('enumprtTipoParametro', 'prtDate', 'Fecha'), ('enumprtTipoParametro', 'prtInteger', 'Entero'),
               ('enumprtTipoParametro', 'prtDouble', 'Número'), ('enumprtTipoParametro', 'prtEnumerado', 'Enumerado'),
               ('enumprtTipoParametro', 'prtEntidad', 'Entidad'), ('enumSiNo', 'Si', 'Sí'))
       AS t (nombenum, nombmiembro, texto)
  JOIN xenumerate e ON e.nombenum = t.nombenum AND e.nombmiembro = t.nombmiembro
ON CONFLICT DO NOTHING;
