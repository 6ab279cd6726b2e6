-- 055 SII: a successor entity, and a sending of an issued invoice with the agency's answer, so that the
-- SII screens show what was sent (the invoices, customers and suppliers are the seeds of their parts).
INSERT INTO tbSIIEntidadSucedida (NifEntidad, NombreEntidad) VALUES ('B00000001', 'Entidad Absorbida SL')
ON CONFLICT DO NOTHING;
INSERT INTO tbSIIControlEnvio (IDSIIControlEnvio, FechaEnvio, TipoOperacion, FicheroEnviado, FicheroRecibido, EstadoEnvio, CSV)
VALUES ('55000000-0000-0000-0000-000000000001', now() - interval '1 day', 0, 'FE_envio_1.xml', 'FE_respuesta_1.xml', 0, 'CSV0550001')
ON CONFLICT DO NOTHING;
INSERT INTO tbSIIControlEnvioLinea (IDSIIControlEnvioLinea, IDSIIControlEnvio, IDFacturaVenta, NFactura, Ejercicio, Periodo,
                                      TipoOperacion, EstadoEnvio, EstadoRegistro)
SELECT '55000000-0000-0000-0000-000000000011', '55000000-0000-0000-0000-000000000001', f.IDFactura, f.NFactura,
       CAST(EXTRACT(YEAR FROM f.FechaFactura) AS integer), lpad(CAST(EXTRACT(MONTH FROM f.FechaFactura) AS varchar), 2, '0'), 0, 0, 0
FROM tbFacturaVentaCabecera f ORDER BY f.IDFactura LIMIT 1
ON CONFLICT DO NOTHING;

-- The code lists the SII screens read besides 084's (ExpertisEnum = enumSIIListaCodigos; SIIValorEnum =
-- the value of the agency contract's enum for the code): countries and member states, the states of a
-- sending, of a record and of its match with the counterpart, the means of payment, the periods of a
-- declaration, yes/no, the agency's error codes and the states of a due date's record.
INSERT INTO tbsiilistacodigos (idlista, desclista, expertisenum) VALUES
    ('L3.3', 'Clave de régimen especial (trascendencia tributaria)', 7),
    ('L11', 'Tipo de operación intracomunitaria', 11),
    ('L12', 'Clave de declarado intracomunitario', 12),
    ('PAISES', 'Códigos de país', 13),
    ('L13', 'Estados miembros', 14),
    ('L6', 'Situación del inmueble', 15),
    ('L23', 'Estado de cuadre', 19),
    ('L24', 'Estado del registro', 20),
    ('L25', 'Estado del envío', 21),
    ('L22', 'Medio de pago o cobro', 22),
    ('PERIODIC', 'Periodicidad', 24),
    ('SINO', 'Sí / No', 25),
    ('ERRORES', 'Códigos de error de la AEAT', 27),
    ('ESTVTO', 'Estado del registro de vencimientos', 28)
ON CONFLICT DO NOTHING;
INSERT INTO tbsiilistacodigoslinea (idlista, idcodigo, desccodigo, siivalorenum) VALUES
    ('L3.3', '01', 'Operación de régimen general', 0),
    ('L11', 'A', 'Envío o recepción de bienes para informe pericial o reparación', 0),
    ('L11', 'B', 'Ventas de bienes en consigna', 1),
    ('L12', 'D', 'Declarante', 0), ('L12', 'R', 'Remitente', 1),
    ('PAISES', 'ES', 'España', 0), ('PAISES', 'FR', 'Francia', 1), ('PAISES', 'DE', 'Alemania', 2),
    ('PAISES', 'PT', 'Portugal', 3), ('PAISES', 'IT', 'Italia', 4), ('PAISES', 'US', 'Estados Unidos', 5),
    ('L13', 'FR', 'Francia', 0), ('L13', 'DE', 'Alemania', 1), ('L13', 'PT', 'Portugal', 2), ('L13', 'IT', 'Italia', 3),
    ('L6', '1', 'Inmueble con referencia catastral en España salvo País Vasco y Navarra', 0),
    ('L6', '2', 'Inmueble en País Vasco o Navarra', 1),
    ('L6', '3', 'Inmueble sin referencia catastral', 2),
    ('L6', '4', 'Inmueble en el extranjero', 3),
    ('L23', '1', 'No contrastable', 0), ('L23', '2', 'En proceso de contraste', 1), ('L23', '3', 'No contrastada', 2),
    ('L23', '4', 'Parcialmente contrastada', 3), ('L23', '5', 'Contrastada', 4),
    ('L24', 'Correcta', 'Correcta', 0), ('L24', 'AceptadaConErrores', 'Aceptada con errores', 1), ('L24', 'Anulada', 'Anulada', 2),
    ('L25', 'Correcto', 'Correcto', 0), ('L25', 'ParcialmenteCorrecto', 'Parcialmente correcto', 1), ('L25', 'Incorrecto', 'Incorrecto', 2),
    ('L22', '01', 'Transferencia', 0), ('L22', '02', 'Cheque', 1), ('L22', '03', 'No se cobra / paga', 2),
    ('L22', '04', 'Otros medios de cobro / pago', 3), ('L22', '05', 'Domiciliación bancaria', 4),
    ('PERIODIC', '01', 'Enero', 0), ('PERIODIC', '02', 'Febrero', 1), ('PERIODIC', '03', 'Marzo', 2),
    ('PERIODIC', '04', 'Abril', 3), ('PERIODIC', '05', 'Mayo', 4), ('PERIODIC', '06', 'Junio', 5),
    ('PERIODIC', '07', 'Julio', 6), ('PERIODIC', '08', 'Agosto', 7), ('PERIODIC', '09', 'Septiembre', 8),
    ('PERIODIC', '10', 'Octubre', 9), ('PERIODIC', '11', 'Noviembre', 10), ('PERIODIC', '12', 'Diciembre', 11),
    ('PERIODIC', '0A', 'Anual', 12),
    ('SINO', 'S', 'Sí', 0), ('SINO', 'N', 'No', 1),
    ('ERRORES', '3000', 'Factura duplicada', 3000),
    ('ERRORES', '3001', 'El registro no existe en el sistema de la AEAT', 3001),
    ('ERRORES', '1100', 'Valor o tipo incorrecto del campo', 1100),
    ('ESTVTO', 'Correcto', 'Correcto', 0), ('ESTVTO', 'AceptadoConErrores', 'Aceptado con errores', 1),
    ('ESTVTO', 'Incorrecto', 'Incorrecto', 2)
ON CONFLICT DO NOTHING;
-- The periods of the yearly records (the cash collections screen's list Ejercicios): the whole year.
INSERT INTO tbsiilistacodigos (idlista, desclista, expertisenum) VALUES ('EJERCICIOS', 'Periodos de los registros anuales', 23)
ON CONFLICT DO NOTHING;
INSERT INTO tbsiilistacodigoslinea (idlista, idcodigo, desccodigo, siivalorenum) VALUES ('EJERCICIOS', '0A', 'Anual', 12)
ON CONFLICT DO NOTHING;
-- A purchase invoice of an investment good of this year (from the 015 supplier), to be sent to the SII.
INSERT INTO tbfacturacompracabecera (idfactura, nfactura, sufactura, fechafactura, idproveedor, idmoneda, estado,
                                     enviarsii, idclaveregimenespecial, idclavetipofactura, baseimponible, impiva, imptotal)
VALUES (55001, 'FC055-BI1', 'P-BI1', date_trunc('year', now()) + interval '10 days', 'P015PRV', 'EUR', 1, true, '01', 'F1', 5000, 1050, 6050)
ON CONFLICT DO NOTHING;
-- The regional agencies' settings lists (Araba LC1, Bizkaia LC2, Gipuzkoa LC3: SIISettings reads the one of
-- the agency of parameter SIIHACIEN): their services' addresses point at this machine's stand-in, as LC does.
INSERT INTO tbsiilistacodigos (idlista, desclista, expertisenum) VALUES
    ('LC1', 'Configuración SII (Araba)', NULL), ('LC2', 'Configuración SII (Bizkaia)', NULL), ('LC3', 'Configuración SII (Gipuzkoa)', NULL)
ON CONFLICT DO NOTHING;
INSERT INTO tbsiilistacodigoslinea (idlista, idcodigo, desccodigo)
SELECT r.idlista, l.idcodigo, l.desccodigo
FROM tbsiilistacodigoslinea l CROSS JOIN (VALUES ('LC1'), ('LC2'), ('LC3')) AS r(idlista)
WHERE l.idlista = 'LC'
ON CONFLICT DO NOTHING;
-- Two intra-community customers whose VAT numbers the VIES check reads: a French one of the form of its
-- member state's numbers, and a German one that hasn't it.
INSERT INTO tbmaestrocliente (idcliente, desccliente, razonsocial, cifcliente, idpais, tipodocidentidad) VALUES
    ('C055VIES', 'Distribution Lyon SARL', 'Distribution Lyon SARL', 'FR40303265045', 'FR', 2),
    ('C055VIES2', 'Handel Köln GmbH', 'Handel Köln GmbH', 'DE12345', 'DE', 2)
ON CONFLICT DO NOTHING;
-- The SII parameters group (the SII screens' parameters dialog shows the parameters of the group of
-- abbreviation SII) and the parameters the SII services read besides 084's: where the messages sent and
-- received are written, the certificate presented (its serial number, kept once chosen; always asked or
-- not), the agency's code of a duplicate invoice, whether only posted invoices are sent, the corrective
-- invoice keys and whether the series goes before the number of a sales invoice.
INSERT INTO tbparametrogrupo (idgrupoparametro, descgrupoparametro, abreviatura) VALUES (55, 'SII', 'SII')
ON CONFLICT DO NOTHING;
INSERT INTO tbparametro (idparametro, descparametro, valor, tipoparametro) VALUES
    ('SIIAPPFICH', 'SII: carpeta de los mensajes enviados y recibidos', 'FicherosSII', 1),
    ('SIISNCERT', 'SII: número de serie del certificado', '0', 1),
    ('SIISOLCERT', 'SII: pedir el certificado en cada envío', 'False', 0),
    ('SIIFRADUP', 'SII: código de error de factura duplicada', '3000', 3),
    ('SIICONTA', 'SII: enviar sólo facturas contabilizadas', 'False', 0),
    ('SIIFERECTI', 'SII: clave de factura rectificativa emitida', 'R1', 1),
    ('SIIFRRECTI', 'SII: clave de factura rectificativa recibida', 'R1', 1),
    ('SIISERIEFV', 'SII: concatenar la serie al número de factura de venta', 'False', 0)
ON CONFLICT DO NOTHING;
UPDATE tbparametro SET idgrupoparametro = 55 WHERE idparametro IN
    ('SIITAMPAG', 'SIIMODPRU', 'SIIHACIEN', 'SIIAPPFICH', 'SIISNCERT', 'SIISOLCERT', 'SIIFRADUP', 'SIICONTA', 'SIIFERECTI', 'SIIFRRECTI', 'SIISERIEFV');
-- An issued invoice and a received one of this year to send to the SII (FE / FR), with their VAT
-- bases, for a Spanish customer and supplier with a valid NIF.
INSERT INTO tbmaestrocliente (idcliente, desccliente, razonsocial, cifcliente, idpais) VALUES
    ('C055SII', 'Comercial SII, S.L.', 'Comercial SII, S.L.', 'B55000001', 'ES')
ON CONFLICT DO NOTHING;
INSERT INTO tbfacturaventacabecera (idfactura, nfactura, fechafactura, idcliente, cifcliente, razonsocial, idpais, idmoneda, estado,
                                    enviarsii, idclaveregimenespecial, idclavetipofactura, baseimponible, impiva, imptotal)
VALUES (55101, 'FV055-E1', date_trunc('year', now()) + interval '20 days', 'C055SII', 'B55000001', 'Comercial SII, S.L.', 'ES', 'EUR', 1,
        true, '01', 'F1', 100, 21, 121)
ON CONFLICT DO NOTHING;
INSERT INTO tbfacturaventabaseimponible (idfactura, idtipoiva, baseimponible, baseimponiblea, factor, impiva, impivaa)
VALUES (55101, 'V002G', 100, 100, 21, 21, 21)
ON CONFLICT DO NOTHING;
INSERT INTO tbfacturacompracabecera (idfactura, nfactura, sufactura, fechafactura, sufechafactura, idproveedor, cifproveedor, idpais,
                                     idmoneda, estado, enviarsii, idclaveregimenespecial, idclavetipofactura, baseimponible, impiva, imptotal)
VALUES (55102, 'FC055-R1', 'P-R1', date_trunc('year', now()) + interval '20 days', date_trunc('year', now()) + interval '18 days',
        'P015PRV', 'B01500001', 'ES', 'EUR', 1, true, '01', 'F1', 200, 42, 242)
ON CONFLICT DO NOTHING;
INSERT INTO tbfacturacomprabaseimponible (idfactura, idtipoiva, baseimponible, baseimponiblea, factor, impiva, impivaa)
VALUES (55102, 'V002G', 200, 200, 21, 42, 42)
ON CONFLICT DO NOTHING;
-- What the SII services' other paths send, of this year: an issued invoice without special regime key under
-- cash-basis VAT (its key is the cash regime's, 07); a service to an intra-community customer (broken down by
-- kind of operation); a travellers' VAT refund; an import with its customs invoice (DUA); a received invoice of
-- reverse charge (VAT type I040); an intra-community operation (goods sent by a German supplier for repair); and
-- a payment of the received invoice FC055-R1.
INSERT INTO tbsiilistacodigoslinea (idlista, idcodigo, desccodigo, siivalorenum) VALUES
    ('L3.1', '07', 'Régimen especial del criterio de caja', 6)
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrotipoarticulo (idtipo, desctipo, servicio, venta) VALUES ('S055', 'Servicios', true, true)
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, idtipo, idtipoiva, activo, venta) VALUES
    ('A055SERV', 'Asesoría técnica', 'S055', 'V002G', true, true)
ON CONFLICT DO NOTHING;
INSERT INTO tbfacturaventacabecera (idfactura, nfactura, fechafactura, idcliente, cifcliente, razonsocial, idpais, idmoneda, estado,
                                    enviarsii, ivacaja, devolucionivaviajeros, idclaveregimenespecial, idclavetipofactura,
                                    baseimponible, impiva, imptotal)
VALUES (55103, 'FV055-E2', date_trunc('year', now()) + interval '21 days', 'C055SII', 'B55000001', 'Comercial SII, S.L.', 'ES', 'EUR', 1,
        true, true, false, NULL, NULL, 100, 21, 121),
       (55104, 'FV055-E3', date_trunc('year', now()) + interval '22 days', 'C055VIES', 'FR40303265045', 'Distribution Lyon SARL', 'FR',
        'EUR', 1, true, false, false, '01', 'F1', 300, 63, 363),
       (55105, 'FV055-V1', date_trunc('year', now()) + interval '23 days', 'C055SII', 'B55000001', 'Comercial SII, S.L.', 'ES', 'EUR', 1,
        true, false, true, '01', 'F1', 50, 10.5, 60.5)
ON CONFLICT DO NOTHING;
INSERT INTO tbfacturaventabaseimponible (idfactura, idtipoiva, baseimponible, baseimponiblea, factor, impiva, impivaa) VALUES
    (55103, 'V002G', 100, 100, 21, 21, 21), (55104, 'V002G', 300, 300, 21, 63, 63), (55105, 'V002G', 50, 50, 21, 10.5, 10.5)
ON CONFLICT DO NOTHING;
INSERT INTO tbfacturaventalinea (idlineafactura, idfactura, idarticulo, descarticulo, cantidad, precio, importe, importea, idtipoiva, impiva)
VALUES (5510401, 55104, 'A055SERV', 'Asesoría técnica', 1, 300, 300, 300, 'V002G', 63)
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroproveedor (idproveedor, descproveedor, razonsocial, cifproveedor, idpais, tipodocidentidad, direccion, codpostal, poblacion)
VALUES ('P055UE', 'Werkzeug Schmidt', 'Werkzeug Schmidt GmbH', 'DE123456789', 'DE', 2, 'Hauptstraße 5', '80331', 'München')
ON CONFLICT DO NOTHING;
INSERT INTO tbfacturacompracabecera (idfactura, nfactura, sufactura, fechafactura, sufechafactura, idproveedor, cifproveedor, idpais,
                                     idmoneda, estado, enviarsii, importacion, idfacturadua, tipooperintra, idclaveregimenespecial,
                                     idclavetipofactura, baseimponible, impiva, imptotal)
VALUES (55106, 'FC055-DUA', 'DUA-055', date_trunc('year', now()) + interval '24 days', date_trunc('year', now()) + interval '24 days',
        'P015PRV', 'B01500001', 'ES', 'EUR', 1, false, false, NULL, NULL, '01', 'F5', 1000, 210, 1210),
       (55107, 'FC055-IMP', 'P-IMP1', date_trunc('year', now()) + interval '24 days', date_trunc('year', now()) + interval '22 days',
        'P015PRV', 'B01500001', 'ES', 'EUR', 1, true, true, 55106, NULL, NULL, NULL, 1000, 0, 1000),
       (55108, 'FC055-ISP', 'P-ISP1', date_trunc('year', now()) + interval '25 days', date_trunc('year', now()) + interval '25 days',
        'P015PRV', 'B01500001', 'ES', 'EUR', 1, true, false, NULL, NULL, '01', 'F1', 500, 0, 500),
       (55109, 'FC055-UE1', 'RE-7', date_trunc('year', now()) + interval '26 days', date_trunc('year', now()) + interval '26 days',
        'P055UE', 'DE123456789', 'DE', 'EUR', 1, true, false, NULL, 0, '09', 'F1', 0, 0, 0)
ON CONFLICT DO NOTHING;
INSERT INTO tbfacturacomprabaseimponible (idfactura, idtipoiva, baseimponible, baseimponiblea, factor, impiva, impivaa, impsinrepercutira)
VALUES (55106, 'V002G', 1000, 1000, 21, 210, 210, 0), (55108, 'I040', 500, 500, 0, 0, 0, 105)
ON CONFLICT DO NOTHING;
INSERT INTO tbfacturacompralinea (idlineafactura, idfactura, descarticulo, cantidad, precio, importe, importea)
VALUES (5510901, 55109, 'Torno para reparación', 1, 0, 0, 0)
ON CONFLICT DO NOTHING;
INSERT INTO tbpago (idpago, idfactura, nfactura, idproveedor, idmoneda, fechavencimiento, fechapago, impvencimiento, impvencimientoa, situacion)
VALUES (5510201, 55102, 'FC055-R1', 'P015PRV', 'EUR', date_trunc('year', now()) + interval '50 days',
        date_trunc('year', now()) + interval '50 days', 242, 242, 1)
ON CONFLICT DO NOTHING;
