/*
 * Defers crwSendCommand, which sends a command code and a parameter string on a port with a
 * timeout and a DSR check flag. The strings are kept by reference, which holds their content
 * because .NET strings are immutable. DoCall passes them with the parameter length as given and
 * stores only the short status in _ret.
 */
using System.Runtime.InteropServices;

namespace CS_sample
{
	class CrwSendCommandFunction : CrwFunction
	{
#region	DLL import

		/// <summary>
		/// Both strings are marshaled as null-terminated ANSI text by default. iParameterLength is
		/// a separate argument and is not derived from the string here.
		/// </summary>
		[ DllImport( "PCardRW32.dll", EntryPoint="crwSendCommand" ) ]
		private static extern short crwSendCommand( short iPortNo,
									uint lTimeOut,
									short iDSRCheck,
									string lpCommandCode,
									string lpCommandParameter,
									short iParameterLength );

#endregion

#region	Local variables

		public short	_ret ;
		public short	_iPortNo ;
		public uint	_lTimeOut ;
		public short	_iDSRCheck ;
		public string	_lpCommandCode ;
		public string	_lpCommandParameter ;
		public short	_iParameterLength ;

#endregion

#region	Constructor

		public CrwSendCommandFunction ( short iPortNo,
									uint lTimeOut,
									short iDSRCheck,
									string lpCommandCode,
									string lpCommandParameter,
									short iParameterLength,
									CrwFunction.CrwFunctionResultHandler crwFunctionResultHandler ) :
			base( crwFunctionResultHandler )
		{
			_ret = 0 ;
			_iPortNo = iPortNo ;
			_lTimeOut = lTimeOut ;
			_iDSRCheck = iDSRCheck ;
			_lpCommandCode = lpCommandCode ;
			_lpCommandParameter = lpCommandParameter ;
			// Taken from the caller as is, not computed from _lpCommandParameter.
			_iParameterLength = iParameterLength ;
		}

#endregion

#region	CrwSendCommand processing

		protected override void DoCall()
		{
			_ret = crwSendCommand( _iPortNo, _lTimeOut, _iDSRCheck, _lpCommandCode, _lpCommandParameter, _iParameterLength ) ;
		}

#endregion
	}
}
