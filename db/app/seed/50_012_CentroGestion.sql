-- 012 CentroGestion: two management centres, the warehouses of the first and the one that
-- supplies its internal requests, and the first as the seeded user's (admin's) default centre.
INSERT INTO tbmaestrocentrogestion (idcentrogestion, desccentrogestion, direccion, codpostal, poblacion, provincia,
                                    telefono, sedecentral)
VALUES ('CG01', 'Sede central', 'Calle Mayor 1', '28001', 'Madrid', 'Madrid', '910000001', true),
       ('CG02', 'Delegación norte', 'Gran Vía 10', '48001', 'Bilbao', 'Bizkaia', '940000002', false)
ON CONFLICT (idcentrogestion) DO NOTHING;
INSERT INTO tbmaestroalmacen (idalmacen, descalmacen, idcentrogestion)
VALUES ('CG01A1', 'Almacén central', 'CG01'), ('CG01A2', 'Almacén de devoluciones', 'CG01')
ON CONFLICT (idalmacen) DO NOTHING;
INSERT INTO tbcentrogestalmsuminist (idcentrogestion, idalmacen) VALUES ('CG01', 'CG01A1');
INSERT INTO tbusuariocentrogestion (idusuario, idcentrogestion, predeterminado)
VALUES ('c0000000-0000-0000-0000-000000000001', 'CG01', true) ON CONFLICT DO NOTHING;
