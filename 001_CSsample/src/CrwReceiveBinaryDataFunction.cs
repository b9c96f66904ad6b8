/*
 * Defers crwReceiveBinaryData, which reads bytes from a port into a managed buffer, with a timeout
 * and a DSR check flag. The buffer is allocated at construction with the requested size and passed
 * to the driver in DoCall. Because a byte array is blittable, it is pinned for the call, so the
 * driver's writes show up directly in _lpData. The result handler reads that buffer together with
 * the count in _piDataLength and the status in _ret.
 */
using System;
using System.Runtime.InteropServices;

namespace CS_sample
{
	class CrwReceiveBinaryDataFunction : CrwFunction
	{
#region	DLL import

		[ DllImport( "PCardRW32.dll", EntryPoint="crwReceiveBinaryData" ) ]
		private static extern short crwReceiveBinaryData( short iPortNo,
									uint lTimeOut,
									short iDSRCheck,
									byte[] lpData,
									short iDataLength,
									ref short piDataLength );

#endregion

#region	Local variables

		public short	_ret ;
		public short	_iPortNo ;
		public uint	_lTimeOut ;
		public short	_iDSRCheck ;
		public byte[]	_lpData ;
		public short	_iDataLength ;
		public short	_piDataLength ;

#endregion

#region	Constructor

		/// <summary>
		/// The driver writes into a byte array of the given size, which the result handler reads;
		/// the caller's stack buffer is not used.
		/// </summary>
		public unsafe CrwReceiveBinaryDataFunction ( short iPortNo,
									uint lTimeOut,
									short iDSRCheck,
									byte* lpData,
									short iDataLength,
									ref short piDataLength,
									CrwFunction.CrwFunctionResultHandler crwFunctionResultHandler ) :
			base( crwFunctionResultHandler )
		{
			_ret = 0 ;
			_iPortNo = iPortNo ;
			_lTimeOut = lTimeOut ;
			_iDSRCheck = iDSRCheck ;
			// A negative requested length yields an empty array instead of an exception: for
			// example, -4 gives 0 bytes while 256 gives 256 bytes. _iDataLength still keeps the
			// value as given.
			_lpData = new byte[ Math.Max( ( int )iDataLength, 0 ) ] ;
			_iDataLength = iDataLength ;
			// Seeded from the caller's value and then replaced by the driver through ref in
			// DoCall; the caller's variable is not updated.
			_piDataLength = piDataLength ;
		}

#endregion

#region	CrwReceiveBinaryData processing

		protected override void DoCall()
		{
			_ret = crwReceiveBinaryData( _iPortNo, _lTimeOut, _iDSRCheck, _lpData, _iDataLength, ref _piDataLength ) ;
		}

#endregion
	}
}
