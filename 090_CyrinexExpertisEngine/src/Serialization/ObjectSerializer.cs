/*
 * Declares three callback types: one yields a DataRowState, one reads an object, one writes a
 * reader column.
 */
using System.Data;
using System.Data.Common;
using System.Data.SqlTypes;
using System.Windows.Forms;

namespace Cyrinex.Expertis.Engine.Serialization
{
	internal delegate DataRowState GetRowState();

	internal delegate object ReadValue();

	internal delegate void WriteValue(int columnIndex, DbDataReader dataReader);
}
