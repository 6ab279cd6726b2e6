-- 178 EstadisticaRetencion: the withholding statistics of payments and of collections under
-- Tesorería > Retenciones, and the kinds of IRPF withholding a purchase invoice says (TipoRetencionIRPF).
SELECT standin.seed_program('Tesorería', 'Retenciones', 'ESTRETPAGO', 'Estadística de Retenciones de Pagos',
                            'Expertis.Application.ERP.EstadisticaRetencion', 'Cyrinex.Expertis.Application.ERP.EstadisticaRetencion.CtlPagoReten');
SELECT standin.seed_program('Tesorería', 'Retenciones', 'ESTRETCOBRO', 'Estadística de Retenciones de Cobros',
                            'Expertis.Application.ERP.EstadisticaRetencion', 'Cyrinex.Expertis.Application.ERP.EstadisticaRetencion.CtlCobroReten');
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('TipoRetencionIRPF', 'Profesionales', 0), ('TipoRetencionIRPF', 'Arrendamientos', 1),
       ('TipoRetencionIRPF', 'ActividadesAgricolas', 2), ('TipoRetencionIRPF', 'Otros', 3)
ON CONFLICT DO NOTHING;
INSERT INTO xenumeratetraslation (nombenum, nombmiembro, ididioma, traduccion)
VALUES ('TipoRetencionIRPF', 'Profesionales', 'a0000000-0000-0000-0000-000000000001', 'Actividades profesionales'),
       ('TipoRetencionIRPF', 'Arrendamientos', 'a0000000-0000-0000-0000-000000000001', 'Arrendamientos'),
       ('TipoRetencionIRPF', 'ActividadesAgricolas', 'a0000000-0000-0000-0000-000000000001', 'Actividades agrícolas'),
       ('TipoRetencionIRPF', 'Otros', 'a0000000-0000-0000-0000-000000000001', 'Otras retenciones')
ON CONFLICT DO NOTHING;
