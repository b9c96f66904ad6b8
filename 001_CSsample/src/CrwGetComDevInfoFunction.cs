/*
 * Defers crwGetComDevInfo, which fills four pointer outputs for one port. The constructor copies
 * the incoming pointer values into fields, and DoCall passes those fields by reference. The
 * driver's writes therefore land in this object rather than in the caller's variables, and the
 * result handler must read them from here.
 */
using System;
using System.Runtime.InteropServices;

namespace CS_sample
{
	class CrwGetComDevInfoFunction : CrwFunction
	{
#region	DLL import

		[ DllImport( "PCardRW32.dll", EntryPoint="crwGetComDevInfo" ) ]
		private static extern bool crwGetComDevInfo( short iPortNo,
									ref IntPtr bpDriveDesc,
									ref IntPtr bpProviderName,
									ref IntPtr bpDriverDate,
									ref IntPtr bpDriverVersion );

#endregion

#region	Local variables

		/// <summary>
		/// Default marshaling reads the native return as a four-byte Win32 BOOL; it stays false
		/// until DoCall runs.
		/// </summary>
		public bool	_ret ;
		public short	_iPortNo ;
		public IntPtr	_bpDriveDesc ;
		public IntPtr	_bpProviderName ;
		public IntPtr	_bpDriverDate ;
		public IntPtr	_bpDriverVersion ;

#endregion

#region	Constructor

		public CrwGetComDevInfoFunction ( short iPortNo,
									ref IntPtr bpDriveDesc,
									ref IntPtr bpProviderName,
									ref IntPtr bpDriverDate,
									ref IntPtr bpDriverVersion,
									CrwFunction.CrwFunctionResultHandler crwFunctionResultHandler ) :
			base( crwFunctionResultHandler )
		{
			_ret = false ;
			_iPortNo = iPortNo ;
			_bpDriveDesc = bpDriveDesc ;
			_bpProviderName = bpProviderName ;
			_bpDriverDate = bpDriverDate ;
			_bpDriverVersion = bpDriverVersion ;
		}

#endregion

#region	CrwGetComDevInfo processing

		protected override void DoCall()
		{
			_ret = crwGetComDevInfo( _iPortNo, ref _bpDriveDesc, ref _bpProviderName, ref _bpDriverDate, ref _bpDriverVersion ) ;
		}

#endregion
	}
}
