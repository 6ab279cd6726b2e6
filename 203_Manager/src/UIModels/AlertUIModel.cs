/*
 * Wraps an Alert record for editing and converts the stored integers for type and trigger to their
 * enums and back. Setters write through without comparing against the current value, so each
 * assignment raises a data-change notification. EntityDescription and ExecuteAtMinuteOfDay are
 * computed on every read, the first through a repository lookup.
 */
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using System;

namespace Manager.UIModels
{
    public class AlertUIModel : UIModelBase<Alert>
    {
        public AlertUIModel(Alert data) : base(data)
        {
        }

        public Guid Id
        {
            get { return Data.IdAlert; }
        }

        public string Description 
        {
            get
            {
                return Data.Description;
            }
            set
            {
                Data.Description = value;
                // Editing the description raises the notification for Description.
                NotifyDataChanged(() => Description);
            }
        }

        public AlertType AlertType 
        {
            get
            {
                return (AlertType)Data.AlertType;
            }
            set
            {
                Data.AlertType = (int)value;
                // Changing the alert type notifies under AlertType.
                NotifyDataChanged(() => AlertType);
            }
        }

        public AlertTrigger Trigger
        {
            get
            {
                // The stored integer is cast directly, so a number with no named AlertTrigger
                // member still comes back carrying that number.
                return (AlertTrigger)Data.ActionTrigger;
            }
            set
            {
                Data.ActionTrigger = (int)value;
                NotifyDataChanged(() => Trigger);
            }
        }

        public string EntityDescription
        {
            get
            {
                // Looks up the entity whose id matches the alert's entity id and returns its name.
                var entity = Models.ModelRepository.GetModel<Entity>(e => e.IDEntidad == Data.IdEntidad);
                return entity.Entidad;
            }
        }

        internal static string ConvertMinutesToHours(int minutes)
        {
            // Adds the minutes to today's midnight and formats the result with the current
            // culture's short time pattern. For example, 90 gives 1:30 AM or 01:30, and 1500 rolls
            // into the next day and shows as 1:00.
            var start = DateTime.Today;
            return start.AddMinutes(minutes).ToShortTimeString();
        }

        public string ExecuteAtMinuteOfDay
        {
            get
            {
                // A null minute count gives a null time text instead of a formatted value.
                return Data.ExecuteAtMinuteOfDay == null ? null : ConvertMinutesToHours(Data.ExecuteAtMinuteOfDay.Value);
            }
        }

        public Guid Owner
        {
            get
            {
                return Data.IdUsuario;
            }
            set
            {
                Data.IdUsuario = value;
                NotifyDataChanged(() => Owner);
            }
        }        

        public override string Name
        {
            get { return Data == null ? null : Data.Description; }
        }
    }
}
