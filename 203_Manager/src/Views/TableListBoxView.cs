/*
 * Displays one table's fields in a resizable panel and turns user actions on them into bubbling
 * routed events for the surrounding containers. A value given to FieldCollection, by binding or by
 * the setter, becomes the list box's ItemsSource, and a DesignAlertTable also writes its alias
 * into the table-name text box. Handlers for item double-clicks, check boxes, filter buttons, the
 * primary-key context menu and the delete button collect field names, key data or foreign-key
 * data. Each handler then raises its matching event. The check and filter events report the
 * current text of the table-name box as the table name.
 */
namespace Manager.Views
{
    using System;
    using System.Windows;
    using System.Windows.Controls;
    using System.Windows.Input;

    using Manager.Controls;
    using Manager.UIModels;
    using Manager.Models;


    /// <summary>
    /// Interaction logic for TableListBoxView.xaml
    /// </summary>
    public partial class TableListBoxView : ResizeablePanel
    {
        /// <summary>
        /// Registered in the static constructor with OnFieldCollectionChanged as its change
        /// callback, so binding-driven changes also reach the FieldCollection setter.
        /// </summary>
        private static readonly DependencyProperty FieldCollectionProperty;

        #region Events

        #region Raising and Forwarding Events from the Alert

        /// <summary>
        /// Every event in this region is registered with the Bubble strategy, so a handler on any
        /// ancestor element receives it.
        /// </summary>
        public static readonly RoutedEvent FieldDoubleClickEvent;

        public event RoutedEventHandler FieldDoubleClick
        {
            add { this.AddHandler(FieldDoubleClickEvent, value); }
            remove { this.RemoveHandler(FieldDoubleClickEvent, value); }
        }

        private void OnFieldDoubleClick()
        {
            this.RaiseEvent(new RoutedEventArgs(FieldDoubleClickEvent) { RoutedEvent = FieldDoubleClickEvent });
        }

        public static readonly RoutedEvent PrimaryKeyDoubleClickEvent;

        public event RoutedEventHandler PrimaryKeyDoubleClick
        {
            add { this.AddHandler(PrimaryKeyDoubleClickEvent, value); }
            remove { this.RemoveHandler(PrimaryKeyDoubleClickEvent, value); }
        }

        private void OnPrimaryKeyDoubleClick()
        {
            this.RaiseEvent(new RoutedEventArgs(PrimaryKeyDoubleClickEvent) { RoutedEvent = PrimaryKeyDoubleClickEvent });
        }

        public static readonly RoutedEvent ForeignKeyDoubleClickEvent;

        public event EventHandler<AlertHelper.ForeignKeyRoutedEventArgs> ForeignKeyDoubleClick
        {
            add { this.AddHandler(ForeignKeyDoubleClickEvent, value); }
            remove { this.RemoveHandler(ForeignKeyDoubleClickEvent, value); }
        }

        /// <summary>
        /// Only FieldId is filled here. The key-table, key-field and relation properties of the
        /// arguments keep their defaults.
        /// </summary>
        private void OnForeignKeyDoubleClick(DesignAlertField fieldSelected)
        {
            this.RaiseEvent(new AlertHelper.ForeignKeyRoutedEventArgs(ForeignKeyDoubleClickEvent) { FieldId = fieldSelected.FieldId});
        }

        /// <summary>
        /// Raised only when both key ends and the relation are known.
        /// </summary>
        private void OnForeignKeyDoubleClick(FieldDesigner field)
        {
            // When any of the three is missing, the double-click produces nothing. FieldId is
            // taken from field.Field.IDCampo.
            if (field.PrimaryKeyField != null && field.PrimaryKeyTable != null && field.Relation != null)
            {
                this.RaiseEvent(new AlertHelper.ForeignKeyRoutedEventArgs(ForeignKeyDoubleClickEvent)
                {
                    FieldId = field.Field.IDCampo,
                    PrimaryKeyField = field.PrimaryKeyField.Value,
                    PrimaryKeyTable = field.PrimaryKeyTable.Value,
                    RelationID = field.Relation.Value
                });
            }
        }

        public static readonly RoutedEvent FilterFieldClickEvent;

        public event EventHandler<AlertHelper.FieldSelectedRoutedEventArgs> FilterFieldClick
        {
            add { this.AddHandler(FilterFieldClickEvent, value); }
            remove { this.RemoveHandler(FilterFieldClickEvent, value); }
        }

        private void OnFilterFieldClick(string fieldName, string tableName)
        {
            this.RaiseEvent(new AlertHelper.FieldSelectedRoutedEventArgs(FilterFieldClickEvent) { RoutedEvent = FilterFieldClickEvent, FieldName = fieldName, TableName = tableName });
        }

        public static readonly RoutedEvent SelectedFieldCheckEvent;

        public event EventHandler<AlertHelper.FieldSelectedRoutedEventArgs> SelectedFieldCheck
        {
            add { this.AddHandler(SelectedFieldCheckEvent, value); }
            remove { this.RemoveHandler(SelectedFieldCheckEvent, value); }
        }

        public static readonly RoutedEvent BeforeSelectedFieldCheckEvent;

        public event EventHandler<AlertHelper.FieldSelectedRoutedEventArgs> BeforeSelectedFieldCheck
        {
            add { this.AddHandler(BeforeSelectedFieldCheckEvent, value); }
            remove { this.RemoveHandler(BeforeSelectedFieldCheckEvent, value); }
        }

        /// <summary>
        /// The arguments are built for SelectedFieldCheckEvent, but the RoutedEvent set in the
        /// initializer replaces it. Only isBeforeFieldRaised decides which of the two events is
        /// raised.
        /// </summary>
        private void OnSelectedFieldCheck(string fieldName, string tableName, bool isBeforeFieldRaised)
        {
            this.RaiseEvent(new AlertHelper.FieldSelectedRoutedEventArgs(SelectedFieldCheckEvent) { FieldName = fieldName, TableName = tableName, RoutedEvent = isBeforeFieldRaised ? BeforeSelectedFieldCheckEvent : SelectedFieldCheckEvent });
        }

        public static readonly RoutedEvent SelectedFieldUnCheckEvent;

        public event EventHandler<AlertHelper.FieldSelectedRoutedEventArgs> SelectedFieldUnCheck
        {
            add { this.AddHandler(SelectedFieldUnCheckEvent, value); }
            remove { this.RemoveHandler(SelectedFieldUnCheckEvent, value); }
        }

        public static readonly RoutedEvent BeforeSelectedFieldUnCheckEvent;

        public event EventHandler<AlertHelper.FieldSelectedRoutedEventArgs> BeforeSelectedFieldUnCheck
        {
            add { this.AddHandler(BeforeSelectedFieldUnCheckEvent, value); }
            remove { this.RemoveHandler(BeforeSelectedFieldUnCheckEvent, value); }
        }

        private void OnSelectedFieldUnCheck(string fieldName, string tableName, bool isBeforeFieldRaised)
        {
            // As in the check variant, the initializer's RoutedEvent replaces the constructor
            // argument. This raises BeforeSelectedFieldUnCheck or SelectedFieldUnCheck and never
            // SelectedFieldCheck.
            this.RaiseEvent(new AlertHelper.FieldSelectedRoutedEventArgs(SelectedFieldCheckEvent) { FieldName = fieldName, TableName = tableName, RoutedEvent = isBeforeFieldRaised ? BeforeSelectedFieldUnCheckEvent : SelectedFieldUnCheckEvent });
        }

        public static readonly RoutedEvent PrimaryKeyContextMenuOpenEvent;

        public event RoutedEventHandler PrimaryKeyContextMenuOpen
        {
            add { this.AddHandler(PrimaryKeyContextMenuOpenEvent, value); }
            remove { this.RemoveHandler(PrimaryKeyContextMenuOpenEvent, value); }
        }

        private void OnPrimaryKeyContextMenuOpen()
        {
            this.RaiseEvent(new RoutedEventArgs(PrimaryKeyContextMenuOpenEvent) { RoutedEvent = PrimaryKeyContextMenuOpenEvent });
        }

        public static readonly RoutedEvent MenuItemClickEvent;

        public event EventHandler<AlertHelper.MenuItemRoutedEventArgs> MenuItemClick
        {
            add { this.AddHandler(MenuItemClickEvent, value); }
            remove { this.RemoveHandler(MenuItemClickEvent, value); }
        }

        private void OnMenuItemClick(DesignAlertForeignKey foreignKey)
        {
            this.RaiseEvent(new AlertHelper.MenuItemRoutedEventArgs(MenuItemClickEvent) { RoutedEvent = MenuItemClickEvent, ForeignKeyData = foreignKey });
        }

        public static readonly RoutedEvent DeleteTableClickEvent;

        public event RoutedEventHandler DeleteTableClick
        {
            add { this.AddHandler(DeleteTableClickEvent, value); }
            remove { this.RemoveHandler(DeleteTableClickEvent, value); }
        }

        private void OnDeleteTableClick()
        {
            this.RaiseEvent(new RoutedEventArgs(DeleteTableClickEvent) { RoutedEvent = DeleteTableClickEvent });
        }
        #endregion

        #endregion

        /// <summary>
        /// Runs once before the type is first used, so every event identifier and
        /// FieldCollectionProperty exist before any instance loads its XAML and attaches handlers.
        /// </summary>
        static TableListBoxView()
        {
            FieldDoubleClickEvent = EventManager.RegisterRoutedEvent("FieldDoubleClick", RoutingStrategy.Bubble, typeof(RoutedEventHandler), typeof(TableListBoxView));

            PrimaryKeyDoubleClickEvent = EventManager.RegisterRoutedEvent("PrimaryKeyDoubleClick", RoutingStrategy.Bubble, typeof(RoutedEventHandler), typeof(TableListBoxView));

            ForeignKeyDoubleClickEvent = EventManager.RegisterRoutedEvent("ForeignKeyDoubleClick", RoutingStrategy.Bubble, typeof(EventHandler<AlertHelper.ForeignKeyRoutedEventArgs>), typeof(TableListBoxView));

            FilterFieldClickEvent = EventManager.RegisterRoutedEvent("FilterFieldClick", RoutingStrategy.Bubble, typeof(EventHandler<AlertHelper.FieldSelectedRoutedEventArgs>), typeof(TableListBoxView));

            SelectedFieldCheckEvent = EventManager.RegisterRoutedEvent("SelectedFieldCheck", RoutingStrategy.Bubble, typeof(EventHandler<AlertHelper.FieldSelectedRoutedEventArgs>), typeof(TableListBoxView));

            BeforeSelectedFieldCheckEvent = EventManager.RegisterRoutedEvent("BeforeSelectedFieldCheck", RoutingStrategy.Bubble, typeof(EventHandler<AlertHelper.FieldSelectedRoutedEventArgs>), typeof(TableListBoxView));

            SelectedFieldUnCheckEvent = EventManager.RegisterRoutedEvent("SelectedFieldUnCheck", RoutingStrategy.Bubble, typeof(EventHandler<AlertHelper.FieldSelectedRoutedEventArgs>), typeof(TableListBoxView));

            BeforeSelectedFieldUnCheckEvent = EventManager.RegisterRoutedEvent("BeforeSelectedFieldUnCheck", RoutingStrategy.Bubble, typeof(EventHandler<AlertHelper.FieldSelectedRoutedEventArgs>), typeof(TableListBoxView));

            PrimaryKeyContextMenuOpenEvent = EventManager.RegisterRoutedEvent("PrimaryKeyContextMenuOpen", RoutingStrategy.Bubble, typeof(RoutedEventHandler), typeof(TableListBoxView));

            MenuItemClickEvent = EventManager.RegisterRoutedEvent("MenuItemClick", RoutingStrategy.Bubble, typeof(EventHandler<AlertHelper.MenuItemRoutedEventArgs>), typeof(TableListBoxView));

            DeleteTableClickEvent = EventManager.RegisterRoutedEvent("DeleteTableClick", RoutingStrategy.Bubble, typeof(RoutedEventHandler), typeof(TableListBoxView));

            // The metadata sets no default, so FieldCollection starts as null. The setter ignores
            // null, so ItemsSource is not touched until a table or sequence arrives.
            FieldCollectionProperty =
                DependencyProperty.Register("FieldCollection", typeof(object), typeof(TableListBoxView), new FrameworkPropertyMetadata(OnFieldCollectionChanged));
        }

        public TableListBoxView()
        {
            this.InitializeComponent();
        }

        public object FieldCollection
        {
            get => this.GetValue(FieldCollectionProperty);

            // Calling this setter directly runs it twice. SetValue raises
            // OnFieldCollectionChanged, which calls the setter again. The nested SetValue stores
            // an equal value, so no further callback fires, and ItemsSource is assigned once by
            // each pass.
            set
            {
                this.SetValue(FieldCollectionProperty, value);

                // A DesignAlertTable supplies both the header text, from its Alias, and the rows,
                // from its Fields.
                if (value is DesignAlertTable)
                {
                    DesignAlertTable alertTable = (DesignAlertTable)value;

                    this.SetTableName(alertTable.Alias);

                    this.FieldsListBox.ItemsSource = alertTable.Fields;
                }
                else if (value is System.Collections.IEnumerable)
                {
                    this.FieldsListBox.ItemsSource = (System.Collections.IEnumerable)value;
                }
            }
        }

        public void SetTableName(string tableName)
        {
            TableNameTextBox.Text = tableName;
        }

        public string GetTableName()
        {
            return TableNameTextBox.Text;
        }

        /// <summary>
        /// Reads and writes the text box directly. A name typed there or set from FieldCollection
        /// is what the check and filter events report.
        /// </summary>
        public string TableName { get => GetTableName(); set => SetTableName(value); }

        public static object GetFieldCollectionProperty(DependencyObject obj) => obj.GetValue(FieldCollectionProperty);

        /// <summary>
        /// Setting the value this way on a TableListBoxView still reaches the FieldCollection
        /// setter through the change callback.
        /// </summary>
        public static void SetFieldCollectionProperty(DependencyObject obj, object value) =>
            obj.SetValue(FieldCollectionProperty, value);

        private static void OnFieldCollectionChanged(DependencyObject sender, DependencyPropertyChangedEventArgs e)
        {
            var tableListBoxView = (TableListBoxView)sender;

            // Sends binding-driven changes through the CLR setter, so they update the list box and
            // the table name the same way direct assignments do.
            tableListBoxView.FieldCollection = e.NewValue;
        }

        private void FieldsListBoxDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // sender must be the ListBoxItem the handler is attached to, and its Content is the
            // field object shown in that row.
            ListBoxItem selectedItem = (ListBoxItem)sender;

            if (selectedItem.Content is DesignAlertField)
            {
                var field = (DesignAlertField)selectedItem.Content;
                // Cases for a DesignAlertField. Primary and foreign key together raises. Foreign
                // key alone raises unless IsMainRelationSelected is true. Primary key alone, or
                // neither, raises nothing.
                if(field.IsPrimaryKey && field.IsForeignKey)
                {
                    OnForeignKeyDoubleClick(field);
                }
                else if (field.IsForeignKey & !field.IsMainRelationSelected)
                {
                    OnForeignKeyDoubleClick(field);
                }
            }
            else if (selectedItem.Content is FieldDesigner)
            {
                var field = (FieldDesigner)selectedItem.Content;
                // Any foreign-key FieldDesigner gets here, but the overload it calls drops the
                // event unless key field, key table and relation are all set.
                if (field.IsForeignKey)
                {
                    OnForeignKeyDoubleClick(field);
                }
            }
        }

        private void SelectedFieldChecked(object sender, RoutedEventArgs e)
        {
            CheckBox checkBox = (CheckBox)sender;
            // Tag carries the field name and must be a string or null. A check box named
            // BeforeSelectedField selects the Before event, and any other name selects the plain
            // one.
            string fieldSelected = (string)checkBox.Tag;
            OnSelectedFieldCheck(fieldSelected, TableNameTextBox.Text, checkBox.Name == "BeforeSelectedField");
        }

        private void SelectedFieldUnChecked(object sender, RoutedEventArgs e)
        {
            CheckBox checkBox = (CheckBox)sender;
            string fieldSelected = (string)checkBox.Tag;
            OnSelectedFieldUnCheck(fieldSelected, TableNameTextBox.Text, checkBox.Name == "BeforeSelectedField");
        }

        private void FilterFieldClicked(object sender, RoutedEventArgs e)
        {
            Button button = (Button)sender;
            // As with the check boxes, the button's Tag carries the field name.
            string fieldSelected = (string)button.Tag;
            OnFilterFieldClick(fieldSelected, TableNameTextBox.Text);
        }

        private void ContextMenuOpened(object sender, RoutedEventArgs e)
        {
            ContextMenu contextMenu = (ContextMenu)sender;

            DesignAlertField field = FieldsListBox.SelectedItem as DesignAlertField;
            // Only a selected primary-key DesignAlertField fills the menu. In every other case the
            // menu keeps whatever ItemsSource it had from an earlier opening.
            if (field == null || !field.IsPrimaryKey) return;

            var foreignTables = AlertHelper.GetForeignTables(field.FieldId);
            // A null or empty result also leaves the menu unchanged and raises no
            // PrimaryKeyContextMenuOpen.
            if(foreignTables != null && foreignTables.Count > 0)
            {
                contextMenu.ItemsSource = foreignTables;

                OnPrimaryKeyContextMenuOpen();
            }
        }

        private void MenuItemClicked(object sender, RoutedEventArgs e)
        {
            // OriginalSource is taken as the clicked MenuItem. Its Header is the
            // DesignAlertForeignKey it was generated from after ContextMenuOpened set the list,
            // and any other header type makes the cast throw.
            var foreignKeyMi = (DesignAlertForeignKey)((MenuItem)e.OriginalSource).Header;

            OnMenuItemClick(foreignKeyMi);
        }

        private void DeleteTableClicked(object sender, RoutedEventArgs e)
        {
            // Carries no data beyond the event source, which is this view.
            OnDeleteTableClick();
        }
    }
}
