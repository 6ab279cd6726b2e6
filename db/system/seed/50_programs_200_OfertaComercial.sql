-- 200 OfertaComercial: the commercial quotes, their queries and masters, under Ventas > Ofertas.
SELECT standin.seed_program('Ventas', 'Ofertas', 'OFERCON', 'Ofertas Comerciales', 'Expertis.Application.ERP.OfertaComercial',
                            'Cyrinex.Expertis.Application.ERP.OfertaComercial.MntoOfertas');
SELECT standin.seed_program('Ventas', 'Ofertas', 'CIOFERTA', 'Consulta de Ofertas Comerciales', 'Expertis.Application.ERP.OfertaComercial',
                            'Cyrinex.Expertis.Application.ERP.OfertaComercial.CIOferta');
SELECT standin.seed_program('Ventas', 'Ofertas', 'CIOFERANO', 'Ofertas Comerciales por Año', 'Expertis.Application.ERP.OfertaComercial',
                            'Cyrinex.Expertis.Application.ERP.OfertaComercial.CIOfertaComercialAno');
SELECT standin.seed_program('Ventas', 'Ofertas', 'CITRATOFER', 'Tratamiento de Ofertas', 'Expertis.Application.ERP.OfertaComercial',
                            'Cyrinex.Expertis.Application.ERP.OfertaComercial.CITratamientoOferta');
SELECT standin.seed_program('Ventas', 'Ofertas', 'MOFCONCEPTO', 'Conceptos de Oferta', 'Expertis.Application.ERP.OfertaComercial',
                            'Cyrinex.Expertis.Application.ERP.OfertaComercial.ConceptoOferta');
SELECT standin.seed_program('Ventas', 'Ofertas', 'MOFESTADO', 'Estados de Oferta', 'Expertis.Application.ERP.OfertaComercial',
                            'Cyrinex.Expertis.Application.ERP.OfertaComercial.EstadoOferta');
SELECT standin.seed_program('Ventas', 'Ofertas', 'MOFTIPO', 'Tipos de Oferta', 'Expertis.Application.ERP.OfertaComercial',
                            'Cyrinex.Expertis.Application.ERP.OfertaComercial.TipoOferta');
