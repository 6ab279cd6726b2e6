-- Entities of the application database that have joined (one xEntity row per BusinessHelper
-- entity, xTable for its table). Later issues add theirs in their own seed files.

-- TipoArticulo on tbMaestroTipoArticulo (db/app/schema/10_maestros.sql); its business object is
-- 077's TipoArticulo (BusinessHelper.CreateBusinessObject loads it by assembly and full class name).
INSERT INTO xtable (idtabla, tabla, comentario)
VALUES ('7a000000-0000-0000-0000-000000000001', 'tbMaestroTipoArticulo', 'Tipos de artículo');

INSERT INTO xentity (identidad, tabla, entidad, clase, ensamblado, sentenciaselect, advancedsearchsql,
                     idprograma, publish, campodescripcion, advsearchautorefresh, logrequired, fedsearch)
VALUES ('7e000000-0000-0000-0000-000000000001', 'tbMaestroTipoArticulo', 'TipoArticulo',
        'Cyrinex.Expertis.Business.Negocio.TipoArticulo', 'Expertis.Business.Negocio.dll', NULL, NULL, NULL,
        false, 'DescTipo', false, false, false);

-- Its fields (xField: the dictionary the advanced search shows, GetEntityVisibleFields): the key
-- IDTipo and the description DescTipo.
INSERT INTO xfield (idcampo, idtabla, desccampo, orden, comentario, esalias, esclaveprimaria, obligatorio,
                    advshidde, advsindynamicfilter)
VALUES ('7f000000-0000-0000-0000-000000000001', '7a000000-0000-0000-0000-000000000001', 'IDTipo', 1,
        'Tipo de artículo', false, true, true, false, true),
       ('7f000000-0000-0000-0000-000000000002', '7a000000-0000-0000-0000-000000000001', 'DescTipo', 2,
        'Descripción', false, false, false, false, false);
