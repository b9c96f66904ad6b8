/*
 * Defers crwSendBinaryDataQR, which sends a byte buffer on a port with a timeout and DSR and CTS
 * check flags but no retry count. The constructor copies the caller's bytes into a managed array.
 * DoCall passes the array and its count to the driver and keeps only the short status in _ret for
 * the result handler.
 */
using System;
using System.Runtime.InteropServices;

namespace CS_sample
{
	class CrwSendBinaryDataQRFunction : CrwFunction
	{
#region	DLL import

		[ DllImport( "PCardRW32.dll", EntryPoint="crwSendBinaryDataQR" ) ]
		private static extern short crwSendBinaryDataQR( short iPortNo,
									uint lTimeOut,
									short iDSRCheck,
									short iCTSCheck,
									byte[] lpData,
									short iDataLength );

#endregion

#region	Local variables

		public short	_ret ;
		public short	_iPortNo ;
		public uint	_lTimeOut ;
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
		public unsafe CrwSendBinaryDataQRFunction ( short iPortNo,
									uint lTimeOut,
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
			_iDSRCheck = iDSRCheck ;
			_iCTSCheck = iCTSCheck ;
			// A negative length is clamped to an empty array, so Marshal.Copy then copies zero
			// bytes. A positive length copies exactly that many bytes from lpData.
			_lpData = new byte[ Math.Max( ( int )iDataLength, 0 ) ] ;
			Marshal.Copy( ( IntPtr )lpData, _lpData, 0, _lpData.Length ) ;
			// Stored as given and handed to the driver unchanged.
			_iDataLength = iDataLength ;
		}

#endregion

#region	CrwSendBinaryDataQR processing

		protected override void DoCall()
		{
			_ret = crwSendBinaryDataQR( _iPortNo, _lTimeOut, _iDSRCheck, _iCTSCheck, _lpData, _iDataLength ) ;
		}

#endregion
	}
}
