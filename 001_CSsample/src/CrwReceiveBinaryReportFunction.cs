/*
 * Defers crwReceiveBinaryReport, which reads bytes from a port into a managed buffer. Alongside
 * the buffer it carries a timeout, a retry count and DSR and CTS check flags. The buffer is
 * allocated at construction and handed to the driver in DoCall. Being a blittable byte array, it
 * is pinned for the call, so the driver fills _lpData in place. The received count ends up in
 * _piDataLength and the status in _ret, both read by the result handler.
 */
using System;
using System.Runtime.InteropServices;

namespace CS_sample
{
	class CrwReceiveBinaryReportFunction : CrwFunction
	{
#region	DLL import

		/// <summary>
		/// The array is marshaled as a pointer to its first byte, so the driver relies on
		/// iDataLength rather than on any length carried by the array itself.
		/// </summary>
		[ DllImport( "PCardRW32.dll", EntryPoint="crwReceiveBinaryReport" ) ]
		private static extern short crwReceiveBinaryReport( short iPortNo,
									uint lTimeOut,
									short iRetryCount,
									short iDSRCheck,
									short iCTSCheck,
									byte[] lpData,
									short iDataLength,
									ref short piDataLength );

#endregion

#region	Local variables

		public short	_ret ;
		public short	_iPortNo ;
		public uint	_lTimeOut ;
		public short	_iRetryCount ;
		public short	_iDSRCheck ;
		public short	_iCTSCheck ;
		public byte[]	_lpData ;
		public short	_iDataLength ;
		public short	_piDataLength ;

#endregion

#region	Constructor

		/// <summary>
		/// The driver writes into a byte array of the given size, which the result handler reads;
		/// the caller's stack buffer is not used.
		/// </summary>
		public unsafe CrwReceiveBinaryReportFunction ( short iPortNo,
									uint lTimeOut,
									short iRetryCount,
									short iDSRCheck,
									short iCTSCheck,
									byte* lpData,
									short iDataLength,
									ref short piDataLength,
									CrwFunction.CrwFunctionResultHandler crwFunctionResultHandler ) :
			base( crwFunctionResultHandler )
		{
			_ret = 0 ;
			_iPortNo = iPortNo ;
			_lTimeOut = lTimeOut ;
			_iRetryCount = iRetryCount ;
			_iDSRCheck = iDSRCheck ;
			_iCTSCheck = iCTSCheck ;
			// A negative length is clamped to an empty array, for example -1 gives 0 bytes. The
			// largest possible buffer is 32767 bytes, the top of the short range.
			_lpData = new byte[ Math.Max( ( int )iDataLength, 0 ) ] ;
			_iDataLength = iDataLength ;
			_piDataLength = piDataLength ;
		}

#endregion

#region	CrwReceiveBinaryReport processing

		protected override void DoCall()
		{
			_ret = crwReceiveBinaryReport( _iPortNo, _lTimeOut, _iRetryCount, _iDSRCheck, _iCTSCheck, _lpData, _iDataLength, ref _piDataLength ) ;
		}

#endregion
	}
}
