/*
 * Edits the SQL text of an entity's advanced search (a select list over a main table plus left
 * outer joins) and keeps a parsed table model and a set of pending field-search records in step
 * with it. BuildTables parses SqlStatement into TableDesigner objects, marks the selected fields
 * and resolves each join to a repository Relation. UpdateValue is the entry point for designer
 * actions; it rewrites the SQL text by string splitting, and each rewrite goes back through
 * BeautifySqlStatement. Checking or unchecking a field of a joined table also moves (entity,
 * field, relation) keys between newFieldSearch and deletedFieldSearch, which reach ModelRepository
 * only through Accept. Accept and Cancel both end in OnButtonAction, which passes ButtonAction to
 * the callback and closes the workspace.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows.Input;
using Cyrinex.Expertis.Engine.DataObjects;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using Manager.Models;
using Manager.UIModels;

namespace Manager.ViewModels
{
    public class AdvancedSearchDesignerViewModel : WorkspaceViewModel, IDesignerModel
    {
        /// <summary>
        /// Replaced as a whole, in the constructor and after a table delete, never edited in place.
        /// </summary>
        public ObservableCollection<TableDesigner> DesignerItems { get { return _designerItems; } set { _designerItems = value; OnPropertyChanged(() => DesignerItems); } }
        /// <summary>
        /// After the constructor, every assignment passes through BeautifySqlStatement, so keywords
        /// are upper case and all other text is lower case.
        /// </summary>
        public string SqlStatement { get { return _sqlStatement; } set { _sqlStatement = value; NotifyDataChanged(() => SqlStatement); } }
        /// <summary>
        /// BuildTables replaces this list on each call and CreateNewTableStatement appends to it.
        /// Lookups by Name elsewhere use First, so a name that is not in the list throws.
        /// </summary>
        public List<TableDesigner> TableDesigners { get; set; }

        /// <summary>
        /// Returns this instance, so the designer surface reaches UpdateValue through the
        /// IDesignerModel interface.
        /// </summary>
        public IDesignerModel DesignerModel { get { return this; } }
        public BasicCommand AcceptCommand { get; set; }
        public BasicCommand CancelCommand { get; set; }
        public Boolean IsSelectableAfter { get; set; }
        public Boolean IsSelectableBefore { get; set; }
        public Boolean IsFilterable { get; set; }
        public Boolean IsMainEntityTable { get; set; }
        public ICommand ButtonActionCommand { get; private set; }
        public Guid EntityID
        {
            get { return _entityID; }
            set
            {
                _entityID = value;
                this.OnPropertyChanged(() => EntityID);
            }
        }
        /// <summary>
        /// Holds the result handed to the callback: the beautified SQL after Accept, null after
        /// Cancel.
        /// </summary>
        public string ButtonAction
        {
            get { return _buttonAction; }
            set
            {
                _buttonAction = value;
                this.OnPropertyChanged(() => ButtonAction);
            }
        }

        #region private fields
        /// <summary>
        /// The parsing depends on this exact spacing. For example, "left outer join " has no
        /// leading space, so the segment before it keeps its trailing space, and that space is what
        /// BeautifySqlStatement relies on when it rejoins segments.
        /// </summary>
        const string SELECT = "select ";
        const string FROM = " from ";
        const string LEFTOUTERJOIN = "left outer join ";
        const string ON =  " on ";
        const string EQUALS = " = ";
        const string AS = " as ";

        private ObservableCollection<TableDesigner> _designerItems;
        private string _sqlStatement;

        private EntityUIModel _entity;
        private System.Guid _entityID;
        /// <summary>
        /// Receives ButtonAction from OnButtonAction; when it is null, the workspace is only
        /// closed.
        /// </summary>
        private readonly Action<string> _callBackAction = null;
        private string _buttonAction;

        /// <summary>
        /// Pending inserts and deletes keyed by the (IDEntidad, IDCampo, IDRel) triple. They are
        /// plain FieldSearch objects, not repository models, and are applied only by
        /// SetFieldSearches on Accept.
        /// </summary>
        private List<FieldSearch> newFieldSearch;
        private List<FieldSearch> deletedFieldSearch;

        #endregion
        #region constructor
        public AdvancedSearchDesignerViewModel(Action<string> callBackAction, EntityUIModel entity)
        {
            _callBackAction = callBackAction;
            // The command can execute only while ButtonAction is non-null.
            ButtonActionCommand = new BasicCommand(OnButtonAction, obj => ButtonAction != null);

            AcceptCommand = new BasicCommand(new Action<object>(Accept));
            CancelCommand = new BasicCommand(new Action<object>(Cancel));

            // Stores the raw, unformatted text. If it is null, BuildTables below replaces it with
            // a default statement.
            SqlStatement = entity.AdvancedSearchSql;

            IsSelectableBefore = false;
            IsSelectableAfter = true;
            IsFilterable = false;

            // _entity must be set before BuildTables runs, because BuildTables throws when it is
            // null.
            _entity = entity;
            _entityID = entity.EntityID;
            newFieldSearch = new List<FieldSearch>();
            deletedFieldSearch = new List<FieldSearch>();

            DesignerItems = new ObservableCollection<TableDesigner>(BuildTables(_entity.AdvancedSearchSql));
        }
        #endregion

        /// <summary>
        /// Parses a statement into TableDesigners: the main table first with copy 0, then one
        /// designer per distinct table or alias found in the column list or the joins. It marks
        /// listed columns as selected and stores the resolved relation on each joined designer.
        /// Returns null when the statement has no main-table part.
        /// </summary>
        public List<TableDesigner> BuildTables(string sqlStatement)
        {
            if (_entity == null || _entity.Table == null || _entity.TableID == null)
            {
                throw new Exception("Entity property is null or has no table set");
            }

            // A null statement becomes "select T.* from T" for the main table T, stored beautified
            // in SqlStatement. Parsing continues on the unformatted local copy.
            if (sqlStatement == null)
            {
                SqlStatement = BeautifySqlStatement(sqlStatement = SELECT + _entity.Table + ".* from " + _entity.Table);
            }

            TableDesigners = new List<TableDesigner>(); //Create tableDesigner list
            // The match is exact and case-sensitive, and First throws if no table has that name.
            IEnumerable<Table> probableTables = ModelRepository.GetList<Table>(t => t.Tabla.Equals(_entity.Table));
            Table table = probableTables.First();

            TableDesigner tableDesign = new TableDesigner { Table = table, CopyNumber = 0, IsMainEntity = true };
            TableDesigners.Add(tableDesign);

            // Cutting at all four keywords gives [columns, main table, join table, join condition,
            // join table, ...]. For "select a.x from a left outer join b as b_1 on a.id = b_1.id"
            // this is ["a.x", "a ", "b as b_1", "a.id = b_1.id"].
            var splittedStatement = SplitStatement(sqlStatement, SELECT, FROM, LEFTOUTERJOIN, ON);

            if (splittedStatement.Length < 2)
            {
                return null; //If there are no selected rows, then the statement given does not exist
            }

            //GET PRIMARY COLUMNS
            foreach (var splitColumns in splittedStatement[0].Split(','))
            {
                // Any exception, such as an unknown table or a bad copy suffix, skips just this
                // column.
                try
                {
                    string mainEntityTableName = _entity.Table.ToLower();
                    string[] tableColumns = splitColumns.Trim().Split('.');

                    // "b_1.nombre" gives table "b_1" and field "nombre". A bare "nombre" is taken
                    // as a column of the main table.
                    string fieldName = (tableColumns.Length == 1 ? tableColumns[0] : tableColumns[1]).Trim();
                    string tableName = (tableColumns.Length == 1 ? mainEntityTableName.ToLower() : tableColumns[0]).Trim();
                    bool isEntityMainTable = false;
                    int copyNumber = 0;

                    // "b_1" yields the raw table "b" with copyNumber 1, so several aliases of one
                    // table get separate designers.
                    string tableRawName = GetTableRawName(tableName, out copyNumber);
                    TableDesigner existingDesigner = TableDesigners.OfType<TableDesigner>().FirstOrDefault(td => td.Name.Equals(tableName, StringComparison.OrdinalIgnoreCase));

                    // A column may name a table before its join is parsed; the designer created
                    // here is then found, not duplicated, by the relation loop.
                    if (existingDesigner == null)
                    {
                        probableTables = ModelRepository.GetList<Table>(t => t.Tabla.Equals(tableRawName, StringComparison.InvariantCultureIgnoreCase));
                        var designer = probableTables.First();

                        existingDesigner = new TableDesigner { Table = designer, IsMainEntity = isEntityMainTable, CopyNumber = copyNumber };
                        TableDesigners.Add(existingDesigner);
                    }

                    // Columns with no matching field in the designer are ignored.
                    FieldDesigner fieldSearch = existingDesigner.FieldCollection.OfType<FieldDesigner>().FirstOrDefault(x => x.Field.DescCampo.Equals(fieldName, StringComparison.OrdinalIgnoreCase));
                    if (fieldSearch == null)
                        continue;

                    fieldSearch.IsSelectableAfter = true;
                    fieldSearch.IsSelectedAfter = true;

                }
                catch (Exception) { }
            }            
            
            //GET RELATIONS
            string tablePrimName = null;


            // Segments from index 2 alternate between a join table and its condition.
            // tablePrimName is set by each table segment and read by the condition segment that
            // follows it, so the two must stay in this order.
            for (int i = 2; i < splittedStatement.Length; i++)
            {
                try
                {
                    // Lower-cased before the split, so every name compared below is lower case.
                    string[] relationString = splittedStatement[i].ToLower().Split(new string[] { EQUALS }, StringSplitOptions.RemoveEmptyEntries);

                    // Only a join-table segment has no " = ". Its " as " alias, when present, is
                    // the designer name; otherwise the table name is.
                    if (relationString.Length < 2) //non existing relation with left outer join
                    {
                        string[] tableNameString = relationString[0].ToLower().Split(new string[] { AS }, StringSplitOptions.RemoveEmptyEntries);
                        tablePrimName = tableNameString.Count() > 1 ? tableNameString[1].Trim() : tableNameString[0].Trim();

                        int copyNumber = 0;
                        string tableRawName = GetTableRawName(tablePrimName, out copyNumber);

                        Table tempRelationTable = ModelRepository.GetModel<Table>(tb => tb.Tabla.Equals(tableRawName, StringComparison.InvariantCultureIgnoreCase));
                        TableDesigner tempTableDesigner  = TableDesigners.FirstOrDefault(td => td.Name.Equals(tablePrimName, StringComparison.OrdinalIgnoreCase));

                        // A designer may already exist from the column list.
                        if (tempTableDesigner == null)
                        {
                            TableDesigner newTableDesigner = new TableDesigner { IsMainEntity = false, Table = tempRelationTable, CopyNumber = copyNumber };
                            TableDesigners.Add(newTableDesigner);
                        }

                        continue;
                    }

                    string relationAlias = relationString[0];
                    string relationDesigner = relationString[1];

                    string[] aliasString = relationAlias.Split('.');
                    string aliasTable1Name = aliasString[0].Trim();
                    string aliasField1Name = aliasString[1].Trim();

                    string[] designerString = relationDesigner.Split('.');
                    string designerTable1Name = designerString[0].Trim();
                    string designerField1Name = designerString[1].Trim();

                    string tableRelName = null;
                    string fieldRelName = null;
                    string fieldPrimName = null;

                    // Whichever side of the condition names the joined table (tablePrimName) gives
                    // its field. The other side is the table it is joined from. For "a.id =
                    // b_1.id" with tablePrimName "b_1", this gives related table "a", related
                    // field "id" and primary field "id".
                    if (aliasTable1Name.Equals(tablePrimName, StringComparison.OrdinalIgnoreCase))
                    {
                        tableRelName = designerTable1Name;
                        fieldRelName = designerField1Name;
                        fieldPrimName = aliasField1Name;
                    }
                    else
                    {
                        tableRelName = aliasTable1Name;
                        fieldRelName = aliasField1Name;
                        fieldPrimName = designerField1Name;
                    }

                    int copies = 0;
                    // The copy numbers are not needed here, so both calls share one variable.
                    var tableRelRealName = GetTableRawName(tableRelName, out copies);
                    var tablePrimRealName = GetTableRawName(tablePrimName, out copies);

                    //ir a buscar las tablas correspondientes a cada tableDesigner
                    Table RelTable = ModelRepository.GetModel<Table>(t => t.Tabla.Equals(tableRelRealName, StringComparison.InvariantCultureIgnoreCase));
                    Table PrimTable = ModelRepository.GetModel<Table>(t => t.Tabla.Equals(tablePrimRealName, StringComparison.InvariantCultureIgnoreCase));


                    // The joined table plays the IDTablaPrim role and the table it is joined from
                    // plays the IDTablaRel role, the same direction CreateNewTableStatement uses.
                    List<Relation> relations = ModelRepository.GetList<Relation>(r => r.IDTablaPrim.Equals(PrimTable.IDTabla) && r.IDTablaRel.Equals(RelTable.IDTabla)).ToList();

                    //ir a buscar la columna en ambas tablas para saber si existe esa relación, acordarse que pueden haber varias con el mismo nombre
                    Field RelField = ModelRepository.GetModel<Field>(f => f.DescCampo.Equals(fieldRelName, StringComparison.InvariantCultureIgnoreCase) && f.IDTabla.Equals(RelTable.IDTabla));
                    Field PrimField = ModelRepository.GetModel<Field>(f => f.DescCampo.Equals(fieldPrimName, StringComparison.InvariantCultureIgnoreCase) && f.IDTabla.Equals(PrimTable.IDTabla));

                    // A relation is kept only if one of its column pairs is exactly these two
                    // fields.
                    List<RelationField> relationFields = ModelRepository.GetList<RelationField>(rf => rf.IDColPrim.Equals(PrimField.IDCampo) && rf.IDColRel.Equals(RelField.IDCampo)).ToList();

                    List<Guid> relationID = new List<Guid>();

                    foreach (Relation relation in relations)
                    {
                        if (relationFields.Any(rf => rf.IDRel.Equals(relation.IDRel)))
                        {
                            relationID.Add(relation.IDRel);
                        }
                    }

                    // Takes the first matching relation. When none matches, First throws and the
                    // designer is left without a RelationID.
                    TableDesigners.First(td => td.Name.Equals(tablePrimName, StringComparison.InvariantCultureIgnoreCase)).RelationID = relationID.First();

                }
                catch (Exception) {/* RelationFields do not exist*/ }

            }

            return TableDesigners;
        }
        #region private Methods

        /// <summary>
        /// Applies the pending lists to ModelRepository: first it creates models for the keys in
        /// newFieldSearch, then it deletes the models matching the keys in deletedFieldSearch. Runs
        /// only from Accept.
        /// </summary>
        private void SetFieldSearches()
        {
            FieldSearch tempFieldSearch;
            foreach (FieldSearch fieldSearch in newFieldSearch)
            {
                // Looks for a persisted record with the same triple.
                tempFieldSearch = (ModelRepository.GetList<FieldSearch>(fs => fs.IDEntidad.Equals(fieldSearch.IDEntidad) && fs.IDCampo.Equals(fieldSearch.IDCampo) && fs.IDRel.Equals(fieldSearch.IDRel))).FirstOrDefault();
                if (tempFieldSearch != null)
                {
                    if (tempFieldSearch.State.Equals(DataObjectState.Deleted)) // The table exists in fieldSearch, but it was delete, will add the table and re-insert it with a new state in fieldSearch
                    {
                        FieldSearch newFieldSearchLite = ModelRepository.GetNewModel<FieldSearch>();
                        newFieldSearchLite.IDEntidad = fieldSearch.IDEntidad;
                        newFieldSearchLite.IDCampo = fieldSearch.IDCampo;
                        newFieldSearchLite.IDRel = fieldSearch.IDRel;
                    }
                    // A key that already has a record is not inserted again, whatever its state.
                    continue;
                }

                //The field does not exist as when searching in the database the objects I know about, I will add it as new model
                FieldSearch newFieldSearch = ModelRepository.GetNewModel<FieldSearch>();
                
                newFieldSearch.IDEntidad = fieldSearch.IDEntidad;
                newFieldSearch.IDCampo = fieldSearch.IDCampo;
                newFieldSearch.IDRel = fieldSearch.IDRel;
            }
            
            //Delete the existing fields that were removed by the user.
            foreach (FieldSearch fieldSearch in deletedFieldSearch)
            {
                FieldSearch prevFieldSearch = (ModelRepository.GetList<FieldSearch>(fs => fs.IDEntidad.Equals(fieldSearch.IDEntidad) && fs.IDCampo.Equals(fieldSearch.IDCampo) && fs.IDRel.Equals(fieldSearch.IDRel))).FirstOrDefault();
                // Keys with no persisted record are skipped.
                if (prevFieldSearch != null)
                    prevFieldSearch.Delete();
            }
        }

        /// <summary>
        /// Collects the Field of every designer entry except the one whose DisplayName is "*".
        /// </summary>
        private List<Field> GetAllFieldsFromTable(TableDesigner tableDesign)
        {
            List<Field> allFields = new List<Field>();

            IEnumerable<FieldDesigner> fieldDesigners = tableDesign.FieldCollection.Where(f => !f.DisplayName.Equals("*"));

            foreach (FieldDesigner field in fieldDesigners)
            {
                allFields.Add(field.Field);            
            }

            return allFields;
        }
        
        /// <summary>
        /// Splits a designer name on "_" into the raw table name and a copy number: "clientes_2"
        /// gives "clientes" and 2, and "clientes" gives 0. Only the first two pieces are read, and
        /// a non-numeric second piece makes Int32.Parse throw.
        /// </summary>
        private string GetTableRawName(string completeTableName, out int quantity)
        {
            quantity = 0;
            string[] nameSplit = completeTableName.Split(new string[] { "_" }, StringSplitOptions.RemoveEmptyEntries);

            string tableName = nameSplit[0];

            if (nameSplit.Count() > 1)
            {
                quantity = Int32.Parse(nameSplit[1]);
            }

            return tableName;
        }

        /// <summary>
        /// Expects a clause starting with "left outer join "; the space added here separates it
        /// from the existing text.
        /// </summary>
        private void AddTableToSqlStatement(string statement)
        {
            SqlStatement = BeautifySqlStatement(SqlStatement + " " + statement);
        }

        /// <summary>
        /// Rebuilds the column list without "table.field". For example, removing t.b from "select
        /// t.a, t.b from t" leaves "select t.a " followed by " from t". Everything after " from ",
        /// joins included, is copied unchanged.
        /// </summary>
        private void RemoveSelectedField(string field, string table)
        {
            string columns = SELECT;

            string[] splitString = new string[] { SELECT, FROM };
            string tempColumn = (table + "." + field).ToLower();
            string[] parts = SqlStatement.ToLower().Split(splitString, StringSplitOptions.RemoveEmptyEntries);

            // With no " from " part the statement is left as it is.
            if (parts.Length < 2)
            {
                return;
            }

            foreach (string column in parts[0].Split(','))
            {
                string temp = column.Trim();

                // The match is on the full "table.field" text, so a bare column never matches.
                if (!temp.Equals(tempColumn, StringComparison.OrdinalIgnoreCase))
                {
                    columns += temp + " ,";
                }
            }

            // Only the last comma goes; the space before it stays and keeps the column list apart
            // from " from ".
            columns = columns.TrimEnd(',');
            SqlStatement = BeautifySqlStatement(columns + FROM + parts[1]);
        }
        
        /// <summary>
        /// Appends "table.field" to the column list, with " , " as separator unless the list is
        /// empty.
        /// </summary>
        private void AddSelectedField(string selectedField)
        {
            string[] splitString = new string[] { FROM };
            var parts = SqlStatement.ToLower().Split(splitString, StringSplitOptions.RemoveEmptyEntries);

            string columns = parts[0];

            // Counts the non-empty pieces after "select ": "select t.a" gives 1, so " , t.b" is
            // appended; "select " gives 0, so the result is "select t.b".
            int whiteSpaces = columns.ToLower().Split(new string[]{SELECT}, StringSplitOptions.RemoveEmptyEntries).Count();

            if (whiteSpaces != 0)
            {
                columns += " , " + selectedField;
            }
            else
            {
                columns += selectedField;
            }
            SqlStatement = BeautifySqlStatement(columns + FROM + parts[1]);
        }

        /// <summary>
        /// Removes a table, its columns and its join, then repeats for each join whose condition
        /// refers to a removed table. Removing b from "... left outer join b on a.id = b.id left
        /// outer join c on b.x = c.y" therefore removes c as well. Returns without change when
        /// there is no main-table part.
        /// </summary>
        private void RemoveTableFromSql(string tableToDelete, string sqlStatement)
        {
            List<string> tablesToScan = new List<string> { tableToDelete };

            string auxSqlStatement = null;
            string finalSqlStatement = null;

            while (tablesToScan.Count() > 0)
            {

                if (auxSqlStatement == null)
                    auxSqlStatement = sqlStatement;

                // " on " is not a cut point here, so each segment from index 2 holds a whole join,
                // "table [as alias] on condition".
                var finalString = SplitStatement(auxSqlStatement, SELECT, FROM, LEFTOUTERJOIN);

                if (finalString.Length < 2)
                {
                    return;
                }

                finalSqlStatement = SELECT;

                foreach (string tableColumn in finalString[0].Split(','))
                {
                    try
                    {
                        string[] tmp = tableColumn.Trim().Split('.');
                        // Columns without a table prefix are dropped along with those of the
                        // removed table.
                        string tableName = (tmp.Length == 1 ? String.Empty : tmp[0]).Trim();
                        if (!(String.IsNullOrEmpty(tableName) || tableName.Equals(tablesToScan.First(), StringComparison.OrdinalIgnoreCase)))
                        {
                            finalSqlStatement += tableColumn + ",";
                        }
                    }
                    catch (Exception) { }
                }
                finalSqlStatement = finalSqlStatement.TrimEnd(',');
                // The main table segment is kept as is.
                finalSqlStatement += FROM + finalString[1]; //main table

                for (int i = 2; i < finalString.Length; i++)
                {

                    try
                    {
                        // A segment without " on " throws on relationString[1] and is dropped by
                        // the catch.
                        string[] relationString = finalString[i].Split(new string[] { ON }, StringSplitOptions.RemoveEmptyEntries); //separate the relation table from the relation where the table is related to the main column

                        string[] relationTableString = relationString[0].ToLower().Split(new string[] { AS }, StringSplitOptions.RemoveEmptyEntries); //separate the relation table name from its alias

                        string[] whereRelationSplit = relationString[1].ToLower().Split(new string[] { EQUALS }, StringSplitOptions.RemoveEmptyEntries); //separate the join fields

                        string tableField1Name = whereRelationSplit[0].Trim().Split(new string[] { "." }, StringSplitOptions.RemoveEmptyEntries)[0]; // table name of the first join field
                        string tableField2Name = whereRelationSplit[1].Trim().Split(new string[] { "." }, StringSplitOptions.RemoveEmptyEntries)[0]; // table name of the second join field

                        // The alias, when present, is what the removed name is compared with.
                        string relationTableName = relationTableString.Count() < 2 ? relationString[0] : relationTableString[1]; // check if the table alias exists or not

                        // The removed table's own join is not rewritten. Every other join is kept
                        // for this pass, even one that is queued for removal, because it is only
                        // removed on that table's own pass.
                        if (!relationTableName.Equals(tablesToScan.First(), StringComparison.OrdinalIgnoreCase))
                        {
                            string temp = CheckAndAddTableToDelete(tablesToScan.First(), tableField1Name, tableField2Name);

                            if (temp != null)
                            {
                                tablesToScan.Add(temp);
                            }

                            finalSqlStatement += LEFTOUTERJOIN + relationString[0] + ON + relationString[1];
                        }
                    }
                    catch (Exception) { }

                }
                // The next pass starts from this pass's output.
                auxSqlStatement = finalSqlStatement;
                tablesToScan.RemoveAt(0);
            }

            SqlStatement = BeautifySqlStatement(auxSqlStatement);
        }
        
        /// <summary>
        /// Returns the table on the other side of the condition when one side is tableToCheck, else
        /// null. For "b.x = c.y" with tableToCheck "b", this returns "c".
        /// </summary>
        private string CheckAndAddTableToDelete(string tableToCheck, string relationFieldTable1, string relationFieldTable2)
        {
            //the table aliases already come without dots in the beginning

            if (relationFieldTable1.Equals(tableToCheck, StringComparison.InvariantCultureIgnoreCase))
            {
                return relationFieldTable2;
            }
            else if (relationFieldTable2.Equals(tableToCheck, StringComparison.InvariantCultureIgnoreCase))
            {
                return relationFieldTable1;
            }
            return null;
        }

        /// <summary>
        /// Builds a join clause and adds the new designer to TableDesigners. keyTableId is looked
        /// up as a Field, and its table and DescCampo give the left side of the condition.
        /// primaryKeyTableId is the joined table and primaryKeyField gives the right side.
        /// </summary>
        private string CreateNewTableStatement(Guid keyTableId, Guid primaryKeyTableId, Guid primaryKeyField, Guid relationId)
        {
            var prevTable = ModelRepository.GetModel<Field>(f => f.IDCampo.Equals(keyTableId));
            Guid tableField = prevTable.IDTabla;
            string tableFieldString = ModelRepository.GetModel<Table>(t => t.IDTabla.Equals(tableField)).Tabla;
            Table primaryKeyTable = ModelRepository.GetModel<Table>(t => t.IDTabla.Equals(primaryKeyTableId));
            string primaryKeyFieldString = ModelRepository.GetModel<Field>(f => f.IDCampo.Equals(primaryKeyField)).DescCampo;

            // The copy number is one more than the highest copy already using this table, so the first join of a
            // table gets 0 and no alias, and each later one is written as "table as Name".
            int copyNumber = TableDesigners.OfType<TableDesigner>().Where(x => Equals(x.Table, primaryKeyTable)).Select(x => x.CopyNumber + 1).DefaultIfEmpty(0).Max();
            var tableDesigner = new TableDesigner(primaryKeyTable) { IsMainEntity = false, CopyNumber = copyNumber, RelationID = relationId };
            string tableName = tableDesigner.Name;

            // Only later copies get an alias, e.g. "clientes as " followed by the designer's Name.
            if (copyNumber != 0)
            {
                tableName = primaryKeyTable.Tabla + AS + tableDesigner.Name;
            }

            // The result has the form "left outer join T on P.f = N.g", where N is the designer's
            // Name.
            string leftOuterJoin = LEFTOUTERJOIN + tableName + ON + tableFieldString + "." + prevTable.DescCampo + EQUALS + tableDesigner.Name + "." + primaryKeyFieldString;

            // The designer is registered before the SQL text is updated, so it exists when
            // AddTableToSqlStatement runs.
            TableDesigners.Add(tableDesigner);

            return leftOuterJoin;
        }

        /// <summary>
        /// Queues field-search deletions for an unchecked field of a designer with a resolved
        /// relation. For "*" it queues every field not marked IsSelectedAfter. Each key is also
        /// removed from the pending inserts.
        /// </summary>
        private void RemoveFieldSearch(string tempTable, string tempField)
        {
            TableDesigner tableDesign = TableDesigners.First(td => td.Name.Equals(tempTable));

            // Designers with no RelationID have no field-search records, so nothing is queued.
            if (!tableDesign.RelationID.HasValue)
                return;

            int temp = 0;
            string tableRawName = GetTableRawName(tempTable, out temp);

            // Exact, case-sensitive lookup; GetModel's result is dereferenced directly.
            Guid tableID = ModelRepository.GetModel<Table>(t => t.Tabla.Equals(tableRawName)).IDTabla;

            List<Field> fields = new List<Field>();

            if (tempField.Equals("*"))
            {
                fields = GetAllUnSelectedFields(tableDesign);
            }
            else
            {
                fields.Add(ModelRepository.GetModel<Field>(f => f.DescCampo.Equals(tempField) && f.IDTabla.Equals(tableID)));
            }

            foreach (Field field in fields)
            {
                FieldSearch fieldSearch = new FieldSearch();
                fieldSearch.IDCampo = field.IDCampo;
                fieldSearch.IDEntidad = _entityID;
                fieldSearch.IDRel = tableDesign.RelationID.Value;

                // Only the first matching pending insert is removed.
                FieldSearch temporaryField = newFieldSearch.FirstOrDefault(fs => fs.IDEntidad.Equals(fieldSearch.IDEntidad) && fs.IDCampo.Equals(fieldSearch.IDCampo) && fs.IDRel.Equals(fieldSearch.IDRel));
                if (temporaryField != null)
                {
                    newFieldSearch.Remove(temporaryField);
                }

                deletedFieldSearch.Add(fieldSearch);
            }
        }

        /// <summary>
        /// Returns the Field of each designer entry whose IsSelectedAfter is false.
        /// </summary>
        private List<Field> GetAllUnSelectedFields(TableDesigner tableDesign)
        {
            List<Field> allUnSelected = new List<Field>();
            List<FieldDesigner> fields = tableDesign.FieldCollection;

            foreach (FieldDesigner fD in fields)
            {
                var field = fD;
                if (!field.IsSelectedAfter)
                {
                    allUnSelected.Add(field.Field);
                }
            }

            return allUnSelected;
        }

        /// <summary>
        /// Queues field-search inserts for a checked field of a designer with a resolved relation,
        /// taking all fields except "*" when "*" is checked. Each key is also removed from the
        /// pending deletions.
        /// </summary>
        private void AddFieldSearch(string tempTable, string tempField)
        {
            TableDesigner tableDesign = TableDesigners.First(td => td.Name.Equals(tempTable));

            if (!tableDesign.RelationID.HasValue)
                return;

            int temp = 0;
            string tableRawName = GetTableRawName(tempTable, out temp);

            Guid tableID = ModelRepository.GetModel<Table>(t => t.Tabla.Equals(tableRawName)).IDTabla;

            List<Field> fields = new List<Field>();

            if (tempField.Equals("*"))
            {
                fields = GetAllFieldsFromTable(tableDesign);
            }
            else
            {
                fields.Add(ModelRepository.GetModel<Field>(f => f.DescCampo.Equals(tempField) && f.IDTabla.Equals(tableID)));
            }

            foreach (Field field in fields)
            {
                FieldSearch fieldSearch = new FieldSearch();
                fieldSearch.IDCampo = field.IDCampo;
                fieldSearch.IDEntidad = _entityID;
                fieldSearch.IDRel = tableDesign.RelationID.Value;

                FieldSearch temporaryField = deletedFieldSearch.FirstOrDefault(fs => fs.IDEntidad.Equals(fieldSearch.IDEntidad) && fs.IDCampo.Equals(fieldSearch.IDCampo) && fs.IDRel.Equals(fieldSearch.IDRel));
                if (temporaryField != null)
                {
                    deletedFieldSearch.Remove(temporaryField);
                }

                // Added even when a pending deletion was cancelled, and without a duplicate check,
                // so checking the same field twice queues it twice.
                newFieldSearch.Add(fieldSearch);

            }
        }
        #endregion

        /// <summary>
        /// Dispatches designer actions, with action cast to SqlDesignerActions. item is the
        /// designer name for Delete, a string array {field, table} for field check and uncheck, and
        /// a Guid array of length 4 or more for AddTable. Only Delete rebuilds DesignerItems.
        /// </summary>
        public void UpdateValue(object item, int action)
        {
            SqlDesignerActions actionDone = (SqlDesignerActions)action;

            switch (actionDone)
            {
                case SqlDesignerActions.Delete:
                    // Name matching here is case-sensitive, and First throws when nothing matches.
                    TableDesigner temp = TableDesigners.First(t => t.Name == item.ToString());
                    TableDesigners.Remove(temp);

                    RemoveTableFromSql(item.ToString(), SqlStatement);
                    // Rebuilding from the new SQL also drops the designers of tables removed with
                    // this one.
                    DesignerItems = new ObservableCollection<TableDesigner>(BuildTables(SqlStatement));

                    break;

                case SqlDesignerActions.SelectedFieldCheck:
                    // Index 0 is the field and index 1 is the table, the reverse of the
                    // "table.field" text built from them.
                    string[] filterSelectStrings = item as string[];
                   
                    if (filterSelectStrings == null || filterSelectStrings.Length != 2)
                        throw new ArgumentException("Incorrect parameters for SelectedFieldCheck/UnCheck command");

                    string filterSelectTable = filterSelectStrings[1];
                    string filterSelectField = filterSelectStrings[0];
                    string selectedField = filterSelectTable + "." + filterSelectField;

                    AddSelectedField(selectedField);
                    AddFieldSearch(filterSelectTable, filterSelectField);
                    break;

                case SqlDesignerActions.SelectedFieldUnCheck:

                    string[] filterSelectUnCheckString = item as string[];

                    if (filterSelectUnCheckString == null || filterSelectUnCheckString.Length != 2)
                        throw new ArgumentException("Incorrect parameters for SelectedFieldCheck/UnCheck command");

                    string filterSelectUnCheckTable = filterSelectUnCheckString[1];
                    string filterSelectUnCheckField = filterSelectUnCheckString[0];

                    RemoveSelectedField(filterSelectUnCheckField, filterSelectUnCheckTable);
                    RemoveFieldSearch(filterSelectUnCheckTable, filterSelectUnCheckField);
                    break;

                case SqlDesignerActions.AddTable:
                    // The order is key field, joined table, joined table's field, relation. A
                    // missing or too-short array is silently ignored.
                    Guid[] tempGuids = item as Guid[];
                    if (tempGuids == null)
                        return;

                    if (tempGuids.Count() < 4)
                        return;

                    Guid keyTableId = tempGuids[0];
                    Guid primaryKeyTableId = tempGuids[1];
                    Guid primaryKeyField = tempGuids[2];
                    Guid relationId = tempGuids[3];

                    string statement = CreateNewTableStatement(keyTableId, primaryKeyTableId, primaryKeyField, relationId);
                    AddTableToSqlStatement(statement);
                    break;

            }
        }

        /// <summary>
        /// Sends null to the callback.
        /// </summary>
        private void Cancel(object obj)
        {
            ButtonAction = null;
            OnButtonAction(obj);
        }

        /// <summary>
        /// The SQL is captured before the repository is updated; both happen before the callback
        /// and close.
        /// </summary>
        private void Accept(object obj)
        {
            ButtonAction = BeautifySqlStatement(SqlStatement);
            SetFieldSearches();
            OnButtonAction(obj);
        }
        
        /// <summary>
        /// Cuts the lowered statement at the keywords. Only the empty text before a leading
        /// "select " is dropped, so an empty column list is still parts[0].
        /// </summary>
        private static string[] SplitStatement(string sqlStatement, params string[] keywords)
        {
            var parts = sqlStatement.ToLower().Split(keywords, StringSplitOptions.None);
            // For "select a from t", Split gives ["", "a", "t"], and dropping the leading empty
            // piece leaves ["a", "t"].
            return parts.Skip(parts[0].Length == 0 ? 1 : 0).ToArray();
        }

        /// <summary>
        /// Everything but the keywords stays lower case. A main table is needed, or parts[1] is out
        /// of range; the column list may be empty. A segment holding " = " is a join condition and
        /// gets ON, and any other segment gets LEFT OUTER JOIN. The trailing space kept on each
        /// segment is what separates it from the next keyword, e.g. "select t.* from t left outer
        /// join u on t.a = u.b" becomes "SELECT t.* FROM t LEFT OUTER JOIN u ON t.a = u.b".
        /// </summary>
        private string BeautifySqlStatement(string sqlStatement) //Capitalize reserved words
        {
            var parts = SplitStatement(sqlStatement, SELECT, FROM, LEFTOUTERJOIN, ON);

            string newStatement = SELECT.ToUpper() + parts[0] + FROM.ToUpper() + parts[1];

            for (int i = 2; i < parts.Count(); i++)
            {
                string[] relTable = parts[i].Split(new string[] { EQUALS }, StringSplitOptions.RemoveEmptyEntries);
                if (relTable.Count() < 2)
                {
                    newStatement += LEFTOUTERJOIN.ToUpper() + parts[i];
                }
                else
                {
                    newStatement += ON.ToUpper() + parts[i];
                }
            }

            return newStatement;
        }

        /// <summary>
        /// Runs the callback, if any, with ButtonAction, then closes the workspace on every call.
        /// </summary>
        private void OnButtonAction(object data)
        {
            if (_callBackAction != null)
            {
                _callBackAction(ButtonAction);
            }
            this.CloseWorkspace();
        }
    }
}
