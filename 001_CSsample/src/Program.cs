using System;
using System.Windows.Forms;

namespace CS_sample
{
	static class Program
	{
		/// <summary>
		/// Runs Form1; the program reads and writes .\PCardRW32.ini in the working directory.
		/// </summary>
		[STAThread]
		static void Main()
		{
			Application.Run( new Form1() ) ;
			// Mono's Application.Exit (Yes in the log dialog) closes the form without FormClosed, so
			// the worker threads are still running: end the process as FormClosed does.
			Environment.Exit( 0 ) ;
		}
	}
}
