/*
 * Wraps the native crwGetHandshakeStatus export as a CrwFunction; DoCall passes the stored port
 * and flag field to the DLL and keeps the DLL's return code in _ret.
 */
using System.Runtime.InteropServices;

namespace CS_sample
{
	class CrwGetHandshakeStatusFunction : CrwFunction
	{
#region	DLL import

		[ DllImport( "PCardRW32.dll", EntryPoint="crwGetHandshakeStatus" ) ]
		private static extern short crwGetHandshakeStatus( short iPortNo,
									ref short piAutoHandshake );

#endregion

#region	Local variables

		public short	_ret ;
		public short	_iPortNo ;
		public short	_piAutoHandshake ;

#endregion

#region	Constructor

		public CrwGetHandshakeStatusFunction ( 	short iPortNo,
												ref short piAutoHandshake ,
												CrwFunction.CrwFunctionResultHandler crwFunctionResultHandler ) :
			base( crwFunctionResultHandler )
		{
			_ret = 0 ;
			_iPortNo = iPortNo ;
			// The ref argument is only read here; the value the DLL later writes lands in this
			// field, not in the caller's variable.
			_piAutoHandshake = piAutoHandshake ;
		}

#endregion

#region	CrwGetCrwGetHandshakeStatus processing

		protected override void DoCall()
		{
			_ret = crwGetHandshakeStatus( _iPortNo, ref _piAutoHandshake ) ;
		}

#endregion
	}
}
