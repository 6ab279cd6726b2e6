using System.Collections.Generic;
using Cyrinex.Expertis.Engine.SystemDataObjects;

namespace Manager.Models
{
    /// <summary>
    /// Implementa un modelo que parte de una tabla dada para obetener todas las tablas que estan ligadas con claves forenas y el campo necesario para remarcar la relación.
    /// Se implementa la pertencia que establecen las entidades con las claves forenas.
    /// </summary>
    public class EntityRelationModel
    {
        /// <summary>
        /// Entidad que define la tabla
        /// </summary>
        public Table ForeignKeyTable;

        /// <summary>
        /// Fields that take part in the relation identified by RelationID. Nothing here initialises
        /// the list, so it stays null until it is assigned.
        /// </summary>
        public List<RelationFieldsStructure> RelationFields; 

        /// <summary>
        /// Identificador de la relación
        /// </summary>
        public System.Guid RelationID;
    }
}
