/*
 * Wraps the native crwGetLineStatus export as a CrwFunction; DoCall passes the stored port and the
 * three line fields by reference, so after it runs _ret holds the return code and the fields hold
 * the CTS, DSR and RLSD values the DLL wrote.
 */
using System.Runtime.InteropServices;

namespace CS_sample
{
	class CrwGetLineStatusFunction : CrwFunction
	{
#region	DLL import

		[ DllImport( "PCardRW32.dll", EntryPoint="crwGetLineStatus" ) ]
		private static extern short crwGetLineStatus( short iPortNo,
									ref short piCTSLine,
									ref short piDSRLine,
									ref short piRLSDLine );

#endregion

#region	Local variables

		public short	_ret ;
		public short	_iPortNo ;
		public short	_piCTSLine ;
		public short	_piDSRLine ;
		public short	_piRLSDLine ;

#endregion

#region	Constructor

		public CrwGetLineStatusFunction ( 	short iPortNo,
										ref short piCTSLine ,
										ref short piDSRLine ,
										ref short piRLSDLine ,
										CrwFunction.CrwFunctionResultHandler crwFunctionResultHandler ) :
			base( crwFunctionResultHandler )
		{
			_ret = 0 ;
			_iPortNo = iPortNo ;
			// Each ref argument is copied once, so the caller's variables never receive the DLL's
			// output.
			_piCTSLine = piCTSLine ;
			_piDSRLine = piDSRLine ;
			_piRLSDLine = piRLSDLine ;
		}

#endregion

#region	CrwGetLineStatus processing

		protected override void DoCall()
		{
			_ret = crwGetLineStatus( _iPortNo, ref _piCTSLine, ref _piDSRLine, ref _piRLSDLine ) ;
		}

#endregion
	}
}
