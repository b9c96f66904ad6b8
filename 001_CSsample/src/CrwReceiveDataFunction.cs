/*
 * Defers crwReceiveData, which takes a port and a DSR check flag and returns a data pointer and a
 * length by reference. The constructor seeds both output fields from the caller. DoCall lets the
 * driver overwrite them, so the result handler reads the outcome from _bpResDATA, _iDataLength and
 * _ret.
 */
using System;
using System.Runtime.InteropServices;

namespace CS_sample
{
	class CrwReceiveDataFunction : CrwFunction
	{
#region	DLL import

		[ DllImport( "PCardRW32.dll", EntryPoint="crwReceiveData" ) ]
		private static extern short crwReceiveData( short iPortNo,
									short iDSRCheck,
									ref IntPtr bpResDATA,
									ref short iDataLength );

#endregion

#region	Local variables

		public short	_ret ;
		public short	_iPortNo ;
		public short	_iDSRCheck ;
		public IntPtr	_bpResDATA ;
		/// <summary>
		/// Serves as both input and output: it is seeded from the caller, then overwritten by the
		/// driver through ref in DoCall.
		/// </summary>
		public short	_iDataLength ;

#endregion

#region	Constructor

		public CrwReceiveDataFunction ( short iPortNo,
									short iDSRCheck,
									ref IntPtr bpResDATA,
									ref short iDataLength,
									CrwFunction.CrwFunctionResultHandler crwFunctionResultHandler ) :
			base( crwFunctionResultHandler )
		{
			_ret = 0 ;
			_iPortNo = iPortNo ;
			_iDSRCheck = iDSRCheck ;
			_bpResDATA = bpResDATA ;
			_iDataLength = iDataLength ;
		}

#endregion

#region	CrwReceiveData processing

		protected override void DoCall()
		{
			_ret = crwReceiveData( _iPortNo, _iDSRCheck, ref _bpResDATA, ref _iDataLength ) ;
		}

#endregion
	}
}
