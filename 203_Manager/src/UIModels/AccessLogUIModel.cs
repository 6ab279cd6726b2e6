/*
 * Wraps an AccessLog record for display, passing each property read and write through to the
 * wrapped Data object. When Data is null, getters return fixed fallbacks and setters do nothing,
 * so a model built over null stays readable. No setter raises a change notification. StatusDisplay
 * is computed from Status on every read.
 */
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using System;

namespace Manager.UIModels
{
    public class AccessLogUIModel : UIModelBase<AccessLog>
    {
        /// <summary>
        /// Like the other members, this falls back to an empty value when Data is null.
        /// </summary>
        public override string Name
        {
            get { return Data != null ? Data.ApplicationName : string.Empty; }
        }

        public AccessLogUIModel(AccessLog data): base(data)
        {
        }

        /// <summary>
        /// Writes go straight into the record. With no Data the assigned value is dropped, and the
        /// getter keeps returning the empty string.
        /// </summary>
        public string UserName
        {
            get 
            {
                if (Data != null)
                    return Data.UserName;
                return string.Empty;
            }
            set
            {
                if (Data != null)
                    Data.UserName = value;
            }
        }

        public string Machine
        {
            get
            {
                if (Data != null)
                    return Data.Machine;
                return string.Empty;
            }
            set
            {
                if (Data != null)
                    Data.Machine = value;
            }
        }

        public string ApplicationName
        {
            get
            {
                if (Data != null)
                    return Data.ApplicationName;
                return string.Empty;
            }
            set
            {
                if (Data != null)
                    Data.ApplicationName = value;
            }
        }

        public DateTime LoginTime
        {
            get
            {
                if (Data != null)
                    return Data.LoginTime;
                // MinValue stands in for a missing record because this DateTime cannot hold null.
                return DateTime.MinValue;
            }
            set
            {
                if (Data != null)
                    Data.LoginTime = value;
            }
        }

        public Guid? SessionId
        {
            get
            {
                if (Data != null)
                    return Data.SessionID;
                // Although the property is nullable, a missing record yields Guid.Empty rather
                // than null, so a caller testing HasValue still sees a value.
                return Guid.Empty;
            }
            set
            {
                if (Data != null)
                    Data.SessionID = value;
            }
        }

        public DateTime? LogoutTime
        {
            get
            {
                if (Data != null)
                    return Data.LogoutTime;
                // Unlike LoginTime, a missing record here gives null, which the nullable type
                // allows.
                return null;
            }
            set
            {
                if (Data != null)
                    Data.LogoutTime = value;
            }
        }

        public int Status
        {
            get
            {
                if (Data != null)
                    return Data.Status;
                // The value -1 marks a missing record, and StatusDisplay still passes it to the
                // enum lookup.
                return -1;
            }
            set
            {
                if (Data != null)
                    Data.Status = value;
            }
        }

        public string StatusDisplay
        {
            get
            {
                // Reads Status on each access and turns the number into the translated name of the
                // matching AccessStatus entry.
                return EnumerateHelper.GetEnum<AccessStatus>(Status).TranslatedName;
            }
        }
    }
}
