/*
 * Contract for a transport that is opened with a connection string, reads and writes byte buffers,
 * and reports TransportStatistics.
 */
using System;

namespace ZWave2.Communication
{
	public interface ITransportLayer
	{
		void Open(string connectionString);
		void Close();
		Int32 Read (byte[] buffer);
		Int32 Write (byte[] buffer);
		bool IsOpen();
		TransportStatistics GetStatistics();
	}
}
