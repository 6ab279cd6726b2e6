-- 061 Tipos: a tax, a delivery note type (invoiced) and a system one, a classification and a line
-- type, and a VAT type with one earlier rate in its history.
INSERT INTO tbmaestroimpuesto (idimpuesto, descimpuesto, factor) VALUES ('I061', 'Impuesto sobre envases', 0.5);
INSERT INTO tbmaestrotipoalbaran (idtipoalbaran, desctipoalbaran, facturable, sistema)
VALUES ('A061', 'Venta ordinaria', true, false), ('A061S', 'Depósito', false, true);
INSERT INTO tbmaestrotipoclasif (idtipoclasif, desctipoclasif) VALUES ('CL061', 'Clasificación general');
INSERT INTO tbmaestrotipolinea (idtipolinea, desctipolinea) VALUES ('L061', 'Línea de servicio');
INSERT INTO tbmaestrotipoiva (idtipoiva, desctipoiva, factor, ivare) VALUES ('V061', 'IVA general', 21, 5.2);
INSERT INTO tbhistoricotipoiva (idhistoricotipoiva, idtipoiva, fechadesde, fechahasta, factor, ivare)
VALUES (610001, 'V061', DATE '2010-07-01', DATE '2012-08-31', 18, 4);
INSERT INTO tbmaestrotipocompra (idtipocompra, desctipocompra, facturable) VALUES ('TC061', 'Compra nacional', true);
INSERT INTO tbmaestrotipocomprobante (idtipocomprobante, desctipocomprobante, sistema) VALUES ('CB061', 'Factura simplificada', false);
