-- 196 Comercial: the offer states the program names (enumEstadoOfertaComercial; system rows),
-- with what each allows and the CRM sales state an opportunity takes from it, and a plain offer
-- type, the default one of new offers (TOFERTAPRE).
INSERT INTO tbofertacomercialestado (idestado, descestado, modificaroferta, lanzaraccion, sistema, idestadoventa) VALUES
    (0, 'Prospecto', true, false, true, 'PROSP'),
    (1, 'Enviada', true, true, true, 'OFER'),
    (2, 'Revisión enviada', false, false, true, 'OFER'),
    (3, 'Rechazada', false, false, true, 'PERD'),
    (4, 'En contrato', false, true, true, 'GAN'),
    (5, 'En parte de fabricación', false, true, true, 'GAN');

INSERT INTO tbofertacomercialtipo (idtipoofertacomercial, desctipooferta, actualizarcliente, lanzarcompra, lanzarventa) VALUES
    ('VENTA', 'Oferta de venta', true, false, true);
INSERT INTO tbparametro (idparametro, descparametro, valor) VALUES ('TOFERTAPRE', 'Tipo de oferta comercial predeterminado', 'VENTA')
ON CONFLICT DO NOTHING;

-- The offers' default counter (OfertaComercialCabecera.AsignarContadorPredeterminado).
INSERT INTO tbmaestrocontador (idcontador, desccontador, texto, contador, longitud, numerico)
    SELECT 'OFC', 'Ofertas comerciales', 'OF', 1, 6, false
     WHERE NOT EXISTS (SELECT 1 FROM tbmaestrocontador WHERE idcontador = 'OFC');
INSERT INTO tbentidadcontador (entidad, idcontador, predeterminado) VALUES ('OfertaComercialCabecera', 'OFC', true);
