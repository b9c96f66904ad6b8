using System;
using System.Runtime.InteropServices;

namespace CS_sample
{
	class CrwSendBinaryCommandRRFunction : CrwFunction
	{
#region	DLL import

		[ DllImport( "PCardRW32.dll", EntryPoint="crwSendBinaryCommandRR" ) ]
		private static extern short crwSendBinaryCommandRR( short iPortNo,
									uint lTimeOut,
									short iRetryCount,
									short iDSRCheck,
									short iCTSCheck,
									byte[] lpSendData,
									short iSendDataLength,
									uint pTimeOut,
									byte[] lpReceiveData,
									short iReceiveDataLength,
									ref short piDataLengthReceived );

#endregion

#region	Local variables

		public short	_ret ;
		public short	_iPortNo ;
		public uint	_lTimeOut ;
		public short	_iRetryCount ;
		public short	_iDSRCheck ;
		public short	_iCTSCheck ;
		public byte[]	_lpSendData ;
		public short	_iSendDataLength ;
		public uint	_pTimeOut ;
		public byte[]	_lpReceiveData ;
		public short	_iReceiveDataLength ;
		public short	_piDataLengthReceived ;

#endregion

#region	Constructor

		/// <summary>
		/// The send bytes are copied out of the caller's stack buffer here, because the call may
		/// run later on a worker thread. The driver writes the received bytes into a byte array of
		/// the given size, read by the result handler; the caller's stack buffer is not used.
		/// </summary>
		public unsafe CrwSendBinaryCommandRRFunction ( short iPortNo,
									uint lTimeOut,
									short iRetryCount,
									short iDSRCheck,
									short iCTSCheck,
									byte* lpSendData,
									short iSendDataLength,
									uint pTimeOut,
									byte* lpReceiveData,
									short iReceiveDataLength,
									ref short piDataLengthReceived,
									CrwFunction.CrwFunctionResultHandler crwFunctionResultHandler ) :
			base( crwFunctionResultHandler )
		{
			_ret = 0 ;
			_iPortNo = iPortNo ;
			_lTimeOut = lTimeOut ;
			_iRetryCount = iRetryCount ;
			_iDSRCheck = iDSRCheck ;
			_iCTSCheck = iCTSCheck ;
			_lpSendData = new byte[ Math.Max( ( int )iSendDataLength, 0 ) ] ;
			Marshal.Copy( ( IntPtr )lpSendData, _lpSendData, 0, _lpSendData.Length ) ;
			_iSendDataLength = iSendDataLength ;
			_pTimeOut = pTimeOut ;
			_lpReceiveData = new byte[ Math.Max( ( int )iReceiveDataLength, 0 ) ] ;
			_iReceiveDataLength = iReceiveDataLength ;
			_piDataLengthReceived = piDataLengthReceived ;
		}

#endregion

#region	CrwSendBinaryCommandRR processing

		protected override void DoCall()
		{
			_ret = crwSendBinaryCommandRR( _iPortNo, _lTimeOut, _iRetryCount, _iDSRCheck, _iCTSCheck, _lpSendData, _iSendDataLength, _pTimeOut, _lpReceiveData, _iReceiveDataLength, ref _piDataLengthReceived ) ;
		}

#endregion
	}
}
