using System;
using System.Collections.Generic;
using System.Data;
using System.IO;
using System.IO.Compression;
using System.Net.Sockets;
using System.Runtime.Remoting.Messaging;
using System.Runtime.Serialization.Formatters.Binary;
using System.Security.Cryptography;
using Cyrinex.Expertis.Engine.Serialization;

namespace Cyrinex.Expertis.Engine.FastData
{
	/// <summary>
	/// Client of the host's FastData service: sends one request per connection and reads back the
	/// tables the host writes with <see cref="BinarySerializer"/>.
	/// <para>
	/// On the wire the client sends a compression byte and an encryption byte; with encryption, the
	/// session key and IV encrypted with the host's public key (OAEP), each as an Int32 length and
	/// its bytes, and then the request (BinaryFormatter) encrypted inside a
	/// <see cref="FixedLengthStream"/> block; with compression the request is deflated. The host
	/// answers through the same layers and closes the connection when done.
	/// </para>
	/// </summary>
	public class FastDataClient
	{
		private readonly string m_Host;
		private readonly int m_Port;
		private readonly bool m_UseCompression;
		private readonly bool m_UseEncryption;

		public FastDataClient(string host, int port, bool useCompression, bool useEncryption)
		{
			m_Host = host;
			m_Port = port;
			m_UseCompression = useCompression;
			m_UseEncryption = useEncryption;
		}

		/// <summary>Host public key (CryptoAPI blob) used to send the session key.</summary>
		public byte[] PublicKey { get; set; }

		public DataTable[] SendRequest(DataProviderActions action, RetrieveData retrieveData, DataTable goToData, string valueToFind)
		{
			return Send(new FastDataRequest { Action = action, RetrieveData = retrieveData, GoToData = goToData, ValueToFind = valueToFind });
		}

		public DataTable[] SendUpdateRequest(UpdateData updateData, RetrieveData retrieveData)
		{
			return Send(new FastDataUpdateRequest { UpdateData = updateData, RetrieveData = retrieveData });
		}

		public DataTable SendSearchRequest(AdvancedSearchInfo advancedSearchInfo, IFilter filter, bool allColumns, string viewName)
		{
			DataTable[] tables = Send(new FastDataSearchRequest { AdvancedSearchInfo = advancedSearchInfo, Filter = filter, AllColumns = allColumns, ViewName = viewName });
			return tables.Length == 0 ? null : tables[0];
		}

		private DataTable[] Send(RequestBase request)
		{
			SessionInformation session = CallContext.GetData(SessionInformation.SessionSlot) as SessionInformation;
			if (session != null)
				request.SessionId = session.Token;

			using (TcpClient client = new TcpClient(m_Host, m_Port))
			using (NetworkStream network = client.GetStream())
			using (RijndaelManaged rijndael = m_UseEncryption ? new RijndaelManaged() : null)
			{
				network.WriteByte(Convert.ToByte(m_UseCompression));
				network.WriteByte(Convert.ToByte(m_UseEncryption));
				if (m_UseEncryption)
				{
					using (RSACryptoServiceProvider rsa = new RSACryptoServiceProvider())
					{
						rsa.ImportCspBlob(PublicKey);
						WriteLengthAndBytes(network, rsa.Encrypt(rijndael.Key, true));
						WriteLengthAndBytes(network, rsa.Encrypt(rijndael.IV, true));
					}
				}

				WriteRequest(network, request, rijndael);

				Stream input = network;
				if (m_UseEncryption)
					input = new CryptoStream(input, rijndael.CreateDecryptor(), CryptoStreamMode.Read);
				if (m_UseCompression)
					input = new DeflateStream(input, CompressionMode.Decompress);
				using (input)
				{
					return ReadTables(input);
				}
			}
		}

		private void WriteRequest(NetworkStream network, RequestBase request, RijndaelManaged rijndael)
		{
			FixedLengthStream block = null;
			CryptoStream crypto = null;
			Stream output = network;
			if (m_UseEncryption)
			{
				block = new FixedLengthStream(network, true);
				crypto = new CryptoStream(block, rijndael.CreateEncryptor(), CryptoStreamMode.Write);
				output = crypto;
			}
			DeflateStream deflate = null;
			if (m_UseCompression)
			{
				deflate = new DeflateStream(output, CompressionMode.Compress, true);
				output = deflate;
			}

			new BinaryFormatter().Serialize(output, request);

			// Each layer is finished inner to outer so the host sees the whole request.
			if (deflate != null)
				deflate.Dispose();
			if (crypto != null)
				crypto.FlushFinalBlock();
			if (block != null)
				block.Flush();
			network.Flush();
		}

		private static void WriteLengthAndBytes(Stream stream, byte[] data)
		{
			stream.Write(BitConverter.GetBytes(data.Length), 0, 4);
			stream.Write(data, 0, data.Length);
		}

		/// <summary>
		/// Reads items until the host closes the connection. A serialized exception is thrown here
		/// as it was raised on the host.
		/// </summary>
		private static DataTable[] ReadTables(Stream input)
		{
			List<DataTable> tables = new List<DataTable>();
			BinaryReader reader = new BinaryReader(input);
			BinaryFormatter formatter = new BinaryFormatter();

			int item;
			while ((item = input.ReadByte()) != -1)
			{
				if (item == BinarySerializer.ItemException)
					throw (Exception)formatter.Deserialize(input);
				if (item != BinarySerializer.ItemTable)
					throw new InvalidDataException("Respuesta de FastData no válida.");

				TableSchema schema = (TableSchema)formatter.Deserialize(input);
				DataTable table = new DataTable(schema.TableName);
				foreach (Column column in schema.Columns)
				{
					table.Columns.Add(column.ColumnName, column.DataType).AllowDBNull = column.Nullable;
				}

				object[] values = new object[schema.Columns.Length];
				table.BeginLoadData();
				while (reader.ReadByte() == BinarySerializer.RowMarker)
				{
					DataRowState state = schema.HasRowState ? (DataRowState)reader.ReadInt32() : DataRowState.Unchanged;
					for (int i = 0; i < values.Length; i++)
					{
						values[i] = reader.ReadBoolean() ? ReadValue(reader, formatter, input, schema.Columns[i].DataType) : DBNull.Value;
					}
					AddRow(table, values, state);
				}
				table.EndLoadData();
				tables.Add(table);
			}
			return tables.ToArray();
		}

		private static void AddRow(DataTable table, object[] values, DataRowState state)
		{
			DataRow row = table.Rows.Add(values);
			if (state == DataRowState.Added)
				return;
			row.AcceptChanges();
			if (state == DataRowState.Modified)
				row.SetModified();
			else if (state == DataRowState.Deleted)
				row.Delete();
		}

		private static object ReadValue(BinaryReader reader, BinaryFormatter formatter, Stream input, Type type)
		{
			switch (Type.GetTypeCode(type))
			{
				case TypeCode.String: return reader.ReadString();
				case TypeCode.Int32: return reader.ReadInt32();
				case TypeCode.Int16: return reader.ReadInt16();
				case TypeCode.Int64: return reader.ReadInt64();
				case TypeCode.Byte: return reader.ReadByte();
				case TypeCode.Boolean: return reader.ReadBoolean();
				case TypeCode.Decimal: return reader.ReadDecimal();
				case TypeCode.Double: return reader.ReadDouble();
				case TypeCode.Single: return reader.ReadSingle();
				case TypeCode.DateTime: return DateTime.FromBinary(reader.ReadInt64());
			}
			if (type == typeof(Guid))
				return new Guid(reader.ReadBytes(16));
			if (type == typeof(byte[]))
				return reader.ReadBytes(reader.ReadInt32());
			return formatter.Deserialize(input);
		}
	}
}
