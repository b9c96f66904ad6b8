/*
 * Tests the form against the live driver by setting control text, clicking buttons through Click
 * and asserting the RetVal line, its colour and the result boxes. A 20 ms WinForms timer records
 * and closes every other open form. It only ticks while messages are pumped, so asynchronous
 * results are awaited with WaitFor, which pumps DoEvents for up to five seconds. Most receive
 * tests first send bytes with SendQR and then read the same bytes back, so the order of calls
 * inside a test matters.
 */
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Threading;
using System.Windows.Forms;
using Xunit;

namespace PCRW32_VB2005.Tests
{
	// Each test drives a Form1 made and shown as App makes it, on port 1 unless it says otherwise.
	// Message boxes are read and closed by a timer, so that none waits for a click.
	public class Form1Tests : IDisposable
	{
		private readonly Form1 form;
		private readonly System.Windows.Forms.Timer closer = new System.Windows.Forms.Timer();
		private readonly List<string> boxes = new List<string>();

		public Form1Tests()
		{
			// Relative paths, such as the log file name the form writes into the INI, then resolve
			// in the test output folder.
			Directory.SetCurrentDirectory(Path.GetDirectoryName(typeof(Form1Tests).Assembly.Location));
			closer.Interval = 20;
			// The tick handler runs on this thread and only while something pumps messages.
			closer.Tick += delegate { CloseBoxes(); };
			closer.Start();
			form = Show();
		}

		public void Dispose()
		{
			form.Close();
			form.Dispose();
			closer.Dispose();
		}

		private static Form1 Show()
		{
			Form1 f = new Form1();
			f.Show();
			// Pumps the messages queued by showing the form, so the form is settled before a test
			// touches it.
			Application.DoEvents();
			return f;
		}

		// Keeps the text of each message box (caption and message), then closes it on its own thread.
		private void CloseBoxes()
		{
			// Every Form1 is skipped, including second forms that tests show. The Tag marks a box
			// as recorded, so a box still open on the next tick is not added twice before its
			// posted Close runs.
			foreach (Form box in Application.OpenForms.Cast<Form>().Where(f => !(f is Form1)).ToArray())
			{
				if (box.Tag != null)
					continue;
				box.Tag = "seen";
				// Reflection gathers the caption and every private string field of the box's type
				// into one line, which WaitForBox searches.
				boxes.Add(string.Join(" ", box.GetType().GetFields(BindingFlags.NonPublic | BindingFlags.Instance)
					.Where(f => f.FieldType == typeof(string)).Select(f => f.GetValue(box)).Prepend(box.Text)));
				// The Close is posted to the thread that owns the box.
				box.BeginInvoke(new MethodInvoker(box.Close));
			}
		}

		private static void WaitFor(Func<bool> done)
		{
			Stopwatch sw = Stopwatch.StartNew();
			// After 5000 ms it returns without failing, so a timeout shows up as the caller's
			// failed assertion.
			while (!done() && sw.ElapsedMilliseconds < 5000)
			{
				Application.DoEvents();
				Thread.Sleep(10);
			}
		}

		private string WaitForBox(string part)
		{
			WaitFor(() => boxes.Any(b => b.Contains(part)));
			// When nothing matched, every recorded text is returned joined by " | ", so the
			// failing assertion shows what did appear.
			return boxes.FirstOrDefault(b => b.Contains(part)) ?? string.Join(" | ", boxes);
		}

		private void Click(Button button, int page = -1)
		{
			// Button.PerformClick does nothing unless the button can be selected, and controls on
			// a hidden tab page are not visible, so the page is selected first.
			if (page >= 0)
				form.SSTab1.SelectedIndex = page;
			Application.DoEvents();
			button.PerformClick();
			Application.DoEvents();
		}

		private void Open(string port = "1")
		{
			form.opPortNo.Text = port;
			Click(form.OpenPort);
			// The helper asserts success here, so a port that will not open fails the test at
			// once.
			Assert.StartsWith("crwOpenPort = 0 ", form.RetVal.Text);
		}

		// Sends hex through SendBinaryDataQR with the follow-up option given by its index.
		private void SendQR(string hex, short option = 0)
		{
			form.sbdqSendData.Text = hex;
			// The tests use index 0 for a plain send, 1 for a wait-then-receive, and 2 to register
			// RXCHAR events.
			form.OpSendBinaryDataQR[option].Checked = true;
			Click(form.SendBinaryDataQR, 3);
		}

		[Fact]
		public void Start_CreatesOrReadsTheIniAndShowsTheDllVersion()
		{
			string ini = Path.Combine(Application.StartupPath, "PCardRW32.ini");
			// Deleting the file makes the form write a fresh default INI.
			File.Delete(ini);
			using (Form1 created = Show())
			{
				Assert.EndsWith("[ DLL Ver:2.0.0.0 ]", created.Text);
				Assert.Contains("Name=PCardRW32DLL INI File", File.ReadAllText(ini));
				Assert.False(created.ChkGetLOG.Checked);
				Assert.Equal("19200", created.opBaudRate.Text);
				Assert.StartsWith("E", created.opParity.Text);
			}
			// Turning Logging=-1 into 0 must make the next form start with logging checked.
			File.WriteAllText(ini, File.ReadAllText(ini).Replace("Logging=-1", "Logging=0"));
			using (Form1 read = Show())
				Assert.True(read.ChkGetLOG.Checked);
			File.Delete(ini);
		}

		[Fact]
		public void OpenPort_OpensThePortAndSelectsItForClosing()
		{
			Open("2");
			// The close-port box copies "2" only because the open returned 0.
			Assert.Equal("2", form.cpPortNo.Text);
			Assert.Equal(System.Drawing.Color.Green, form.RetVal.BackColor);
		}

		[Fact]
		public void ReceiveBinaryReport_ShowsTheUnitsAnswer()
		{
			Open();
			SendQR("1602AA");
			Click(form.ReceiveBinaryReport, 2);
			Assert.Equal("1602AA", form.rbrResData.Text);
			Assert.Equal("3", form.rbrDataLenRes.Text);
			Assert.StartsWith("crwReceiveBinaryReport = 0 ", form.RetVal.Text);
			// An empty length asks for nothing; one above 4096 gets the whole report.
			SendQR("1602AF");
			form.rbrResDataLen.Text = "";
			Click(form.ReceiveBinaryReport, 2);
			Assert.Equal("0", form.rbrDataLenRes.Text);
			// 8400 hex digits make 4200 bytes.
			SendQR(new string('5', 8400));
			form.rbrResDataLen.Text = "5000";
			Click(form.ReceiveBinaryReport, 2);
			Assert.Equal("4203", form.rbrDataLenRes.Text);
		}

		[Fact]
		public void SendBinaryDataQR_ThenReceiveBinaryData_AfterTheWait()
		{
			Open();
			// The 100 set here is the wait before the follow-up receive.
			form.TxtTimeSendBinaryDataQR.Text = "100";
			SendQR("1602AB01", 1);
			Assert.Equal("1602AB01", form.rbdResData.Text);
			Assert.Equal("4", form.rbdDataLenRes.Text);
			Assert.StartsWith("crwReceiveBinaryData = 0 ", form.RetVal.Text);
		}

		[Fact]
		public void SendBinaryDataQR_ThenRegistersRxcharEventsThatReceiveBinaryData()
		{
			Open();
			form.TxtTimeSendBinaryDataQR.Text = "100";
			SendQR("1602AC", 2);
			// Option 2 checks RXCHAR option 3, so CommEvent posts the receive. WaitFor is needed
			// because that work runs only once messages are pumped.
			Assert.True(form.OpEVT_RXCHAR_Return[3].Checked);
			WaitFor(() => form.rbdResData.Text == "1602AC");
			Assert.Equal("1602AC", form.rbdResData.Text);
			Assert.Equal(3, form.SSTab1.SelectedIndex);
			// A later plain send must still reach the receive box through the event registered
			// earlier.
			SendQR("1602AD");
			WaitFor(() => form.rbdResData.Text.EndsWith("1602AD"));
			Assert.EndsWith("1602AD", form.rbdResData.Text);
			Assert.Equal(3, form.SSTab1.SelectedIndex);
		}

		[Fact]
		public void ReceiveBinaryData_TakesNoMoreThanResDataLen()
		{
			Open();
			SendQR("1602AE");
			// A length of 2 cuts the 3-byte answer to its first two bytes, "1602".
			form.rbdResDataLen.Text = "2";
			Click(form.ReceiveBinaryData, 3);
			Assert.Equal("1602", form.rbdResData.Text);
			Assert.Equal("2", form.rbdDataLenRes.Text);
			// An empty length asks for nothing; one above 4096 gets the whole answer.
			form.rbdResDataLen.Text = "";
			Click(form.ReceiveBinaryData, 3);
			Assert.Equal("0", form.rbdDataLenRes.Text);
			SendQR(new string('5', 8400));
			form.rbdResDataLen.Text = "5000";
			Click(form.ReceiveBinaryData, 3);
			Assert.Equal("4201", form.rbdDataLenRes.Text);
		}

		[Fact]
		public void ComDSRCTSsw_CopiesTheSwitchesIntoTheCheckBoxes()
		{
			Open();
			// Only CTS is switched off, so the DSR boxes must stay "1".
			form.ChCTSsw.Checked = false;
			Click(form.ComDSRCTSsw);
			Assert.StartsWith("crwComDSRCTSsw = 0 ", form.RetVal.Text);
			Assert.Equal("0", form.sbdqCTSCheck.Text);
			Assert.Equal("0", form.rbrCTSCheck.Text);
			Assert.Equal("1", form.rbdDSRCheck.Text);
			Assert.Equal("1", form.rdbcchfDSRCheck.Text);
		}

		[Fact]
		public void SetResponseEventProc_RegistersAndCancels_TheCallbackShowsIt()
		{
			Open();
			form.repTimeOut.Text = "100";
			Click(form.SetResponseEventProc, 4);
			Assert.StartsWith("crwSetResponseEventProc = 0 ", form.RetVal.Text);
			Assert.Contains("iPortNo = 1 lEvent = 256 ", WaitForBox("lEvent"));
			form.repCancel.Checked = true;
			Click(form.SetResponseEventProc);
			Assert.StartsWith("crwSetResponseEventProc = 0 ", form.RetVal.Text);
		}

		[Fact]
		public void SetReceiveBinaryEventProc_RegistersAndCancels_TheCallbackShowsTheData()
		{
			Open();
			SendQR("1602AF");
			Click(form.SetReceiveBinaryEventProc, 4);
			Assert.StartsWith("crwSetReceiveBinaryEventProc = 0 ", form.RetVal.Text);
			// The callback prints bytes as two-digit uppercase hex, so the sent "1602AF" reads
			// back unchanged.
			Assert.Contains("lEvent = 1 iDataLength = 3 lpData = 1602AF", WaitForBox("lEvent"));
			form.rbepCancel.Checked = true;
			Click(form.SetReceiveBinaryEventProc, 4);
			Assert.StartsWith("crwSetReceiveBinaryEventProc = 0 ", form.RetVal.Text);
		}

		[Fact]
		public void SetCommEventProc_RegistersAndCancels_TheCallbackShowsTheEvent()
		{
			Open();
			Click(form.SetCommEventProc, 4);
			Assert.StartsWith("crwSetCommEventProc = 0 ", form.RetVal.Text);
			SendQR("1602B0");
			Assert.Contains("iPortNo = 1 lEvent = 1 iDataLength = 3", WaitForBox("lEvent"));
			form.cepCancel.Checked = true;
			Click(form.SetCommEventProc, 4);
			Assert.StartsWith("crwSetCommEventProc = 0 ", form.RetVal.Text);
		}

		[Fact]
		public void InputHelpers_FollowTheBoxesTheyBelongTo()
		{
			form.sbdqSendData.Text = "1602AA";
			// Six hex digits give 3 bytes, and the three digits of "AA1" give "1.5".
			Assert.Equal("3", form.sbdqSendDataLen.Text);
			Assert.True(form.CheckUHF.Checked);
			form.sbdqSendData.Text = "AA1";
			Assert.Equal("1.5", form.sbdqSendDataLen.Text);
			Assert.False(form.CheckUHF.Checked);

			form.cepCheck[0].CheckState = CheckState.Unchecked;
			Assert.False(form.FrmEVT_RXCHAR_Return.Enabled);
			form.cepCheckAll.CheckState = CheckState.Checked;
			Assert.False(form.cepCheck[5].Enabled);
			Assert.True(form.OpEVT_RXCHAR_Return[2].Enabled);
			form.repCheckAll.CheckState = CheckState.Checked;
			form.rbepCheckALL.CheckState = CheckState.Checked;
			Assert.False(form.repCheck[9].Enabled);
			Assert.False(form.rbepCheck[7].Enabled);

			form.ChkSendDataBCC.CheckState = CheckState.Checked;
			Assert.Equal("0", form.rdbcchfiACKJudge.Text);
			form.ChkSendDataBCC.CheckState = CheckState.Unchecked;
			Assert.Equal("1", form.rdbcchfiACKJudge.Text);
			form.OpSendDataBCC[2].Checked = true;
			Assert.Equal("0", form.sdbccACKCount.Text);
			form.OpSendDataBCC[1].Checked = true;
			Assert.Equal("1", form.sdbccACKCount.Text);
		}

		[Fact]
		public void Close_ClosesTheOpenedPort()
		{
			Open("3");
			// Closing the form must release port 3, so the new form's send on it gets 101.
			form.Close();
			using (Form1 next = Show())
			{
				next.sbdqPortNo.Text = "3";
				next.sbdqSendData.Text = "1602";
				next.SSTab1.SelectedIndex = 3;
				Application.DoEvents();
				next.SendBinaryDataQR.PerformClick();
				Assert.StartsWith("crwSendBinaryDataQR = 101 ", next.RetVal.Text);
			}
		}

		[Fact]
		public void PortNotOpen_ShowsPortErrInRed()
		{
			// Without Open, the driver answers 101, which must display as PORT ERR on red.
			Click(form.ReceiveBinaryReport, 2);
			Assert.StartsWith("crwReceiveBinaryReport = 101 : PORT ERR", form.RetVal.Text);
			Assert.Equal(System.Drawing.Color.Red, form.RetVal.BackColor);
		}

		[Fact]
		public void SendBinaryDataQR_OddHexLength_IsRefusedWithAMessage()
		{
			Open();
			SendQR("1602A");
			Assert.Contains("偶数ではありません", WaitForBox("偶数"));
			// RetVal stays empty because the odd 5-digit input is refused before any driver result
			// is shown.
			Assert.Equal("", form.RetVal.Text);
		}
	}
}
