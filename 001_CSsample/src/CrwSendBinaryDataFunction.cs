/*
 * Defers crwSendBinaryData, which sends a byte buffer on a port with a timeout, a retry count and
 * DSR and CTS check flags. The constructor copies the caller's bytes into a managed array. DoCall
 * passes that array and the count to the driver, so only the short status in _ret comes back for
 * the result handler.
 */
using System;
using System.Runtime.InteropServices;

namespace CS_sample
{
	class CrwSendBinaryDataFunction : CrwFunction
	{
#region	DLL import

		/// <summary>
		/// The byte array is marshaled as a pointer to its first element; the driver learns how
		/// many bytes to send only from iDataLength.
		/// </summary>
		[ DllImport( "PCardRW32.dll", EntryPoint="crwSendBinaryData" ) ]
		private static extern short crwSendBinaryData( short iPortNo,
									uint lTimeOut,
									short iRetryCount,
									short iDSRCheck,
									short iCTSCheck,
									byte[] lpData,
									short iDataLength );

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

#endregion

#region	Constructor

		/// <summary>
		/// The send bytes are copied out of the caller's stack buffer here, because the call may
		/// run later on a worker thread.
		/// </summary>
		public unsafe CrwSendBinaryDataFunction ( short iPortNo,
									uint lTimeOut,
									short iRetryCount,
									short iDSRCheck,
									short iCTSCheck,
									byte* lpData,
									short iDataLength,
									CrwFunction.CrwFunctionResultHandler crwFunctionResultHandler ) :
			base( crwFunctionResultHandler )
		{
			_ret = 0 ;
			_iPortNo = iPortNo ;
			_lTimeOut = lTimeOut ;
			_iRetryCount = iRetryCount ;
			_iDSRCheck = iDSRCheck ;
			_iCTSCheck = iCTSCheck ;
			// The length is clamped at zero, so -1 gives an empty array and nothing is copied. A
			// length of 10 copies 10 bytes from lpData, which must therefore point to at least
			// that many readable bytes.
			_lpData = new byte[ Math.Max( ( int )iDataLength, 0 ) ] ;
			Marshal.Copy( ( IntPtr )lpData, _lpData, 0, _lpData.Length ) ;
			// Kept as given and passed unchanged to the driver, separate from the array length
			// computed above.
			_iDataLength = iDataLength ;
		}

#endregion

#region	CrwSendBinaryData processing

		protected override void DoCall()
		{
			_ret = crwSendBinaryData( _iPortNo, _lTimeOut, _iRetryCount, _iDSRCheck, _iCTSCheck, _lpData, _iDataLength ) ;
		}

#endregion
	}
}
