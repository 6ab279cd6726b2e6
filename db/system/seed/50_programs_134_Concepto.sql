-- 134 Concepto: the entity Concepto and its screen MntoConcepto, under Maestros > Comercial.
SELECT standin.seed_entity('Concepto', 'tbMaestroConcepto', 'Cyrinex.Expertis.Business.Negocio.Concepto',
                           'Expertis.Business.Negocio', 'DescConcepto', '{IDConcepto}', '{DescConcepto}');
SELECT standin.seed_program('Maestros', 'Comercial', 'MCONCEPTO', 'Conceptos', 'Expertis.Application.ERP.Concepto',
                            'Cyrinex.Expertis.Application.ERP.Concepto.MntoConcepto');
