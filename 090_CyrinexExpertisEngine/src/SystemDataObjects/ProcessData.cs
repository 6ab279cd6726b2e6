/*
 * Maps one row of table xProcess, keyed on a string ProcessID rather than a Guid. The row holds a
 * ClassFullName, AssemblyName and MethodName triple, a parallel triple of Override columns,
 * BeforeTask and AfterTask strings, and a Disabled flag. Every setter calls SetOriginal before the
 * field changes. Clone copies all ten fields directly onto the base.Clone result, so the copy and
 * the source share the same string instances.
 */
using System;
using Cyrinex.Expertis.Engine.DataObjects;

namespace Cyrinex.Expertis.Engine.SystemDataObjects
{
    [Serializable()]
    [Table("xProcess")]
    public class ProcessData : DataObjectBase<ProcessData>
    {
        /// <summary>
        /// The key is a string, and no setter checks its value, so this class accepts null or empty
        /// keys.
        /// </summary>
        protected string m_ProcessID;
        protected string m_ClassFullName;
        protected string m_AssemblyName;
        protected string m_MethodName;
        /// <summary>
        /// Disabled defaults to false, so a newly created object counts as not disabled until the
        /// flag is set.
        /// </summary>
        protected bool m_Disabled;
        protected string m_BeforeTask;
        protected string m_AfterTask;
        /// <summary>
        /// The three Override fields are independent of one another; nothing here requires them to
        /// be set together or to match the non-override triple.
        /// </summary>
        protected string m_OverrideClassFullName;
        protected string m_OverrideAssemblyName;
        protected string m_OverrideMethodName;
        [Column("ProcessID", IsPrimaryKey = true)]
        public virtual string ProcessID
        {
            get { return m_ProcessID; }
            set { SetOriginal(); m_ProcessID = value; }
        }
        [Column("ClassFullName")]
        public virtual string ClassFullName
        {
            get { return m_ClassFullName; }
            set { SetOriginal(); m_ClassFullName = value; }
        }
        [Column("AssemblyName")]
        public virtual string AssemblyName
        {
            get { return m_AssemblyName; }
            set { SetOriginal(); m_AssemblyName = value; }
        }
        [Column("MethodName")]
        public virtual string MethodName
        {
            get { return m_MethodName; }
            set { SetOriginal(); m_MethodName = value; }
        }
        [Column("Disabled")]
        public virtual bool Disabled
        {
            get { return m_Disabled; }
            set { SetOriginal(); m_Disabled = value; }
        }
		[Column("BeforeTask")]
        public virtual string BeforeTask
        {
            get { return m_BeforeTask; }
            set { SetOriginal(); m_BeforeTask = value; }
        }
		[Column("AfterTask")]
        public virtual string AfterTask
        {
            get { return m_AfterTask; }
            set { SetOriginal(); m_AfterTask = value; }
        }
        [Column("OverrideClassFullName")]
        public virtual string OverrideClassFullName
        {
            get { return m_OverrideClassFullName; }
            set { SetOriginal(); m_OverrideClassFullName = value; }
        }
        [Column("OverrideAssemblyName")]
        public virtual string OverrideAssemblyName
        {
            get { return m_OverrideAssemblyName; }
            set { SetOriginal(); m_OverrideAssemblyName = value; }
        }
        [Column("OverrideMethodName")]
        public virtual string OverrideMethodName
        {
            get { return m_OverrideMethodName; }
            set { SetOriginal(); m_OverrideMethodName = value; }
        }
        // Methods
        public override ProcessData Clone()
        {
            ProcessData dataObject;
            dataObject = base.Clone();
            // Direct field copies skip the setters, so this method makes no SetOriginal call on
            // the copy.
            dataObject.m_ProcessID = m_ProcessID;
            dataObject.m_ClassFullName = m_ClassFullName;
            dataObject.m_AssemblyName = m_AssemblyName;
            dataObject.m_MethodName = m_MethodName;
            dataObject.m_Disabled = m_Disabled;
            dataObject.m_BeforeTask = m_BeforeTask;
            dataObject.m_AfterTask = m_AfterTask;
            dataObject.m_OverrideClassFullName = m_OverrideClassFullName;
            dataObject.m_OverrideAssemblyName = m_OverrideAssemblyName;
            dataObject.m_OverrideMethodName = m_OverrideMethodName;
            return dataObject;
        }
    }
}
