using System;

namespace ZWave2.Communication
{
	/// <summary>
	/// Transport statistic class
	/// </summary>
	public class TransportStatistics
	{
        /// <summary>
        /// Default instance constructor
        /// </summary>
	    public TransportStatistics()
        {
        }

        /// <summary>
        /// Copy constructor
        /// </summary>
        /// <param name="stats">The transport statistics</param>
        /// <exception cref="ArgumentNullException">
        ///  <list type="table">
        ///   <item>
        ///    <term><paramref name="stats">stats</paramref> is <see langword="null" />.</term>
        ///   </item>
        ///  </list>
        /// </exception>
        public TransportStatistics(TransportStatistics stats)
        {
            // Copies only the two counters; the result is independent of later changes to the
            // source.
            if (stats == null)
            {
                throw new ArgumentNullException("stats");
            }
            this.TransmittedBytes = stats.transmittedBytes;
            this.ReceivedBytes = stats.receivedBytes;
        }

	    /// <summary>
	    /// Transmitted bytes
	    /// </summary>
	    public int TransmittedBytes
	    {
	        get
	        {
	            return this.transmittedBytes;
	        }
	        set
	        {
	            this.transmittedBytes = value;
	        }
	    }
        /// <summary>
        /// Int32 counter; past about 2.1 GB it wraps to negative values.
        /// </summary>
        private int transmittedBytes;


        /// <summary>
        /// Received bytes
        /// </summary>
        public int ReceivedBytes
	    {
	        get
	        {
	            return this.receivedBytes;
	        }
	        set
	        {
	            this.receivedBytes = value;
	        }
	    }
        private int receivedBytes;
	}
}
