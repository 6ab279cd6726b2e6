-- 035 GestionEDI: an invoice of the EDI customer still to send (two lines), and the model that
-- writes an invoice as an EDI file for the format EDI01 (FVEDI: grouped by header, one FAC
-- segment with the invoice's number, date, consignee and total, then one LIN segment per line
-- with the article, the customer's reference, quantity, price and amount; texts as EDI keeps them,
-- amounts zero-filled; lines end in CR LF).
INSERT INTO tbfacturaventacabecera (idfactura, nfactura, fechafactura, idcliente, cambioa, cambiob, estado, imptotal, generadofichero)
VALUES (208001, 'FV208-1', '2026-03-15', 'EDICLI', 1, 1, 0, 54, false);
INSERT INTO tbfacturaventalinea (idlineafactura, idfactura, idarticulo, descarticulo, cantidad, precio, importe, importea, importeb)
VALUES (208001, 208001, 'EDI-ART', 'Caja de tornillos', 12, 3.5, 42, 42, 42),
       (208002, 208001, 'EDI-ART', 'Caja de tornillos', 4, 3, 12, 12, 12);

INSERT INTO tbficherosmodelo (idmodelo, descmodelo, periododeclaracion, tiposalida, escribirenlinea, anual, idediformato, agrupedi, iddelfila, iddelcol, idcaltexto)
VALUES ('FVEDI', 'Factura EDI', 0, 0, false, true, 'EDI01', 3, 2, 0, 0);
INSERT INTO tbficherosmodelodetalle (idtipofichero, pagina, numero, posicion, longitud, tipodato, descripcion, id, expresion, tipo, nombrecampo, rutafichero, generarfichero, paginaactiva, paginapadre, tiposalida)
VALUES ('FVEDI', '1', 10, 1, 0, 0, 'Cabecera de la factura', 'FAC', 'xEDIFacturaCabecera', 97, 'FAC', 'EDI', true, true, NULL, 0),
       ('FVEDI', '1', 20, 1, 3, 7, 'Segmento', 'FAC', 'Segmento', 98, 'Segmento', 'EDI', true, true, NULL, 0),
       ('FVEDI', '1', 30, 4, 15, 7, 'Número de factura', 'FAC', 'NFactura', 98, 'NFactura', 'EDI', true, true, NULL, 0),
       ('FVEDI', '1', 40, 19, 17, 7, 'Consignatario', 'FAC', 'IDConsignatario', 98, 'IDConsignatario', 'EDI', true, true, NULL, 0),
       ('FVEDI', '1', 50, 36, 10, 1, 'Total', 'FAC', 'ImpTotal', 98, 'ImpTotal', 'EDI', true, true, NULL, 0),
       ('FVEDI', '2', 10, 1, 0, 0, 'Líneas de la factura', 'LIN', 'xEDIFacturaLineas', 97, 'LIN', 'EDI', true, true, NULL, 0),
       ('FVEDI', '2', 20, 1, 3, 7, 'Segmento', 'LIN', 'Segmento', 98, 'Segmento', 'EDI', true, true, NULL, 0),
       ('FVEDI', '2', 30, 4, 25, 7, 'Artículo', 'LIN', 'IDArticulo', 98, 'IDArticulo', 'EDI', true, true, NULL, 0),
       ('FVEDI', '2', 40, 29, 25, 7, 'Referencia del cliente', 'LIN', 'RefCliente', 98, 'RefCliente', 'EDI', true, true, NULL, 0),
       ('FVEDI', '2', 50, 54, 10, 1, 'Cantidad', 'LIN', 'Cantidad', 98, 'Cantidad', 'EDI', true, true, NULL, 0),
       ('FVEDI', '2', 60, 64, 10, 1, 'Importe', 'LIN', 'Importe', 98, 'Importe', 'EDI', true, true, NULL, 0);
