#region Directivas Using

using System;

using Cyrinex.Expertis.Engine.SystemDataObjects;

using Manager.Models;

#endregion

namespace Manager.Models
{
    /// <summary>
    /// Read-only view of an AppSession for the active sessions list; every property reads straight
    /// from the wrapped session, which must not be null.
    /// </summary>
    public class ActiveSessionModel
    {
        private readonly AppSession _activeSession;

        public ActiveSessionModel(AppSession data)
        {
            this._activeSession = data;
        }

        /// <summary>
        /// Obtenemos la propiedad de Token de la Sesion Activa
        /// </summary>
        public Guid Token
        {
            get { return this._activeSession.Token; }
        }

        /// <summary>
        /// Obtenemos la propiedad de Máquina de la Sesion Activa
        /// </summary>
        public String Machine
        {
            get { return this._activeSession.Machine; }
        }

        /// <summary>
        /// Obtenemos la propiedad del Usuario de la Sesion Activa.
        /// </summary>
        public String UserName
        {
            get { return this._activeSession.UserName; }
        }

        /// <summary>
        /// Obertenemos la propiedad de la BD de la Sesion Activa.
        /// </summary>
        public String ActiveSessionbase
        {
            get { return this._activeSession.Database; }
        }

        /// <summary>
        /// Obtenemos la propiedad de la Fecha de Login de la
        /// Sesion Activa.
        /// </summary>
        public DateTime LoginDate
        {
            get { return this._activeSession.LoginDate; }
        }

        /// <summary>
        /// Obtenemos la propiedad de la Fecha del Último Acceso de la
        /// Sesion Activa.
        /// </summary>
        public DateTime LastAccess
        {
            get { return this._activeSession.LastAccess; }
        }

        public String ApplicationName { get { return this._activeSession.ApplicationName; } }

    }
}
