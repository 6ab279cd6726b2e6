-- 143 AsynchronousJob: the job manager (JobManager) and the job viewer (JobViewer) over the
-- engine's asynchronous jobs (xJob, xJobHistory, xJobSchedule; 088 ApplicationService.GetJobInfo),
-- under Empresa > Herramientas; JobInfo is the history dialog JobManager opens.
SELECT standin.seed_program('Empresa', 'Herramientas', 'JOBMANAGER', 'Gestor de tareas', 'Expertis.Application.ERP.AsynchronousJob',
                            'Cyrinex.Expertis.Application.ERP.AsynchronousJob.JobManager');
SELECT standin.seed_program('Empresa', 'Herramientas', 'JOBVIEWER', 'Visor de tareas', 'Expertis.Application.ERP.AsynchronousJob',
                            'Cyrinex.Expertis.Application.ERP.AsynchronousJob.JobViewer');
-- The Shell's own Tareas > Visualizador de Tareas menu opens the job viewer by the alias ASYNCJOB.
SELECT standin.seed_program('Empresa', 'Herramientas', 'ASYNCJOB', 'Visualizador de tareas', 'Expertis.Application.ERP.AsynchronousJob',
                            'Cyrinex.Expertis.Application.ERP.AsynchronousJob.JobViewer');

-- The texts the screens show for a schedule's type, occurrence and priority (090 JobSchedule:
-- ScheduleType, ScheduleOccurs, SchedulePriority), read through EnumData.
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('ScheduleType', 'OneTime', 0), ('ScheduleType', 'Recurring', 1),
       ('ScheduleOccurs', 'None', 0), ('ScheduleOccurs', 'Daily', 1), ('ScheduleOccurs', 'Weekly', 2),
       ('SchedulePriority', 'Lowest', 0), ('SchedulePriority', 'Normal', 2), ('SchedulePriority', 'Highest', 4)
ON CONFLICT DO NOTHING;
INSERT INTO xenumeratetraslation (nombenum, nombmiembro, ididioma, traduccion)
SELECT e.nombenum, e.nombmiembro, 'a0000000-0000-0000-0000-000000000001', t.texto
  FROM (VALUES ('ScheduleType', 'OneTime', 'Una vez'), ('ScheduleType', 'Recurring', 'Periódica'),
               ('ScheduleOccurs', 'None', 'Ninguna'), ('ScheduleOccurs', 'Daily', 'Diaria'),
               ('ScheduleOccurs', 'Weekly', 'Semanal'), ('SchedulePriority', 'Lowest', 'Baja'),
               ('SchedulePriority', 'Normal', 'Normal'), ('SchedulePriority', 'Highest', 'Alta'))
       AS t (nombenum, nombmiembro, texto)
  JOIN xenumerate e ON e.nombenum = t.nombenum AND e.nombmiembro = t.nombmiembro
ON CONFLICT DO NOTHING;

-- Three jobs of the administrator: one never run (pending, high priority), one run and finished
-- (normal), one running (low); their schedules and the history of the one that ran.
INSERT INTO xjob (idjob, jobdesc, method, class, assembly, idusuario, iddatabase, idautentication, identerprise,
                  lastuseddate, jobstate, creationdate, enabled, forze, priority)
VALUES ('1a000000-0000-0000-0000-000000000001', 'Recalcular costes', 'RecalcularCostes', 'Cyrinex.Expertis.Business.Negocio.ProcesoCostes',
        'Expertis.Business.Negocio', 'c0000000-0000-0000-0000-000000000001', 'd0000000-0000-0000-0000-000000000001', 1,
        'e0000000-0000-0000-0000-000000000001', NULL, 0, TIMESTAMP '2026-01-10 09:00', true, false, 4),
       ('1a000000-0000-0000-0000-000000000002', 'Cierre de mes', 'CerrarMes', 'Cyrinex.Expertis.Business.Negocio.ProcesoCierre',
        'Expertis.Business.Negocio', 'c0000000-0000-0000-0000-000000000001', 'd0000000-0000-0000-0000-000000000001', 1,
        'e0000000-0000-0000-0000-000000000001', TIMESTAMP '2026-01-31 23:30', 0, TIMESTAMP '2026-01-05 10:00', true, false, 2),
       ('1a000000-0000-0000-0000-000000000003', 'Envío de alertas', 'EnviarAlertas', 'Cyrinex.Expertis.Business.Negocio.ProcesoAlertas',
        'Expertis.Business.Negocio', 'c0000000-0000-0000-0000-000000000001', 'd0000000-0000-0000-0000-000000000001', 1,
        'e0000000-0000-0000-0000-000000000001', TIMESTAMP '2026-02-01 08:00', 1, TIMESTAMP '2026-01-02 08:00', true, false, 0);
INSERT INTO xjobschedule (id, idjob, schedulename, scheduletype, occurs, daily, weeklyevery, weeklyday, priority, execdate)
VALUES ('1b000000-0000-0000-0000-000000000001', '1a000000-0000-0000-0000-000000000001', 'Recalcular costes', 0, 0, 0, 0, 0, 4,
        TIMESTAMP '2026-03-01 02:00'),
       ('1b000000-0000-0000-0000-000000000002', '1a000000-0000-0000-0000-000000000002', 'Cierre de mes', 1, 1, 1, 0, 0, 2,
        TIMESTAMP '2026-01-31 23:30'),
       ('1b000000-0000-0000-0000-000000000003', '1a000000-0000-0000-0000-000000000003', 'Envío de alertas', 1, 2, 0, 1, 0, 0,
        TIMESTAMP '2026-02-01 08:00');
INSERT INTO xjobhistory (id, idjob, fechaini, fechafin, endstate, descripcion)
VALUES ('1c000000-0000-0000-0000-000000000001', '1a000000-0000-0000-0000-000000000002', TIMESTAMP '2026-01-31 23:30',
        TIMESTAMP '2026-01-31 23:42', 0, 'Cierre terminado'),
       ('1c000000-0000-0000-0000-000000000002', '1a000000-0000-0000-0000-000000000003', TIMESTAMP '2026-02-01 08:00',
        NULL, 1, 'Enviando alertas');
