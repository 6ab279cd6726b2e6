-- 002 AlbaranVenta: the type of the notes of services (parameter TALBSERV), the only notes for which MALB prints
-- its valued note of services (ALBSERVAL).
INSERT INTO tbmaestrotipoalbaran (idtipoalbaran, desctipoalbaran, facturable, sistema) VALUES ('V002S', 'Servicios', true, false) ON CONFLICT DO NOTHING;
INSERT INTO tbparametro (idparametro, descparametro, valor, entidad, campoentidad)
VALUES ('TALBSERV', 'Tipo de albarán de servicios', 'V002S', 'TipoAlbaran', 'IDTipoAlbaran') ON CONFLICT DO NOTHING;
