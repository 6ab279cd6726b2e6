using System.Linq.Expressions;
using Manager.util;
using Cyrinex.Expertis.Engine.SystemDataObjects;

namespace Manager.UIModels
{
    /// <summary>
    /// Links a table in the alert design to a field through a relation. Holds plain data and raises
    /// no notifications.
    /// </summary>
    public class DesignAlertForeignKey
    {
        /// <summary>
        /// CAMPO QUE CONTIENE LA CLAVE AJENA
        /// </summary>
        public DesignAlertTable Table { get; set; }
        /// <summary>
        /// CAMPO RELACIONADO CON EL CAMPO PADRE
        /// </summary>
        public Field Field { get; set; }
        public Relation Relation { get; set; }
    }
}
