/*
 * Maps one row of table xProcessTaskChange, whose key combines ProcessID, RelativeTaskID,
 * RelativeOrder and ChangeType. The remaining columns hold a TaskID, three flow-control values
 * (two of them nullable value types) and an ExtraData string. Each setter calls SetOriginal before
 * overwriting its field, and Clone copies all nine fields straight onto the base.Clone result.
 */
using System;
using Cyrinex.Expertis.Engine.DataObjects;

namespace Cyrinex.Expertis.Engine.SystemDataObjects
{
    [Serializable()]
    [Table("xProcessTaskChange")]
    public class ProcessTaskChange : DataObjectBase<ProcessTaskChange>
    {
        protected string m_ProcessID;
        protected string m_RelativeTaskID;
        protected int m_RelativeOrder;
        /// <summary>
        /// ChangeType is a plain int in the key, and this class puts no limit on its values.
        /// </summary>
        protected int m_ChangeType;
        protected string m_TaskID;
        /// <summary>
        /// Nullable, as is FlowControlExceptionBehaviour below, so a row may omit both; Clone
        /// carries any null across unchanged.
        /// </summary>
        protected Guid? m_FlowControlTypeID;
        protected string m_FlowControlTaskID;
        protected int? m_FlowControlExceptionBehaviour;
        protected string m_ExtraData;
        /// <summary>
        /// With four key columns, one ProcessID and RelativeTaskID pair can carry several rows that
        /// differ in RelativeOrder or ChangeType.
        /// </summary>
        [Column("ProcessID", IsPrimaryKey = true)]
        public virtual string ProcessID
        {
            get { return m_ProcessID; }
            set { SetOriginal(); m_ProcessID = value; }
        }
        [Column("RelativeTaskID", IsPrimaryKey = true)]
        public virtual string RelativeTaskID
        {
            get { return m_RelativeTaskID; }
            set { SetOriginal(); m_RelativeTaskID = value; }
        }
        [Column("RelativeOrder", IsPrimaryKey = true)]
        public virtual int RelativeOrder
        {
            get { return m_RelativeOrder; }
            set { SetOriginal(); m_RelativeOrder = value; }
        }
        [Column("ChangeType", IsPrimaryKey = true)]
        public virtual int ChangeType
        {
            get { return m_ChangeType; }
            set { SetOriginal(); m_ChangeType = value; }
        }
        [Column("TaskID")]
        public virtual string TaskID
        {
            get { return m_TaskID; }
            set { SetOriginal(); m_TaskID = value; }
        }
        [Column("FlowControlTypeID")]
        public virtual Guid? FlowControlTypeID
        {
            get { return m_FlowControlTypeID; }
            set { SetOriginal(); m_FlowControlTypeID = value; }
        }
        [Column("FlowControlTaskID")]
        public virtual string FlowControlTaskID
        {
            get { return m_FlowControlTaskID; }
            set { SetOriginal(); m_FlowControlTaskID = value; }
        }
        [Column("FlowControlExceptionBehaviour")]
        public virtual int? FlowControlExceptionBehaviour
        {
            get { return m_FlowControlExceptionBehaviour; }
            set { SetOriginal(); m_FlowControlExceptionBehaviour = value; }
        }
        /// <summary>
        /// ExtraData is the only column in this class marked IsComparable = false.
        /// </summary>
        [Column("ExtraData", IsComparable = false)]
        public virtual string ExtraData
        {
            get { return m_ExtraData; }
            set { SetOriginal(); m_ExtraData = value; }
        }
        // Methods
        public override ProcessTaskChange Clone()
        {
            ProcessTaskChange dataObject;
            dataObject = base.Clone();
            dataObject.m_ProcessID = m_ProcessID;
            dataObject.m_RelativeTaskID = m_RelativeTaskID;
            dataObject.m_RelativeOrder = m_RelativeOrder;
            dataObject.m_ChangeType = m_ChangeType;
            dataObject.m_TaskID = m_TaskID;
            dataObject.m_FlowControlTypeID = m_FlowControlTypeID;
            dataObject.m_FlowControlTaskID = m_FlowControlTaskID;
            dataObject.m_FlowControlExceptionBehaviour = m_FlowControlExceptionBehaviour;
            dataObject.m_ExtraData = m_ExtraData;
            return dataObject;
        }
    }
}
