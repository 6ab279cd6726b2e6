/*
 * Loads schema metadata (entities, databases, users, tables, fields and relations) from
 * ModelRepository and converts an alert's design view models to and from the XML strings stored on
 * its Alert model. SerializeAlert turns the view model's filter tables, filter conditions,
 * recipient tables and conditions, and message tables into element objects. SerializeAlertPart
 * writes each one as an XML fragment into a string property of the Alert. DeserializeAlert reads
 * those strings back, rebuilds each DesignAlertTable from the current schema by table name, then
 * reapplies the saved aliases, link fields and field selections by display name. Deserialization
 * adds to the view model's collections without clearing them first. Routed event argument classes
 * for field, menu item and foreign key events are also declared here.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using Manager.Models;
using Manager.ViewModels;
using Cyrinex.Expertis.Engine;
using System.IO;
using Manager.UIModels;
using System.Xml.Serialization;
using System.Windows;
using Cyrinex.Expertis.Engine.DAL;

namespace Manager
{
    /// <summary>
    /// Maneja el stremado y des-streamado de las diferentes partes de un documento XML de alerta a Modelos de la UI de la alerta.
    /// </summary>
    public static class AlertHelper
    {
        #region Model Gathering

        /// <summary>
        /// Looks up a single entity by its IDEntidad, delegating the match entirely to
        /// ModelRepository.GetModel.
        /// </summary>
        public static Entity GetEntityData(Guid entityID)
        {
            return ModelRepository.GetModel<Entity>(entity => entity.IDEntidad == entityID);
        }

        /// <summary>
        /// Returns every database model sorted by its BaseDatos name, as a new list the caller may
        /// change.
        /// </summary>
        public static List<DataBase> GetDataBaseList() {
            return (from database in ModelRepository.GetList<DataBase>()
                    orderby database.BaseDatos
                    select database).ToList();
        }

        /// <summary>
        /// Returns every user sorted by CUsuario, as a new list.
        /// </summary>
        public static List<User> GetUserList()
        {
            return (from user in ModelRepository.GetList<User>()
                    orderby user.CUsuario
                    select user).ToList();
        }

        /// <summary>
        /// Only entities that have a Tabla are returned, sorted by Entidad, so entities without a
        /// backing table never appear in the list.
        /// </summary>
        public static List<Entity> GetEntityList()
        {
            return (from entity in ModelRepository.GetList<Entity>(entity => entity.Tabla != null)
                    orderby entity.Entidad
                    select entity).ToList();
        }

        /// <summary>
        /// Builds the design model of a table from its fields in Orden order, copying id, display
        /// name and primary key flag. It then marks foreign keys in a separate pass, which costs
        /// one repository query per field.
        /// </summary>
        public static DesignAlertTable GetTable(Table table)
        {
            DesignAlertTable retVal = new DesignAlertTable { Name = table.Tabla };
            
            retVal.Fields = (from f in ModelRepository.GetList<Field>(f => f.IDTabla.Equals(table.IDTabla))
                            orderby f.Orden
                            select new DesignAlertField 
                                {
                                    FieldId = f.IDCampo, 
                                    DisplayName = f.DescCampo, 
                                    IsPrimaryKey = f.EsClavePrimaria
                                }
                            ).ToList();

            // Calculo los campos que son clave foranea.
            foreach (DesignAlertField field in retVal.Fields)
            {
                // A field counts as a foreign key when any RelationField uses it as the related
                // column (IDColRel), whatever relation that is.
                field.IsForeignKey = ModelRepository.GetList<RelationField>(rf => rf.IDColRel == field.FieldId).Any();
            }

            return retVal;
        }

        public static DesignAlertTable GetTable(Guid tableID)
        {
            // Resolves the table by id and hands it to the Table overload, which reads table.Tabla
            // and table.IDTabla.
            var table = ModelRepository.GetModel<Table>(t => t.IDTabla.Equals(tableID));
            return GetTable(table);
        }

        public static DesignAlertTable GetTable(string tableName)
        {
            // Matches the table name ignoring case under the current culture. Deserialization
            // relies on this overload, because only table names are stored in the alert XML.
            var table = ModelRepository.GetModel<Table>(t => t.Tabla.Equals(tableName, StringComparison.CurrentCultureIgnoreCase));
            return GetTable(table);
        }

        /// <summary>
        /// Given a foreign key field, finds the relation it belongs to and returns the design model
        /// of that relation's primary table, with LinkFields and ForeignLinkFields filled in.
        /// Returns null when the field takes part in no relation.
        /// </summary>
        public static DesignAlertTable GetTableFromForeignField(Guid fieldId)
        {
            IEnumerable<RelationField> matchingRelations = ModelRepository.GetList<RelationField>(rf => rf.IDColRel == fieldId);
            
            // Determino cual relacion de submaestro es la principal y cual es la secundaria:
            // Una relacion de maestro-submaestro puede tener 1 o mas campos vinculados a la foranea.
            Guid relationId;

            // With several candidate relations, the one with the fewest linked fields is chosen;
            // with exactly one it is used directly; with none the method stops.
            if (matchingRelations.Count() > 1)
            {
                // Si tiene más de un submaestro, busco el que tenga menos nodos (o sea su submaestro es simple).
                Guid[] relsIds = matchingRelations.Select(relField => relField.IDRel).ToArray();
                // counts[i] holds how many RelationField rows belong to relsIds[i], so both arrays
                // stay index-aligned.
                int[] counts = new int[relsIds.Length];
                for (int i = 0; i < relsIds.Length; i++)
                {
                    // Example: the field appears in relation R1 with two linked fields and in R2
                    // with one, giving counts {2, 1}, and R2 is picked below.
                    counts[i] = ModelRepository.GetList<RelationField>(rf => rf.IDRel == relsIds[i]).Count();
                }
                
                // Starting at Int32.MaxValue makes the first count always win the first
                // comparison.
                int lowerValue = Int32.MaxValue;
                Guid lowerValueId = Guid.Empty;
                for (int i = 0; i < relsIds.Length; i++)
                {
                    // The strict comparison keeps the earlier relation on a tie, so with counts
                    // {1, 1} the first relation found is chosen.
                    if (lowerValue > counts[i])
                    {
                        lowerValue = counts[i];
                        lowerValueId = relsIds[i];
                    }
                }

                relationId = lowerValueId;
            }
            else if (matchingRelations.Count() == 1)
            {
                relationId = matchingRelations.First().IDRel;
            }
            else
            {
                return null;
            }


            // The two arrays are parallel: position n of pkFields is the primary column that
            // position n of foreignFields refers to.
            string[] pkFields, foreignFields;
            PopulateFieldsFromRelation(relationId, out pkFields, out foreignFields);

            // The returned table is the relation's primary side, not the table holding fieldId.
            Guid primaryTableId = ModelRepository.GetModel<Relation>(r => r.IDRel == relationId).IDTablaPrim;
            DesignAlertTable table = GetTable(primaryTableId);

            // These names are written to XML as they are and later drive the IsRelationSelected
            // marking in PopulateDesignTableList.
            table.LinkFields = pkFields;
            table.ForeignLinkFields = foreignFields;

            return table;
        }

        private static void PopulateFieldsFromRelation(Guid relationId, out string[] pkFields, out string[] foreignFields)
        {
            // Ordering by Orden keeps the primary and foreign name arrays aligned for composite
            // relations.
            RelationField[] relFields = ModelRepository.GetList<RelationField>(rf => rf.IDRel == relationId).OrderBy(rf => rf.Orden).ToArray();

            // Names come from DescCampo, the same value used as DesignAlertField.DisplayName, so
            // they can be matched back by display name after loading.
            pkFields = relFields.Select(rf => ModelRepository.GetModel<Field>(f => f.IDCampo == rf.IDColPrim).DescCampo).ToArray();
            foreignFields = relFields.Select(rf => ModelRepository.GetModel<Field>(f => f.IDCampo == rf.IDColRel).DescCampo).ToArray();
        }


        /// <summary>
        /// Lists, for a primary column, every relation whose related column refers to it, each with
        /// the relation, the related table's design model and the referencing field.
        /// </summary>
        public static List<DesignAlertForeignKey> GetForeignTables(Guid fieldId)
        {
            List<DesignAlertForeignKey> retVal = new List<DesignAlertForeignKey>();
            // Each RelationField whose primary column is fieldId yields one entry per Relation
            // with the same IDRel.
            IEnumerable<RelationField> relationFields = ModelRepository.GetList<RelationField>(rf => rf.IDColPrim.Equals(fieldId));

            foreach (RelationField relation in relationFields)
            {
                foreach (Relation r in ModelRepository.GetList<Relation>(r => r.IDRel.Equals(relation.IDRel)))
                {
                    DesignAlertForeignKey fTable = new DesignAlertForeignKey
                                                       {
                                                           Relation = r, 
                                                           Table = GetTable(r.IDTablaRel), 
                                                           Field = ModelRepository.GetModel<Field>(f => f.IDCampo.Equals(relation.IDColRel))
                                                       };
                    retVal.Add(fTable);
                }
            }

            // Sorted by related table name using culture-sensitive string comparison, so the order
            // follows the current culture.
            retVal.Sort((fk1, fk2) => fk1.Table.Name.CompareTo(fk2.Table.Name));

            return retVal;
        }

        #endregion

        #region Alert Serialize (XML Strings)

        /// <summary>
        /// Serializa a XML las distintas partes de una alerta.
        /// </summary>
        /// <param name="alertViewModel">Referencia a la alerta con toda la data ya capturada y lista para serializarse a XML.</param>
        public static void SerializeAlert(AlertViewModel alertViewModel)
        {
            // The Alert is updated in place; nothing is returned, and each composed part replaces
            // what the property held before.
            Alert alert = alertViewModel.AlertModel;

            alert.FilterFrom = SerializeFilterFrom(alertViewModel);
            alert.FilterWhere = SerializeConditions(alertViewModel.FilterConditions);


            // Recipients are joined with ';', the same separator DeserializeAlert splits on, and
            // an empty list is stored as null rather than as an empty string.
            alert.Recipient = alertViewModel.Recipients.Any() ? string.Join(";", alertViewModel.Recipients.ToArray()) : null;
            alert.RecipientComposer = SerializeRecipientsComposer(alertViewModel);

            alert.MessageComposer = SerializeMessageComposer(alertViewModel.Message.Tables);
            alert.MessageText = alertViewModel.Message.Template;
        }


        /// <summary>
        /// The serializer is built from the runtime type of alertPart, so any of the element
        /// classes can be passed.
        /// </summary>
        internal static string SerializeAlertPart(object alertPart)
        {
            XmlSerializer serializer = new XmlSerializer(alertPart.GetType());

            StringBuilder sb = new StringBuilder();
            // OmitXmlDeclaration keeps the result a bare fragment that can be stored in a string
            // column and read back by DeserializeAlertPart.
            using (var textWriter = System.Xml.XmlWriter.Create(sb, new System.Xml.XmlWriterSettings { OmitXmlDeclaration = true }))
            {
                var serializerNamespaces = new XmlSerializerNamespaces();
                // Mapping the empty prefix to the empty namespace stops XmlSerializer from writing
                // its default xsi and xsd namespace declarations on the root element.
                serializerNamespaces.Add("", "");
                serializer.Serialize(textWriter, alertPart, serializerNamespaces);
            }

            // Read only after the using block has disposed the writer, which flushes it; reading
            // inside the block could return incomplete XML.
            return sb.ToString();
        }

        internal static string SerializeFilterFrom(AlertViewModel alertViewModel)
        {
            // Filter tables and their one-to-many counterparts are stored as two separate arrays
            // in one From element.
            AlertFromElement fromElement = new AlertFromElement
            {
                Tables = ConvertTableList(alertViewModel.FilterTables),
                TablesMany = ConvertTableList(alertViewModel.FilterTablesMany)
            };

                return SerializeAlertPart(fromElement);

        }

        /// <summary>
        /// Converts design tables to XML elements. Only fields with at least one selection flag are
        /// written, by display name; unselected fields are left out and come back from the schema
        /// on load.
        /// </summary>
        private static AlertTableElement[] ConvertTableList(IEnumerable<DesignAlertTable> tables)
        {
            List<AlertTableElement> retVal = new List<AlertTableElement>();
            foreach (DesignAlertTable table in tables)
            {
                List<AlertFieldElement> fields = new List<AlertFieldElement>();

                foreach (DesignAlertField field in table.Fields)
                {
                    // Example: a field with only IsSelectedAfter set is written with that flag
                    // true and the other two false; a field with none of the three set is skipped.
                    if (field.IsMainRelationSelected || field.IsSelectedAfter || field.IsSelectedBefore)
                    {
                        AlertFieldElement fieldElement = new AlertFieldElement
                                                             {
                                                                 Name = field.DisplayName,
                                                                 IsMainRelationSelected = field.IsMainRelationSelected,
                                                                 IsSelectedAfter = field.IsSelectedAfter,
                                                                 IsSelectedBefore = field.IsSelectedBefore,
                                                             };
                        fields.Add(fieldElement);
                    }
                }

                // Table metadata and both link field arrays are copied even when no field was
                // selected, so the table still loads with an empty Fields array.
                AlertTableElement tableElement = new AlertTableElement
                                                     {
                                                         Name = table.Name,
                                                         IsMainEntityTable = table.IsMainEntityTable,
                                                         Alias = table.Alias,
                                                         Fields = fields.ToArray(),
                                                         LinkFields = table.LinkFields,
                                                         ForeignLinkFields = table.ForeignLinkFields,
                                                     };

                retVal.Add(tableElement);
            }

            return retVal.ToArray();
        }
        
        /// <summary>
        /// Null conditions are stored as an empty string, which DeserializeConditions treats as
        /// nothing to load.
        /// </summary>
        internal static string SerializeConditions(DesignAlertConditions filterConditions)
        {
            if (filterConditions == null)
            {
                return "";
            }
            AlertConditionsElement conditionsElement = ConvertConditions(filterConditions);
            return SerializeAlertPart(conditionsElement);
        }

        /// <summary>
        /// Copies the union operator and each condition's temporal modifier, table, field, operator
        /// and value in enumeration order.
        /// </summary>
        private static AlertConditionsElement ConvertConditions(DesignAlertConditions filterConditions)
        {
            AlertConditionsElement retVal = new AlertConditionsElement
            {
                UnionOperator = filterConditions.UnionOperator
            };

            List<AlertConditionElement> conditions = new List<AlertConditionElement>();
            foreach (DesignAlertCondition condition in filterConditions)
            {
                AlertConditionElement conditionElement = new AlertConditionElement
                {
                    TemporalModifier = condition.TemporalModifier,
                    Table = condition.Table,
                    Field = condition.Field,
                    Operator = condition.Operator,
                    Value = condition.Value
                };

                conditions.Add(conditionElement);
            }

            retVal.Conditions = conditions.ToArray();

            return retVal;
        }

        /// <summary>
        /// Message tables are stored in a single Tables array; unlike the filter and recipient
        /// parts there is no TablesMany array.
        /// </summary>
        private static string SerializeMessageComposer(IEnumerable<DesignAlertTable> messageTables)
        {
            AlertMessageComposerElement messageElement = new AlertMessageComposerElement
                                                             {
                                                                 Tables = ConvertTableList(messageTables)
                                                             };

            return SerializeAlertPart(messageElement);
        }

        /// <summary>
        /// Recipient tables, one-to-many recipient tables and recipient conditions all go into one
        /// XML element.
        /// </summary>
        private static string SerializeRecipientsComposer(AlertViewModel alertViewModel)
        {
            AlertRecipientComposerElement rcptElement = new AlertRecipientComposerElement
                                                            {
                                                                Tables = ConvertTableList(alertViewModel.RecipientTables),
                                                                TablesMany = ConvertTableList(alertViewModel.RecipientTablesMany),
                                                                Conditions = ConvertConditions(alertViewModel.RecipientConditions)
                                                            };

            return SerializeAlertPart(rcptElement);
        }

        #endregion

        /// <summary>
        /// Parses a fragment written by SerializeAlertPart back into type T; T must be the same
        /// element type that produced the string.
        /// </summary>
        private static T DeserializeAlertPart<T>(string alertPart)
        {
            XmlSerializer serializer = new XmlSerializer(typeof(T));

            using (StringReader textReader = new StringReader(alertPart))
            {
                return (T) serializer.Deserialize(textReader);
            }
        }

        /// <summary>
        /// Rebuilds design tables in saved order, appending them to target, then marks link fields
        /// between consecutive tables. The three flags are applied to every table loaded by the
        /// call.
        /// </summary>
        private static void PopulateDesignTableList(AlertTableElement[] tables, IList<DesignAlertTable> target, bool isFilterable, bool isSelectableBefore, bool isSelectableAfter)
        {
            foreach (AlertTableElement table in tables)
            {
                // The field list comes from the current schema, not from the XML, so fields added
                // since saving appear unselected.
                DesignAlertTable designTable = GetTable(table.Name);
                designTable.Alias = table.Alias;
                designTable.IsMainEntityTable = table.IsMainEntityTable;
                designTable.LinkFields = table.LinkFields;
                designTable.ForeignLinkFields = table.ForeignLinkFields;
                designTable.IsFilterable = isFilterable;
                designTable.IsSelectableBefore = isSelectableBefore;
                designTable.IsSelectableAfter = isSelectableAfter;

                // Fields may be null when the saved table had no selected fields; the table is
                // still added with schema defaults.
                if (table.Fields != null)
                {
                    foreach (AlertFieldElement fld in table.Fields)
                    {
                        // Saved fields are matched back by display name, not by id, because only
                        // the name is written to XML. A renamed or removed field makes Find return
                        // null, and that saved field is then skipped.
                        var designField = designTable.Fields.Find(f => f.DisplayName.Equals(fld.Name, StringComparison.CurrentCultureIgnoreCase));
                        if (designField == null)
                        {
                            continue;
                        }
                        designField.IsSelectedAfter = fld.IsSelectedAfter;
                        designField.IsSelectedBefore = fld.IsSelectedBefore;
                        designField.IsMainRelationSelected = fld.IsMainRelationSelected;
                    }
                }

                // Tables are added in the order they were saved, which the reverse pass below
                // depends on.
                target.Add(designTable);
            }

            // Dejar marcado los campos submaestro de forma representativa (si tengo un submaestro A -> B -> C
            //  Si 'A' esta chequeada, la línea A -> B debe estar chequeada.
            //  Si B q esta chequeada, la línea B -> C debe estar chequeada.)
            string[] previousForeignFields = null;
            // Recorro la lista en orden inverso para agregar los campos foraneos que están en la tabla anterior (por como está armado en la cascada - jerarquía de las tablas).
            for (int i = target.Count - 1; i >= 0; i--)
            {
                // Walking from last to first, each table marks the fields named in the next
                // table's ForeignLinkFields. Example: for target [A, B, C], B marks the fields
                // listed in C.ForeignLinkFields and A those in B.ForeignLinkFields; the last table
                // marks nothing.
                DesignAlertTable table = target[i];
                if (previousForeignFields != null)
                {
                    foreach (string fieldName in previousForeignFields)
                    {
                        // Fields are matched by display name without regard to case. A name that
                        // no longer exists in the table makes Find return null, and that name
                        // is then skipped.
                        var relationField = table.Fields.Find(df => df.DisplayName.Equals(fieldName, StringComparison.CurrentCultureIgnoreCase));
                        if (relationField != null)
                        {
                            relationField.IsRelationSelected = true;
                        }
                    }
                }

                // Kept for the next iteration, which handles the table just before this one.
                previousForeignFields = table.ForeignLinkFields;
            }
        }

        private static void DeserializeFilterFrom(string filterFrom, AlertViewModel alertViewModel)
        {
            // A null or empty FilterFrom means nothing was saved, and the filter lists are left
            // untouched.
            if (string.IsNullOrEmpty(filterFrom))
            {
                return;
            }

            AlertFromElement tables = DeserializeAlertPart<AlertFromElement>(filterFrom);

            // Filter tables are filterable but neither selectable before nor after.
            PopulateDesignTableList(tables.Tables, alertViewModel.FilterTables, true, false, false);
            PopulateDesignTableList(tables.TablesMany, alertViewModel.FilterTablesMany, true, false, false);
        }



        private static void DeserializeConditions(string filterWhere, AlertViewModel alertViewModel)
        {
            // Null or empty means no conditions were saved, matching the empty string
            // SerializeConditions writes for null.
            if (string.IsNullOrEmpty(filterWhere))
            {
                return;
            }
            AlertConditionsElement conditions = DeserializeAlertPart<AlertConditionsElement>(filterWhere);

            PopulateDesignConditions(conditions, alertViewModel.FilterConditions);
        }

        /// <summary>
        /// Conditions are appended to designConditions; the union operator is overwritten even when
        /// there are no conditions.
        /// </summary>
        private static void PopulateDesignConditions(AlertConditionsElement conditions, DesignAlertConditions designConditions)
        {
            designConditions.UnionOperator = conditions.UnionOperator;

            if (conditions.Conditions != null)
            {
                foreach (AlertConditionElement condition in conditions.Conditions)
                {
                    DesignAlertCondition designCondition = new DesignAlertCondition
                                                               {
                                                                   TemporalModifier = condition.TemporalModifier,
                                                                   Table = condition.Table,
                                                                   Field = condition.Field,
                                                                   Operator = condition.Operator,
                                                                   Value = condition.Value
                                                               };

                    designConditions.Add(designCondition);
                }
            }
        }

        private static void DeserializeRecipientsComposer(string recipients, AlertViewModel alertViewModel)
        {
            // Null or empty means no recipient composer was saved.
            if (string.IsNullOrEmpty(recipients))
            {
                return;
            }

            AlertRecipientComposerElement rcptElement = DeserializeAlertPart<AlertRecipientComposerElement>(recipients);

            // Recipient tables, one-to-many tables and recipient conditions load only when at
            // least one recipient table was saved; otherwise the conditions are skipped too.
            if (rcptElement.Tables != null && rcptElement.Tables.Length != 0)
            {
                // Requires alertViewModel.Entity to be set before deserializing, since the alert's
                // entity table decides the before-selection flag.
                Entity alertEntity = ModelRepository.GetModel<Entity>(e => e.IDEntidad == alertViewModel.Entity);
                
                // The before-selection flag is true when the first saved recipient table is the
                // entity's own table; this comparison is case-sensitive, unlike the table lookup
                // by name.
                bool isSelectableBefore = rcptElement.Tables[0].Name.Equals(alertEntity.Tabla);

                PopulateDesignTableList(rcptElement.Tables, alertViewModel.RecipientTables, true, isSelectableBefore, true);
                PopulateDesignTableList(rcptElement.TablesMany, alertViewModel.RecipientTablesMany, true, isSelectableBefore, true);
                PopulateDesignConditions(rcptElement.Conditions, alertViewModel.RecipientConditions);
            }
        }

        private static void DeserializeMessageComposer(string message, AlertViewModel alertViewModel)
        {
            if (string.IsNullOrEmpty(message))
            {
                return;
            }

            // Before-change values are selectable in the message for every trigger except
            // AlertTrigger.Time, so Trigger must be set before this runs.
            bool isSelectableBefore = alertViewModel.Trigger != AlertTrigger.Time;
            AlertMessageComposerElement msg = DeserializeAlertPart<AlertMessageComposerElement>(message);
            // Message tables are never filterable; they are always selectable after.
            PopulateDesignTableList(msg.Tables, alertViewModel.Message.Tables, false, isSelectableBefore, true);
        }


        /// <summary>
        /// Fills the view model from its AlertModel strings. Entity and Trigger must already be
        /// set, because the recipient and message parts read them.
        /// </summary>
        public static void DeserializeAlert(AlertViewModel alertViewModel)
        {
            Alert alert = alertViewModel.AlertModel;

            DeserializeFilterFrom(alert.FilterFrom, alertViewModel);
            DeserializeConditions(alert.FilterWhere, alertViewModel);

            if (!string.IsNullOrEmpty(alert.Recipient))
            {
                // Split keeps empty entries, so "a;;b" adds three recipients, one of them an empty
                // string.
                foreach (var recipient in alert.Recipient.Split(';'))
                {
                    alertViewModel.Recipients.Add(recipient);
                }
            }

            DeserializeRecipientsComposer(alert.RecipientComposer, alertViewModel);

            DeserializeMessageComposer(alert.MessageComposer, alertViewModel);

            // The message template is copied as plain text with no XML parsing.
            alertViewModel.Message.Template = alert.MessageText;
        }

        #region Eventos Arg Types

        /// <summary>
        /// Routed event data carrying a field name, its table name and a relation id.
        /// </summary>
        public class FieldSelectedRoutedEventArgs : RoutedEventArgs
        {
            public FieldSelectedRoutedEventArgs()
            {
            }

            public FieldSelectedRoutedEventArgs(RoutedEvent routedEvent)
                : base(routedEvent)
            {
            }

            public FieldSelectedRoutedEventArgs(RoutedEvent routedEvent, object source)
                : base(routedEvent, source)
            {
            }

            public string FieldName { get; set; }
            public string TableName { get; set; }
            public Guid RelationID { get; set; }
        }
        
        /// <summary>
        /// Routed event data carrying one DesignAlertForeignKey entry such as those
        /// GetForeignTables returns.
        /// </summary>
        public class MenuItemRoutedEventArgs : RoutedEventArgs
        {
            public MenuItemRoutedEventArgs()
            {
            }

            public MenuItemRoutedEventArgs(RoutedEvent routedEvent)
                : base(routedEvent)
            {
            }

            public MenuItemRoutedEventArgs(RoutedEvent routedEvent, object source)
                : base(routedEvent, source)
            {
            }

            public DesignAlertForeignKey ForeignKeyData { get; set; }
        }


        /// <summary>
        /// Routed event data with primary key field and table ids plus a field id and relation id;
        /// it can only be created with a routed event.
        /// </summary>
        public class ForeignKeyRoutedEventArgs : RoutedEventArgs
        {
            public ForeignKeyRoutedEventArgs(RoutedEvent routedEvent)
                : base(routedEvent)
            {
            }

            public ForeignKeyRoutedEventArgs(RoutedEvent routedEvent, object source)
                : base(routedEvent, source )
            {
            }

            public Guid PrimaryKeyField { get; set; }
            public Guid PrimaryKeyTable { get; set; }

            public Guid FieldId { get; set; }
            public Guid RelationID { get; set; }
        }
        #endregion
    }
}
