/*
 * Wraps a Field data object, one column of a table, for editing. Each setter compares the new
 * value with the stored one using ==, writes it and calls NotifyDataChanged. Every member except
 * Name needs Data to be set. FullName and Name are computed on each get by looking up the owning
 * Table and the matching Field in ModelRepository, so they reflect the repository's records rather
 * than only this object's columns.
 */
using System;
using Cyrinex.Expertis.Engine.DataObjects;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using Manager.Models;

namespace Manager.UIModels
{
    public class FieldUIModel : UIModelBase<Field>
    {
        /// <summary>
        /// Constructor
        /// </summary>
        /// <param name="field"></param>
        public FieldUIModel(Field field) : base(field) { }

        /// <summary>
        /// Constructor
        /// </summary>
        public FieldUIModel() : base() { }

        public Guid FieldID
        {
            get { return Data.IDCampo; }
            set
            {
                // Guids, ints and bools compare by value and strings by ordinal text, so a
                // repeated assignment is a no-op and raises no notification.
                if (value == Data.IDCampo)
                    return;
                Data.IDCampo = value;
                NotifyDataChanged(() => FieldID);
                // FieldDescription is announced as well after the ID changes.
                this.OnPropertyChanged(() => FieldDescription);
            }
        }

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

        public string FieldDescription
        {
            get { return Data.DescCampo; }
            set
            {
                if (value == Data.DescCampo)
                    return;
                Data.DescCampo = value;
                NotifyDataChanged(() => FieldDescription);
            }
        }

        public int Order
        {
            get { return Data.Orden; }
            set
            {
                if (value == Data.Orden)
                    return;
                Data.Orden = value;
                NotifyDataChanged(() => Order);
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

        public bool IsAlias
        {
            get { return Data.EsAlias; }
            set
            {
                if (value == Data.EsAlias)
                    return;
                Data.EsAlias = value;
                NotifyDataChanged(() => IsAlias);
            }
        }

        public bool IsPrimaryKey
        {
            get { return Data.EsClavePrimaria; }
            set
            {
                if (value == Data.EsClavePrimaria)
                    return;
                Data.EsClavePrimaria = value;
                NotifyDataChanged(() => IsPrimaryKey);
            }
        }

        public bool Obligatory
        {
            get{ return Data.Obligatorio; }
            set
            {
                if (value == Data.Obligatorio)
                    return;
                Data.Obligatorio = value;
                NotifyDataChanged(() => Obligatory);
            }
        }

        public bool AdvSHidde
        {
            get { return Data.AdvSHidde; }
            set
            {
                if (value == Data.AdvSHidde)
                    return;
                Data.AdvSHidde = value;
                NotifyDataChanged(() => AdvSHidde);
            }
        }

        public bool AdvSInDynamicFilter
        {
            get { return Data.AdvSInDynamicFilter; }
            set
            {
                if (value == Data.AdvSInDynamicFilter)
                    return;
                Data.AdvSInDynamicFilter = value;
                NotifyDataChanged(() => AdvSInDynamicFilter);
            }
        }

        public string FullName
        {
            get
            {
                // The owning table is found by this field's IDTabla, and its name is joined with
                // Name. For example, table "Orders" and field "Total" give "Orders.Total".
                Table table = ModelRepository.GetModel<Table>(tb => tb.IDTabla.Equals(TableID));
                return table.Tabla + "." + Name;
            }
        }

        public override string Name
        {
            get
            {
                if (Data == null)
                    return null;

                // The description is read from the repository's Field with the same IDCampo and
                // IDTabla, not from Data itself, so both IDs must match a stored field.
                return ModelRepository.GetModel<Field>(
                    fd => fd.IDCampo.Equals(Data.IDCampo) && fd.IDTabla.Equals(Data.IDTabla)
                ).DescCampo;
            }
        }
    }
}
