/*
 * Wraps the driver's crwClosePort export as a deferred call. The constructor stores the port
 * number. When the base Call runs DoCall, the driver's status lands in _ret, and the result
 * handler then reads it.
 */
using System.Runtime.InteropServices;

namespace CS_sample
{
	class CrwClosePortFunction : CrwFunction
	{
#region	DLL import

		[ DllImport( "PCardRW32.dll", EntryPoint="crwClosePort" ) ]
		private static extern short crwClosePort( short iPortNo );

#endregion

#region	Local variables

		public short	_ret ;
		public short	_iPortNo ;

#endregion

#region	Constructor

		public CrwClosePortFunction ( short iPortNo,
									CrwFunction.CrwFunctionResultHandler crwFunctionResultHandler ) :
			base( crwFunctionResultHandler )
		{
			_ret = 0 ;
			_iPortNo = iPortNo ;
		}

#endregion

#region	CrwClosePort processing

		protected override void DoCall()
		{
			_ret = crwClosePort( _iPortNo ) ;
		}

#endregion
	}
}
