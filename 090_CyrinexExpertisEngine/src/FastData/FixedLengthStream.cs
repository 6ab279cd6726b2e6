using System;
using System.IO;

namespace Cyrinex.Expertis.Engine.FastData
{
	/// <summary>
	/// A block of known length inside a longer stream, so a reader (for example a CryptoStream)
	/// sees its end without the connection being closed. On the wire the block is an Int32 length
	/// (BitConverter) followed by that many bytes. Reading takes the length first and then gives at
	/// most that many bytes; writing keeps the bytes and sends length and bytes when flushed or
	/// disposed.
	/// </summary>
	public class FixedLengthStream : Stream
	{
		private readonly Stream m_BaseStream;
		private readonly bool m_LeaveOpen;
		private MemoryStream m_WriteBuffer;
		private long m_Remaining = -1;

		public FixedLengthStream(Stream baseStream, bool leaveOpen)
		{
			if (baseStream == null)
				throw new ArgumentNullException("baseStream");
			m_BaseStream = baseStream;
			m_LeaveOpen = leaveOpen;
		}

		public override bool CanRead { get { return m_BaseStream.CanRead; } }
		public override bool CanWrite { get { return m_BaseStream.CanWrite; } }
		public override bool CanSeek { get { return false; } }
		public override long Length { get { throw new NotSupportedException(); } }
		public override long Position
		{
			get { throw new NotSupportedException(); }
			set { throw new NotSupportedException(); }
		}

		public override int Read(byte[] buffer, int offset, int count)
		{
			if (m_Remaining < 0)
			{
				var lengthBytes = ReadExactly(4);
				m_Remaining = BitConverter.ToInt32(lengthBytes, 0);
			}
			if (m_Remaining == 0)
				return 0;
			var read = m_BaseStream.Read(buffer, offset, (int)Math.Min(count, m_Remaining));
			if (read == 0)
				throw new EndOfStreamException();
			m_Remaining -= read;
			return read;
		}

		private byte[] ReadExactly(int count)
		{
			var data = new byte[count];
			var total = 0;
			while (total < count)
			{
				var read = m_BaseStream.Read(data, total, count - total);
				if (read == 0)
					throw new EndOfStreamException();
				total += read;
			}
			return data;
		}

		public override void Write(byte[] buffer, int offset, int count)
		{
			if (m_WriteBuffer == null)
				m_WriteBuffer = new MemoryStream();
			m_WriteBuffer.Write(buffer, offset, count);
		}

		public override void Flush()
		{
			if (m_WriteBuffer != null)
			{
				var data = m_WriteBuffer.ToArray();
				m_WriteBuffer = null;
				m_BaseStream.Write(BitConverter.GetBytes(data.Length), 0, 4);
				m_BaseStream.Write(data, 0, data.Length);
			}
			m_BaseStream.Flush();
		}

		public override long Seek(long offset, SeekOrigin origin)
		{
			throw new NotSupportedException();
		}

		public override void SetLength(long value)
		{
			throw new NotSupportedException();
		}

		protected override void Dispose(bool disposing)
		{
			if (disposing)
			{
				Flush();
				if (!m_LeaveOpen)
					m_BaseStream.Dispose();
			}
			base.Dispose(disposing);
		}
	}
}
