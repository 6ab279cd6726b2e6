using System;
using System.Collections.Generic;
using System.Linq;
using Manager.UIModels;
using System.Windows;
using Cyrinex.Expertis.Engine;
using System.Text;
using System.Collections.ObjectModel;
using System.Windows.Controls;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using Cyrinex.Expertis.Engine.BE;

namespace Manager.Views {
    /// <summary>
    /// Interaction logic for MessageDesigner.xaml
    /// </summary>
    public partial class MessageDesigner : System.Windows.Controls.UserControl {

        #region Members
        /// <summary>
        /// Placeholders go into the message as "&lt;%=AFTER.Table.Field%&gt;" or
        /// "&lt;%=BEFORE.Table.Field%&gt;", for example "&lt;%=AFTER.Orders_1.Total%&gt;". The
        /// uncheck and delete code removes them by exact text match, so all these pieces must stay
        /// in step.
        /// </summary>
        private const string afterModifier = "<%=AFTER.";
        private const string beforeModifier = "<%=BEFORE.";
        private const string endModifier = "%>";
        /// <summary>
        /// Highest numeric suffix used so far in the "Name_N" aliases of related tables. The suffix
        /// lets the same table appear more than once in the list.
        /// </summary>
        private int _aliasNumber = 0;

        private static readonly DependencyProperty ForeignKeyTablesProperty;
        private static readonly DependencyProperty MessageTextProperty;
        private static readonly DependencyProperty MainEntityProperty;
        private static readonly DependencyProperty ActionTriggerProperty;
        #endregion

        #region Constructors

        public MessageDesigner() {
            InitializeComponent();
        }

        #endregion

        #region Properties

        #region ForeignKeyTables

        /// <summary>
        /// Bindings and SetForeignKeyTables write through SetValue and skip this setter, so
        /// OnForeignKeyTablesChanged also sets ItemsSource.
        /// </summary>
        public ObservableCollection<DesignAlertTable> ForeignKeyTables {
            get { return (ObservableCollection<DesignAlertTable>)GetValue(ForeignKeyTablesProperty); }
            set {
                SetValue(ForeignKeyTablesProperty, value);
                this.ForeignKeyRelations.ItemsSource = value;
            }
        }

        //Requerido para ver se setea el item.
        public static ObservableCollection<DesignAlertTable> GetForeignKeyTables(DependencyObject obj) {
            return (ObservableCollection<DesignAlertTable>)obj.GetValue(ForeignKeyTablesProperty);
        }

        public static void SetForeignKeyTables(DependencyObject obj, ObservableCollection<DesignAlertTable> value) {
            obj.SetValue(ForeignKeyTablesProperty, value);
        }

        private static void OnForeignKeyTablesChanged(DependencyObject sender, DependencyPropertyChangedEventArgs e) {
            MessageDesigner messageDesigner = (MessageDesigner)sender;

            messageDesigner.ForeignKeyRelations.ItemsSource = (ObservableCollection<DesignAlertTable>)e.NewValue;
        }

        #endregion

        #region MessageText

        public string MessageText {
            get { return (string)GetValue(MessageTextProperty); }
            set {
                SetValue(MessageTextProperty, value);
            }
        }

        //Requerido para ver se setea el item.
        public static string GetMessageText(DependencyObject obj) {
            return (string)obj.GetValue(MessageTextProperty);
        }

        public static void SetMessageText(DependencyObject obj, string value) {
            obj.SetValue(MessageTextProperty, value);
        }

        private static void OnMessageTextChanged(DependencyObject sender, DependencyPropertyChangedEventArgs e) {
            MessageDesigner messageDesigner = (MessageDesigner)sender;
            string newValue = (string)e.NewValue;

            messageDesigner.MessageTextBox.Text = newValue;
        }

        #endregion 

        #region MainEntity

        /// <summary>
        /// Static, so it holds the MainEntity most recently set on any MessageDesigner instance.
        /// </summary>
        private static Guid _mainEntity;

        /// <summary>
        /// Bindings and SetMainEntity skip this setter, which is why OnMainEntityChanged also
        /// writes _mainEntity.
        /// </summary>
        public Guid MainEntity {
            get { return (Guid)GetValue(MainEntityProperty); }
            set {
                SetValue(MainEntityProperty, value);
                _mainEntity = value;
            }
        }
        
        //Requerido para ver se setea el item.
        public static Guid GetMainEntity(DependencyObject obj) {
            return (Guid)obj.GetValue(MainEntityProperty);
        }

        public static void SetMainEntity(DependencyObject obj, Guid value) {
            obj.SetValue(MainEntityProperty, value);
        }

        /// <summary>
        /// A new main entity empties the related table list and the message, since the old
        /// placeholders name the previous entity's tables.
        /// </summary>
        private static void OnMainEntityChanged(DependencyObject sender, DependencyPropertyChangedEventArgs e) {
            if(e.NewValue == MainEntityProperty.DefaultMetadata.DefaultValue)
				return;

			_mainEntity = (Guid)e.NewValue;
			MessageDesigner messageDesigner = (MessageDesigner)sender;

			if(messageDesigner.ForeignKeyRelations.ItemsSource != null)
				((ObservableCollection<DesignAlertTable>)messageDesigner.ForeignKeyRelations.ItemsSource).Clear();

			messageDesigner.MessageTextBox.Text = string.Empty;
		}

		#endregion

		#region ActionTrigger

		public AlertTrigger ActionTrigger {
            get { return (AlertTrigger)GetValue(ActionTriggerProperty); }
            set {
                SetValue(ActionTriggerProperty, value);
            }
        }

        //Requerido para ver se setea el item.
        public static AlertTrigger GetActionTrigger(DependencyObject obj) {
            return (AlertTrigger)obj.GetValue(ActionTriggerProperty);
        }

        public static void SetActionTrigger(DependencyObject obj, AlertTrigger value) {
            obj.SetValue(ActionTriggerProperty, value);
        }

        /// <summary>
        /// For a delete trigger, before-value selection is disabled and cleared on every table. Any
        /// other trigger re-enables it but does not restore selections cleared earlier.
        /// </summary>
        private static void OnActionTriggerChanged(DependencyObject sender, DependencyPropertyChangedEventArgs e) {

            if (e.NewValue == ActionTriggerProperty.DefaultMetadata.DefaultValue) return;

            MessageDesigner messageDesigner = (MessageDesigner)sender;
            ObservableCollection<DesignAlertTable> tableCollection = messageDesigner.ForeignKeyTables;
            if (tableCollection == null) return;

            //Si se eligio on_delete se desactiva la selección de datos antes.
            if ((AlertTrigger)e.NewValue == AlertTrigger.Delete) {
                foreach (DesignAlertTable table in tableCollection) {
                    //La tabla deja de permitir seleccionar datos antes.
                    table.IsSelectableBefore = false;

                    //Se quita la selección de los campos antes.
                    foreach (DesignAlertField field in table.Fields) {
                        field.IsSelectedBefore = false;
                    }
                }

                // Setting the same instance again would raise no property change. Passing through
                // an empty collection forces the list to rebind and redraw the changed flags.
                messageDesigner.ForeignKeyTables = new ObservableCollection<DesignAlertTable>();
				messageDesigner.ForeignKeyTables = tableCollection;
            }
            else {
                foreach (DesignAlertTable table in tableCollection) {
					table.IsSelectableBefore = true;
				}

                // Same rebind as above, so the list shows the re-enabled flags.
                messageDesigner.ForeignKeyTables = new ObservableCollection<DesignAlertTable>();
				messageDesigner.ForeignKeyTables = tableCollection;
			}
        }

		#endregion

		#region DependencyProperties

		static MessageDesigner() {
            ForeignKeyTablesProperty = DependencyProperty.Register(
               "ForeignKeyTables", typeof(ObservableCollection<DesignAlertTable>), typeof(MessageDesigner),
               new FrameworkPropertyMetadata(new PropertyChangedCallback(OnForeignKeyTablesChanged)));

            MessageTextProperty = DependencyProperty.Register(
               "MessageText", typeof(string), typeof(MessageDesigner),
               new FrameworkPropertyMetadata(new PropertyChangedCallback(OnMessageTextChanged)));

            MainEntityProperty = DependencyProperty.Register(
               "MainEntity", typeof(Guid), typeof(MessageDesigner),
               new FrameworkPropertyMetadata(new PropertyChangedCallback(OnMainEntityChanged)));

            ActionTriggerProperty = DependencyProperty.Register(
               "ActionTrigger", typeof(AlertTrigger), typeof(MessageDesigner),
               new FrameworkPropertyMetadata(new PropertyChangedCallback(OnActionTriggerChanged)));
        }


		#endregion
        #endregion

		#region GUI events

		/// <summary>
		/// Reset keeps only the main entity table and clears its field selections. When no tables
		/// are loaded, it loads the main entity table instead.
		/// </summary>
		private void ResetDesigner_Click(object sender, RoutedEventArgs e) {
			_aliasNumber = 0;

			//Limpia la lista de necesitarlo.
			if (this.ForeignKeyTables != null && this.ForeignKeyTables.Count > 0) {
				//Se recorre desde el final de la lista hacia el principio para poder eliminar tablas.
				for (var i = this.ForeignKeyTables.Count - 1; i >= 0; i--) {

					//No es la tabla principal.
					if (!this.ForeignKeyTables[i].IsMainEntityTable) {
						this.ForeignKeyTables.RemoveAt(i);
					}
					else {
						//Sacamos el check de que los campos esten seleccionados despúes
						foreach (DesignAlertField field in this.ForeignKeyTables[i].Fields.FindAll(r => r.IsSelectedAfter = true)) {
							field.IsSelectedAfter = false;
						}
						//Sacamos el check de que los campos esten seleccionados antes
						foreach (DesignAlertField field in this.ForeignKeyTables[i].Fields.FindAll(r => r.IsSelectedBefore = true)) {
							field.IsSelectedBefore = false;
						}
					}
				}
			}
			else {
				// Index 0 in the name overload adds the main table as the first entry.
				Entity data = AlertHelper.GetEntityData(MainEntity);
				if (data != null)
					LoadTableInList(data.Tabla);
			}

			//Se limpia el mensaje GUI.
			MessageText = string.Empty;

			AppManager.NotifyAlertDesignerChanged();
		}

		/// <summary>
		/// Notifies only on an edit made in the box. When MessageText pushes text into the box, the
		/// two values are already equal. While MessageText is still null, nothing is reported.
		/// </summary>
		private void MessageTextBox_TextChanged(object sender, TextChangedEventArgs e) {
			if (MessageText != null && MessageText != this.MessageTextBox.Text)
				AppManager.NotifyAlertDesignerChanged();

			MessageText = this.MessageTextBox.Text;
		}

		/// <summary>
		/// Double-clicking a foreign key field drops every table after the clicked one, then
		/// appends the table that the field refers to.
		/// </summary>
		private void TableListBoxView_ForeignKeyDoubleClick(object sender, AlertHelper.ForeignKeyRoutedEventArgs e) {

			TableListBoxView table = (TableListBoxView)e.OriginalSource;

			//Obtengo el número de la entidad foránea en la coleccion this.ForeignKeyTables
			int index = IndexOfForeignKeyRelations((DesignAlertTable)table.FieldCollection);

			//Desactivamos la selección de los campos de las tablas relacionadas comenzando por la que se está siendo quitada.

			CheckAllRelationedTables((DesignAlertTable)table.FieldCollection, e.FieldId, index, false);


			//Cargamos los datos de la nueva tabla agregada al listview
			LoadTableInList(e.FieldId, index);

			AppManager.NotifyAlertDesignerChanged();
		}

		private void TableLisBoxView_SelectedFieldCheck(object sender, AlertHelper.FieldSelectedRoutedEventArgs e) {
			// Inserts at the caret. Setting MessageText writes the new text back into the box
			// through OnMessageTextChanged.
			MessageText = MessageTextBox.Text.Insert(MessageTextBox.SelectionStart, afterModifier + e.TableName + "." + e.FieldName + endModifier);
			AppManager.NotifyAlertDesignerChanged();
		}

		private void TableLisBoxView_SelectedFieldUnCheck(object sender, AlertHelper.FieldSelectedRoutedEventArgs e) {
			// Replace removes every occurrence of this placeholder, not just one.
			MessageText = MessageTextBox.Text.Replace(afterModifier + e.TableName + "." + e.FieldName + endModifier, "");
			AppManager.NotifyAlertDesignerChanged();
		}

		private void TableLisBoxView_BeforeSelectedFieldCheck(object sender, AlertHelper.FieldSelectedRoutedEventArgs e) {
			MessageText = MessageTextBox.Text.Insert(MessageTextBox.SelectionStart, beforeModifier + e.TableName + "." + e.FieldName + endModifier);
			AppManager.NotifyAlertDesignerChanged();
		}

		private void TableLisBoxView_BeforeSelectedFieldUnCheck(object sender, AlertHelper.FieldSelectedRoutedEventArgs e) {
			MessageText = MessageTextBox.Text.Replace(beforeModifier + e.TableName + "." + e.FieldName + endModifier, "");
			AppManager.NotifyAlertDesignerChanged();
		}

		private void TableLisBoxView_DeleteTableClick(object sender, RoutedEventArgs e) {
			TableListBoxView table = (TableListBoxView)e.OriginalSource;
			DesignAlertTable tableBusiness = (DesignAlertTable)table.FieldCollection;
			DeleteTable(tableBusiness);
			AppManager.NotifyAlertDesignerChanged();
		}

		#endregion
		#region Accessing DB

		/// <summary>
		/// Carga los datos especificados de la base de datos y los configura para que puedan ser mostrados por el UserControl TableListBoxView.
		/// </summary>
		/// <param name="tableName"></param>
		private void LoadTableInList(string tableName) {
            // Loads the main table by name. Index 0, unlike -1, makes the table be added to
            // ForeignKeyTables.
            LoadTableInList(null, default(Guid?), tableName, 0);
        }

		private void LoadTableInList(DesignAlertTable tableBusiness) {
			// -1 prepares the table and its alias but does not add it to ForeignKeyTables.
			LoadTableInList(tableBusiness, default(Guid?), null, -1);
		}

		/// <summary>
		/// Carga los datos especificados de la base de datos y los configura para que puedan ser mostrados por el UserControl TableListBoxView.
		/// </summary>
		/// <param name="fieldId"></param>
		/// <param name="indexOfForeignKeyRelations"></param>
		private void LoadTableInList(Guid fieldId, int indexOfForeignKeyRelations) {
			DesignAlertTable tableBusiness = AlertHelper.GetTableFromForeignField(fieldId);
			LoadTableInList(tableBusiness, default(Guid?), null, indexOfForeignKeyRelations);
		}

		/// <summary>
		/// Carga los datos especificados de la base de datos y los configura para que puedan ser mostrados por el UserControl TableListBoxView.
		/// </summary>
		/// <param name="tableName"></param>
		private void LoadTableInList(DesignAlertTable designAlertTable,Guid? tableId, string tableName, int indexOfForeignKeyRelations)
        {
			try
			{
				// Recomputed from the aliases currently listed, so removed tables don't hold
				// numbers. When no alias has a suffix, the field's current value is used.
				_aliasNumber = GetLastAliasNumber();

				//Data load
				if (designAlertTable != null) {
					_aliasNumber++;
					designAlertTable.Alias = designAlertTable.Name + "_" + Convert.ToString(_aliasNumber);
				} else if (tableId != null) {
					_aliasNumber++;
					Guid id = (Guid)tableId;
					designAlertTable = AlertHelper.GetTable(id);
					designAlertTable.Alias = designAlertTable.Name + "_" + Convert.ToString(_aliasNumber);
				} else if (tableName != null) {
					designAlertTable = AlertHelper.GetTable(tableName);
					designAlertTable.IsMainEntityTable = true;
					designAlertTable.Alias = designAlertTable.Name;
				}

				designAlertTable.IsSelectableAfter = true;
				// Before values are not offered when the trigger is a delete.
				designAlertTable.IsSelectableBefore = ActionTrigger != AlertTrigger.Delete;
				designAlertTable.IsFilterable = false;

				if (indexOfForeignKeyRelations != -1) {
                    if (this.ForeignKeyTables == null) {
                        this.ForeignKeyTables = new ObservableCollection<DesignAlertTable>();
                    }
                    this.ForeignKeyTables.Add(designAlertTable);
				}
				AppManager.NotifyAlertDesignerChanged();
			}
			catch (Exception ex) {
				MessageBox.Show(ex.Message);
			}
		}
        #endregion

		#region Original ListView and alias
		/// <summary>
		/// Returns the largest N among the "Name_N" aliases. For the aliases Orders, Lines_2 and
		/// Items_5 this is 5.
		/// </summary>
		private int GetLastAliasNumber() {
			string aliasNumbers = null;
			string[] arrayNumbers = null;
			int lastNumber = this._aliasNumber;
			StringBuilder aliasList = null;

			aliasList = AliasNumberList(this.ForeignKeyTables);

			aliasNumbers = aliasList.ToString();

			if (!string.IsNullOrEmpty(aliasNumbers)) {
				arrayNumbers = aliasNumbers.Split(new[] { ';' }, StringSplitOptions.RemoveEmptyEntries);
				lastNumber = arrayNumbers.Max(number => Convert.ToInt32(number));
			}
			return lastNumber;
		}

		private StringBuilder AliasNumberList(System.Collections.ObjectModel.Collection<DesignAlertTable> tableList) {
			string[] alias;
			StringBuilder arrayAlias = new StringBuilder();
			if (tableList != null && tableList.Count > 0) 
				foreach (DesignAlertTable table in tableList) {
					// Aliases without '_', such as the main table's, add nothing. Only a text after
					// the last '_' that parses as an integer is added for GetLastAliasNumber.
					alias = table.Alias.Split('_');
					int number;
					if (alias.Length > 1 && int.TryParse(alias[alias.Length - 1], out number)) {
						arrayAlias.Append(alias[alias.Length - 1]);
						arrayAlias.Append(';');
					}
				}
			return arrayAlias;
		}

		/// <summary>
		/// Devuelve el indice de la entidad foránea especificado en la lista, devuelve -1 si no existe.
		/// </summary>
		/// <param name="recipientTable"></param>
		/// <returns>int</returns>
		private int IndexOfForeignKeyRelations(DesignAlertTable recipientTable) {
			if (this.ForeignKeyTables == null) return -1;
			if (this.ForeignKeyTables.Count <= 0) return -1;
			return this.ForeignKeyTables.IndexOf(recipientTable);
		}

		/// <summary>
		/// Chequea todas las tablas relacionadas, desde la 0 en adelante cuando es la tabla principal.
		/// </summary>
		/// <param name="recipientTable"></param>
		private void CheckAllRelationedTables(DesignAlertTable recipientTable) {
			CheckAllRelationedTables(recipientTable, default(Guid?), -1, false);
		}

		/// <summary>
		/// Chequea todas las tablas relacionadas, desde la 0 en adelante cuando es la tabla principal.
		/// </summary>
		/// <param name="recipientTable"></param>
		private void CheckAllRelationedTables(DesignAlertTable recipientTable, Guid? FieldId, int indexOfForeignKeyCollection, bool foreignKeyTable) {

			//Tratamiento del valor start del for que recorre la coleccion de entidades foraneas.
			int fromHere = -1;
			ObservableCollection<DesignAlertTable> foreignKeyCollection = null;

			//Si es la tabla principal.
			if (indexOfForeignKeyCollection != -1) {
				fromHere = indexOfForeignKeyCollection + 1;
				foreignKeyCollection = this.ForeignKeyTables;
			}
			else { fromHere = 0; }

			if (fromHere != -1 && foreignKeyCollection != null) {
				//Queremos que se vayan sacando desde el último hasta el primero, de ahi el for de atras para adelante.
				for (int i = foreignKeyCollection.Count - 1; i >= fromHere; i--) {
					//Elimino los datos utilizados por la tabla.
					DeleteMessageFields(foreignKeyCollection[i]);

					//Saco la tabla de la coleccion
					foreignKeyCollection.RemoveAt(i);
				}

				//Hay que chequear la última seleccionada.
				if (FieldId != null) {

					//Todos los campos sacados el check de que son relación. Excepto el id_actual que ya estaba chequeado.
					foreach (DesignAlertField field in recipientTable.Fields.FindAll(r => r.IsRelationSelected = (FieldId == null || r.FieldId != (Guid)FieldId))) {
						field.IsRelationSelected = false;
					}

                    //Se chequea el id_externo de la tabla principal o cuando se carga una tabla externa por doble click
					foreach (DesignAlertField field in recipientTable.Fields.FindAll(r => FieldId != null && r.FieldId == (Guid)FieldId)) {
                        if (foreignKeyTable)
                            field.IsMainRelationSelected = true;
                        else
                            field.IsRelationSelected = true;
					}
				}
			}
		}

		/// <summary>
		/// Elimina la tabla en la coleccion a partir de la entidad foranea, y elimina las tablas que pertenecen a ella en el orden entrada
		/// </summary>
		/// <param name="table"></param>
		private void DeleteTable(DesignAlertTable table) {

			//Controlamos que la colección está cargada y que el índice no sea menos 1, o sea que esté en la colcción
			ObservableCollection<DesignAlertTable> foreignKeyCollection = null;
			int indexOfForeignKeyRelations = IndexOfForeignKeyRelations(table);

			if (indexOfForeignKeyRelations != -1) {
				foreignKeyCollection = ForeignKeyTables;
			}

			if (indexOfForeignKeyRelations != -1 && foreignKeyCollection != null) {
				for (int i = foreignKeyCollection.Count - 1; i >= indexOfForeignKeyRelations; i--) {
					if (!foreignKeyCollection[i].IsMainEntityTable) {
						//Quitamos del mensaje los campos usados de la tabla.
						DeleteMessageFields(foreignKeyCollection[i]);

						//Saco la tabla de la coleccion
						foreignKeyCollection.RemoveAt(i);
					}
				}

				//Verificamos que la colección tenga tablas para sacarle los checks
				if (foreignKeyCollection.Count > 0) {

					//Se quita la relación seleccionada de la tabla anterior.
					if (indexOfForeignKeyRelations > 0) {
						// Deleting the table at index 2 clears the relation marks on index 1,
						// which held the link to it.
						indexOfForeignKeyRelations = indexOfForeignKeyRelations - 1;
					}

					foreach (DesignAlertField field in foreignKeyCollection[indexOfForeignKeyRelations].Fields) {
						field.IsRelationSelected = false;
					}
				}
			}
		}
		/// <summary>
		/// Elimina los campos de las tablas que estaban siendo usados en el mensaje por si se intento relacionar y luego se decidio no.
		/// </summary>
		/// <param name="table"></param>
		private void DeleteMessageFields(DesignAlertTable table) {

			if (string.IsNullOrEmpty(MessageText))
				return;

            // Removal only works if Alias and DisplayName match the TableName and FieldName used
            // when the placeholder was inserted.
            IEnumerable<string> fields = table.Fields.Where(@field => @field.IsSelectedAfter || @field.IsSelectedBefore).Select(@field => table.Alias +"."+ @field.DisplayName);

			if (fields == null) return;

			// StringBuilder.Replace removes all occurrences, and both the AFTER and BEFORE forms
			// are tried for each field.
			StringBuilder message = new StringBuilder(MessageText);

			foreach (string fieldName in fields) {
				message.Replace(afterModifier + fieldName + endModifier, string.Empty);
				message.Replace(beforeModifier + fieldName + endModifier, string.Empty);
			}

			// A single assignment, so the text box and its change notification update once.
			MessageText = message.ToString();

		}
		#endregion
	}
}
