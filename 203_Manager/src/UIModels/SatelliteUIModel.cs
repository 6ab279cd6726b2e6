/*
 * Wraps a satellite link between two tables for the UI. TableID and SatTableID edit the stored
 * identifiers with change notification. The display name is the satellite table's Tabla text,
 * found through ModelRepository.
 */
using System;
using Manager.UIModels;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using Manager.Models;

namespace Manager.UIModels
{
    public class SatelliteUIModel : UIModelBase<Satelite>
    {
        public SatelliteUIModel(Satelite satellite)
            : base(satellite)
        {}

        public SatelliteUIModel()
        {}

        public Guid TableID
        {
            get { return Data.IdTabla; }
            set
            {
                if (value == Data.IdTabla)
                    return;

                Data.IdTabla = value;
                NotifyDataChanged(() => TableID);
            }
        }

        public Guid SatTableID
        {
            get { return Data.IdTablaSat; }
            set
            {
                if(value == Data.IdTablaSat)
                    return;

                Data.IdTablaSat = value;
                NotifyDataChanged(() => SatTableID);
            }
        }

        public string Comment
        {
            get
            {
                return (ModelRepository.GetModel<Table>(t => t.IDTabla.Equals(SatTableID))).Tabla;
            }
        }

        public string TableDescription
        {
            // Looks up the table whose IDTabla equals SatTableID, so the description belongs to
            // the satellite table, not to TableID.
            get { return (ModelRepository.GetModel<Table>(t => t.IDTabla.Equals(SatTableID))).Tabla; }
        }

        public override string Name
        {
            // Data is checked first because TableDescription reads SatTableID from Data.
            get { return Data == null ? null : TableDescription; }
        }
    }
}
