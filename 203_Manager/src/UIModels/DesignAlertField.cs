/*
 * Describes one selectable field of an alert design. It holds an id, primary and foreign key
 * flags, a display name and four selection flags. Only the four flags raise change notifications.
 */
using Manager.util;
using System.Linq.Expressions;
using System;

namespace Manager.UIModels
{
    public class DesignAlertField : NotificationObject
    {
        private bool _isSelectedAfter;
        private bool _isSelectedBefore;
        private bool _isRelationSelected;

        /// <summary>
        /// FieldId, IsPrimaryKey, IsForeignKey and DisplayName are plain auto-properties, so
        /// bindings are not told when they change after being read.
        /// </summary>
        public Guid FieldId { get; set; }

        public bool IsPrimaryKey { get; set; }

        public bool IsForeignKey { get; set; }

        public string DisplayName { get; set; }

        /// <summary>
        /// Backing field of IsMainRelationSelected.
        /// </summary>
        private bool _isManyRelationSelected;
        public bool IsSelectedAfter
        {
            get { return _isSelectedAfter; }
            set
            {
                _isSelectedAfter = value;
                OnPropertyChanged(() => this.IsSelectedAfter);
            }
        }

        public bool IsSelectedBefore
        {
            get { return _isSelectedBefore; }
            set
            {
                _isSelectedBefore = value;
                OnPropertyChanged(() => this.IsSelectedBefore);
            }
        }

        public bool IsRelationSelected
        {
            get { return _isRelationSelected; }
            set
            {
                _isRelationSelected = value;
                OnPropertyChanged(() => this.IsRelationSelected);
            }
        }

        public bool IsMainRelationSelected
        {
            get { return _isManyRelationSelected; }
            set
            {
                _isManyRelationSelected = value;
                OnPropertyChanged(() => this.IsMainRelationSelected);
            }
        }
    }
}
