/*
 * Wraps a GroupField record, which ties a group to a field and stores its access rules as bits of
 * the integer IDSeguridad. IsDenyRead uses the FieldRestriction.DenyRead flag, and IsDenyUpdate
 * uses the FieldDenyUpdate constant. Each of these setters sets or clears only its own bit.
 * SecurityID replaces the whole mask and announces both flags. FieldDescription and Name are
 * looked up in ModelRepository on every get.
 */
using System;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using Cyrinex.Expertis.Engine.DataObjects;
using Manager.Models;
using Restriccion = Cyrinex.Expertis.Engine.FieldRestriction;

namespace Manager.UIModels
{
    public class GroupFieldUIModel : UIModelBase<GroupField>
    {
        /// <summary>
        /// This is the bit that IsDenyUpdate tests and toggles.
        /// </summary>
        private const int FieldDenyUpdate = 2;

        /// <summary>
        /// Constructor
        /// </summary>
        /// <param name="GroupField"></param>
        public GroupFieldUIModel(GroupField GroupField) : base(GroupField) { }

        /// <summary>
        /// Constructor
        /// </summary>
        public GroupFieldUIModel() : base() { }

        /// <summary>
        /// FieldID
        /// </summary>
        public Guid FieldID {
            get { return Data.IDCampo; }
            set
            {
                if (value == Data.IDCampo)
                    return;
                // The ID setters write without any change notification.
                Data.IDCampo = value;
            }
        }

        /// <summary>
        /// GroupID
        /// </summary>
        public Guid GroupID
        {
            get { return Data.IDGrupo; }
            set
            {
                if (Data.IDGrupo.Equals(value))
                    return;
                Data.IDGrupo = value;
            }
        }

        /// <summary>
        /// SecurityID
        /// </summary>
        public int SecurityID
        {
            // Write-only; it notifies the restriction flags derived from it.
            set
            {
                if (Data.IDSeguridad.Equals(value))
                    return;
                // Replacing the mask can flip both bits at once, while the IsDeny setters each
                // change one bit.
                Data.IDSeguridad = value;
                NotifyDataChanged(() => IsDenyRead);
                NotifyDataChanged(() => IsDenyUpdate);
            }
        }

        /// <summary>
        /// Description FieldDescription
        /// </summary>
        public string FieldDescription
        {
            get
            {
                if (Data == null)
                    return null;

                // Matched on IDCampo alone, unlike FieldUIModel.Name, which also compares the
                // table ID.
                return ModelRepository.GetModel<Field>(
                    gr => gr.IDCampo.Equals(Data.IDCampo)
                ).DescCampo;
            }
        }


        public bool IsDenyRead
        {
            get 
            {
                return ((Data.IDSeguridad & (int)Restriccion.DenyRead) != 0);
            }
            set 
            {
                if (value)
                    Data.IDSeguridad = Data.IDSeguridad | (int)Restriccion.DenyRead;
                else
                    Data.IDSeguridad = Data.IDSeguridad & ~(int)Restriccion.DenyRead;

                NotifyDataChanged(() => IsDenyRead);
            }
        }
        public bool IsDenyUpdate
        {
            get
            {
                return ((Data.IDSeguridad & FieldDenyUpdate) != 0);
            }
            set 
            {
                // With IDSeguridad 1, true gives 1 | 2 = 3, and false then gives 3 & ~2 = 1, so
                // the other bits survive.
                if (value)
                    Data.IDSeguridad = Data.IDSeguridad | FieldDenyUpdate;
                else
                    Data.IDSeguridad = Data.IDSeguridad & ~FieldDenyUpdate;
                NotifyDataChanged(() => IsDenyUpdate);
            }
        }

        public override string Name
        {
            get 
            {
                // Name shows the description of the group with this IDGrupo, not the field's
                // description.
                if (this.Data == null) 
                    return null;
                else 
                    return ModelRepository.GetModel<Group>(gr => gr.IDGrupo.Equals(Data.IDGrupo)).DescGrupo;
            }
        }
    }
}
