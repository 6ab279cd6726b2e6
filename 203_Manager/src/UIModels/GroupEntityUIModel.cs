/*
 * Wraps a GroupEntity record, which ties a group to an entity and holds Restriccion, a bit mask of
 * EntityRestriction flags. Each IsDeny property reads one flag with a bitwise AND. Its setter sets
 * or clears only that flag and leaves the others as they are. GroupDescription and Name both look
 * up the group's description in ModelRepository on every get.
 */
using System;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using Cyrinex.Expertis.Engine.DataObjects;
using Manager.Models;
using Restriccion = Cyrinex.Expertis.Engine.EntityRestriction;

namespace Manager.UIModels
{
    public class GroupEntityUIModel : UIModelBase<GroupEntity>
    {
        /// <summary>
        /// Constructor
        /// </summary>
        /// <param name="GroupEntity"></param>
        public GroupEntityUIModel(GroupEntity GroupEntity) : base(GroupEntity) { }

        /// <summary>
        /// Constructor
        /// </summary>
        public GroupEntityUIModel() : base() { }

        public Guid EntityID
        {
            get { return Data.IDEntidad; }
            set
            {
                if (value == Data.IDEntidad)
                    return;
                // EntityID is written without any change notification.
                Data.IDEntidad = value;
            }
        }

        public Guid GroupID
        {
            get { return Data.IDGrupo; }
            set
            {
                if (Data.IDGrupo.Equals(value))
                    return;
                Data.IDGrupo = value;
                // Only the derived description is announced, and the ID change itself raises no
                // NotifyDataChanged.
                this.OnPropertyChanged(() => GroupDescription);
            }
        }

        public string GroupDescription
        {
            get 
            {
                if (Data == null)
                    return null;

                return ModelRepository.GetModel<Group>(
                    gr => gr.IDGrupo.Equals(Data.IDGrupo)
                ).DescGrupo; 
            }
        }

        public bool IsDenyDelete
        {
            // True when the DenyDelete bit is set, whatever the other bits hold.
            get { return ((Data.Restriccion & (int)Restriccion.DenyDelete) != 0); }
            set
            {
                // OR sets the bit and AND NOT clears it. With only DenyRead set, true here leaves
                // both DenyRead and DenyDelete set, and false afterwards leaves DenyRead alone.
                // The value is written and notified even when the bit already matches.
                if (value)
                    Data.Restriccion = Data.Restriccion | (int)Restriccion.DenyDelete;
                else
                    Data.Restriccion = Data.Restriccion & ~(int)Restriccion.DenyDelete;
                NotifyDataChanged(() => IsDenyDelete);
            }
        }

        public bool IsDenyRead
        {
            get { return ((Data.Restriccion & (int)Restriccion.DenyRead) != 0); }
            set
            {
                if (value)
                    Data.Restriccion = Data.Restriccion | (int)Restriccion.DenyRead;
                else
                    Data.Restriccion = Data.Restriccion & ~(int)Restriccion.DenyRead;
                NotifyDataChanged(() => IsDenyRead);
            }
        }

        public bool IsDenyUpdate
        {
            get { return ((Data.Restriccion & (int)Restriccion.DenyUpdate) != 0); }
            set
            {
                if (value)
                    Data.Restriccion = Data.Restriccion | (int)Restriccion.DenyUpdate;
                else
                    Data.Restriccion = Data.Restriccion & ~(int)Restriccion.DenyUpdate;
                NotifyDataChanged(() => IsDenyUpdate);
            }
        }

        public bool IsDenyInsert { 
            get { return ((Data.Restriccion & (int)Restriccion.DenyInsert) != 0); }
            set
            {
                if (value)
                    Data.Restriccion = Data.Restriccion | (int)Restriccion.DenyInsert;
                else
                    Data.Restriccion = Data.Restriccion & ~(int)Restriccion.DenyInsert;
                NotifyDataChanged(() => IsDenyInsert);
            }
        }

        public override string Name
        {
            get 
            { 
                // Same lookup as GroupDescription, returning the description of the group with
                // this IDGrupo.
                if(this.Data == null) 
                    return null;
                else 
                    return ModelRepository.GetModel<Group>(gr => gr.IDGrupo.Equals(Data.IDGrupo)).DescGrupo;
            }
        }
    }
}
