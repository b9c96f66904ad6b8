/*
 * Defers crwReceiveDataBCC, which receives data on a port and returns a data pointer and a length
 * through reference parameters. Its inputs are an ACK response flag, a timeout and a DSR check
 * flag. Both outputs start as copies of the caller's values. DoCall passes the fields by
 * reference, so the result handler finds the driver's pointer in _bpResDATA, the length in
 * _piDataLength and the status in _ret.
 */
using System;
using System.Runtime.InteropServices;

namespace CS_sample
{
	class CrwReceiveDataBCCFunction : CrwFunction
	{
#region	DLL import

		[ DllImport( "PCardRW32.dll", EntryPoint="crwReceiveDataBCC" ) ]
		private static extern short crwReceiveDataBCC( short iPortNo,
									short iACKResponse,
									uint lTimeOut,
									short iDSRCheck,
									ref IntPtr bpResDATA,
									ref short piDataLength );

#endregion

#region	Local variables

		public short	_ret ;
		public short	_iPortNo ;
		public short	_iACKResponse ;
		public uint	_lTimeOut ;
		public short	_iDSRCheck ;
		/// <summary>
		/// Only the pointer value is stored; whatever it points at is owned and filled on the
		/// native side.
		/// </summary>
		public IntPtr	_bpResDATA ;
		public short	_piDataLength ;

#endregion

#region	Constructor

		public CrwReceiveDataBCCFunction ( short iPortNo,
									short iACKResponse,
									uint lTimeOut,
									short iDSRCheck,
									ref IntPtr bpResDATA,
									ref short piDataLength,
									CrwFunction.CrwFunctionResultHandler crwFunctionResultHandler ) :
			base( crwFunctionResultHandler )
		{
			_ret = 0 ;
			_iPortNo = iPortNo ;
			_iACKResponse = iACKResponse ;
			_lTimeOut = lTimeOut ;
			_iDSRCheck = iDSRCheck ;
			_bpResDATA = bpResDATA ;
			_piDataLength = piDataLength ;
		}

#endregion

#region	CrwReceiveDataBCC processing

		protected override void DoCall()
		{
			_ret = crwReceiveDataBCC( _iPortNo, _iACKResponse, _lTimeOut, _iDSRCheck, ref _bpResDATA, ref _piDataLength ) ;
		}

#endregion
	}
}
