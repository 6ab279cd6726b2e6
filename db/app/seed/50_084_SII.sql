-- 084 SII: the code lists the program reads (ExpertisEnum = enumSIIListaCodigos; SIIValorEnum = the
-- value of the proxy's enum for the code), the state agency's settings list LC (its services'
-- addresses point at this machine's stand-in) and the SII parameters.
INSERT INTO tbsiilistacodigos (idlista, desclista, expertisenum) VALUES
    ('L1', 'Periodo', 1),
    ('L2_EMI', 'Tipo de factura (expedidas)', 2),
    ('L2_RECI', 'Tipo de factura (recibidas)', 3),
    ('L3', 'Tipo de factura rectificativa', 4),
    ('L3.1', 'Clave de régimen especial (expedidas)', 5),
    ('L3.2', 'Clave de régimen especial (recibidas)', 6),
    ('L4', 'Tipo de identificación en el país de residencia', 8),
    ('L7', 'Calificación de la operación', 10),
    ('L10', 'Causa de exención', 9),
    ('LC', 'Configuración SII (AEAT)', NULL);

INSERT INTO tbsiilistacodigoslinea (idlista, idcodigo, desccodigo, siivalorenum) VALUES
    ('L1', '01', 'Enero', 0), ('L1', '02', 'Febrero', 1), ('L1', '03', 'Marzo', 2),
    ('L1', '04', 'Abril', 3), ('L1', '05', 'Mayo', 4), ('L1', '06', 'Junio', 5),
    ('L1', '07', 'Julio', 6), ('L1', '08', 'Agosto', 7), ('L1', '09', 'Septiembre', 8),
    ('L1', '10', 'Octubre', 9), ('L1', '11', 'Noviembre', 10), ('L1', '12', 'Diciembre', 11),
    ('L1', '0A', 'Anual', 12),
    ('L2_EMI', 'F1', 'Factura', 0), ('L2_EMI', 'F2', 'Factura simplificada (ticket)', 1),
    ('L2_EMI', 'R1', 'Factura rectificativa (art. 80.1, 80.2 y error fundado en derecho)', 2),
    ('L2_EMI', 'R2', 'Factura rectificativa (art. 80.3)', 3),
    ('L2_EMI', 'R3', 'Factura rectificativa (art. 80.4)', 4),
    ('L2_EMI', 'R4', 'Factura rectificativa (resto)', 5),
    ('L2_EMI', 'R5', 'Factura rectificativa en facturas simplificadas', 6),
    ('L2_EMI', 'F3', 'Factura emitida en sustitución de facturas simplificadas', 7),
    ('L2_EMI', 'F4', 'Asiento resumen de facturas', 8),
    ('L2_RECI', 'F1', 'Factura', 0), ('L2_RECI', 'F2', 'Factura simplificada (ticket)', 1),
    ('L2_RECI', 'F5', 'Importaciones (DUA)', 9), ('L2_RECI', 'F6', 'Justificantes contables', 10),
    ('L3', 'S', 'Por sustitución', 0), ('L3', 'I', 'Por diferencias', 1),
    ('L3.1', '01', 'Operación de régimen general', 0),
    ('L3.1', '02', 'Exportación', 1),
    ('L3.1', '03', 'Bienes usados, objetos de arte, antigüedades', 2),
    ('L3.1', '05', 'Agencias de viajes', 4),
    ('L3.1', '08', 'Operaciones sujetas al IPSI / IGIC', 7),
    ('L3.1', '09', 'Facturación de prestaciones de agencias de viaje', 8),
    ('L3.2', '01', 'Operación de régimen general', 0),
    ('L3.2', '09', 'Adquisiciones intracomunitarias de bienes y prestaciones de servicios', 8),
    ('L7', 'S1', 'Sujeta - No exenta - Sin inversión del sujeto pasivo', 0),
    ('L7', 'S2', 'Sujeta - No exenta - Con inversión del sujeto pasivo', 1),
    ('L7', 'S3', 'Sujeta - No exenta - Sin y con inversión del sujeto pasivo', 2),
    ('L10', 'E1', 'Exenta por el artículo 20', 0), ('L10', 'E2', 'Exenta por el artículo 21', 1),
    ('L10', 'E5', 'Exenta por el artículo 25', 4);

INSERT INTO tbsiilistacodigoslinea (idlista, idcodigo, desccodigo, siivalorenum, predeterminadopais, nocensado) VALUES
    ('L4', '02', 'NIF-IVA', 0, false, false),
    ('L4', '03', 'Pasaporte', 1, false, false),
    ('L4', '04', 'Documento oficial de identificación expedido por el país de residencia', 2, true, false),
    ('L4', '05', 'Certificado de residencia', 3, false, false),
    ('L4', '06', 'Otro documento probatorio', 4, false, false),
    ('L4', '07', 'No censado', 5, false, true);

-- The settings list LC: the addresses of the state agency's services (and their test addresses),
-- here the stand-in on this machine.
INSERT INTO tbsiilistacodigoslinea (idlista, idcodigo, desccodigo) VALUES
    ('LC', 'FacturasEmitidas', 'http://localhost:8084/sii/fact/ws/SuministroFactEmitidas'),
    ('LC', 'FacturasEmitidasPruebas', 'http://localhost:8084/sii/fact/ws/SuministroFactEmitidas'),
    ('LC', 'FacturasRecibidas', 'http://localhost:8084/sii/fact/ws/SuministroFactRecibidas'),
    ('LC', 'FacturasRecibidasPruebas', 'http://localhost:8084/sii/fact/ws/SuministroFactRecibidas'),
    ('LC', 'BienesInversion', 'http://localhost:8084/sii/fact/ws/SuministroBienesInversion'),
    ('LC', 'BienesInversionPruebas', 'http://localhost:8084/sii/fact/ws/SuministroBienesInversion'),
    ('LC', 'OpIntracomunitarias', 'http://localhost:8084/sii/fact/ws/SuministroOpIntracomunitarias'),
    ('LC', 'OpIntracomunitariasPruebas', 'http://localhost:8084/sii/fact/ws/SuministroOpIntracomunitarias'),
    ('LC', 'CobrosEmitidos', 'http://localhost:8084/sii/fact/ws/SuministroCobrosEmitidas'),
    ('LC', 'CobrosEmitidosPruebas', 'http://localhost:8084/sii/fact/ws/SuministroCobrosEmitidas'),
    ('LC', 'PagosRecibidos', 'http://localhost:8084/sii/fact/ws/SuministroPagosRecibidas'),
    ('LC', 'PagosRecibidosPruebas', 'http://localhost:8084/sii/fact/ws/SuministroPagosRecibidas'),
    ('LC', 'OpTrascendenciaTrib', 'http://localhost:8084/sii/fact/ws/SuministroOpTrascendTribu'),
    ('LC', 'OpTrascendenciaTribPruebas', 'http://localhost:8084/sii/fact/ws/SuministroOpTrascendTribu');

INSERT INTO tbparametro (idparametro, descparametro, valor) VALUES
    ('SIITAMPAG', 'SII: número máximo de registros por envío', '1000'),
    ('SIIMODPRU', 'SII: modo pruebas', 'True'),
    ('SIIHACIEN', 'SII: hacienda (0 estatal, 1 Araba, 2 Bizkaia, 3 Gipuzkoa, 4 Navarra)', '0');
