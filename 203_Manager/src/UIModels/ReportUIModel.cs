/*
 * Exposes a report data object to the UI as bindable properties that read and write fields of the
 * wrapped Data. Each setter returns early when the value is unchanged; otherwise it writes the
 * field and calls NotifyDataChanged. Setters whose field feeds a display property also raise
 * OnPropertyChanged for it, so the looked-up text refreshes. A new report gets a fresh identifier,
 * and a report is valid only with both a description and a name.
 */
using System;
using Manager.Models;

namespace Manager.UIModels
{
    public class ReportUIModel : UIModelBase<Cyrinex.Expertis.Engine.SystemDataObjects.Report>
    {
        public ReportUIModel(Cyrinex.Expertis.Engine.SystemDataObjects.Report data)
            : base(data)
        {}

        public ReportUIModel()
        {}

        public Guid ReportID
        {
            get { return Data.IDInforme; }
            set
            {
                if (Data.IDInforme == value)
                    return;

                Data.IDInforme = value;
                NotifyDataChanged(() => ReportID);
            }
        }

        public Guid? Entity
        {
            get { return Data.IDEntidad; }
            set
            {
                // The comparison is on Guid?, so setting null over null counts as unchanged and
                // sends no notification.
                if (Data.IDEntidad == value)
                    return;

                Data.IDEntidad = value;
                NotifyDataChanged(() => Entity);
                // EntityDisplay is computed from Entity and has no setter of its own, so it must
                // be re-announced here.
                OnPropertyChanged(() => EntityDisplay);
            }
        }

        public string EntityDisplay
        {
            get
            {
                // When no entity is assigned, the getter skips the lookup; the repository is
                // queried only for a concrete identifier.
                if (Entity == null)
                    return null;

                var entity = ModelRepository.GetModel<Cyrinex.Expertis.Engine.SystemDataObjects.Entity>(e => e.IDEntidad.Equals(Entity.Value));
                return entity.Entidad;
            }
        }

        public string Alias
        {
            get { return Data.Alias; }
            set
            {
                if (Data.Alias == value)
                    return;

                Data.Alias = value;
                NotifyDataChanged(() => Alias);
            }
        }

        public string ReportDisplay
        {
            get { return Data.DescInforme; }
            set
            {
                if (Data.DescInforme == value)
                    return;

                Data.DescInforme = value;
                NotifyDataChanged(() => ReportDisplay);
            }
        }

        public string ReportName
        {
            get { return Data.NombInforme; }
            set
            {
                if (Data.NombInforme == value)
                    return;

                Data.NombInforme = value;
                NotifyDataChanged(() => ReportName);
            }
        }

        public int ReportTypeID
        {
            get { return Data.IDTipoInforme; }
            set
            {
                if (Data.IDTipoInforme == value)
                    return;

                Data.IDTipoInforme = value;
                NotifyDataChanged(() => ReportTypeID);
                // ReportTypeDisplay derives from IDTipoInforme, so a type change also refreshes
                // its translated name.
                OnPropertyChanged(() => ReportTypeDisplay);
            }
        }

        public string ReportTypeDisplay
        {
            get
            {
                // The numeric type id is mapped through EnumerateHelper to a ReportType entry, and
                // that entry's translated name is shown.
                return EnumerateHelper.GetEnum<Cyrinex.Expertis.Engine.ReportType>(Data.IDTipoInforme).TranslatedName;
            }
        }

        public string Printer
        {
            get { return Data.Impresora; }
            set
            {
                if (Data.Impresora == value)
                    return;

                Data.Impresora = value;
                NotifyDataChanged(() => Printer);
            }
        }

        public string LinkField
        {
            get { return Data.LinkField; }
            set
            {
                if (Data.LinkField == value)
                    return;

                Data.LinkField = value;
                NotifyDataChanged(() => LinkField);
            }
        }

        public override string Name
        {
            // The null-conditional makes a model without Data yield a null name instead of
            // throwing.
            get { return Data?.DescInforme; }
        }

        public override void InitialiseNewData()
        {
            base.InitialiseNewData();

            // Assigned after base.InitialiseNewData, so each new report starts with its own
            // identifier.
            Data.IDInforme = Guid.NewGuid();
        }

        public override bool IsValid
        {
            // Both description and name are required; for example, description "Sales" with an
            // empty name gives false.
            get { return !String.IsNullOrEmpty(ReportDisplay) && !String.IsNullOrEmpty(ReportName); }
        }
    }
}
