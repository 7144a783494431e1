/*
 * Exception subclass whose three constructors pass an optional message and inner exception
 * straight to the matching System.Exception constructors.
 */
using System;

namespace ZWave2.Communication
{
	public class ITransportLayerException : Exception
	{
		public ITransportLayerException() : base()
		{

		}
		public ITransportLayerException(string describe, Exception innerException) : base(describe, innerException)
		{

		}
		public ITransportLayerException(string describe) : base(describe)
		{

		}

	}
}
