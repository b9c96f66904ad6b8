/*
 * Defers crwSendDataBCC, which sends a data string on a port. It also carries an ACK check flag, a
 * retry count, a timeout and a DSR check flag. Every argument is stored in a field by the
 * constructor. The base Call then runs DoCall, which passes them through unchanged and keeps the
 * short status in _ret for the result handler.
 */
using System.Runtime.InteropServices;

namespace CS_sample
{
	class CrwSendDataBCCFunction : CrwFunction
	{
#region	DLL import

		/// <summary>
		/// The data string is marshaled as null-terminated ANSI text by default, and iDataLength
		/// travels as its own argument.
		/// </summary>
		[ DllImport( "PCardRW32.dll", EntryPoint="crwSendDataBCC" ) ]
		private static extern short crwSendDataBCC( short iPortNo,
									short iACKCheck,
									short iRetryCount,
									uint lTimeOut,
									short iDSRCheck,
									string lpData,
									short iDataLength );

#endregion

#region	Local variables

		public short	_ret ;
		public short	_iPortNo ;
		public short	_iACKCheck ;
		public short	_iRetryCount ;
		public uint	_lTimeOut ;
		public short	_iDSRCheck ;
		public string	_lpData ;
		public short	_iDataLength ;

#endregion

#region	Constructor

		public CrwSendDataBCCFunction ( short iPortNo,
									short iACKCheck,
									short iRetryCount,
									uint lTimeOut,
									short iDSRCheck,
									string lpData,
									short iDataLength,
									CrwFunction.CrwFunctionResultHandler crwFunctionResultHandler ) :
			base( crwFunctionResultHandler )
		{
			_ret = 0 ;
			_iPortNo = iPortNo ;
			_iACKCheck = iACKCheck ;
			_iRetryCount = iRetryCount ;
			_lTimeOut = lTimeOut ;
			_iDSRCheck = iDSRCheck ;
			_lpData = lpData ;
			// The count is passed separately from the string and is not computed from it here.
			_iDataLength = iDataLength ;
		}

#endregion

#region	CrwSendDataBCC processing

		protected override void DoCall()
		{
			_ret = crwSendDataBCC( _iPortNo, _iACKCheck, _iRetryCount, _lTimeOut, _iDSRCheck, _lpData, _iDataLength ) ;
		}

#endregion
	}
}
