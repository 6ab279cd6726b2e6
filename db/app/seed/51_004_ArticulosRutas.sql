-- 004 Articulos, its route screens: a route type with an internal and an external operation, the
-- parameters the operation offers and one the route operation takes, a subcontractor with its
-- price (the subcontracting price update lists it) on an item's route.
INSERT INTO tbmaestrocentro (idcentro, desccentro, tasaejecuciona) VALUES
    ('R004C', 'Torneado', 20), ('R004E', 'Tratamientos externos', 0)
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrooperacion (idoperacion, descoperacion) VALUES
    ('R004TOR', 'Torneado'), ('R004TRT', 'Tratamiento térmico')
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroproveedor (idproveedor, descproveedor) VALUES ('R004PRV', 'Temples del Norte')
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, activo) VALUES ('R004ART', 'Eje torneado', true)
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroudmedida (idudmedida, descudmedida) VALUES ('R004U', 'Unidad')
ON CONFLICT DO NOTHING;
INSERT INTO tbtiporuta (idtiporuta, desctiporuta) VALUES ('R004T', 'Ruta de mecanizado')
ON CONFLICT DO NOTHING;
INSERT INTO tbruta (idrutaop, idtiporuta, idarticulo, idruta, secuencia, tipooperacion, idoperacion, descoperacion, idcentro,
                    tiempoprep, udtiempoprep, tiempoejecunit, udtiempoejec, udtiempo, idudproduccion) VALUES
    (400401, 'R004T', NULL, NULL, 10, 0, 'R004TOR', 'Torneado', 'R004C', 30, 2, 5, 2, 2, 'R004U'),
    (400402, 'R004T', NULL, NULL, 20, 1, 'R004TRT', 'Tratamiento térmico', 'R004E', 0, 2, 0, 2, 2, 'R004U'),
    (400403, NULL, 'R004ART', '01', 10, 1, 'R004TRT', 'Tratamiento térmico', 'R004E', 0, 2, 0, 2, 2, 'R004U')
ON CONFLICT DO NOTHING;
INSERT INTO tbarticuloruta (idarticulo, idruta, descruta, principal) VALUES ('R004ART', '01', 'Ruta principal', true)
ON CONFLICT DO NOTHING;
INSERT INTO tboperaciondetalle (idparametro, idoperacion, descparametro, valor) VALUES
    ('R004VEL', 'R004TOR', 'Velocidad de corte', '120'), ('R004AVA', 'R004TOR', 'Avance', '0.2')
ON CONFLICT DO NOTHING;
INSERT INTO tbrutaparametro (id, idrutaop, idparametro, secuencia, descparametro, valor) VALUES
    (400401, 400401, 'R004VEL', 1, 'Velocidad de corte', '120')
ON CONFLICT DO NOTHING;
INSERT INTO tbrutaproveedor (idrutaop, idcentro, idproveedor, principal, plazosub) VALUES
    (400402, 'R004E', 'R004PRV', true, 3), (400403, 'R004E', 'R004PRV', true, 3)
ON CONFLICT DO NOTHING;
INSERT INTO tbrutaproveedorlinea (idlinearutaproveedor, idrutaop, idcentro, idproveedor, qdesde, precio) VALUES
    (400401, 400402, 'R004E', 'R004PRV', 0, 12), (400402, 400403, 'R004E', 'R004PRV', 0, 15)
ON CONFLICT DO NOTHING;
