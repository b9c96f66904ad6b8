/*
 * Defers a call to the driver's crwComDSRCTSsw export, which takes a port number and two check
 * flags named for the DSR and CTS lines. The constructor copies all three into public fields. The
 * base Call runs DoCall, which passes them on unchanged and keeps the short status in _ret for the
 * result handler.
 */
using System.Runtime.InteropServices;

namespace CS_sample
{
	class CrwComDSRCTSswFunction : CrwFunction
	{
#region	DLL import

		[ DllImport( "PCardRW32.dll", EntryPoint="crwComDSRCTSsw" ) ]
		private static extern short crwComDSRCTSsw( short iPortNo,
									short iDSRCheck,
									short iCTSCheck );

#endregion

#region	Local variables

		public short	_ret ;
		public short	_iPortNo ;
		public short	_iDSRCheck ;
		public short	_iCTSCheck ;

#endregion

#region	Constructor

		public CrwComDSRCTSswFunction ( short iPortNo,
									short iDSRCheck,
									short iCTSCheck,
									CrwFunction.CrwFunctionResultHandler crwFunctionResultHandler ) :
			base( crwFunctionResultHandler )
		{
			_ret = 0 ;
			_iPortNo = iPortNo ;
			_iDSRCheck = iDSRCheck ;
			_iCTSCheck = iCTSCheck ;
		}

#endregion

#region	CrwComDSRCTSsw processing

		protected override void DoCall()
		{
			_ret = crwComDSRCTSsw( _iPortNo, _iDSRCheck, _iCTSCheck ) ;
		}

#endregion
	}
}
