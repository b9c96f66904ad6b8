/*
 * Defers crwReceiveDataBCCHF, which takes four inputs (port, ACK judge flag, timeout and DSR
 * check) and returns eight values through reference parameters. Every output field starts as a
 * copy of the caller's value. When the base Call runs DoCall, each field is handed to the driver
 * by reference. The driver's pointers and length therefore end up in this object, and the result
 * handler reads them together with the short status in _ret.
 */
using System;
using System.Runtime.InteropServices;

namespace CS_sample
{
	class CrwReceiveDataBCCHFFunction : CrwFunction
	{
#region	DLL import

		/// <summary>
		/// The eight outputs must stay in this order to match the export: ReserveF, RespF, StatF,
		/// then ReserveS, RespS, StatS, then the data pointer and the length.
		/// </summary>
		[ DllImport( "PCardRW32.dll", EntryPoint="crwReceiveDataBCCHF" ) ]
		private static extern short crwReceiveDataBCCHF( short iPortNo,
									short iACKJudge,
									uint lTimeOut,
									short iDSRCheck,
									ref IntPtr bpResReserveF,
									ref IntPtr bpResRespF,
									ref IntPtr bpResStatF,
									ref IntPtr bpResReserveS,
									ref IntPtr bpResRespS,
									ref IntPtr bpResStatS,
									ref IntPtr bpResDATA,
									ref short piDataLength );

#endregion

#region	Local variables

		public short	_ret ;
		public short	_iPortNo ;
		public short	_iACKJudge ;
		public uint	_lTimeOut ;
		public short	_iDSRCheck ;
		public IntPtr	_bpResReserveF ;
		public IntPtr	_bpResRespF ;
		public IntPtr	_bpResStatF ;
		public IntPtr	_bpResReserveS ;
		public IntPtr	_bpResRespS ;
		public IntPtr	_bpResStatS ;
		public IntPtr	_bpResDATA ;
		public short	_piDataLength ;

#endregion

#region	Constructor

		public CrwReceiveDataBCCHFFunction ( short iPortNo,
									short iACKJudge,
									uint lTimeOut,
									short iDSRCheck,
									ref IntPtr bpResReserveF,
									ref IntPtr bpResRespF,
									ref IntPtr bpResStatF,
									ref IntPtr bpResReserveS,
									ref IntPtr bpResRespS,
									ref IntPtr bpResStatS,
									ref IntPtr bpResDATA,
									ref short piDataLength,
									CrwFunction.CrwFunctionResultHandler crwFunctionResultHandler ) :
			base( crwFunctionResultHandler )
		{
			_ret = 0 ;
			_iPortNo = iPortNo ;
			_iACKJudge = iACKJudge ;
			_lTimeOut = lTimeOut ;
			_iDSRCheck = iDSRCheck ;
			// Each pointer field is seeded with the caller's value. The driver's replacement is
			// later stored in the field, leaving the caller's variable untouched.
			_bpResReserveF = bpResReserveF ;
			_bpResRespF = bpResRespF ;
			_bpResStatF = bpResStatF ;
			_bpResReserveS = bpResReserveS ;
			_bpResRespS = bpResRespS ;
			_bpResStatS = bpResStatS ;
			_bpResDATA = bpResDATA ;
			// The length is both an input from the caller and an output written by the driver in
			// DoCall.
			_piDataLength = piDataLength ;
		}

#endregion

#region	CrwReceiveDataBCCHF processing

		protected override void DoCall()
		{
			_ret = crwReceiveDataBCCHF( _iPortNo, _iACKJudge, _lTimeOut, _iDSRCheck, ref _bpResReserveF, ref _bpResRespF, ref _bpResStatF, ref _bpResReserveS, ref _bpResRespS, ref _bpResStatS, ref _bpResDATA, ref _piDataLength ) ;
		}

#endregion
	}
}
