/*
 * Runs CrwFunction objects on one dedicated thread, started in the constructor; CallCrwFunction
 * hands a function over through an auto-reset event and TerminateThread stops the loop.
 */
using System.Threading;

namespace CS_sample
{
	class Worker
	{
#region	Local variables

		EventWaitHandle _crwFunctionEvent ;
		EventWaitHandle _exitThreadEvent ;
		Thread 			_Thread ;
		CrwFunction		_crwFunction ;
		public string	_ThreadName ;

#endregion

#region	Constructor

		public Worker( string	ThreadName )
		{
			_crwFunctionEvent = new AutoResetEvent ( false ) ;
			_exitThreadEvent = new AutoResetEvent ( false ) ;

			_Thread = new Thread( new ThreadStart ( ThreadRun ) ) ;
			_Thread.Start () ;

			_ThreadName = ThreadName ;
		}

#endregion

#region	Call crw function processing

		public void CallCrwFunction( CrwFunction crwFunction )
		{
			_crwFunction = crwFunction ;
			// The event holds only a single signal, so two calls before the thread wakes run just
			// the later function, once.
			_crwFunctionEvent.Set () ;
		}

#endregion

#region	Terminate thread processing

		public void TerminateThread ()
		{
			_exitThreadEvent.Set () ;
			// Joining before closing keeps both handles open while the thread may still be waiting
			// on them.
			_Thread.Join () ;
			_crwFunctionEvent.Close () ;
			_exitThreadEvent.Close () ;
		}

#endregion

#region	Thread processing

		private void ThreadRun ()
		{
			WaitHandle[] 	waitHandles ;

			waitHandles = new WaitHandle [] { _crwFunctionEvent, _exitThreadEvent } ;
			// Index 0 means a function is waiting to run; index 1, the exit event, ends the loop.
			while( 1 != WaitHandle.WaitAny ( waitHandles ) )
			{
				_crwFunction.Call () ;
			}
		}

#endregion

#region	Get thread name

		public string GetName()
		{
			return _ThreadName;
		}

#endregion

	}
}
