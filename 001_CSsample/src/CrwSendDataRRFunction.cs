/*
 * Wraps the native crwSendDataRR export as a call object. The constructor copies every argument
 * into public fields, and DoCall passes those fields to the DLL and keeps the short return code in
 * _ret. The response pointer and the length are passed by reference to fields, so after DoCall the
 * native results are in _bpResDATA and _piDataLength, not in the caller's variables.
 */
using System;
using System.Runtime.InteropServices;

namespace CS_sample
{
	class CrwSendDataRRFunction : CrwFunction
	{
#region	DLL import

		[ DllImport( "PCardRW32.dll", EntryPoint="crwSendDataRR" ) ]
		private static extern short crwSendDataRR( short iPortNo,
									short iRetryCount,
									uint lTimeOut,
									short iDSRCheck,
									string lpData,
									short iDataLength,
									ref IntPtr bpResDATA,
									ref short piDataLength );

#endregion

#region	Local variables

		public short	_ret ;
		public short	_iPortNo ;
		public short	_iRetryCount ;
		public uint	_lTimeOut ;
		public short	_iDSRCheck ;
		public string	_lpData ;
		public short	_iDataLength ;
		public IntPtr	_bpResDATA ;
		public short	_piDataLength ;

#endregion

#region	Constructor

		/// <summary>
		/// The ref parameters are only read here. Their values are copied into fields, so the
		/// native call never updates the caller's own variables.
		/// </summary>
		public CrwSendDataRRFunction ( short iPortNo,
									short iRetryCount,
									uint lTimeOut,
									short iDSRCheck,
									string lpData,
									short iDataLength,
									ref IntPtr bpResDATA,
									ref short piDataLength,
									CrwFunction.CrwFunctionResultHandler crwFunctionResultHandler ) :
			base( crwFunctionResultHandler )
		{
			// _ret reads 0 until DoCall overwrites it, and 0 is the value the result handlers
			// treat as success.
			_ret = 0 ;
			_iPortNo = iPortNo ;
			_iRetryCount = iRetryCount ;
			_lTimeOut = lTimeOut ;
			_iDSRCheck = iDSRCheck ;
			_lpData = lpData ;
			_iDataLength = iDataLength ;
			_bpResDATA = bpResDATA ;
			_piDataLength = piDataLength ;
		}

#endregion

#region	CrwSendDataRR processing

		protected override void DoCall()
		{
			_ret = crwSendDataRR( _iPortNo, _iRetryCount, _lTimeOut, _iDSRCheck, _lpData, _iDataLength, ref _bpResDATA, ref _piDataLength ) ;
		}

#endregion
	}
}
