using System.Runtime.InteropServices;

namespace CS_sample
{
	class CrwOpenPortFunction : CrwFunction
	{
#region	DLL import

		[ DllImport( "PCardRW32.dll", EntryPoint="crwOpenPort" ) ]
		private static extern short crwOpenPort( short iPortNo,
									uint lBaudRate,
									string lpDataBit,
									string lpParity );

#endregion

#region	Local variables

		public short	_ret ;
		public short	_iPortNo ;
		public uint	_lBaudRate ;
		public string	_lpDataBit ;
		public string	_lpParity ;

#endregion

#region	Constructor

		/// <summary>
		/// The characters behind the pointers are copied here, because the caller's locals are gone
		/// when the call runs later on a worker thread.
		/// </summary>
		public unsafe CrwOpenPortFunction ( short iPortNo,
									uint lBaudRate,
									char* lpDataBit,
									char* lpParity,
									CrwFunction.CrwFunctionResultHandler crwFunctionResultHandler ) :
			base( crwFunctionResultHandler )
		{
			_ret = 0 ;
			_iPortNo = iPortNo ;
			_lBaudRate = lBaudRate ;
			_lpDataBit = new string( *lpDataBit, 1 ) ;
			_lpParity = new string( *lpParity, 1 ) ;
		}

#endregion

#region	CrwOpenPort processing

		protected override void DoCall()
		{
			_ret = crwOpenPort( _iPortNo, _lBaudRate, _lpDataBit, _lpParity ) ;
		}

#endregion
	}
}
