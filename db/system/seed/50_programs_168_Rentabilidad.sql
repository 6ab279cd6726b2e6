-- 168 Rentabilidad: the entity of the profitability allocations, whose table is in
-- db/app/schema/50_168_Rentabilidad.sql.
SELECT standin.seed_entity('PartidaImputacion', 'tbPartidaImputacion', 'Cyrinex.Expertis.Business.Rentabilidad.PartidaImputacion',
                           'Expertis.Business.Rentabilidad', 'IDPartida', '{IDPartidaImputacion}', '{TipoPartida,IDPartida,Fecha,IG,Importe}');
