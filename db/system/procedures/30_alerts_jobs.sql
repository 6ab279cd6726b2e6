-- System procedures behind alerts (089 AdminData, 088 ApplicationService/Alerts) and
-- asynchronous jobs (088 ApplicationService.GetJobInfo). Same conventions as 10_login.sql.

-- AdminData.InsertNewAlertMessage: one message for one recipient (a user name), from the data
-- database where the alert arose.
CREATE OR REPLACE FUNCTION alertmsginsert(p_id uuid, p_recipient varchar, p_message varchar,
                                          p_alert uuid, p_record varchar, p_database uuid)
RETURNS void
LANGUAGE sql AS $$
    INSERT INTO xalertmessage (idalertmessage, idusuario, message, idalert, senddate, checked, idrecord,
                               idbasedatos)
    SELECT p_id, u.idusuario, p_message, p_alert, localtimestamp, false, p_record, p_database
      FROM xuser u
     WHERE lower(u.cusuario) = lower(p_recipient)
$$;

CREATE OR REPLACE FUNCTION alertexecutetimeupdate(p_alert uuid)
RETURNS void
LANGUAGE sql AS $$
    UPDATE xalert SET lastexecutedtime = localtimestamp WHERE idalert = p_alert
$$;

CREATE OR REPLACE FUNCTION alertmsgcheckupdate(p_message uuid, p_checked boolean)
RETURNS void
LANGUAGE sql AS $$
    UPDATE xalertmessage SET checked = p_checked WHERE idalertmessage = p_message
$$;

CREATE OR REPLACE FUNCTION alertmsgdelete(p_message uuid)
RETURNS void
LANGUAGE sql AS $$
    DELETE FROM xalertmessage WHERE idalertmessage = p_message
$$;

-- ApplicationService.GetJobInfo: the jobs (of one user, or all when null), and the history and
-- schedule of one job (or of all when null). Ids come as text.
CREATE OR REPLACE FUNCTION getjobsinfo(p_user varchar)
RETURNS TABLE ("IDJob" uuid, "JobDesc" varchar, "Method" varchar, "Class" varchar, "Assembly" varchar,
               "IDUsuario" uuid, "CUsuario" varchar, "IDDataBase" uuid, "LastUsedDate" timestamp,
               "JobState" integer, "CreationDate" timestamp, "Enabled" boolean, "Forze" boolean,
               "Priority" integer)
LANGUAGE sql STABLE AS $$
    SELECT j.idjob, j.jobdesc, j.method, j.class, j.assembly, j.idusuario, u.cusuario, j.iddatabase,
           j.lastuseddate, j.jobstate, j.creationdate, j.enabled, j.forze, j.priority
      FROM xjob j LEFT JOIN xuser u ON u.idusuario = j.idusuario
     WHERE p_user IS NULL OR p_user = '' OR j.idusuario = p_user::uuid
     ORDER BY j.creationdate DESC
$$;

CREATE OR REPLACE FUNCTION getjobhistory(p_job varchar)
RETURNS TABLE ("ID" uuid, "IDJob" uuid, "FechaIni" timestamp, "FechaFin" timestamp, "EndState" integer,
               "Descripcion" varchar, "Duracion" timestamp)
LANGUAGE sql STABLE AS $$
    SELECT id, idjob, fechaini, fechafin, endstate, descripcion, timestamp '1900-01-01' + (fechafin - fechaini)
      FROM xjobhistory
     WHERE p_job IS NULL OR p_job = '' OR idjob = p_job::uuid
     ORDER BY fechaini DESC
$$;

CREATE OR REPLACE FUNCTION getjobschedule(p_job varchar)
RETURNS TABLE ("ID" uuid, "IdJob" uuid, "ScheduleName" varchar, "ScheduleType" integer, "Occurs" integer,
               "Daily" integer, "WeeklyEvery" integer, "WeeKlyDay" integer, "Priority" integer,
               "ExecDate" timestamp)
LANGUAGE sql STABLE AS $$
    SELECT id, idjob, schedulename, scheduletype, occurs, daily, weeklyevery, weeklyday, priority, execdate
      FROM xjobschedule
     WHERE p_job IS NULL OR p_job = '' OR idjob = p_job::uuid
$$;

-- ApplicationService.UpdateHistoryMessage: the job id comes quoted ('...').
CREATE OR REPLACE FUNCTION setcurrenthistorymessage(p_job varchar, p_message varchar)
RETURNS void
LANGUAGE sql AS $$
    UPDATE xjobhistory SET descripcion = p_message
     WHERE id = (SELECT h.id FROM xjobhistory h
                  WHERE h.idjob = btrim(p_job, '''')::uuid AND h.fechafin IS NULL
                  ORDER BY h.fechaini DESC LIMIT 1)
$$;
