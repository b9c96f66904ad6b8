/*
 * Wraps the native crwSetReceiveBinaryEventProc export, which takes a CallBack2 delegate for a
 * port with a timeout and an event mask. The constructor stores the arguments, and DoCall forwards
 * them and keeps the return code in _ret for the result handler.
 */
using System.Runtime.InteropServices;

namespace CS_sample
{
	class CrwSetReceiveBinaryEventProcFunction : CrwFunction
	{
#region	DLL import

		[ DllImport( "PCardRW32.dll", EntryPoint="crwSetReceiveBinaryEventProc" ) ]
		private static extern short crwSetReceiveBinaryEventProc( short iPortNo,
									uint lTimeOut,
									CallBack2 pReceiveBinaryEventProc,
									int pParam,
									uint lEvent );

#endregion

#region	Local variables

		public short	_ret ;
		public short	_iPortNo ;
		public uint	_lTimeOut ;
		/// <summary>
		/// Form1 passes its own stored delegate here to register and null to clear. This field
		/// holds the reference only while this object is reachable.
		/// </summary>
		public CallBack2	_pReceiveBinaryEventProc ;
		public int	_pParam ;
		public uint	_lEvent ;

#endregion

#region	Constructor

		public CrwSetReceiveBinaryEventProcFunction ( short iPortNo,
									uint lTimeOut,
									CallBack2 pReceiveBinaryEventProc,
									int pParam,
									uint lEvent,
									CrwFunction.CrwFunctionResultHandler crwFunctionResultHandler ) :
			base( crwFunctionResultHandler )
		{
			_ret = 0 ;
			_iPortNo = iPortNo ;
			_lTimeOut = lTimeOut ;
			_pReceiveBinaryEventProc = pReceiveBinaryEventProc ;
			_pParam = pParam ;
			_lEvent = lEvent ;
		}

#endregion

#region	CrwSetReceiveBinaryEventProc processing

		protected override void DoCall()
		{
			_ret = crwSetReceiveBinaryEventProc( _iPortNo, _lTimeOut, _pReceiveBinaryEventProc, _pParam, _lEvent ) ;
		}

#endregion
	}
}
