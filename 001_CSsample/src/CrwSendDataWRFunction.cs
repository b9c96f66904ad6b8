/*
 * Wraps the native crwSendDataWR export. The constructor stores the port, timeout, DSR flag, data
 * string and length in public fields, and DoCall forwards them and saves the short return code in
 * _ret. Nothing is passed by reference, so _ret is the only result.
 */
using System.Runtime.InteropServices;

namespace CS_sample
{
	class CrwSendDataWRFunction : CrwFunction
	{
#region	DLL import

		[ DllImport( "PCardRW32.dll", EntryPoint="crwSendDataWR" ) ]
		private static extern short crwSendDataWR( short iPortNo,
									uint lTimeOut,
									short iDSRCheck,
									string lpData,
									short iDataLength );

#endregion

#region	Local variables

		public short	_ret ;
		public short	_iPortNo ;
		public uint	_lTimeOut ;
		public short	_iDSRCheck ;
		public string	_lpData ;
		public short	_iDataLength ;

#endregion

#region	Constructor

		public CrwSendDataWRFunction ( short iPortNo,
									uint lTimeOut,
									short iDSRCheck,
									string lpData,
									short iDataLength,
									CrwFunction.CrwFunctionResultHandler crwFunctionResultHandler ) :
			base( crwFunctionResultHandler )
		{
			_ret = 0 ;
			_iPortNo = iPortNo ;
			_lTimeOut = lTimeOut ;
			_iDSRCheck = iDSRCheck ;
			_lpData = lpData ;
			// The length is kept apart from the string, so the native side receives this count
			// rather than one taken from _lpData.
			_iDataLength = iDataLength ;
		}

#endregion

#region	CrwSendDataWR processing

		protected override void DoCall()
		{
			_ret = crwSendDataWR( _iPortNo, _lTimeOut, _iDSRCheck, _lpData, _iDataLength ) ;
		}

#endregion
	}
}
