/*
 * Defers a call to the driver's crwComRXBufferClear export for one port. The port number is held
 * from construction until the base Call invokes DoCall. After that, the short status in _ret is
 * what the result handler reads.
 */
using System.Runtime.InteropServices;

namespace CS_sample
{
	class CrwComRXBufferClearFunction : CrwFunction
	{
#region	DLL import

		[ DllImport( "PCardRW32.dll", EntryPoint="crwComRXBufferClear" ) ]
		private static extern short crwComRXBufferClear( short iPortNo );

#endregion

#region	Local variables

		public short	_ret ;
		public short	_iPortNo ;

#endregion

#region	Constructor

		public CrwComRXBufferClearFunction ( short iPortNo,
									CrwFunction.CrwFunctionResultHandler crwFunctionResultHandler ) :
			base( crwFunctionResultHandler )
		{
			_ret = 0 ;
			_iPortNo = iPortNo ;
		}

#endregion

#region	CrwComRXBufferClear processing

		protected override void DoCall()
		{
			_ret = crwComRXBufferClear( _iPortNo ) ;
		}

#endregion
	}
}
