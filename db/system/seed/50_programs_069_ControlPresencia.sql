-- 069 ControlPresencia: the entities of its business objects (Expertis.Business.ControlPresencia) and of
-- the 174 General classes it reads by entity name (the operators' calendar, the lines of a shift).
SELECT standin.seed_entity('ControlPresencia', 'tbControlPresencia', 'Cyrinex.Expertis.Business.ControlPresencia.ControlPresencia',
                           'Expertis.Business.ControlPresencia', NULL, '{IDControlPresencia}', '{IDOperario,Fecha,Hora}');
SELECT standin.seed_entity('MotivoAusencia', 'tbMotivoAusencia', 'Cyrinex.Expertis.Business.ControlPresencia.MotivoAusencia',
                           'Expertis.Business.ControlPresencia', 'DescMotivo', '{IDMotivo}', '{DescMotivo}');
SELECT standin.seed_entity('CalendarioOperario', 'tbCalendarioOperario', 'Cyrinex.Expertis.Business.General.CalendarioOperario',
                           'Expertis.Business.General', NULL, '{IDOperario,Fecha}', '{IDTipoTurno}');
SELECT standin.seed_entity('TipoTurnoLinea', 'tbTipoTurnoLinea', 'Cyrinex.Expertis.Business.General.TipoTurnoLinea',
                           'Expertis.Business.General', NULL, '{IDTipoTurno,Inicio}', '{Fin,Duracion}');
