-- 085 Solid and its screen 128 MntoSldEquivalencias, under Utilidades > Solid.
SELECT standin.seed_entity('SldEquivalencias', 'tbSldEquivalencias', 'Cyrinex.Expertis.Business.Solid.SldEquivalencias',
                           'Expertis.Business.Solid', 'SolidField', '{ID}', '{SolidField,ExpertisField}');
SELECT standin.seed_program('Utilidades', 'Solid', 'SLDEQUIVALENCIAS', 'Equivalencias Solid', 'Expertis.Application.ERP.Solid',
                            'Cyrinex.Expertis.Application.ERP.Solid.MntoSldEquivalencias');
-- The element types of a Solid file: items, structures, characteristics, characteristic values
-- and documents (the tables the file is read into).
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('enumSLDTipoElementoXML', 'Articulo', 0), ('enumSLDTipoElementoXML', 'Estructura', 1),
       ('enumSLDTipoElementoXML', 'Caracteristica', 2), ('enumSLDTipoElementoXML', 'CaracteristicaValor', 3),
       ('enumSLDTipoElementoXML', 'Documento', 4)
ON CONFLICT DO NOTHING;
INSERT INTO xenumeratetraslation (nombenum, nombmiembro, ididioma, traduccion)
VALUES ('enumSLDTipoElementoXML', 'Articulo', 'a0000000-0000-0000-0000-000000000001', 'Artículo'),
       ('enumSLDTipoElementoXML', 'Estructura', 'a0000000-0000-0000-0000-000000000001', 'Estructura'),
       ('enumSLDTipoElementoXML', 'Caracteristica', 'a0000000-0000-0000-0000-000000000001', 'Característica'),
       ('enumSLDTipoElementoXML', 'CaracteristicaValor', 'a0000000-0000-0000-0000-000000000001', 'Valor de característica'),
       ('enumSLDTipoElementoXML', 'Documento', 'a0000000-0000-0000-0000-000000000001', 'Documento')
ON CONFLICT DO NOTHING;
