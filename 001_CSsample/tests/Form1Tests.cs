/*
 * Drives Form1 end to end under xUnit by working its controls the way a user would. One fixture
 * builds the form on its own STA thread that pumps messages, and every test shares that form. A
 * test sets fields, clicks a button through the protected OnClick, then polls until label126 shows
 * the expected driver function and RetVal is filled. Message boxes are found among
 * Application.OpenForms and answered on their own thread. WithPort closes each port it opens in a
 * finally block, and some tests read or reset Form1's static port and event tables.
 */
using System;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Threading;
using System.Windows.Forms;
using Xunit;

namespace CS_sample.Tests
{
	// One Form1, shown on its own UI thread that pumps its messages, so the results the form queues
	// with BeginInvoke are shown there. Every test closes the ports it opens. Dispose ends the
	// form's worker threads so the runner can exit, and disposes the form (no FormClosed, which
	// would end the process) so the other programs' tests in this runner do not meet it.
	public sealed class FormFixture : IDisposable
	{
		/// <summary>
		/// Created on the UI thread, so the test thread reaches it only through Invoke or
		/// BeginInvoke.
		/// </summary>
		public Form1 F;
		Thread ui;
		/// <summary>
		/// Set by Dispose on the test thread and read by the pump loop; volatile makes the loop see
		/// the change.
		/// </summary>
		volatile bool done;

		public FormFixture()
		{
			// PCardRW32.ini and print.dat are relative paths, so they land in the test assembly's
			// folder.
			Environment.CurrentDirectory = Path.GetDirectoryName(typeof(FormFixture).Assembly.Location);
			// The constructor blocks on this until the form exists and is shown, so F is never
			// null when a test starts.
			var ready = new ManualResetEvent(false);
			ui = new Thread(() =>
			{
				F = new Form1();
				F.Show();
				ready.Set();
				// Stands in for Application.Run: DoEvents runs the work queued by Invoke or
				// BeginInvoke, and the 5 ms sleep keeps the loop from spinning.
				while (!done)
				{
					Application.DoEvents();
					Thread.Sleep(5);
				}
				// Disposed on the thread that created it, after the loop ends.
				F.Dispose();
			});
			// Windows Forms controls and modal message boxes need an STA thread.
			ui.SetApartmentState(ApartmentState.STA);
			ui.Start();
			ready.WaitOne();
		}

		public void Dispose()
		{
			// The workers are ended while the form still exists; then the loop is stopped and Join
			// waits for the form's disposal.
			Form1Tests.EndWorkers(F);
			done = true;
			ui.Join();
		}
	}

	public class Form1Tests : IClassFixture<FormFixture>
	{
		/// <summary>
		/// Static so the static helpers can reach it; every test instance sets it from the same
		/// fixture, so it is always the same form.
		/// </summary>
		static Form1 F;
		const BindingFlags Any = BindingFlags.NonPublic | BindingFlags.Public | BindingFlags.Instance;

		public Form1Tests(FormFixture fx)
		{
			F = fx.F;
		}

		/// <summary>
		/// Invoke waits for the call to finish on the UI thread; On&lt;T&gt; casts the boxed result
		/// back.
		/// </summary>
		static void On(Action a) { F.Invoke(a); }
		static T On<T>(Func<T> f) { return (T)F.Invoke(f); }

		// A click as the user makes it: the control's OnClick raises Click (a check box toggles first).
		static void Click(Control c)
		{
			// OnClick is protected, so it is reached by reflection; it runs on the calling thread,
			// so callers wrap it in On or BeginInvoke.
			typeof(Control).GetMethod("OnClick", Any).Invoke(c, new object[] { EventArgs.Empty });
		}

		static void Until(Func<bool> done, string what)
		{
			// Up to 600 checks 10 ms apart, about 6 s, each run on the UI thread; the
			// TimeoutException carries the name of what it waited for.
			for (int i = 0; i < 600; i++, Thread.Sleep(10))
				if (On(done))
					return;
			throw new TimeoutException(what);
		}

		// Clicks b and waits until the result of driver function fn is shown; returns RetVal.
		static string Do(Control b, string fn)
		{
			// Clearing label126 first keeps an earlier call that showed the same function name
			// from ending the wait.
			On(() => { F.label126.Text = ""; Click(b); });
			// fn is the last function shown, which can differ from the button: SendCommand with
			// option 1 ends on crwReceiveResponse.
			Until(() => F.label126.Text == fn && F.RetVal.Text != "", fn);
			return On(() => F.RetVal.Text);
		}

		// Waits for the next message box (on any thread), answers it until it closes, returns its text.
		static string Answer(DialogResult r)
		{
			// Stays null until a box is seen; the method returns only after a box was seen and
			// then closed.
			string text = null;
			for (int i = 0; i < 600; i++, Thread.Sleep(10))
			{
				Form f = null;
				// Enumerating OpenForms can throw while another thread opens or closes a form, so
				// that round is skipped; the box is found by type name and its text is read from a
				// private field.
				try { f = Application.OpenForms.Cast<Form>().FirstOrDefault(x => x.GetType().Name == "MessageBoxForm" && x.Visible); }
				catch (InvalidOperationException) { continue; }
				if (f != null)
				{
					text = (string)f.GetType().GetField("msgbox_text", Any).GetValue(f);
					// Setting DialogResult on the box's own thread closes the modal form; this
					// repeats every round until the box is gone.
					f.BeginInvoke((Action)(() => f.DialogResult = r));
				}
				else if (text != null)
					return text;
			}
			throw new TimeoutException("message box");
		}

		static void Open(int port)
		{
			// Combo indices are zero-based: port 2 is index 1.
			On(() => F.opPortNo.SelectedIndex = port - 1);
			Assert.Equal("0", Do(F.OpenPort, "crwOpenPort"));
		}

		static void Close(int port)
		{
			On(() => F.cpPortNo.SelectedIndex = port - 1);
			// The code is not asserted, so cleanup does not fail on a nonzero return.
			Do(F.ClosePort, "crwClosePort");
		}

		// Runs body with port open on the form and closes the port afterwards.
		static void WithPort(int port, Action body)
		{
			// Open is outside the try, so a port that failed to open is not closed.
			Open(port);
			try { body(); }
			finally { Close(port); }
		}

		internal static void EndWorkers(Form1 f)
		{
			// Each worker is ended through its private field; this also serves the extra Form1
			// instances the tests create.
			foreach (string w in new[] { "myWorker1", "myWorker2", "myWorker3" })
				((Worker)typeof(Form1).GetField(w, Any).GetValue(f)).TerminateThread();
		}

		static string Ini() { return File.ReadAllText("PCardRW32.ini"); }

		[Fact]
		public void Job01_StartWritesOrReadsIni()
		{
			// Without an INI the new form writes the defaults; Logging=-1 leaves the log box
			// unchecked.
			File.Delete("PCardRW32.ini");
			// Never shown; its workers are ended at once so they do not outlive the test.
			Form1 f = On(() => new Form1());
			EndWorkers(f);
			Assert.Contains("DLL Ver:2.0.0.0", f.Text);
			Assert.Contains("Name=PCardRW32DLL INI File", Ini());
			Assert.False(f.getlogchack.Checked);
			// With Logging=0 the next form starts with logging checked; the file is put back
			// afterwards.
			File.WriteAllText("PCardRW32.ini", Ini().Replace("Logging=-1", "Logging=0"));
			f = On(() => new Form1());
			EndWorkers(f);
			Assert.True(f.getlogchack.Checked);
			File.WriteAllText("PCardRW32.ini", Ini().Replace("Logging=0", "Logging=-1"));
		}

		[Fact]
		public void Job02_LogOnOffWritesIni()
		{
			On(() => F.getlogchack.Checked = false);
			// BeginInvoke, because the click opens a modal box that would block an Invoke until it
			// is answered, and the test thread must stay free to answer it.
			F.BeginInvoke((Action)(() => Click(F.getlogchack)));
			Assert.Contains("LOG", Answer(DialogResult.No));
			Until(() => Ini().Contains("Logging=0"), "Logging=0");
			F.BeginInvoke((Action)(() => Click(F.getlogchack)));
			// Cancel undoes the toggle: the box turns checked again and the INI keeps Logging=0.
			Answer(DialogResult.Cancel);
			Until(() => F.getlogchack.Checked, "undone");
			Assert.Contains("Logging=0", Ini());
			F.BeginInvoke((Action)(() => Click(F.getlogchack)));
			Answer(DialogResult.No);
			Until(() => Ini().Contains("Logging=-1") && !F.getlogchack.Checked, "Logging=-1");
			// An INI without the Logging key is left as it is.
			string full = Ini(), noKey = full.Replace("Logging=-1\r\n", "");
			File.WriteAllText("PCardRW32.ini", noKey);
			IAsyncResult click = F.BeginInvoke((Action)(() => Click(F.getlogchack)));
			Answer(DialogResult.No);
			// Waits for the click handler to return before comparing the file.
			F.EndInvoke(click);
			On(() => F.getlogchack.Checked = false);
			Assert.Equal(noKey, Ini());
			File.WriteAllText("PCardRW32.ini", full);
		}

		[Fact]
		public void Job03_04_PortNamesAndDevInfo()
		{
			// This call reports success as the text TRUE rather than 0.
			Assert.Equal("TRUE", Do(F.GetPortNames, "crwGetPortNames"));
			Assert.Equal("COM1,COM2,COM3,COM4", On(() => F.PortNames.Text));
			Assert.Equal("4", On(() => F.NumOfPort.Text));
			// Index 1 selects COM2 for the device query.
			On(() => F.opPortNo.SelectedIndex = 1);
			Assert.Equal("TRUE", Do(F.GetComDevInfo, "crwGetComDevInfo"));
			Assert.Equal("Desc    :Communications Port (COM2) stand-in(COM2)", On(() => F.LbComDevInfo_0.Text));
			Assert.Equal("Version :2.0.0.0", On(() => F.LbComDevInfo_3.Text));
		}

		[Fact]
		public void Job05_06_OpenMovesPortBoxesAndClose()
		{
			// Opening port 2 copies its number into the port boxes of the other tabs, checked
			// below.
			Open(2);
			Assert.Equal("OK/ACK/RESPONSE", On(() => F.RetMsg.Text));
			Assert.All(On(() => new[] { F.scrPortNo.Text, F.bccPortNo.Text, F.crxbcPortNo.Text, F.pidsPortNo.Text, F.cpPortNo.Text }),
				t => Assert.Equal("2", t));
			Assert.Equal("0", Do(F.ClosePort, "crwClosePort"));
			// A second close of the same port returns 101.
			Assert.Equal("101", Do(F.ClosePort, "crwClosePort"));
		}

		[Fact]
		public void Job07_SendCommandRRSendsTheParameter()
		{
			WithPort(1, () =>
			{
				On(() => { F.scrCmdCode.Text = "RS"; F.scrCmdParam.Text = "ABC"; });
				Assert.Equal("0", Do(F.SendCommandRR, "crwSendCommandRR"));
				// Status 00, ten zero digits of error sense, and data that echoes the parameter.
				Assert.Equal(new[] { "00", "0000000000", "ABC" }, On(() => new[] { F.scrCOMSTS.Text, F.scrERRSEN.Text, F.scrResDATA.Text }));
			});
		}

		[Fact]
		public void Job08_09_SendCommandThenReceiveResponse()
		{
			WithPort(1, () =>
			{
				// Option 1 makes SendCommand go on to ReceiveResponse; option 0 is restored so
				// later tests send plainly.
				On(() => { F.scCmdCode.Text = "VS"; F.scCmdParam.Text = "12"; F.OpSendCommand1.Checked = true; });
				Assert.Equal("0", Do(F.SendCommand, "crwReceiveResponse"));
				Assert.Equal(new[] { "00", "0000000000", "12" }, On(() => new[] { F.rrCOMSTS.Text, F.rrERRSEN.Text, F.rrResDATA.Text }));
				On(() => F.OpSendCommand0.Checked = true);
			});
		}

		[Fact]
		public void Job10_12_SendDataWRThenReceiveData()
		{
			WithPort(1, () =>
			{
				On(() => F.sdData.Text = "AB");
				Assert.Equal("0", Do(F.SendDataWR, "crwSendDataWR"));
				// Gives the sent data time to arrive before ReceiveData reads it.
				Thread.Sleep(50);
				Assert.Equal("0", Do(F.ReceiveData, "crwReceiveData"));
				Assert.Equal(new[] { "AB", "2" }, On(() => new[] { F.rdResData.Text, F.rdDataLen.Text }));
			});
		}

		[Fact]
		public void Job11_SendDataQRThenReceiveDataOrBinary()
		{
			WithPort(1, () =>
			{
				// Option 1 receives as text; option 2 receives binary, shows it as hex (QR becomes
				// 5152, length 2) and switches to tabPage4.
				On(() => { F.sdData.Text = "QR"; F.TxtTimeSendData.Text = "50"; F.OpSendData1.Checked = true; });
				Assert.Equal("0", Do(F.SendDataQR, "crwReceiveData"));
				Assert.Equal("QR", On(() => F.rdResData.Text));
				On(() => F.OpSendData2.Checked = true);
				Assert.Equal("0", Do(F.SendDataQR, "crwReceiveBinaryData"));
				Assert.Equal(new[] { "5152", "2" }, On(() => new[] { F.rbdResData.Text, F.rbdDataLenRes.Text }));
				Assert.Same(F.tabPage4, On(() => F.SSTab1.SelectedTab));
				On(() => F.OpSendData0.Checked = true);
			});
		}

		[Fact]
		public void Job13_SendDataRR()
		{
			WithPort(1, () =>
			{
				On(() => F.sdrrSendData.Text = "XYZ");
				Assert.Equal("0", Do(F.SendDataRR, "crwSendDataRR"));
				Assert.Equal(new[] { "XYZ", "3" }, On(() => new[] { F.sdrrResData.Text, F.sdrrResDataLen.Text }));
			});
		}

		[Fact]
		public void Job14_15_SendDataBCCThenReceiveDataBCC()
		{
			WithPort(1, () =>
			{
				On(() => { F.sdbccSendData.Text = "HELLO"; F.OpSendDataBCC1.Checked = true; });
				Assert.Equal("0", Do(F.SendDataBCC, "crwReceiveDataBCC"));
				Assert.Equal(new[] { "HELLO", "5" }, On(() => new[] { F.rdbccResData.Text, F.rdbccResDataLen.Text }));
				On(() => { F.bccCancel.Checked = true; F.OpSendDataBCC3.Checked = true; });
				Assert.Equal("0", Do(F.SendDataBCC, "crwSetReceiveDataBCCEvent"));
				Assert.Contains("lEvent = 1 bstrData = HELLO iDataLength = 5", Answer(DialogResult.OK));
				On(() => F.OpSendDataBCC0.Checked = true);
			});
		}

		[Fact]
		public void Job16_ReceiveDataBCCHFFields()
		{
			WithPort(1, () =>
			{
				// ACK count 0 and a 300 ms timeout; the defaults 1 and 3000 are restored at the
				// end.
				On(() => { F.sdbccSendData.Text = "HF"; F.sdbccACKCount.Text = "0"; F.rdbcchfTimeOut.Text = "300"; F.OpSendDataBCC2.Checked = true; });
				Assert.Equal("0", Do(F.SendDataBCC, "crwReceiveDataBCCHF"));
				Assert.Equal(new[] { "", "06", "07", "", "HF", "2" }, On(() => new[] { F.rdbcchfResReserveF.Text, F.rdbcchfResRespF.Text,
					F.rdbcchfResStatF.Text, F.rdbcchfResRespS.Text, F.rdbcchfResData.Text, F.rdbcchfResDataLen.Text }));
				Assert.Equal(System.Drawing.Color.LightGreen, On(() => F.rdbcchfResData.BackColor));
				On(() => { F.OpSendDataBCC0.Checked = true; F.sdbccACKCount.Text = "1"; F.rdbcchfTimeOut.Text = "3000"; });
			});
		}

		[Fact]
		public void Job17_ComRXBufferClear()
		{
			WithPort(1, () =>
			{
				On(() => F.sdData.Text = "AB");
				Do(F.SendDataWR, "crwSendDataWR");
				Thread.Sleep(50);
				// Selecting port 2 on another tab checks that the buffer clear uses its own port
				// box.
				On(() => F.rdbcchfPortNo.SelectedIndex = 1);	// another tab's port box must not count
				Assert.Equal("0", Do(F.ComRXBufferClear, "crwComRXBufferClear"));
				Assert.Equal("0", Do(F.ReceiveData, "crwReceiveData"));
				Assert.Equal("0", On(() => F.rdDataLen.Text));
			});
		}

		[Fact]
		public void Job18_SendBinaryCommandRR()
		{
			WithPort(1, () =>
			{
				On(() => { F.sbcSendData.Text = "0102A0"; F.sbcpTimeOut.Text = "100"; });
				Assert.Equal("0", Do(F.SendBinaryCommandRR, "crwSendBinaryCommandRR"));
				Assert.Equal(new[] { "0102A0", "3" }, On(() => new[] { F.sbcResData.Text, F.sbcDataLenRes.Text }));
			});
		}

		[Fact]
		public void Job19_20_SendBinaryDataThenReceiveBinaryReport()
		{
			WithPort(1, () =>
			{
				On(() => { F.sbdSendData.Text = "C7A0"; F.OpSendBinaryData1.Checked = true; });
				Assert.Equal("0", Do(F.SendBinaryData, "crwReceiveBinaryReport"));
				Assert.Equal(new[] { "C7A0", "2" }, On(() => new[] { F.rbrResData.Text, F.rbrDataLenRes.Text }));
				On(() => F.OpSendBinaryData0.Checked = true);
			});
		}

		[Fact]
		public void Job21_22_SendBinaryDataQRThenReceiveBinaryData()
		{
			WithPort(1, () =>
			{
				On(() => { F.sbdqSendData.Text = "1602FF"; F.OpSendBinaryDataQR1.Checked = true; });
				Assert.Equal("0", Do(F.SendBinaryDataQR, "crwReceiveBinaryData"));
				Assert.Equal(new[] { "1602FF", "3" }, On(() => new[] { F.rbdResData.Text, F.rbdDataLenRes.Text }));
				On(() => F.OpSendBinaryDataQR0.Checked = true);
			});
		}

		[Fact]
		public void Job23_26_27_LinesDsrErrorAndSwitch()
		{
			WithPort(1, () =>
			{
				// All three lines start at 1; SetLineControl drops them to 0, and the send then
				// fails with 112 (DSR ERR) until the DSR switch is turned off.
				Assert.Equal("0", Do(F.GetLineStatus, "CrwGetLineStatus"));
				Assert.Equal(new[] { "1", "1", "1" }, On(() => new[] { F.glsCTSRes.Text, F.glsDSRRes.Text, F.glsRLSDRes.Text }));
				Assert.Equal("0", Do(F.SetLineControl, "CrwSetLineControl"));
				Do(F.GetLineStatus, "CrwGetLineStatus");
				Assert.Equal(new[] { "0", "0", "0" }, On(() => new[] { F.glsCTSRes.Text, F.glsDSRRes.Text, F.glsRLSDRes.Text }));
				Assert.Equal("112", Do(F.SendDataWR, "crwSendDataWR"));
				Assert.Equal("DSR ERR", On(() => F.RetMsg.Text));
				On(() => F.ChBoxDSR.Checked = false);
				Assert.Equal("0", Do(F.ComDSRCTSsw, "crwComDSRCTSsw"));
				Assert.Equal("0", Do(F.SendDataWR, "crwSendDataWR"));
				On(() => F.ChBoxDSR.Checked = true);
			});
		}

		[Fact]
		public void Job24_25_Handshake()
		{
			WithPort(1, () =>
			{
				Assert.Equal("0", Do(F.SetHandshake, "CrwSetHandshake"));
				Assert.Equal("0", Do(F.GetHandshakeStatus, "CrwGetHandshakeStatus"));
				Assert.Equal("1", On(() => F.shHandshakeRes.Text));
			});
		}

		// Registers through the option of a send, answers the callback's message box, then registers
		// again with nothing to wait for and cancels: the cancel is reported as event 8.
		static void EventProc(RadioButton entry, RadioButton cancel, Button set, string fn, string callback)
		{
			// The first box is the callback for the send made before this helper was called.
			Assert.Contains(callback, Answer(DialogResult.OK));
			On(() => entry.Checked = true);
			Assert.Equal("0", Do(set, fn));
			On(() => cancel.Checked = true);
			Assert.Equal("0", Do(set, fn));
			Assert.Contains("lEvent = 8", Answer(DialogResult.OK));
			On(() => entry.Checked = true);
		}

		[Fact]
		public void Job28_SetResponseEventProc()
		{
			WithPort(1, () =>
			{
				On(() => { F.scCmdCode.Text = "CI"; F.scCmdParam.Text = "77"; F.OpSendCommand2.Checked = true; });
				Assert.Equal("0", Do(F.SendCommand, "crwSetResponseEventProc"));
				EventProc(F.repEntry, F.repCancel, F.SetResponseEventProc, "crwSetResponseEventProc", "lEvent = 1 lpData = 00000000000077 iDataLength = 14");
				On(() => F.OpSendCommand0.Checked = true);
			});
		}

		[Fact]
		public void Job29_SetReceiveBinaryEventProc()
		{
			WithPort(1, () =>
			{
				On(() => { F.sbdSendData.Text = "0A0B"; F.OpSendBinaryData2.Checked = true; });
				Assert.Equal("0", Do(F.SendBinaryData, "crwSetReceiveBinaryEventProc"));
				EventProc(F.rbepEntry, F.rbepCancel, F.SetReceiveBinaryEventProc, "crwSetReceiveBinaryEventProc", "lEvent = 1 iDataLength = 2 lpData = 0A0B");
				On(() => F.OpSendBinaryData0.Checked = true);
			});
		}

		[Fact]
		public void Job30_SetReceiveDataBCCEventProc()
		{
			WithPort(1, () =>
			{
				On(() => { F.sdbccSendData.Text = "BCC"; F.OpSendDataBCC3.Checked = true; });
				Assert.Equal("0", Do(F.SendDataBCC, "crwSetReceiveDataBCCEvent"));
				EventProc(F.bccEntry, F.bccCancel, F.SetReceiveDataBCCEventProc, "crwSetReceiveDataBCCEvent", "lEvent = 1 bstrData = BCC iDataLength = 3");
				On(() => F.OpSendDataBCC0.Checked = true);
			});
		}

		[Fact]
		public void Job31_SetCommEventProc()
		{
			WithPort(1, () =>
			{
				On(() => { F.OpEVT_RXCHAR_Return1.Checked = true; F.cepEntry.Checked = true; F.sdData.Text = "EV"; });
				Assert.Equal("0", Do(F.SetCommEventProc, "crwSetCommEventProc"));
				Do(F.SendDataWR, "crwSendDataWR");
				// With this option the RXCHAR event runs crwReceiveData itself instead of showing
				// a box.
				Until(() => F.label126.Text == "crwReceiveData" && F.rdResData.Text == "EV", "RXCHAR runs crwReceiveData");
				On(() => F.OpEVT_RXCHAR_Return.Checked = true);
				Do(F.SendDataWR, "crwSendDataWR");
				Assert.Contains("lEvent = 1 iDataLength = 2", Answer(DialogResult.OK));
				// Registering a port that is already registered shows an error box, so the click
				// is queued with BeginInvoke.
				F.BeginInvoke((Action)(() => Click(F.SetCommEventProc)));
				Assert.Equal("指定のポートは既に登録されています。", Answer(DialogResult.OK));
				On(() => F.cepCancel.Checked = true);
				Assert.Equal("0", Do(F.SetCommEventProc, "crwSetCommEventProc"));
				// Cancelling clears port 1's entry, index 0, in the static flag table.
				Assert.Equal(0, Form1.CommEventFlag[0]);
				On(() => F.cepEntry.Checked = true);
			});
		}

		// The delegate registered for port 1 must stay alive when port 2 registers, across a collection.
		[Fact]
		public void Job31_CommEventsOnTwoPortsOutliveACollection()
		{
			// Port 2 is opened inside port 1 and closed before it.
			WithPort(1, () => WithPort(2, () =>
			{
				On(() => { F.OpEVT_RXCHAR_Return.Checked = true; F.cepEntry.Checked = true; F.cepPortNo.SelectedIndex = 0; });
				Assert.Equal("0", Do(F.SetCommEventProc, "crwSetCommEventProc"));
				On(() => F.cepPortNo.SelectedIndex = 1);
				Assert.Equal("0", Do(F.SetCommEventProc, "crwSetCommEventProc"));
				// A collection with finalizers runs between registration and the event; the box
				// asserted below shows port 1's callback still arrives.
				GC.Collect();
				GC.WaitForPendingFinalizers();
				On(() => { F.sdPortNo.SelectedIndex = 0; F.sdData.Text = "GC"; });
				Do(F.SendDataWR, "crwSendDataWR");
				Assert.Contains("iPortNo = 1 lEvent = 1 iDataLength = 2", Answer(DialogResult.OK));
				On(() => F.cepCancel.Checked = true);
				Do(F.SetCommEventProc, "crwSetCommEventProc");
				On(() => F.cepPortNo.SelectedIndex = 0);
				Do(F.SetCommEventProc, "crwSetCommEventProc");
				On(() => F.cepEntry.Checked = true);
			}));
		}

		[Fact]
		public void Job32_33_PIDataSendAndIBBinarySend()
		{
			// A 300-character file in the working folder, used by both file sends.
			File.WriteAllText("print.dat", new string('P', 300));
			WithPort(1, () =>
			{
				On(() => { F.pidsstrPathFileName.Text = "print.dat"; F.ibbsstrPathFileName.Text = "print.dat"; });
				Assert.Equal("0", Do(F.PIDataSend, "crwPIDataSend"));
				Assert.Equal(new[] { "00", "0000000000" }, On(() => new[] { F.pidsCOMSTS.Text, F.pidsERRSEN.Text }));
				Assert.Equal("0", Do(F.IBBinarySend, "crwIBBinarySend"));
				Assert.Equal(new[] { "00", "0000000000" }, On(() => new[] { F.ibbsCOMSTS.Text, F.ibbsERRSEN.Text }));
			});
		}

		[Fact]
		public void Job34_InputHelpers()
		{
			On(() =>
			{
				F.scrCmdParam.Text = "ABCD";
				F.sbcSendData.Text = "0102";
				F.sdbccSendData.Text = "XYZ";
				F.ChkSendDataBCC.Checked = true;
				F.repCheckAll.Checked = true;
				F.cepCheckAll.Checked = true;
				F.rdResData.Text = "old";
				F.OpSendData1.Checked = true;
			});
			// Lengths follow the input: ABCD is 4 characters, 0102 is 2 bytes, XYZ is 3; the
			// checked BCC box sets ACK judge to 0, and choosing receive option 1 clears rdResData.
			Assert.Equal(new[] { "4", "2", "3", "0", "" }, On(() => new[] { F.scrParamLen.Text, F.sbcSendDataLen.Text,
				F.sdbccSendDataLen.Text, F.rdbcchfiACKJudge.Text, F.rdResData.Text }));
			// A check-all box disables the single check boxes under it.
			Assert.False(On(() => F.repCheck.Enabled || F.cepCheck10.Enabled));
			On(() =>
			{
				F.ChkSendDataBCC.Checked = false;
				F.repCheckAll.Checked = false;
				F.cepCheckAll.Checked = false;
				F.OpSendData0.Checked = true;
			});
			Assert.Equal("1", On(() => F.rdbcchfiACKJudge.Text));
			Assert.True(On(() => F.repCheck.Enabled && F.cepCheck10.Enabled));
			// Option 4 with no callback chosen shows a box and switches to tabPage5; once
			// OpEVT_RXCHAR_Return4 is chosen, the same option just clears rdbccResData.
			F.BeginInvoke((Action)(() => F.OpSendDataBCC4.Checked = true));
			Assert.Equal("事前にコールバック関数を指定して下さい。", Answer(DialogResult.OK));
			Until(() => F.SSTab1.SelectedTab == F.tabPage5, "tabPage5");
			On(() => { F.OpEVT_RXCHAR_Return4.Checked = true; F.rdbccResData.Text = "old"; F.OpSendDataBCC0.Checked = true; F.OpSendDataBCC4.Checked = true; });
			Assert.Equal("", On(() => F.rdbccResData.Text));
			On(() => { F.OpEVT_RXCHAR_Return.Checked = true; F.OpSendDataBCC0.Checked = true; });
		}

		[Fact]
		public void Job35_CloseClosesPortsAndEndsWorkers()
		{
			Open(1);
			Open(2);
			Form1 f = On(() => new Form1());
			// FormClosing is invoked directly, so FormClosed, which ends the process, is not
			// raised; the second form closes the ports the fixture form opened.
			On(() => typeof(Form1).GetMethod("Form1_FormClosing", Any).Invoke(f, new object[] { f, EventArgs.Empty }));
			EndWorkers(f);
			// Every worker thread of the second form must have stopped.
			Assert.All(new[] { "myWorker1", "myWorker2", "myWorker3" }, w => Assert.False(((Thread)typeof(Worker)
				.GetField("_Thread", Any).GetValue(typeof(Form1).GetField(w, Any).GetValue(f))).IsAlive));
			On(() => F.cpPortNo.SelectedIndex = 0);
			Assert.Equal("101", Do(F.ClosePort, "crwClosePort"));
			On(() => F.cpPortNo.SelectedIndex = 1);
			Assert.Equal("101", Do(F.ClosePort, "crwClosePort"));
			// Resets the static port table and count shared by all Form1 instances, so later tests
			// start with none open.
			Array.Clear(Form1.portflag, 0, 256);
			Form1.portcount = 0;
		}

		[Fact]
		public void Errors_PortNotOpenNoSuchPortTimeout()
		{
			// Port 3 was never opened, so sending returns 101 (PORT ERR); index 4 is port 5, which
			// is not among the four names, and opening it also returns 101.
			On(() => F.sdPortNo.SelectedIndex = 2);
			Assert.Equal("101", Do(F.SendDataWR, "crwSendDataWR"));
			Assert.Equal("PORT ERR", On(() => F.RetMsg.Text));
			On(() => F.opPortNo.SelectedIndex = 4);
			Assert.Equal("101", Do(F.OpenPort, "crwOpenPort"));
			WithPort(1, () =>
			{
				// A 200 ms wait with nothing sent returns 110 (RES TIMEOUT); 3000 is restored.
				On(() => F.rdbccTimeOut.Text = "200");
				Assert.Equal("110", Do(F.ReceiveDataBCC, "crwReceiveDataBCC"));
				Assert.Equal("RES TIMEOUT", On(() => F.RetMsg.Text));
				On(() => F.rdbccTimeOut.Text = "3000");
			});
		}

		[Fact]
		public void WorkerThreadRunsTheCall()
		{
			WithPort(1, () =>
			{
				// Runs the call on Worker1, which RunningThread reports; the finally block
				// restores the main-thread option for later tests.
				On(() => { F.sdrrSendData.Text = "W1"; F.opThreadWorker1.Checked = true; });
				try
				{
					Assert.Equal("0", Do(F.SendDataRR, "crwSendDataRR"));
					Assert.Equal(new[] { "Worker1", "W1" }, On(() => new[] { F.RunningThread.Text, F.sdrrResData.Text }));
				}
				finally { On(() => F.opThreadMain.Checked = true); }
			});
		}
	}
}
