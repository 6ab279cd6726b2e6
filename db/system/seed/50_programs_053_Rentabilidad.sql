-- 053 Rentabilidad: the profitability allocation screen (sources by tab: purchase and sales invoice
-- lines, journal lines, work reports, expenses) and the profitability query, under Ventas >
-- Rentabilidad; the enumerations their boxes and grids list.
SELECT standin.seed_program('Ventas', 'Rentabilidad', 'CIPARTIDAIMPUTACION', 'Imputación de rentabilidad',
                            'Expertis.Application.ERP.Rentabilidad',
                            'Cyrinex.Expertis.Application.ERP.Rentabilidad.CIPartidaImputacion');
SELECT standin.seed_program('Ventas', 'Rentabilidad', 'CIRENTABILIDAD', 'Consulta de rentabilidad',
                            'Expertis.Application.ERP.Rentabilidad',
                            'Cyrinex.Expertis.Application.ERP.Rentabilidad.CIRentabilidad');
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('RentabilidadPor', 'PorCliente', 0), ('RentabilidadPor', 'PorArticulo', 1),
       ('RentabilidadClasif', 'Empresa', 0), ('RentabilidadClasif', 'Fabricante', 4),
       ('RentabilidadClasif', 'AgrupacionFamilias', 5), ('RentabilidadClasif', 'Familia', 6),
       ('RentabilidadClasif', 'GestorComercial', 7), ('RentabilidadClasif', 'RepresentanteLegal', 8),
       ('RentabilidadClasif', 'RepresentanteEcr', 9),
       ('TipoPartida', 'Cliente', 0), ('TipoPartida', 'Articulo', 1),
       ('PartidaOrigen', 'FacturaCompra', 0), ('PartidaOrigen', 'FacturaVenta', 1), ('PartidaOrigen', 'Diarios', 2),
       ('PartidaOrigen', 'PartesTrabajo', 3), ('PartidaOrigen', 'Gastos', 4)
ON CONFLICT DO NOTHING;
INSERT INTO xenumeratetraslation (nombenum, nombmiembro, ididioma, traduccion)
SELECT e.nombenum, e.nombmiembro, 'a0000000-0000-0000-0000-000000000001', e.texto
  FROM (VALUES ('RentabilidadPor', 'PorCliente', 'Cliente'), ('RentabilidadPor', 'PorArticulo', 'Artículo'),
               ('RentabilidadClasif', 'Empresa', 'Empresa'), ('RentabilidadClasif', 'Fabricante', 'Fabricante'),
               ('RentabilidadClasif', 'AgrupacionFamilias', 'Agrupación de familias'), ('RentabilidadClasif', 'Familia', 'Familia'),
               ('RentabilidadClasif', 'GestorComercial', 'Gestor comercial'), ('RentabilidadClasif', 'RepresentanteLegal', 'Representante legal'),
               ('RentabilidadClasif', 'RepresentanteEcr', 'Representante de zona'),
               ('TipoPartida', 'Cliente', 'Cliente'), ('TipoPartida', 'Articulo', 'Artículo'),
               ('PartidaOrigen', 'FacturaCompra', 'Factura de compra'), ('PartidaOrigen', 'FacturaVenta', 'Factura de venta'),
               ('PartidaOrigen', 'Diarios', 'Diario contable'), ('PartidaOrigen', 'PartesTrabajo', 'Partes de trabajo'),
               ('PartidaOrigen', 'Gastos', 'Gastos')) AS e (nombenum, nombmiembro, texto)
ON CONFLICT DO NOTHING;
