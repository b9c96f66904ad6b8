/*
 * Wraps the native crwSetReceiveDataBCCEventProc export, which takes a CallBack delegate for a
 * port together with an ACK response setting, a timeout and a condition mask. The constructor
 * copies the arguments into fields, and DoCall forwards them in declaration order and keeps the
 * return code in _ret.
 */
using System.Runtime.InteropServices;

namespace CS_sample
{
	class CrwSetReceiveDataBCCEventProcFunction : CrwFunction
	{
#region	DLL import

		[ DllImport( "PCardRW32.dll", EntryPoint="crwSetReceiveDataBCCEventProc" ) ]
		private static extern short crwSetReceiveDataBCCEventProc( short iPortNo,
									short iACKResponse,
									uint lTimeOut,
									CallBack pReceiveDataBCCEventProc,
									int pParam,
									uint lEvent );

#endregion

#region	Local variables

		public short	_ret ;
		public short	_iPortNo ;
		public short	_iACKResponse ;
		public uint	_lTimeOut ;
		public CallBack	_pReceiveDataBCCEventProc ;
		public int	_pParam ;
		/// <summary>
		/// The mask is passed unchanged. Form1 builds it from checkbox bits or sets all 32 bits
		/// with 0xFFFFFFFF.
		/// </summary>
		public uint	_lEvent ;

#endregion

#region	Constructor

		public CrwSetReceiveDataBCCEventProcFunction ( short iPortNo,
									short iACKResponse,
									uint lTimeOut,
									CallBack pReceiveDataBCCEventProc,
									int pParam,
									uint lEvent,
									CrwFunction.CrwFunctionResultHandler crwFunctionResultHandler ) :
			base( crwFunctionResultHandler )
		{
			_ret = 0 ;
			_iPortNo = iPortNo ;
			_iACKResponse = iACKResponse ;
			_lTimeOut = lTimeOut ;
			_pReceiveDataBCCEventProc = pReceiveDataBCCEventProc ;
			_pParam = pParam ;
			_lEvent = lEvent ;
		}

#endregion

#region	CrwSetReceiveDataBCCEventProc processing

		protected override void DoCall()
		{
			_ret = crwSetReceiveDataBCCEventProc( _iPortNo, _iACKResponse, _lTimeOut, _pReceiveDataBCCEventProc, _pParam, _lEvent ) ;
		}

#endregion
	}
}
