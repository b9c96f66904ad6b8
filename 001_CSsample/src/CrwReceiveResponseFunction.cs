/*
 * Defers crwReceiveResponse, which takes a port, a receive mode, a timeout and a DSR check flag,
 * and fills three pointers. The pointers are a communication status, an error sense and the
 * response data. The constructor copies the caller's pointer values into fields, and DoCall passes
 * those fields by reference. The driver's results therefore live in this object, and the result
 * handler reads them with the status in _ret.
 */
using System;
using System.Runtime.InteropServices;

namespace CS_sample
{
	class CrwReceiveResponseFunction : CrwFunction
	{
#region	DLL import

		/// <summary>
		/// The three reference parameters must keep this order; a mix-up would not be caught at
		/// compile time because all three are IntPtr.
		/// </summary>
		[ DllImport( "PCardRW32.dll", EntryPoint="crwReceiveResponse" ) ]
		private static extern short crwReceiveResponse( short iPortNo,
									short iRecMode,
									uint lTimeOut,
									short iDSRCheck,
									ref IntPtr bpCOMSTS,
									ref IntPtr bpERRSEN,
									ref IntPtr bpResDATA );

#endregion

#region	Local variables

		public short	_ret ;
		public short	_iPortNo ;
		public short	_iRecMode ;
		public uint	_lTimeOut ;
		public short	_iDSRCheck ;
		public IntPtr	_bpCOMSTS ;
		public IntPtr	_bpERRSEN ;
		public IntPtr	_bpResDATA ;

#endregion

#region	Constructor

		public CrwReceiveResponseFunction ( short iPortNo,
									short iRecMode,
									uint lTimeOut,
									short iDSRCheck,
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
			_iDSRCheck = iDSRCheck ;
			_bpCOMSTS = bpCOMSTS ;
			_bpERRSEN = bpERRSEN ;
			_bpResDATA = bpResDATA ;
		}

#endregion

#region	CrwReceiveResponse processing

		protected override void DoCall()
		{
			_ret = crwReceiveResponse( _iPortNo, _iRecMode, _lTimeOut, _iDSRCheck, ref _bpCOMSTS, ref _bpERRSEN, ref _bpResDATA ) ;
		}

#endregion
	}
}
