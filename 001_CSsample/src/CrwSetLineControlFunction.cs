/*
 * Wraps the native crwSetLineControl export, which takes a port and three line values for DTR, RTS
 * and break. The constructor copies them into fields, and DoCall forwards them in that order and
 * keeps the short return code in _ret.
 */
using System.Runtime.InteropServices;

namespace CS_sample
{
	class CrwSetLineControlFunction : CrwFunction
	{
#region	DLL import

		[ DllImport( "PCardRW32.dll", EntryPoint="crwSetLineControl" ) ]
		private static extern short crwSetLineControl( short iPortNo,
									short iDTRLine,
									short iRTSLine,
									short iBreakLine );

#endregion

#region	Local variables

		public short	_ret ;
		public short	_iPortNo ;
		public short	_iDTRLine ;
		public short	_iRTSLine ;
		public short	_iBreakLine ;

#endregion

#region	Constructor

		public CrwSetLineControlFunction ( short iPortNo,
									short iDTRLine,
									short iRTSLine,
									short iBreakLine,
									CrwFunction.CrwFunctionResultHandler crwFunctionResultHandler ) :
			base( crwFunctionResultHandler )
		{
			_ret = 0 ;
			_iPortNo = iPortNo ;
			_iDTRLine = iDTRLine ;
			_iRTSLine = iRTSLine ;
			_iBreakLine = iBreakLine ;
		}

#endregion

#region	CrwSetLineControl processing

		protected override void DoCall()
		{
			// The three line values are all shorts, so a swapped argument would still compile. The
			// order must match the extern declaration.
			_ret = crwSetLineControl( _iPortNo, _iDTRLine, _iRTSLine, _iBreakLine ) ;
		}

#endregion
	}
}
