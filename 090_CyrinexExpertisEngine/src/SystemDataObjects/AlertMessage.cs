/*
 * AlertMessage maps one row of the xAlertMessage table, keyed by IdAlertMessage, holding the Guid
 * ids of an alert and a user, the message text, a send date, a checked flag and a record id. Each
 * setter calls SetOriginal before storing its value, and Clone copies all seven fields after
 * base.Clone().
 */
using System;
using Cyrinex.Expertis.Engine.DataObjects;

namespace Cyrinex.Expertis.Engine.SystemDataObjects
{
    [Serializable]
    [Table("xAlertMessage")]
    public class AlertMessage : DataObjectBase<AlertMessage>
    {
        #region Variables locales

        protected Guid m_IdAlertMessage;
        protected Guid m_IdUsuario;
        protected string m_Message;
        protected Guid m_IdAlert;
        /// <summary>
        /// SendDate is a non-nullable DateTime, so a message whose date was never set holds
        /// DateTime.MinValue rather than null.
        /// </summary>
        protected DateTime m_SendDate;
        protected Boolean m_Checked;
        /// <summary>
        /// IdRecord is typed as string, unlike the Guid ids beside it, and is stored exactly as
        /// given with no parsing.
        /// </summary>
        protected string m_IdRecord;
        #endregion

        #region Propiedades
        [Column("IdAlertMessage", IsPrimaryKey = true)]
        public virtual Guid IdAlertMessage
        {
            get { return m_IdAlertMessage; }
            set
            {
                SetOriginal();
                m_IdAlertMessage = value;
            }
        }
        [Column("IdUsuario")]
        public virtual Guid IdUsuario
        {
            get { return m_IdUsuario; }
            set
            {
                SetOriginal();
                m_IdUsuario = value;
            }
        }
        [Column("Message")]
        public virtual string Message
        {
            get { return m_Message; }
            set
            {
                SetOriginal();
                m_Message = value;
            }
        }
        [Column("IdAlert")]
        public virtual Guid IdAlert
        {
            get { return m_IdAlert; }
            set
            {
                SetOriginal();
                m_IdAlert = value;
            }
        }
        [Column("SendDate")]
        public virtual DateTime SendDate
        {
            get { return m_SendDate; }
            set
            {
                SetOriginal();
                m_SendDate = value;
            }
        }
        [Column("Checked")]
        public virtual Boolean Checked
        {
            get { return m_Checked; }
            set
            {
                SetOriginal();
                m_Checked = value;
            }
        }
        [Column("IdRecord")]
        public virtual string IdRecord
        {
            get { return m_IdRecord; }
            set
            {
                SetOriginal();
                m_IdRecord = value;
            }
        }
        #endregion

        #region Métodos
        /// <summary>
        /// Clone writes the fields, not the properties, so building the copy does not call
        /// SetOriginal; any new column must be added here as well or this method will not copy it.
        /// </summary>
        public override AlertMessage Clone()
        {
            AlertMessage copy = base.Clone();
            copy.m_IdAlertMessage = this.m_IdAlertMessage;
            copy.m_IdUsuario = this.m_IdUsuario;
            copy.m_Message = this.m_Message;
            copy.m_IdAlert = this.m_IdAlert;
            copy.m_SendDate = this.m_SendDate;
            copy.m_Checked = this.m_Checked;
            copy.m_IdRecord = this.m_IdRecord;
            return copy;
        }
        #endregion
    } // class AlertMessage
} // namespace Cyrinex.Expertis.Engine.SystemDataObjects
