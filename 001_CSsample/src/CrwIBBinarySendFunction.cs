/*
 * Defers crwIBBinarySend for one port. It carries a retry count, DSR and CTS check flags, a width,
 * height and starting Y, a timeout, a COM buffer size and a path string. Every argument is
 * captured as a field at construction, and DoCall passes them in the same order. The two status
 * pointers go by reference to the fields, so values the driver writes come back in _bpCOMSTS and
 * _bpERRSEN. The result handler reads these along with the short result in _ret.
 */
using System;
using System.Runtime.InteropServices;

namespace CS_sample
{
	class CrwIBBinarySendFunction : CrwFunction
	{
#region	DLL import

		/// <summary>
		/// Parameter order and types must match the export exactly. Under the default character set
		/// the path is marshaled as a null-terminated ANSI string, and the two uint values as
		/// 32-bit unsigned integers.
		/// </summary>
		[ DllImport( "PCardRW32.dll", EntryPoint="crwIBBinarySend" ) ]
		private static extern short crwIBBinarySend( short iPortNo,
									short iRetryCount,
									short iDSRCheck,
									short iCTSCheck,
									short iWidth,
									short iHeight,
									short iStartY,
									uint lTimeOut,
									uint lComBufferSize,
									string lpPathFileName,
									ref IntPtr bpCOMSTS,
									ref IntPtr bpERRSEN );

#endregion

#region	Local variables

		public short	_ret ;
		public short	_iPortNo ;
		public short	_iRetryCount ;
		public short	_iDSRCheck ;
		public short	_iCTSCheck ;
		public short	_iWidth ;
		public short	_iHeight ;
		public short	_iStartY ;
		public uint	_lTimeOut ;
		public uint	_lComBufferSize ;
		public string	_lpPathFileName ;
		public IntPtr	_bpCOMSTS ;
		public IntPtr	_bpERRSEN ;

#endregion

#region	Constructor

		public CrwIBBinarySendFunction ( short iPortNo,
									short iRetryCount,
									short iDSRCheck,
									short iCTSCheck,
									short iWidth,
									short iHeight,
									short iStartY,
									uint lTimeOut,
									uint lComBufferSize,
									string lpPathFileName,
									ref IntPtr bpCOMSTS,
									ref IntPtr bpERRSEN,
									CrwFunction.CrwFunctionResultHandler crwFunctionResultHandler ) :
			base( crwFunctionResultHandler )
		{
			_ret = 0 ;
			_iPortNo = iPortNo ;
			_iRetryCount = iRetryCount ;
			_iDSRCheck = iDSRCheck ;
			_iCTSCheck = iCTSCheck ;
			_iWidth = iWidth ;
			_iHeight = iHeight ;
			_iStartY = iStartY ;
			_lTimeOut = lTimeOut ;
			_lComBufferSize = lComBufferSize ;
			_lpPathFileName = lpPathFileName ;
			// Only the pointer values are copied here; after DoCall the caller's own variables
			// still hold what they held before.
			_bpCOMSTS = bpCOMSTS ;
			_bpERRSEN = bpERRSEN ;
		}

#endregion

#region	CrwIBBinarySend processing

		protected override void DoCall()
		{
			_ret = crwIBBinarySend( _iPortNo, _iRetryCount, _iDSRCheck, _iCTSCheck, _iWidth, _iHeight, _iStartY, _lTimeOut, _lComBufferSize, _lpPathFileName, ref _bpCOMSTS, ref _bpERRSEN ) ;
		}

#endregion
	}
}
