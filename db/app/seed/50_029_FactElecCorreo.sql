-- 029 FactElecCorreo: the electronic invoices' settings (tbParametro: the PDF folder, the timestamp
-- server, XAdES-XL or EPES, whether the last certificate is used again and which one), the Facturae
-- model of the files' templates (FACTURAE: its root element and the XML folder), and the mail
-- account the sales invoices are sent with, pointing at a local SMTP server (port 2525).
-- The PDF and XML folders are absolute, under /tmp, which every machine has: the code appends
-- its own backslashes ("\Pendientes\"), which MONO_IOMAP=all maps only in an absolute path.
INSERT INTO tbparametro (idparametro, descparametro, valor)
VALUES ('DIRFACELEC', 'Directorio de las facturas electrónicas', '/tmp/FacturaElectronica/PDF'),
       ('URLTSA', 'Servidor de sellado de tiempo', ''),
       ('FEXADESXL', 'Factura electrónica: firma XAdES-XL', '0'),
       ('FEULTCERT', 'Factura electrónica: usar el último certificado', '0'),
       ('FEIDCERT', 'Factura electrónica: último certificado', '')
ON CONFLICT (idparametro) DO NOTHING;

INSERT INTO tbficherosmodelo (idmodelo, descmodelo, periododeclaracion, tiposalida, escribirenlinea, anual, iddelfila, iddelcol, idcaltexto)
VALUES ('FACTURAE', 'Factura electrónica (Facturae)', 0, 1, false, false, 0, 0, 0);

INSERT INTO tbficherosmodelodetalle (idtipofichero, pagina, numero, posicion, longitud, tipodato, descripcion, expresion, tipo, nombrecampo, rutafichero, generarfichero, paginaactiva, paginapadre, tiposalida)
VALUES ('FACTURAE', '1', 10, 0, 0, 0, 'Raíz: Facturae', 'xmlns:fe="http://www.facturae.gob.es/formato/Versiones/Facturaev3_2_2.xml"', 17, 'Facturae', '/tmp/FacturaElectronica/XML', true, true, '0', 1);

INSERT INTO tbmaestrocorreos (idcorreo, entidad, smtpserver, portserver, usessl, correo, username, asunto, cuerpo)
VALUES (29001, 'FacturaVentaCabecera', 'localhost', 2525, false, 'facturacion@empresa.local', '', NULL, NULL);
