/*
 * Carries what is needed to write one changed record back to a table: the table name, the record's
 * state, and field/value lists whose presence depends on that state. The constructor allocates
 * only the lists a state needs: Added gets new values, Modified gets new, old and key values,
 * Deleted gets key values alone, and any other state leaves all three null, so callers must check
 * before use. UpdateInfoList adds a two-argument Add that wraps a name and value in an
 * UpdateInfoItem.
 */
using System.Collections.Generic;
using Cyrinex.Expertis.Engine.DataObjects;

namespace Cyrinex.Expertis.Engine.DAL
{
    /// <summary>
    /// Construye la información de Update a partir del registro a actualizar.
    /// </summary>
    public class UpdateInfo
    {
        public readonly string TableName;
        public readonly DataObjectState State;
        public readonly UpdateInfoList NewValues;
        public readonly UpdateInfoList OldValues;
        public readonly UpdateInfoList KeyValues;
        public readonly bool CreateUpsert;

        public UpdateInfo(string tableName, DataObjectState state)
        {
            TableName = tableName;
            State = state;
            if (state == DataObjectState.Added || state == DataObjectState.Modified)
            {
                NewValues = new UpdateInfoList();
            }
            if (state == DataObjectState.Modified)
            {
                OldValues = new UpdateInfoList();
            }
            if (state == DataObjectState.Modified || state == DataObjectState.Deleted)
            {
                KeyValues = new UpdateInfoList();
            }
        }

        /// <summary>
        /// CreateUpsert stays false unless this overload is used.
        /// </summary>
        public UpdateInfo(string tableName, DataObjectState state, bool createUpsert): this(tableName, state)
        {
            CreateUpsert = createUpsert;
        }
    }

    /// <summary>
    /// Elemento de informacion de update
    /// </summary>
    public struct UpdateInfoItem
    {
        public readonly string FieldName;
        public readonly object Value;

        public UpdateInfoItem(string fieldName, object value)
        {
            FieldName = fieldName;
            Value = value;
        }
    }

    /// <summary>
    /// Conjunto de elementos de información de update
    /// </summary>
    public class UpdateInfoList : List<UpdateInfoItem>
    {
        public void Add(string fieldName, object value)
        {
            Add(new UpdateInfoItem(fieldName, value));
        }
    }
}
