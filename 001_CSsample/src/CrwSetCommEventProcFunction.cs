/*
 * Wraps the native crwSetCommEventProc export, which takes a CallBack3 delegate for a port with an
 * event mask. The constructor fills the fields, and DoCall forwards them and stores the return
 * code in _ret.
 */
using System.Runtime.InteropServices;

namespace CS_sample
{
	class CrwSetCommEventProcFunction : CrwFunction
	{
#region	DLL import

		[ DllImport( "PCardRW32.dll", EntryPoint="crwSetCommEventProc" ) ]
		private static extern short crwSetCommEventProc( short iPortNo,
									CallBack3 pCommEventProc,
									int pParam,
									uint lEvent );

#endregion

#region	Local variables

		public short	_ret ;
		public short	_iPortNo ;
		/// <summary>
		/// Form1 reads this field after the call. A zero return with a non-null delegate marks the
		/// port registered, and with null marks it cleared.
		/// </summary>
		public CallBack3	_pCommEventProc ;
		public int	_pParam ;
		public uint	_lEvent ;

#endregion

#region	Constructor

		public CrwSetCommEventProcFunction ( short iPortNo,
									CallBack3 pCommEventProc,
									int pParam,
									uint lEvent,
									CrwFunction.CrwFunctionResultHandler crwFunctionResultHandler ) :
			base( crwFunctionResultHandler )
		{
			_ret = 0 ;
			_iPortNo = iPortNo ;
			_pCommEventProc = pCommEventProc ;
			_pParam = pParam ;
			_lEvent = lEvent ;
		}

#endregion

#region	CrwSetCommEventProc processing

		protected override void DoCall()
		{
			_ret = crwSetCommEventProc( _iPortNo, _pCommEventProc, _pParam, _lEvent ) ;
		}

#endregion
	}
}
