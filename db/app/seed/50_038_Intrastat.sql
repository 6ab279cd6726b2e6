-- 038 Intrastat: two EU countries, a customer in France and a supplier in Germany, an article with its
-- statistical heading and net weight; two sales invoices to France and two purchase invoices from
-- Germany (of each, one already in declaration 1/2025, one not declared yet); the Intrastat file
-- models of sales and purchases (detailed: one line per invoice line; summarized: one line per country and
-- heading), delimited by ";" with a CRLF after each line, written to the folder "Intrastat".
INSERT INTO tbmaestropais (idpais, descpais, extranjero, cee, codigoiso) VALUES
    ('FR', 'Francia', true, true, 'FR'), ('DE', 'Alemania', true, true, 'DE')
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrocliente (idcliente, desccliente, idpais, idmoneda) VALUES ('I038CLI', 'Vins de Bordeaux SARL', 'FR', 'EUR') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroproveedor (idproveedor, descproveedor, idpais, idmoneda) VALUES ('I038PRV', 'Maschinenbau Köhler GmbH', 'DE', 'EUR') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, pesoneto, idpartidaestadistica)
VALUES ('I038ART', 'Vino tinto crianza 75 cl', 1.2, '22042109') ON CONFLICT DO NOTHING;
INSERT INTO tbfacturaventacabecera (idfactura, nfactura, fechafactura, idcliente, idmoneda, cambioa, cambiob, estado,
                                    ndeclaracionintrastat, añodeclaracionintrastat)
VALUES (380001, 'FI038-0001', '2025-01-15', 'I038CLI', 'EUR', 1, 1, 0, 1, 2025),
       (380002, 'FI038-0002', '2025-02-10', 'I038CLI', 'EUR', 1, 1, 0, NULL, NULL)
ON CONFLICT DO NOTHING;
INSERT INTO tbfacturaventalinea (idlineafactura, idfactura, idarticulo, descarticulo, cantidad, precio, importe, importea, importeb)
VALUES (380011, 380001, 'I038ART', 'Vino tinto crianza 75 cl', 100, 6, 600, 600, 600),
       (380012, 380001, 'I038ART', 'Vino tinto crianza 75 cl (muestras)', 20, 5, 100, 100, 100),
       (380021, 380002, 'I038ART', 'Vino tinto crianza 75 cl', 50, 6, 300, 300, 300)
ON CONFLICT DO NOTHING;
INSERT INTO tbfacturacompracabecera (idfactura, nfactura, fechafactura, idproveedor, idmoneda, cambioa, cambiob, estado,
                                     ndeclaracionintrastat, añodeclaracionintrastat)
VALUES (380101, 'FCI038-0001', '2025-01-20', 'I038PRV', 'EUR', 1, 1, 0, 1, 2025),
       (380102, 'FCI038-0002', '2025-02-12', 'I038PRV', 'EUR', 1, 1, 0, NULL, NULL)
ON CONFLICT DO NOTHING;
INSERT INTO tbfacturacompralinea (idlineafactura, idfactura, idarticulo, descarticulo, cantidad, precio, importe, importea, importeb)
VALUES (380111, 380101, 'I038ART', 'Vino tinto crianza 75 cl', 10, 4, 40, 40, 40),
       (380121, 380102, 'I038ART', 'Vino tinto crianza 75 cl', 5, 4, 20, 20, 20)
ON CONFLICT DO NOTHING;

INSERT INTO tbficherosmodelo (idmodelo, descmodelo, periododeclaracion, tiposalida, escribirenlinea, mensual, iddelfila, iddelcol, idcaltexto)
VALUES ('INSVENTA', 'Intrastat de ventas (expediciones)', 0, 2, false, true, 2, 2, 0),
       ('INSVENTARES', 'Intrastat de ventas resumido', 0, 2, false, true, 2, 2, 0),
       ('INSCOMP', 'Intrastat de compras (introducciones)', 0, 2, false, true, 2, 2, 0),
       ('INSCOMPRES', 'Intrastat de compras resumido', 0, 2, false, true, 2, 2, 0)
ON CONFLICT DO NOTHING;
-- Each model is one page: its family row (Tipo 99) names the view read for the declaration, its
-- fields (Tipo 98) the view's columns, in order (TipoDato 0 text, 1 number; Longitud pads them).
INSERT INTO tbficherosmodelodetalle (idtipofichero, pagina, numero, posicion, longitud, tipodato, descripcion, id, expresion, tipo, rutafichero, generarfichero, paginaactiva, tiposalida)
VALUES ('INSVENTA', '1', 10, 0, NULL, 0, 'Líneas de la declaración', 'L', 'VCtlCIIntrastatVenta', 99, 'Intrastat', true, true, 2),
       ('INSVENTA', '1', 20, 1, NULL, 0, 'País de destino', 'L', 'CodigoISO', 98, 'Intrastat', true, true, 2),
       ('INSVENTA', '1', 30, 2, NULL, 0, 'Factura', 'L', 'NFactura', 98, 'Intrastat', true, true, 2),
       ('INSVENTA', '1', 40, 3, 8, 0, 'Partida estadística', 'L', 'IDPartidaEstadistica', 98, 'Intrastat', true, true, 2),
       ('INSVENTA', '1', 50, 4, 10, 1, 'Masa neta (kg)', 'L', 'PesoNeto', 98, 'Intrastat', true, true, 2),
       ('INSVENTA', '1', 60, 5, 10, 1, 'Unidades', 'L', 'Cantidad', 98, 'Intrastat', true, true, 2),
       ('INSVENTA', '1', 70, 6, 11, 1, 'Valor facturado', 'L', 'ImporteA', 98, 'Intrastat', true, true, 2),
       ('INSVENTARES', '1', 10, 0, NULL, 0, 'Totales de la declaración', 'R', 'vIntrastatVentaResumen', 99, 'Intrastat', true, true, 2),
       ('INSVENTARES', '1', 20, 1, NULL, 0, 'País de destino', 'R', 'CodigoISO', 98, 'Intrastat', true, true, 2),
       ('INSVENTARES', '1', 30, 2, 8, 0, 'Partida estadística', 'R', 'IDPartidaEstadistica', 98, 'Intrastat', true, true, 2),
       ('INSVENTARES', '1', 40, 3, 10, 1, 'Masa neta (kg)', 'R', 'PesoNeto', 98, 'Intrastat', true, true, 2),
       ('INSVENTARES', '1', 50, 4, 10, 1, 'Unidades', 'R', 'Cantidad', 98, 'Intrastat', true, true, 2),
       ('INSVENTARES', '1', 60, 5, 11, 1, 'Valor facturado', 'R', 'ImporteA', 98, 'Intrastat', true, true, 2),
       ('INSCOMP', '1', 10, 0, NULL, 0, 'Líneas de la declaración', 'L', 'VCtlCIIntrastatCompra', 99, 'Intrastat', true, true, 2),
       ('INSCOMP', '1', 20, 1, NULL, 0, 'País de procedencia', 'L', 'CodigoISO', 98, 'Intrastat', true, true, 2),
       ('INSCOMP', '1', 30, 2, NULL, 0, 'Factura', 'L', 'NFactura', 98, 'Intrastat', true, true, 2),
       ('INSCOMP', '1', 40, 3, 8, 0, 'Partida estadística', 'L', 'IDPartidaEstadistica', 98, 'Intrastat', true, true, 2),
       ('INSCOMP', '1', 50, 4, 10, 1, 'Masa neta (kg)', 'L', 'PesoNeto', 98, 'Intrastat', true, true, 2),
       ('INSCOMP', '1', 60, 5, 10, 1, 'Unidades', 'L', 'Cantidad', 98, 'Intrastat', true, true, 2),
       ('INSCOMP', '1', 70, 6, 11, 1, 'Valor facturado', 'L', 'ImporteA', 98, 'Intrastat', true, true, 2),
       ('INSCOMPRES', '1', 10, 0, NULL, 0, 'Totales de la declaración', 'R', 'vIntrastatCompraResumen', 99, 'Intrastat', true, true, 2),
       ('INSCOMPRES', '1', 20, 1, NULL, 0, 'País de procedencia', 'R', 'CodigoISO', 98, 'Intrastat', true, true, 2),
       ('INSCOMPRES', '1', 30, 2, 8, 0, 'Partida estadística', 'R', 'IDPartidaEstadistica', 98, 'Intrastat', true, true, 2),
       ('INSCOMPRES', '1', 40, 3, 10, 1, 'Masa neta (kg)', 'R', 'PesoNeto', 98, 'Intrastat', true, true, 2),
       ('INSCOMPRES', '1', 50, 4, 10, 1, 'Unidades', 'R', 'Cantidad', 98, 'Intrastat', true, true, 2),
       ('INSCOMPRES', '1', 60, 5, 11, 1, 'Valor facturado', 'R', 'ImporteA', 98, 'Intrastat', true, true, 2)
ON CONFLICT DO NOTHING;
