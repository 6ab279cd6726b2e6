using System.Collections.Generic;
using System.Xml.Serialization;

namespace Manager.Models
{
    /// <summary>
    /// Define un Schema de extensibilidad
    /// </summary>
    public class ExtensibilitySchema
    {
        /// <summary>
        /// Root object for XmlSerializer. Each list is written as repeated elements, and a null
        /// list is omitted.
        /// </summary>
        public List<ProcessSchema> ProcessSchema;
        public List<ProcessTaskChangeSchema> ProcessTaskChangeSchema;
        //Set 1 - Entity BusinessRules Struct
        public List<EntityBusinessRuleSchema> EntityBusinessRuleSchema;
    }

    /// <summary>
    /// Every value is an XML attribute. RelativeOrder and ChangeType are plain ints, so they are
    /// always written, with 0 when unset.
    /// </summary>
    public class ProcessTaskChangeSchema
    {
        #region ProcessTaskChangeSchema properties & constructors
        /// <summary>
        /// (Att) Identificador del proceso
        /// </summary>
        [XmlAttribute("ProcessID")]
        public string ProcessID;

        /// <summary>
        /// (Att) Iddentificador de la tarea del proceso
        /// </summary>
        [XmlAttribute("RelativeTaskID")]
        public string RelativeTaskID;

        /// <summary>
        /// (Att) Orden relativo de la tarea del proceso
        /// </summary>
        [XmlAttribute("RelativeOrder")]
        public int RelativeOrder;

        /// <summary>
        /// (Att) Tipo de cambio
        /// </summary>
        [XmlAttribute("ChangeType")]
        public int ChangeType;

        /// <summary>
        /// (Att) Nuevo Iddentificador de la tarea del proceso
        /// </summary>
        [XmlAttribute("TaskID")]
        public string TaskID;

        /// <summary>
        /// (Att) Nuevo 'FlowControlTypeID
        /// </summary>
        [XmlIgnore]
        public System.Guid? FlowControlTypeID;

        /// <summary>
        /// (Att) Nuevo 'FlowControlTaskID
        /// </summary>
        [XmlAttribute("FlowControlTaskID")]
        public string FlowControlTaskID;

        /// <summary>
        /// (Att) Nuevo 'FlowControlExceptionBehaviour
        /// </summary>
        [XmlIgnore]
        public int? FlowControlExceptionBehaviour;

        /// <summary>
        /// (Att) Nuevo 'ExtraData la tarea del proceso
        /// </summary>
        [XmlAttribute("ExtraData")]
        public string ExtraData;
        #endregion

        /// <summary>
        /// (Att) Nuevo 'FlowControlTypeID
        /// </summary>
        [XmlAttribute("FlowControlTypeID")]
        public string FlowControlTypeIDStr
        {
            // The nullable fields are marked XmlIgnore because XmlSerializer cannot write a
            // nullable value type as an attribute. These string properties carry them instead.
            get
            {
                // Returning null omits the attribute, so an unset Guid is never written.
                if (FlowControlTypeID == null)
                    return null;
                // Written in the default 36-character hyphenated Guid form.
                return FlowControlTypeID.ToString();
            }
            set
            {
                // Empty and missing attributes both read back as null.
                if (string.IsNullOrEmpty(value))
                {
                    FlowControlTypeID = null;
                    return;
                }
                // Malformed text throws a FormatException, which makes deserialization fail.
                FlowControlTypeID = new System.Guid(value);
            }
        }

        /// <summary>
        /// (Att) Nuevo 'FlowControlExceptionBehaviour
        /// </summary>
        [XmlAttribute("FlowControlExceptionBehaviour")]
        public string FlowControlExceptionBehaviourStr
        {
            get
            {
                // Returning null omits the attribute when no behaviour is set.
                if (FlowControlExceptionBehaviour == null)
                    return null;
                return FlowControlExceptionBehaviour.ToString();
            }
            set
            {
                // Empty and missing attributes both read back as null.
                if (string.IsNullOrEmpty(value))
                {
                    FlowControlExceptionBehaviour = null;
                    return;
                }
                // Text such as "2" becomes 2. Non-integer text throws a FormatException and makes
                // deserialization fail.
                FlowControlExceptionBehaviour = int.Parse(value);
            }
        }

    }

    /// <summary>
    /// Disabled is a plain bool, so a missing attribute reads back as false and the process stays
    /// enabled.
    /// </summary>
    public class ProcessSchema
    {
        #region ProcessSchema properties & constructors
        /// <summary>
        /// (Att) Identificador del proceso
        /// </summary>
        [XmlAttribute("ProcessID")]
        public string ProcessID;

        /// <summary>
        /// (Att) Nombre de la clase a ejecutar
        /// </summary>
        [XmlAttribute("ClassFullName")]
        public string ClassFullName;

        /// <summary>
        /// (Att) Ensamblado a ejecutar
        /// </summary>
        [XmlAttribute("AssemblyName")]
        public string AssemblyName;

        /// <summary>
        /// (Att) Metodo a ejecutar
        /// </summary>
        [XmlAttribute("MethodName")]
        public string MethodName;

        /// <summary>
        /// (Att) Desabilita el proceso
        /// </summary>
        [XmlAttribute("Disabled")]
        public bool Disabled;

        /// <summary>
        /// (Att) Operacion antes de ejecutar proceso
        /// </summary>
        [XmlAttribute("BeforeTask")]
        public string BeforeTask;

        /// <summary>
        /// (Att) Tarea despues de ejecutar proceso
        /// </summary>
        [XmlAttribute("AfterTask")]
        public string AfterTask;

        /// <summary>
        /// (Att) Nombre completo de la clase para sobreescribir la de override
        /// </summary>
        [XmlAttribute("OverrideClassFullName")]
        public string OverrideClassFullName;

        /// <summary>
        /// (Att) Ensamblado con el proceso a ejecutar
        /// </summary>
        [XmlAttribute("OverrideAssemblyName")]
        public string OverrideAssemblyName;

        /// <summary>
        /// (Att) Nombre del metodo dentro del ensamblado a ejecutar
        /// </summary>
        [XmlAttribute("OverrideMethodName")]
        public string OverrideMethodName;
        #endregion
    }
	
	/// <summary>
	/// Every value is an optional string attribute. A missing attribute leaves the field null.
	/// </summary>
	public class EntityBusinessRuleSchema {
        #region EntityBusinessRuleSchema properties & constructors
        /// <summary>
        ///  (Att) Entity
        /// </summary>
        [XmlAttribute("EntityName")]
        public string EntityName;
        /// <summary>
        ///  (Att) field
        /// </summary>
        [XmlAttribute("Field")]
        public string Field;
        /// <summary>
        ///  (Att) Nombre de la clase a ejecutar
        /// </summary>
        [XmlAttribute("ClassFullName")]
        public string ClassFullName;
        /// <summary>
        ///  (Att) Ensamblado a ejecutar
        /// </summary>
        [XmlAttribute("AssemblyName")]
        public string AssemblyName;
        /// <summary>
        ///  (Att) Metodo a ejecutar
        /// </summary>
        [XmlAttribute("MethodName")]
        public string MethodName;
        #endregion
    }
}
