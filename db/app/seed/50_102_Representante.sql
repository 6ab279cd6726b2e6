-- 102 Representante: a zone and a customer; a representative working it, with a commission on the
-- customer, on the zone, on an article type with a quantity tier, and one invoice line it earned on.
INSERT INTO tbmaestrozona (idzona, desczona) VALUES ('Z102N', 'Zona norte');
INSERT INTO tbmaestrocliente (idcliente, desccliente) VALUES ('C102CLI', 'Ferretería Norte');
INSERT INTO tbmaestrotipoarticulo (idtipo, desctipo) VALUES ('T102', 'Herrajes') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrorepresentante (idrepresentante, descrepresentante, idzona, cif, poblacion, iva, retencion)
VALUES ('R102-1', 'Luis Ortega', 'Z102N', '12345678Z', 'Bilbao', 21, 15);
INSERT INTO tbclienterepresentante (idcliente, idrepresentante, idarticulo, porcentaje) VALUES ('C102CLI', 'R102-1', '', 5);
INSERT INTO tbzonarepresentante (idzonarepresentante, idrepresentante, idzona, porcentaje) VALUES (1020001, 'R102-1', 'Z102N', 2);
INSERT INTO tbcomisionrepresentante (idcomisionrepresentante, idrepresentante, idtipo, porcentaje) VALUES (1020001, 'R102-1', 'T102', 3);
INSERT INTO tbcomisioncantidad (idcomisioncantidad, idcomisionrepresentante, qdesde, comision, porcentaje)
VALUES (1020001, 1020001, 100, 4, true);
INSERT INTO tbfacturaventacabecera (idfactura, nfactura, fechafactura, idcliente) VALUES (1020001, 'FV102-1', DATE '2026-01-15', 'C102CLI');
INSERT INTO tbfacturaventalinea (idlineafactura, idfactura, descarticulo, cantidad) VALUES (1020001, 1020001, 'Bisagras', 10);
INSERT INTO tbfacturaventarepresentante (marcarepresentante, idlineafactura, idrepresentante, porcentaje, comision)
VALUES (1020001, 1020001, 'R102-1', 5, 12.5);
-- The fiscal year of today, the default one (book A), whose 10-digit accounts the representatives'
-- and customers' account fields take (EjercicioContable.Predeterminado, GetNDigitosAuxiliar).
INSERT INTO tbmaestroejercicio (idejercicio, descejercicio, fechadesde, fechahasta, digitosauxiliar, nasiento,
                                predeterminado, aiva, monedaa, monedab)
VALUES (to_char(now(), 'YYYY'), 'Ejercicio ' || to_char(now(), 'YYYY'), date_trunc('year', now()),
        date_trunc('year', now()) + interval '1 year' - interval '1 day', 10, 1, true, true, 'EUR', 'EUR')
ON CONFLICT DO NOTHING;
