using System;
using System.Collections;
using System.Xml.Schema;
using System.Xml.Serialization;

namespace Cyrinex.Expertis.Engine {
    /// <summary>
    /// Agrupa la informción sobre una petición de ejecución delegada (JOB)
    /// </summary>
    [Serializable()]
    public class JobRequest {

        public JobRequest(Job job)
        {
            // The job is kept by reference, not copied.
            this.Job = job;
        }

        public Job Job;

        /// <summary>
        /// Ensamblado que contiene la implementación del JOB
        /// </summary>
        public string Assembly;

        /// <summary>
        /// Clase que implementa la ejecución del JOB
        /// </summary>
        public string Class;

        /// <summary>
        /// Identificador del usuario que ha activado la solicitud
        /// </summary>
        public Guid UserID;

        /// <summary>
        /// Datos de autenticación para el JOB solicitado
        /// </summary>
        public AuthenticationInfo Authentication;

        /// <summary>
        /// Base de datos en la que será ejecuta el JOB
        /// </summary>
        /// <remarks></remarks>
        public Guid DataBaseID;

        /// <summary>
        /// Indica las condiciones de planificación del servicio
        /// </summary>
        public JobSchedule Schedule;

        /// <summary>
        /// Indica el nombre del estado del JOB dentro de su ciclo de vida
        /// </summary>
        public JobState State;
    }

    // JobState and JobSchedule also stand in JobScheduleTypes.cs; that copy builds (its JobSchedule
    // carries the schedule AdminData stores, its JobState the values xJob.JobState holds: 1 running).
#if JOBSCHEDULE_FIRST_COPY
    /// <summary>
    /// Representa un estado de un trabajo
    /// </summary>
    public enum JobState {
        /// <summary>
        /// Trabajo en estado desconocido
        /// </summary>
        /// <remarks></remarks>
        Unknown = 0,

        /// <summary>
        /// Un trabajo es planificado, siendo necesario el proceso de aceptación antes de colocarlo en estado <b>Scheduled</b>
        /// </summary>
        /// <remarks></remarks>
        ToSchedule,

        /// <summary>
        /// Un trabajo se planificado en el sistema, en el momento que ecuentre en estado <b>Executing</b> se ejecutara lo antes posible.
        /// </summary>
        /// <remarks></remarks>
        Scheduled = ToSchedule + 1,

        /// <summary>
        /// Un trabajo en ejecución ha terminado.
        /// </summary>
        /// <remarks></remarks>
        Executed = Scheduled + 1,

        /// <summary>
        /// Un trabajo está en ejecución.
        /// </summary>
        /// <remarks></remarks>
        Executing = Executed + 1,

        /// <summary>
        /// Error en el proceso de ejecución del trabajo.
        /// </summary>
        /// <remarks></remarks>
        ExecuteError = Executed + 2,

        /// <summary>
        /// Error en el proceso de planificación del trabajo.
        /// </summary>
        /// <remarks></remarks>
        ScheduleError = ExecuteError + 1
    }

    /// <summary>
    /// Informacion de cómo planificar un JOB
    /// </summary>
    [Serializable()]
    public class JobSchedule {
    }
#endif

    /// <summary>
    /// Información sobre un trabajo para ser ejecutado
    /// </summary>
    [Serializable()]
    public class Job {
        public Job()
        {
            // Every new job gets a fresh identifier at construction time.
            this.IdJob = System.Guid.NewGuid();
        }
        /// <summary>
        /// Identificador del JOB
        /// </summary>
        /// <remarks></remarks>
        public Guid IdJob;

        /// <summary>
        /// Descripción del JOB
        /// </summary>
        public string JobDesc;

        /// <summary>
        /// Descripcion del proceso encapsulado por el JOB
        /// </summary>
        public string MethodName;

        /// <summary>
        /// Descripcion del proceso encapsulado por el JOB
        /// </summary>
        public string Entity;

        /// <summary>
        /// Parámetros del JOB
        /// </summary>
        public JobParameters Parameters = new JobParameters();

        public SchedulePriority Priority;
    }

    /// <summary>
    /// Colección de parámetros que se pasan a los trabajos
    /// </summary>
    [Serializable()]
    public class JobParameters : CollectionBase {
        public JobParameters() {
        }

        public JobParameter this[int index] {
            get { return ((JobParameter)(List[index])); }
            set { List[index] = value; }
        }

        public int Add(JobParameter value) {
            return List.Add(value);
        }

        public int IndexOf(JobParameter value) {
            return List.IndexOf(value);
        }

        public void Insert(int index, JobParameter value) {
            List.Insert(index, value);
        }

        public void Remove(JobParameter value) {
            List.Remove(value);
        }

        public bool Contains(JobParameter value) {
            // If value is not of type JobParameter, this will return false.
            return List.Contains(value);
        }

        /// <summary>
        /// Returns only the parameter values, in list order. Names are dropped, so consumers rely
        /// on position.
        /// </summary>
        public object[] ToArray()
        {
            object[] ret = new object[List.Count];
            int index = 0;
            foreach (JobParameter t1 in List)
            {
                // Every element must be a JobParameter, otherwise the foreach cast throws.
                ret[index] = t1.value;
                index++;
            }
            return ret;
        }
    }

    /// <summary>
    /// Parámetro para un JOB
    /// </summary>
    [Serializable()]
    public class JobParameter {
        private string _Name;
        private object _Value;

        public JobParameter() {
        }

        public JobParameter(string name, object value) {
            this._Name = name;
            this._Value = value;
        }

        public JobParameter(object value) {
            this._Value = value;
        }

        public string Name {
            get { return _Name; }
            set { _Name = value; }
        }

        public object value {
            get { return _Value; }
            set { _Value = value; }
        }
    }
}
