/*
 * Defers crwGetPortNames, which reports a pointer and a port count through its two reference
 * parameters. Both fields start as copies of the caller's values. DoCall hands the fields to the
 * driver by reference, so the results appear in _bpPortNames and _piNumOfPort, not in the caller's
 * variables.
 */
using System;
using System.Runtime.InteropServices;

namespace CS_sample
{
	class CrwGetPortNamesFunction : CrwFunction
	{
#region	DLL import

		[ DllImport( "PCardRW32.dll", EntryPoint="crwGetPortNames" ) ]
		private static extern bool crwGetPortNames( ref IntPtr bpPortNames,
									ref short piNumOfPort );

#endregion

#region	Local variables

		public bool	_ret ;
		public IntPtr	_bpPortNames ;
		public short	_piNumOfPort ;

#endregion

#region	Constructor

		public CrwGetPortNamesFunction ( ref IntPtr bpPortNames,
									ref short piNumOfPort,
									CrwFunction.CrwFunctionResultHandler crwFunctionResultHandler ) :
			base( crwFunctionResultHandler )
		{
			_ret = false ;
			_bpPortNames = bpPortNames ;
			_piNumOfPort = piNumOfPort ;
		}

#endregion

#region	CrwGetPortNames processing

		protected override void DoCall()
		{
			_ret = crwGetPortNames( ref _bpPortNames, ref _piNumOfPort ) ;
		}

#endregion
	}
}
