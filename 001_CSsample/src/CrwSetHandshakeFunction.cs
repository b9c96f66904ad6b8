/*
 * Wraps the native crwSetHandshake export. The constructor records the port and handshake value,
 * and DoCall passes them to the DLL and stores its short return code in _ret, which stays 0 until
 * DoCall runs.
 */
using System.Runtime.InteropServices;

namespace CS_sample
{
	class CrwSetHandshakeFunction : CrwFunction
	{
#region	DLL import

		[ DllImport( "PCardRW32.dll", EntryPoint="crwSetHandshake" ) ]
		private static extern short crwSetHandshake( short iPortNo,
									short iHandshake );

#endregion

#region	Local variables

		public short	_ret ;
		public short	_iPortNo ;
		public short	_iHandshake ;

#endregion

#region	Constructor

		public CrwSetHandshakeFunction ( short iPortNo,
									short iHandshake,
									CrwFunction.CrwFunctionResultHandler crwFunctionResultHandler ) :
			base( crwFunctionResultHandler )
		{
			_ret = 0 ;
			_iPortNo = iPortNo ;
			_iHandshake = iHandshake ;
		}

#endregion

#region	CrwSetHandshake processing

		protected override void DoCall()
		{
			_ret = crwSetHandshake( _iPortNo, _iHandshake ) ;
		}

#endregion
	}
}
