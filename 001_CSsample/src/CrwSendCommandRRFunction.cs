/*
 * Defers crwSendCommandRR, which sends a command code and parameter string on a port and receives
 * a reply. Its inputs include a receive mode, a timeout, a busy timeout and a DSR check flag. The
 * reply comes back as three pointers: a communication status, an error sense and the response
 * data. The constructor copies all arguments into fields. DoCall passes the pointer fields by
 * reference, so the result handler reads the driver's outputs from this object along with _ret.
 */
using System;
using System.Runtime.InteropServices;

namespace CS_sample
{
	class CrwSendCommandRRFunction : CrwFunction
	{
#region	DLL import

		/// <summary>
		/// Two uint timeouts sit next to each other here; they must keep this order, since swapping
		/// them would still compile.
		/// </summary>
		[ DllImport( "PCardRW32.dll", EntryPoint="crwSendCommandRR" ) ]
		private static extern short crwSendCommandRR( short iPortNo,
									short iRecMode,
									uint lTimeOut,
									uint lBusyTimeOut,
									short iDSRCheck,
									string lpCommandCode,
									string lpCommandParameter,
									short iParameterLength,
									ref IntPtr bpCOMSTS,
									ref IntPtr bpERRSEN,
									ref IntPtr bpResDATA );

#endregion

#region	Local variables

		public short	_ret ;
		public short	_iPortNo ;
		public short	_iRecMode ;
		public uint	_lTimeOut ;
		public uint	_lBusyTimeOut ;
		public short	_iDSRCheck ;
		public string	_lpCommandCode ;
		public string	_lpCommandParameter ;
		public short	_iParameterLength ;
		public IntPtr	_bpCOMSTS ;
		public IntPtr	_bpERRSEN ;
		public IntPtr	_bpResDATA ;

#endregion

#region	Constructor

		public CrwSendCommandRRFunction ( short iPortNo,
									short iRecMode,
									uint lTimeOut,
									uint lBusyTimeOut,
									short iDSRCheck,
									string lpCommandCode,
									string lpCommandParameter,
									short iParameterLength,
									ref IntPtr bpCOMSTS,
									ref IntPtr bpERRSEN,
									ref IntPtr bpResDATA,
									CrwFunction.CrwFunctionResultHandler crwFunctionResultHandler ) :
			base( crwFunctionResultHandler )
		{
			_ret = 0 ;
			_iPortNo = iPortNo ;
			_iRecMode = iRecMode ;
			_lTimeOut = lTimeOut ;
			_lBusyTimeOut = lBusyTimeOut ;
			_iDSRCheck = iDSRCheck ;
			_lpCommandCode = lpCommandCode ;
			_lpCommandParameter = lpCommandParameter ;
			_iParameterLength = iParameterLength ;
			// Only the pointer values are copied; the caller's variables keep their old values
			// after DoCall.
			_bpCOMSTS = bpCOMSTS ;
			_bpERRSEN = bpERRSEN ;
			_bpResDATA = bpResDATA ;
		}

#endregion

#region	CrwSendCommandRR processing

		protected override void DoCall()
		{
			_ret = crwSendCommandRR( _iPortNo, _iRecMode, _lTimeOut, _lBusyTimeOut, _iDSRCheck, _lpCommandCode, _lpCommandParameter, _iParameterLength, ref _bpCOMSTS, ref _bpERRSEN, ref _bpResDATA ) ;
		}

#endregion
	}
}
