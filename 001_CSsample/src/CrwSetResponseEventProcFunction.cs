/*
 * Wraps the native crwSetResponseEventProc export, which takes a CallBack delegate for a port
 * along with a receive mode, a timeout and an event mask. The constructor copies the arguments,
 * and DoCall forwards them in declaration order and keeps the return code in _ret.
 */
using System.Runtime.InteropServices;

namespace CS_sample
{
	class CrwSetResponseEventProcFunction : CrwFunction
	{
#region	DLL import

		[ DllImport( "PCardRW32.dll", EntryPoint="crwSetResponseEventProc" ) ]
		private static extern short crwSetResponseEventProc( short iPortNo,
									short iRecMode,
									uint lTimeOut,
									CallBack pResponseEventProc,
									int pParam,
									uint lEvent );

#endregion

#region	Local variables

		public short	_ret ;
		public short	_iPortNo ;
		public short	_iRecMode ;
		public uint	_lTimeOut ;
		/// <summary>
		/// To register, Form1 supplies a delegate kept in its own field. To clear the registration,
		/// it passes null with the same mask.
		/// </summary>
		public CallBack	_pResponseEventProc ;
		public int	_pParam ;
		public uint	_lEvent ;

#endregion

#region	Constructor

		public CrwSetResponseEventProcFunction ( short iPortNo,
									short iRecMode,
									uint lTimeOut,
									CallBack pResponseEventProc,
									int pParam,
									uint lEvent,
									CrwFunction.CrwFunctionResultHandler crwFunctionResultHandler ) :
			base( crwFunctionResultHandler )
		{
			_ret = 0 ;
			_iPortNo = iPortNo ;
			_iRecMode = iRecMode ;
			_lTimeOut = lTimeOut ;
			_pResponseEventProc = pResponseEventProc ;
			_pParam = pParam ;
			_lEvent = lEvent ;
		}

#endregion

#region	CrwSetResponseEventProc processing

		protected override void DoCall()
		{
			_ret = crwSetResponseEventProc( _iPortNo, _iRecMode, _lTimeOut, _pResponseEventProc, _pParam, _lEvent ) ;
		}

#endregion
	}
}
