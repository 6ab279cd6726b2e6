-- 084 SII: the entities of the code lists (no screen of its own; the SII screens are part 055).
SELECT standin.seed_entity('SIIListaCodigos', 'tbSIIListaCodigos', 'Cyrinex.Expertis.Business.SII.SIIListaCodigos',
                           'Expertis.Business.SII', 'DescLista', '{IDLista}', '{DescLista,ExpertisEnum}');
SELECT standin.seed_entity('SIIListaCodigosLinea', 'tbSIIListaCodigosLinea', 'Cyrinex.Expertis.Business.SII.SIIListaCodigosLinea',
                           'Expertis.Business.SII', 'DescCodigo', '{IDLista,IDCodigo}', '{DescCodigo,SIIValorEnum}');
