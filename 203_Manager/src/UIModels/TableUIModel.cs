/*
 * Presents a table data object for editing. TableID, TableDescription and Comment map to IDTabla,
 * Tabla and Comentario; each setter skips unchanged values and otherwise calls NotifyDataChanged.
 * Name reuses the Tabla text.
 */
using System;

namespace Manager.UIModels
{
    public class TableUIModel : UIModelBase<Cyrinex.Expertis.Engine.SystemDataObjects.Table>
    {
        public TableUIModel(Cyrinex.Expertis.Engine.SystemDataObjects.Table table)
            : base(table)
        { }

        public TableUIModel()
        { }

        public Guid TableID
        {
            get { return Data.IDTabla; }
            set
            {
                if (value == Data.IDTabla)
                    return;

                Data.IDTabla = value;
                NotifyDataChanged(() => TableID);
            }
        }

        public string TableDescription
        {
            get { return Data.Tabla; }
            set
            {
                // This is plain string equality: setting the same text again raises no
                // notification, while null and empty count as different values.
                if (value == Data.Tabla)
                    return;

                Data.Tabla = value;
                NotifyDataChanged(() => TableDescription);
            }
        }

        public string Comment
        {
            get { return Data.Comentario; }
            set 
            {
                if (value == Data.Comentario)
                    return;

                Data.Comentario = value;
                NotifyDataChanged(() => Comment);
            }
        }

        public override string Name
        {
            // The null-conditional makes an unset Data give a null name.
            get { return Data?.Tabla; }
        }
    }
}
