namespace CS_sample
{
	abstract class CrwFunction
	{
#region	Result handler

		public delegate void CrwFunctionResultHandler( CrwFunction crwFunction ) ;

		CrwFunctionResultHandler	_crwFunctionResultHandler ;

#endregion

#region	Constructor

		public CrwFunction( CrwFunctionResultHandler crwFunctionResultHandler )
		{
			_crwFunctionResultHandler = crwFunctionResultHandler ;
		}

#endregion

#region	Call processing

		protected abstract void DoCall() ;

		/// <summary>
		/// Runs the driver call on the calling thread, then hands this object to the result handler.
		/// </summary>
		public void Call()
		{
			DoCall () ;
			_crwFunctionResultHandler ( this ) ;
		}

#endregion
	}
}
