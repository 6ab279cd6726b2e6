-- 052 Programa: the delivery programmes, their lines and the history of their changes (077
-- Negocio), and the programmes screen under Maestros > Comercial.
SELECT standin.seed_entity('ProgramaCabecera', 'tbProgramaCabecera', 'Cyrinex.Expertis.Business.Negocio.ProgramaCabecera',
                           'Expertis.Business.Negocio', 'DescPrograma', '{IDPrograma}', '{DescPrograma,IDCliente}');
SELECT standin.seed_entity('ProgramaLinea', 'tbProgramaLinea', 'Cyrinex.Expertis.Business.Negocio.ProgramaLinea',
                           'Expertis.Business.Negocio', 'DescArticulo', '{IDLineaPrograma}', '{IDPrograma,IDArticulo,DescArticulo}');
SELECT standin.seed_entity('HistPrograma', 'tbHistPrograma', 'Cyrinex.Expertis.Business.Negocio.HistPrograma',
                           'Expertis.Business.Negocio', NULL, '{IDHistPrograma}', '{IDLineaPrograma}');
SELECT standin.seed_program('Maestros', 'Comercial', 'MPROGRAMA', 'Programas de clientes', 'Expertis.Application.ERP.Programa',
                            'Cyrinex.Expertis.Application.ERP.Programa.MntoPrograma');

-- Whether a programme line is confirmed (097 enumplEstadoLinea).
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('enumplEstadoLinea', 'plNoConfirmada', 0), ('enumplEstadoLinea', 'plConfirmada', 1)
ON CONFLICT DO NOTHING;
