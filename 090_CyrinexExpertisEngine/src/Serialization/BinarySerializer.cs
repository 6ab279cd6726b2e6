using System;
using System.Data;
using System.Data.Common;
using System.IO;
using System.Runtime.Serialization.Formatters.Binary;

namespace Cyrinex.Expertis.Engine.Serialization
{
	/// <summary>
	/// Writes tables, streamed readers and exceptions to a stream in a compact binary form, one
	/// item after another:
	/// <list type="bullet">
	/// <item>a table: <see cref="ItemTable"/>, its <see cref="TableSchema"/> (BinaryFormatter), then
	/// for each row <see cref="RowMarker"/> followed by the row state (when the schema has one) and
	/// each value (a null flag, then the value written by type), and <see cref="EndOfRows"/>;</item>
	/// <item>an exception: <see cref="ItemException"/> and the exception (BinaryFormatter).</item>
	/// </list>
	/// </summary>
	public class BinarySerializer : IDisposable
	{
		public const byte ItemTable = 1;
		public const byte ItemException = 2;
		public const byte RowMarker = 1;
		public const byte EndOfRows = 0;

		private readonly Stream m_Stream;
		private readonly bool m_OwnsStream;
		private readonly BinaryWriter m_Writer;
		private readonly BinaryFormatter m_Formatter = new BinaryFormatter();

		/// <param name="stream">Stream the items are written to</param>
		/// <param name="ownsStream">Whether disposing the serializer closes the stream</param>
		public BinarySerializer(Stream stream, bool ownsStream)
		{
			if (stream == null)
				throw new ArgumentNullException("stream");
			m_Stream = stream;
			m_OwnsStream = ownsStream;
			m_Writer = new BinaryWriter(stream);
		}

		/// <summary>Writes a whole table, rows in their current order and with their states.</summary>
		public void Serialize(DataTable table)
		{
			var schema = TableSchema.FromDataTable(table);
			schema.HasRowState = true;
			WriteSchema(schema);

			var writers = new WriteObject[schema.Columns.Length];
			for (var i = 0; i < writers.Length; i++)
				writers[i] = GetObjectWriter(schema.Columns[i].DataType);

			foreach (DataRow row in table.Rows)
			{
				m_Writer.Write(RowMarker);
				m_Writer.Write((int)row.RowState);
				// Deleted rows only keep their original values.
				var version = row.RowState == DataRowState.Deleted ? DataRowVersion.Original : DataRowVersion.Default;
				for (var i = 0; i < writers.Length; i++)
					WriteNullable(row[i, version], writers[i]);
			}
			m_Writer.Write(EndOfRows);
			m_Writer.Flush();
		}

		/// <summary>
		/// Writes every row the reader returns as a table named <paramref name="tableName"/>.
		/// </summary>
		/// <returns>The number of rows written</returns>
		public int Serialize(DbDataReader dataReader, string tableName)
		{
			var schema = TableSchema.FromDataReader(dataReader, tableName);
			WriteSchema(schema);

			var writers = new WriteValue[schema.Columns.Length];
			for (var i = 0; i < writers.Length; i++)
			{
				var objectWriter = GetObjectWriter(schema.Columns[i].DataType);
				writers[i] = (columnIndex, reader) => WriteNullable(reader.IsDBNull(columnIndex) ? null : reader.GetValue(columnIndex), objectWriter);
			}

			var rows = 0;
			while (dataReader.Read())
			{
				m_Writer.Write(RowMarker);
				for (var i = 0; i < writers.Length; i++)
					writers[i](i, dataReader);
				rows++;
			}
			m_Writer.Write(EndOfRows);
			m_Writer.Flush();
			return rows;
		}

		/// <summary>Writes an exception so the receiver can raise it again.</summary>
		public void Serialize(Exception exception)
		{
			m_Writer.Write(ItemException);
			m_Writer.Flush();
			m_Formatter.Serialize(m_Stream, exception);
			m_Stream.Flush();
		}

		private void WriteSchema(TableSchema schema)
		{
			m_Writer.Write(ItemTable);
			m_Writer.Flush();
			m_Formatter.Serialize(m_Stream, schema);
		}

		private delegate void WriteObject(object value);

		private void WriteNullable(object value, WriteObject writer)
		{
			if (value == null || value is DBNull)
			{
				m_Writer.Write(false);
				return;
			}
			m_Writer.Write(true);
			writer(value);
		}

		private WriteObject GetObjectWriter(Type type)
		{
			switch (Type.GetTypeCode(type))
			{
				case TypeCode.String: return v => m_Writer.Write((string)v);
				case TypeCode.Int32: return v => m_Writer.Write((int)v);
				case TypeCode.Int16: return v => m_Writer.Write((short)v);
				case TypeCode.Int64: return v => m_Writer.Write((long)v);
				case TypeCode.Byte: return v => m_Writer.Write((byte)v);
				case TypeCode.Boolean: return v => m_Writer.Write((bool)v);
				case TypeCode.Decimal: return v => m_Writer.Write((decimal)v);
				case TypeCode.Double: return v => m_Writer.Write((double)v);
				case TypeCode.Single: return v => m_Writer.Write((float)v);
				case TypeCode.DateTime: return v => m_Writer.Write(((DateTime)v).ToBinary());
			}
			if (type == typeof(Guid))
				return v => m_Writer.Write(((Guid)v).ToByteArray());
			if (type == typeof(byte[]))
				return v => { var bytes = (byte[])v; m_Writer.Write(bytes.Length); m_Writer.Write(bytes); };
			return v => { m_Writer.Flush(); m_Formatter.Serialize(m_Stream, v); };
		}

		public void Dispose()
		{
			m_Writer.Flush();
			m_Stream.Flush();
			if (m_OwnsStream)
				m_Stream.Dispose();
		}
	}
}
