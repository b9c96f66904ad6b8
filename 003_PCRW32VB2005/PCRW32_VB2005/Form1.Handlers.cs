/*
 * Handlers that drive the card reader/writer DLL functions from the test form. Each button handler
 * reads its port number and options from the text boxes through Conversion.Val, disables its own
 * button during the native call, and passes the button caption by ref to DisplayResult together
 * with the return code. The receive handlers copy data out of an unmanaged buffer and show it as
 * hex. The event-proc handlers build a bit mask from a check-box array and register or cancel a
 * callback delegate. SendBinaryDataQR_Click can chain straight into ReceiveBinaryData_Click or
 * SetCommEventProc_Click, while the check-state handlers keep dependent controls enabled or
 * disabled to match.
 */
using System;
using System.Drawing;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using System.Diagnostics;
using System.Runtime.InteropServices;
using System.Windows.Forms;

namespace PCRW32_VB2005
{
	[DesignerGenerated()]
	internal partial class Form1 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Calls crwReceiveBinaryReport with the port, timeout, retry count and DSR/CTS settings
		/// from the boxes, then shows the returned bytes as hex in ResData and their count in
		/// DataLenRes.
		/// </summary>
		public void ReceiveBinaryReport_Click(object eventSender, System.EventArgs eventArgs)
		{
			short ComDataLenRes = default;
			IntPtr HData = default;
			short retVal = default;
			// SendFlag is cleared for a receive; SendBinaryDataQR_Click sets it to 2 for UHF
			// sends.
			SendFlag = 0;
			rbrResData.Text = "";
			rbrDataLenRes.Text = "";
			short i;
			byte[] comData;
			string result = "";
			RetMsgInitialize();
			// Conversion.Val returns 0 for empty or non-numeric text, which takes the two-byte
			// branch.
			if (Conversion.Val(rbrResDataLen.Text) != 0)
			{
				comData = new byte[Convert.ToInt16(Convert.ToInt16(Math.Round(Conversion.Val(rbrResDataLen.Text))) + 1)];
			}
			else
			{
				comData = new byte[2];
			}
			ReceiveBinaryReport.Enabled = false;
			try
			{
				// The unmanaged buffer is never smaller than 4096 bytes, e.g. ResDataLen 1024
				// allocates 4096 while ResDataLen 8000 allocates 8000.
				HData = Marshal.AllocHGlobal(Math.Max(4096, (int) Math.Round(Conversion.Val(rbrResDataLen.Text))));
				// Convert.ToInt16 throws on values outside the short range, which lands in the
				// catch below; ComDataLenRes comes back holding the count of bytes received.
				retVal = crwReceiveBinaryReport(Convert.ToInt16(Math.Round(Conversion.Val(rbrPortNo.Text))), (int) Math.Round(Conversion.Val(rbrTimeOut.Text)), Convert.ToInt16(Math.Round(Conversion.Val(rbrRetryCount.Text))), Convert.ToInt16(Math.Round(Conversion.Val(rbrDSRCheck.Text))), Convert.ToInt16(Math.Round(Conversion.Val(rbrCTSCheck.Text))), HData, Convert.ToInt16(Math.Round(Conversion.Val(rbrResDataLen.Text))), ref ComDataLenRes);
				// Resizing to the received count makes the hex loop cover only real data; if
				// anything before this throws, ComDataLenRes stays 0 and the loop does nothing.
				comData = new byte[ComDataLenRes];
				Marshal.Copy(HData, comData, 0, ComDataLenRes);
			}
			catch (Exception exc)
			{
				BaseLib.ExceptionCatch(exc);
			}
			finally
			{
				// The finally block frees the buffer on every path, including after an exception.
				Marshal.FreeHGlobal(HData);
			}
			ReceiveBinaryReport.Enabled = true;
			// Each byte becomes two upper-case hex digits with a leading zero, e.g. bytes 0x16 and
			// 0x0A give "160A".
			for (i = 0; i <= ComDataLenRes - 1; i++)
			{
				result = result + Strings.Right("0" + Conversion.Hex(comData[i]), 2);
			}

			rbrResData.Text = result;
			ToolTip1.SetToolTip(rbrResData, result);
			rbrDataLenRes.Text = Conversions.ToString(ComDataLenRes);
			string resText = ReceiveBinaryReport.Text;
			// Whatever DisplayResult leaves in resText becomes the button caption on the next
			// line.
			DisplayResult(retVal, ref resText);
			ReceiveBinaryReport.Text = resText;
		}

		/// <summary>
		/// Converts the hex text in SendData to bytes, sends them with crwSendBinaryDataQR, and on
		/// a zero return runs the follow-up chosen in the OpSendBinaryDataQR options.
		/// </summary>
		private void SendBinaryDataQR_Click(object eventSender, System.EventArgs eventArgs)
		{
			RetMsgInitialize();
			// SendFlag is 2 for a UHF command and 0 otherwise; sbdqSendData_TextChanged ticks the
			// UHF box when the text starts with "16".
			if (CheckUHF.CheckState == System.Windows.Forms.CheckState.Checked)
			{
				SendFlag = 2;
			}
			else
			{
				SendFlag = 0;
			}
			short cnt = default;
			byte[] comSendData;
			short ret1;
			// Every byte needs two hex digits, so text of odd length only shows a message box and
			// nothing is sent.
			if (Strings.Len(sbdqSendData.Text) % 2 != 0)
			{
				Interaction.MsgBox("偶数ではありません");
			}
			else
			{
				RetVal.Text = "";
				if (Operators.CompareString(sbdqSendData.Text, "", false) != 0)
				{
					// The byte count is half the text length, e.g. "1602AA" gives cnt 3.
					cnt = Convert.ToInt16(Math.Round(Strings.Len(sbdqSendData.Text) / 2.0d));
					// The array has one spare byte, but only cnt bytes are given as the length.
					comSendData = new byte[cnt + 1];
					short dataCnt = 0;
					for (int charPos = 1; charPos <= Strings.Len(sbdqSendData.Text); charPos += 2)
					{
						string hexPair = Strings.Mid(sbdqSendData.Text, charPos, 2);
						// The VB "&H" prefix makes each pair parse as hexadecimal, e.g. "AA"
						// becomes 170.
						byte dataTo = Conversions.ToByte("&H" + hexPair);
						comSendData[dataCnt] = dataTo;
						dataCnt = (short) (dataCnt + 1);
					}
				}
				else
				{
					// Empty text leaves cnt at 0, so a placeholder array is sent with length 0.
					comSendData = new byte[2];
				}
				SendBinaryDataQR.Enabled = false;
				ret1 = crwSendBinaryDataQR(Convert.ToInt16(Math.Round(Conversion.Val(sbdqPortNo.Text))), (int) Math.Round(Conversion.Val(sbdqTimeOut.Text)), Convert.ToInt16(Math.Round(Conversion.Val(sbdqDSRCheck.Text))), Convert.ToInt16(Math.Round(Conversion.Val(sbdqCTSCheck.Text))), comSendData, cnt);
				SendBinaryDataQR.Enabled = true;
				string resText = SendBinaryDataQR.Text;
				DisplayResult(ret1, ref resText);
				SendBinaryDataQR.Text = resText;
				// The follow-up runs only when the send returned 0; option 0 ("Non") does nothing
				// further.
				if (ret1 == 0)
				{
					// Option 1 waits the Wait(ms) value, converted to seconds (e.g. 500 becomes
					// 0.5), then runs the receive handler directly with its current box values.
					if (OpSendBinaryDataQR[1].Checked)
					{
						ReceiveBinaryData.Enabled = false;
						if (Conversion.Val(TxtTimeSendBinaryDataQR.Text) != 0)
						{
							PauseTimems = (float) (Conversion.Val(TxtTimeSendBinaryDataQR.Text) / 1000.0d);
							Pause(ref PauseTimems);
						}
						ReceiveBinaryData_Click(ReceiveBinaryData, new System.EventArgs());
						ReceiveBinaryData.Enabled = true;
						
					}
					else if (OpSendBinaryDataQR[2].Checked)
					{
						// Option 2 moves to the "Callback Func" tab (index 4, the fifth page
						// added), checks the RXCHAR, FRAME, OVERRUN, PARITY, DSR and BREAK boxes,
						// and selects crwReceiveBinaryData as the RXCHAR call before registering.
						// Boxes not listed keep their current state. Unchecking All Events first
						// re-enables the boxes through cepCheckAll_CheckStateChanged.
						SSTab1.SelectedIndex = 4;
						SetCommEventProc.Enabled = false;
						cepCheckAll.CheckState = System.Windows.Forms.CheckState.Unchecked;
						cepCheck[0].CheckState = System.Windows.Forms.CheckState.Checked;
						cepCheck[2].CheckState = System.Windows.Forms.CheckState.Checked;
						cepCheck[3].CheckState = System.Windows.Forms.CheckState.Checked;
						cepCheck[4].CheckState = System.Windows.Forms.CheckState.Checked;
						cepCheck[6].CheckState = System.Windows.Forms.CheckState.Checked;
						cepCheck[8].CheckState = System.Windows.Forms.CheckState.Checked;
						cepEntry.Checked = true;
						OpEVT_RXCHAR_Return[3].Checked = true;
						
						if (Conversion.Val(TxtTimeSendBinaryDataQR.Text) != 0)
						{
							PauseTimems = (float) (Conversion.Val(TxtTimeSendBinaryDataQR.Text) / 1000.0d);
							Pause(ref PauseTimems);
						}
						SetCommEventProc_Click(SetCommEventProc, new System.EventArgs());
						SetCommEventProc.Enabled = true;
						
					}
				}
			}
		}
		
		/// <summary>
		/// Same flow as ReceiveBinaryReport_Click but calls crwReceiveBinaryData, which takes no
		/// retry count or CTS setting. SendBinaryDataQR_Click calls this handler directly.
		/// </summary>
		public void ReceiveBinaryData_Click(object eventSender, System.EventArgs eventArgs)
		{
			short ComDataLenRes = default;
			IntPtr HData = default;
			short retVal = default;
			SendFlag = 0;
			short i;
			rbdResData.Text = "";
			rbdDataLenRes.Text = "";
			byte[] comData;
			string result = "";
			RetMsgInitialize();
			if (Conversion.Val(rbdResDataLen.Text) != 0)
			{
				comData = new byte[Convert.ToInt16(Convert.ToInt16(Math.Round(Conversion.Val(rbdResDataLen.Text))) + 1)];
			}
			else
			{
				comData = new byte[2];
			}
			ReceiveBinaryData.Enabled = false;
			try
			{
				// The same 4096-byte floor as in ReceiveBinaryReport_Click applies here.
				HData = Marshal.AllocHGlobal(Math.Max(4096, (int) Math.Round(Conversion.Val(rbdResDataLen.Text))));
				retVal = crwReceiveBinaryData(Convert.ToInt16(Math.Round(Conversion.Val(rbdPortNo.Text))), (int) Math.Round(Conversion.Val(rbdTimeOut.Text)), Convert.ToInt16(Math.Round(Conversion.Val(rbdDSRCheck.Text))), HData, Convert.ToInt16(Math.Round(Conversion.Val(rbdResDataLen.Text))), ref ComDataLenRes);
				comData = new byte[ComDataLenRes];
				Marshal.Copy(HData, comData, 0, ComDataLenRes);
			}
			catch (Exception exc)
			{
				BaseLib.ExceptionCatch(exc);
			}
			finally
			{
				Marshal.FreeHGlobal(HData);
			}
			ReceiveBinaryData.Enabled = true;
			for (i = 0; i <= ComDataLenRes - 1; i++)
			{
				result = result + Strings.Right("0" + Conversion.Hex(comData[i]), 2);
			}

			rbdResData.Text = result;
			ToolTip1.SetToolTip(rbdResData, result);
			rbdDataLenRes.Text = Conversions.ToString(ComDataLenRes);
			string resText = ReceiveBinaryData.Text;
			DisplayResult(retVal, ref resText);
			ReceiveBinaryData.Text = resText;
		}

		/// <summary>
		/// Switches DSR and CTS handling for the port in cpPortNo. On a zero return it copies the
		/// two switch values into every DSRCheck and CTSCheck box on the tabs, so later calls use
		/// matching settings.
		/// </summary>
		private void ComDSRCTSsw_Click(System.Object sender, System.EventArgs e)
		{
			short retVal;
			short ctsSwitch = 0, dsrSwitch = 0;

			RetVal.Text = "";
			short intPortNo = Convert.ToInt16(Math.Round(Conversion.Val(cpPortNo.Text)));

			if (ChDSRsw.Checked)
			{
				dsrSwitch = 1;
			}
			else if (ChDSRsw.Checked == false)
			{
				dsrSwitch = 0;
			}

			if (ChCTSsw.Checked)
			{
				ctsSwitch = 1;
			}
			else if (ChCTSsw.Checked == false)
			{
				ctsSwitch = 0;
			}
			retVal = crwComDSRCTSsw(intPortNo, dsrSwitch, ctsSwitch);
			if (retVal == 0)
			{
				scrDSRCheck.Text = dsrSwitch.ToString();
				scDSRCheck.Text = dsrSwitch.ToString();
				rrDSRCheck.Text = dsrSwitch.ToString();
				sdDSRCheck.Text = dsrSwitch.ToString();
				DSRCheck.Text = dsrSwitch.ToString();
				sbcDSRCheck.Text = dsrSwitch.ToString();
				sbcCTSCheck.Text = ctsSwitch.ToString();
				sbdDSRCheck.Text = dsrSwitch.ToString();
				sbdCTSCheck.Text = ctsSwitch.ToString();
				rbrDSRCheck.Text = dsrSwitch.ToString();
				rbrCTSCheck.Text = ctsSwitch.ToString();
				sbdqDSRCheck.Text = dsrSwitch.ToString();
				sbdqCTSCheck.Text = ctsSwitch.ToString();
				rbdDSRCheck.Text = dsrSwitch.ToString();
				sdrrDSRCheck.Text = dsrSwitch.ToString();
				sdbccDSRCheck.Text = dsrSwitch.ToString();
				rdbccDSRCheck.Text = dsrSwitch.ToString();
				rdbcchfDSRCheck.Text = dsrSwitch.ToString();
			}
			// The fixed function name is passed instead of a button caption, and whatever
			// DisplayResult returns in it is not used.
			string funcName = "crwComDSRCTSsw";
			DisplayResult(retVal, ref funcName);
		}

		/// <summary>
		/// Builds the response-event mask and registers ResponseEvent, or cancels it with null, for
		/// the chosen port. Box index maps to bit value as 0→1, 1→2, 2→4, 9→8, 3→256, 4→512,
		/// 5→1024, 6→2048, 7→4096, 8→8192. With all ten boxes checked the mask is 16143; All Events
		/// sends -1, which has every bit set.
		/// </summary>
		private void SetResponseEventProc_Click(object eventSender, System.EventArgs eventArgs)
		{
			RetMsgInitialize();
			int lngMask;
			if (repCheckAll.CheckState == System.Windows.Forms.CheckState.Checked) {
				lngMask = -1;
			} else {
				lngMask = 0;
				if (repCheck[0].CheckState == System.Windows.Forms.CheckState.Checked) {
					lngMask = checked(lngMask + 1);
				}
				if (repCheck[1].CheckState == System.Windows.Forms.CheckState.Checked) {
					lngMask = checked(lngMask + 2);
				}
				if (repCheck[2].CheckState == System.Windows.Forms.CheckState.Checked) {
					lngMask = checked(lngMask + 4);
				}
				if (repCheck[3].CheckState == System.Windows.Forms.CheckState.Checked) {
					lngMask = checked(lngMask + 256);
				}
				if (repCheck[4].CheckState == System.Windows.Forms.CheckState.Checked) {
					lngMask = checked(lngMask + 512);
				}
				if (repCheck[5].CheckState == System.Windows.Forms.CheckState.Checked) {
					lngMask = checked(lngMask + 1024);
				}
				if (repCheck[6].CheckState == System.Windows.Forms.CheckState.Checked) {
					lngMask = checked(lngMask + 2048);
				}
				if (repCheck[7].CheckState == System.Windows.Forms.CheckState.Checked) {
					lngMask = checked(lngMask + 4096);
				}
				if (repCheck[8].CheckState == System.Windows.Forms.CheckState.Checked) {
					lngMask = checked(lngMask + 8192);
				}
				if (repCheck[9].CheckState == System.Windows.Forms.CheckState.Checked) {
					lngMask = checked(lngMask + 8);
				}
			}
			short retVal = default;
			// The delegate is stored in a field, not a local, so it stays reachable after this
			// method returns. Cancelling passes null with the same mask.
			if (repEntry.Checked)
			{
				SetResponseEventProc.Enabled = false;
				ResponseEventCallBack = new ResponseEventDelegate(ResponseEvent);
				retVal = crwSetResponseEventProc(Convert.ToInt16(Math.Round(Conversion.Val(repPortNo.Text))), (short) Math.Round(Conversion.Val(repRecMode.Text)), (int) Math.Round(Conversion.Val(repTimeOut.Text)), ResponseEventCallBack, 0, lngMask);
				SetResponseEventProc.Enabled = true;
			}
			else if (repCancel.Checked)
			{
				SetResponseEventProc.Enabled = false;
				retVal = crwSetResponseEventProc(Convert.ToInt16(Math.Round(Conversion.Val(repPortNo.Text))), (short) Math.Round(Conversion.Val(repRecMode.Text)), (int) Math.Round(Conversion.Val(repTimeOut.Text)), null, 0, lngMask);
				SetResponseEventProc.Enabled = true;
			}
			string resText = SetResponseEventProc.Text;
			DisplayResult(retVal, ref resText);
			SetResponseEventProc.Text = resText;
		}
		
		/// <summary>
		/// Box index maps to bit value as 0→1, 7→8, 1→256, 2→512, 3→1024, 4→2048, 5→4096, 6→8192.
		/// The default with all eight checked gives 16137, and All Events sends -1.
		/// </summary>
		private void SetReceiveBinaryEventProc_Click(object eventSender, System.EventArgs eventArgs)
		{
			RetMsgInitialize();
			int lngMask;
			if (rbepCheckALL.CheckState == System.Windows.Forms.CheckState.Checked)
			{
				lngMask = -1;
			}
			else
			{
				lngMask = 0;
				if (rbepCheck[0].CheckState == System.Windows.Forms.CheckState.Checked)
				{
					lngMask = checked(lngMask + 1);
				}
				if (rbepCheck[1].CheckState == System.Windows.Forms.CheckState.Checked)
				{
					lngMask = checked(lngMask + 256);
				}
				if (rbepCheck[2].CheckState == System.Windows.Forms.CheckState.Checked)
				{
					lngMask = checked(lngMask + 512);
				}
				if (rbepCheck[3].CheckState == System.Windows.Forms.CheckState.Checked)
				{
					lngMask = checked(lngMask + 1024);
				}
				if (rbepCheck[4].CheckState == System.Windows.Forms.CheckState.Checked)
				{
					lngMask = checked(lngMask + 2048);
				}
				if (rbepCheck[5].CheckState == System.Windows.Forms.CheckState.Checked)
				{
					lngMask = checked(lngMask + 4096);
				}
				if (rbepCheck[6].CheckState == System.Windows.Forms.CheckState.Checked)
				{
					lngMask = checked(lngMask + 8192);
				}
				if (rbepCheck[7].CheckState == System.Windows.Forms.CheckState.Checked)
				{
					lngMask = checked(lngMask + 8);
				}
			}
			short retVal = default;
			if (rbepEntry.Checked)
			{
				SetReceiveBinaryEventProc.Enabled = false;
				BinaryEventCallBack = new BinaryEventDelegate(BinaryEvent);
				retVal = crwSetReceiveBinaryEventProc(Convert.ToInt16(Math.Round(Conversion.Val(rbepPortNo.Text))), (int) Math.Round(Conversion.Val(rbepTimeOut.Text)), BinaryEventCallBack, 0, lngMask);
				SetReceiveBinaryEventProc.Enabled = true;
			}
			else if (rbepCancel.Checked)
			{
				SetReceiveBinaryEventProc.Enabled = false;
				retVal = crwSetReceiveBinaryEventProc(Convert.ToInt16(Math.Round(Conversion.Val(rbepPortNo.Text))), (int) Math.Round(Conversion.Val(rbepTimeOut.Text)), null, 0, lngMask);
				SetReceiveBinaryEventProc.Enabled = true;
			}
			string resText = SetReceiveBinaryEventProc.Text;
			DisplayResult(retVal, ref resText);
			SetReceiveBinaryEventProc.Text = resText;
		}
		
		/// <summary>
		/// Box index maps to bit value as 0→1, 1→4, 2→256, 3→512, 4→1024, 5→4096, 6→8192, 7→16384,
		/// 8→32768, 9→65536; no box sets 2048. The default boxes 0, 2, 3, 4, 6 and 8 give
		/// 1+256+512+1024+8192+32768 = 42753.
		/// </summary>
		private void SetCommEventProc_Click(object eventSender, System.EventArgs eventArgs)
		{
			RetMsgInitialize();
			int lngMask;
			if (cepCheckAll.CheckState == System.Windows.Forms.CheckState.Checked)
			{
				lngMask = -1;
			}
			else
			{
				lngMask = 0;
				if (cepCheck[0].CheckState == System.Windows.Forms.CheckState.Checked)
				{
					lngMask = checked(lngMask + 1);
				}
				if (cepCheck[1].CheckState == System.Windows.Forms.CheckState.Checked)
				{
					lngMask = checked(lngMask + 4);
				}
				if (cepCheck[2].CheckState == System.Windows.Forms.CheckState.Checked)
				{
					lngMask = checked(lngMask + 256);
				}
				if (cepCheck[3].CheckState == System.Windows.Forms.CheckState.Checked)
				{
					lngMask = checked(lngMask + 512);
				}
				if (cepCheck[4].CheckState == System.Windows.Forms.CheckState.Checked)
				{
					lngMask = checked(lngMask + 1024);
				}
				if (cepCheck[5].CheckState == System.Windows.Forms.CheckState.Checked)
				{
					lngMask = checked(lngMask + 4096);
				}
				if (cepCheck[6].CheckState == System.Windows.Forms.CheckState.Checked)
				{
					lngMask = checked(lngMask + 8192);
				}
				if (cepCheck[7].CheckState == System.Windows.Forms.CheckState.Checked)
				{
					lngMask = checked(lngMask + 16384);
				}
				if (cepCheck[8].CheckState == System.Windows.Forms.CheckState.Checked)
				{
					lngMask = checked(lngMask + 32768);
				}
				if (cepCheck[9].CheckState == System.Windows.Forms.CheckState.Checked)
				{
					lngMask = checked(lngMask + 65536);
				}
			}
			short retVal = default;
			if (cepEntry.Checked)
			{
				CommEventCallBack = new CommEventDelegate(CommEvent);
				SetCommEventProc.Enabled = false;
				retVal = crwSetCommEventProc(Convert.ToInt16(Math.Round(Conversion.Val(cepPortNo.Text))), CommEventCallBack, 0, lngMask);
				SetCommEventProc.Enabled = true;
			}
			else if (cepCancel.Checked)
			{
				SetCommEventProc.Enabled = false;
				retVal = crwSetCommEventProc(Convert.ToInt16(Math.Round(Conversion.Val(cepPortNo.Text))), null, 0, lngMask);
				SetCommEventProc.Enabled = true;
			}
			string resText = SetCommEventProc.Text;
			DisplayResult(retVal, ref resText);
			SetCommEventProc.Text = resText;
		}
		
		/// <summary>
		/// Puts the form's version and the DLL's file version in the title, makes sure the INI file
		/// exists, sets the Get LOG box from the INI logging value, and selects default list
		/// entries.
		/// </summary>
		private void Form1_Load(object eventSender, System.EventArgs eventArgs)
		{
			FileVersionInfo dllInfo;
			string appVersion = string.Empty;
			string comVersion = string.Empty;
			string intINIF = string.Empty;
			
			// LoadFlag stays true until the last line of this method.
			LoadFlag = true;
			
			// The relative path resolves against the current working directory, while the INI path
			// below is built from StartupPath.
			dllInfo = FileVersionInfo.GetVersionInfo(@".\PCardRW32.dll");
			
			INIFName = System.Windows.Forms.Application.StartupPath + "\\" + "PCardRW32.ini";
			appVersion = System.Windows.Forms.Application.ProductVersion;
			
			comVersion = comVersion + dllInfo.FileVersion;

			DLLMajor = DLLMajor + Conversions.ToString(dllInfo.ProductMajorPart);
			
			this.Text = @"PCardRW32.Dll 関数Test Program VB2005 Ver:"+ appVersion + @" [ DLL Ver:"+ comVersion + @" ]";
			
			// If the Application/Name entry does not hold the expected text, CreateINI is called
			// before the logging value is read.
			if (Operators.CompareString(ReadINI("Application", "Name", INIFName), "PCardRW32DLL INI File", false) != 0)
			{
				CreateINI();
			}
			
			intINIF = ReadINI("Log", "Logging", INIFName);
			
			// The logging value means different things by DLL major version: for major 2, "0" is
			// on and "-1" is off; for major 1, "1" is on and "0" is off. Any other combination
			// leaves the box unchanged. The comparisons expect DLLMajor to hold just the major
			// number, e.g. "2".
			if ((Operators.CompareString(DLLMajor, "2", false) == 0 & Operators.CompareString(intINIF, "0", false) == 0) | (Operators.CompareString(DLLMajor, "1", false) == 0 & Operators.CompareString(intINIF, "1", false) == 0))
			{
				ChkGetLOG.Checked = true;
			}
			else if ((Operators.CompareString(DLLMajor, "2", false) == 0 & Operators.CompareString(intINIF, "-1", false) == 0) | (Operators.CompareString(DLLMajor, "1", false) == 0 & Operators.CompareString(intINIF, "0", false) == 0))
			{
				ChkGetLOG.Checked = false;
			}
			
			// These defaults select port 1, 19200 baud, 8 data bits and even parity.
			opPortNo.SelectedIndex = 0;
			opBaudRate.SelectedIndex = 3;
			opDataBit.SelectedIndex = 1;
			opParity.SelectedIndex = 1;
			
			sdData.Text = "\x04\x05";
			
			SendFlag = 0;
			
			repCheckAll.CheckState = System.Windows.Forms.CheckState.Unchecked;
			rbepCheckALL.CheckState = System.Windows.Forms.CheckState.Unchecked;
			cepCheckAll.CheckState = System.Windows.Forms.CheckState.Unchecked;
			
			rdbcchfResReserveF.BackColor = SystemColors.Window;
			rdbcchfResRespF.BackColor = SystemColors.Window;
			rdbcchfResStatF.BackColor = SystemColors.Window;
			
			rdbcchfResReserveS.BackColor = SystemColors.Window;
			rdbcchfResRespS.BackColor = SystemColors.Window;
			rdbcchfResStatS.BackColor = SystemColors.Window;
			
			// OLE colour 0xE0E0E0 has equal components, so these two result boxes are light grey.
			rdbcchfResData.BackColor = ColorTranslator.FromOle(0xE0E0E0);
			rdbcchfResDataLen.BackColor = ColorTranslator.FromOle(0xE0E0E0);
			
			// Index 0 of every port list is port 1.
			cpPortNo.SelectedIndex = 0;
			scrPortNo.SelectedIndex = 0;
			scPortNo.SelectedIndex = 0;
			rrPortNo.SelectedIndex = 0;
			sdPortNo.SelectedIndex = 0;
			rdPortNo.SelectedIndex = 0;
			sbcPortNo.SelectedIndex = 0;
			sbdPortNo.SelectedIndex = 0;
			rbrPortNo.SelectedIndex = 0;
			sbdqPortNo.SelectedIndex = 0;
			rbdPortNo.SelectedIndex = 0;
			repPortNo.SelectedIndex = 0;
			rbepPortNo.SelectedIndex = 0;
			cepPortNo.SelectedIndex = 0;
			sdrrPortNo.SelectedIndex = 0;
			sdbccPortNo.SelectedIndex = 0;
			rdbccPortNo.SelectedIndex = 0;
			rdbcchfPortNo.SelectedIndex = 0;
			crxbcPortNo.SelectedIndex = 0;
			
			LoadFlag = false;
		}
		
		private void Form1_FormClosing(System.Object sender, System.Windows.Forms.FormClosingEventArgs e)
		{
			// Only the port number shown in the crwComDSRCTSsw port list is closed.
			crwClosePort(Convert.ToInt16(Math.Round(Conversion.Val(cpPortNo.Text))));
		}
		
		/// <summary>
		/// Fires for any box in cepCheck, but only box 0 (EVT_CRW_RXCHAR) matters: the RXCHAR call
		/// frame and its six options are enabled only while that box is checked.
		/// </summary>
		private void cepCheck_CheckStateChanged(System.Object eventSender, System.EventArgs eventArgs)
		{
			short Index = cepCheck.GetIndex((CheckBox) eventSender);
			
			if (cepCheck[0].CheckState == System.Windows.Forms.CheckState.Checked)
			{
				FrmEVT_RXCHAR_Return.Enabled = true;
				
				for (short intI = 0; intI <= 5; intI++)
				{
					OpEVT_RXCHAR_Return[intI].Enabled = true;
				}
			}
			else
			{
				FrmEVT_RXCHAR_Return.Enabled = false;
				
				for (short intI = 0; intI <= 5; intI++)
				{
					OpEVT_RXCHAR_Return[intI].Enabled = false;
				}
			}
		}

		/// <summary>
		/// With All Events checked the single boxes are disabled and the RXCHAR frame is enabled,
		/// since all events include RXCHAR. When it is unchecked the boxes are re-enabled and the
		/// frame again follows box 0.
		/// </summary>
		private void cepCheckAll_CheckStateChanged(System.Object eventSender, System.EventArgs eventArgs)
		{
			if (cepCheckAll.CheckState == System.Windows.Forms.CheckState.Checked)
			{
				for (short i = 0; i <= 9; i++)
				{
					cepCheck[i].Enabled = false;
				}

				FrmEVT_RXCHAR_Return.Enabled = true;
				for (short i = 0; i <= 5; i++)
				{
					OpEVT_RXCHAR_Return[i].Enabled = true;
				}
			}
			else
			{
				for (short i = 0; i <= 9; i++)
				{
					cepCheck[i].Enabled = true;
				}
				if (cepCheck[0].CheckState == System.Windows.Forms.CheckState.Checked)
				{
					FrmEVT_RXCHAR_Return.Enabled = true;
					
					for (short i = 0; i <= 5; i++)
					{
						OpEVT_RXCHAR_Return[i].Enabled = true;
					}
				}
				else
				{
					FrmEVT_RXCHAR_Return.Enabled = false;
					
					for (short i = 0; i <= 5; i++)
					{
						OpEVT_RXCHAR_Return[i].Enabled = false;
					}
				}
			}
		}
		
		/// <summary>
		/// The x2 box sets ACKJudge to 0 when checked and 1 when unchecked; an indeterminate state
		/// changes nothing.
		/// </summary>
		private void ChkSendDataBCC_CheckStateChanged(object eventSender, System.EventArgs eventArgs)
		{
			if (ChkSendDataBCC.CheckState == CheckState.Checked)
			{
				rdbcchfiACKJudge.Text = Conversions.ToString(0);
			}
			else if (ChkSendDataBCC.CheckState == CheckState.Unchecked)
			{
				rdbcchfiACKJudge.Text = Conversions.ToString(1);
			}
		}
		
		/// <summary>
		/// CheckedChanged fires for the option being cleared as well as the one being chosen; the
		/// outer test acts only for the newly checked option.
		/// </summary>
		private void OpSendDataBCC_CheckedChanged(object eventSender, System.EventArgs eventArgs)
		{
			if (((RadioButton) eventSender).Checked)
			{
				short Index = OpSendDataBCC.GetIndex((RadioButton) eventSender);
				
				// Option 1 (crwReceiveDataBCC) sets the ACK count to 1 and option 2
				// (crwReceiveDataBCCHF) sets it to 0. Option 3 shows a warning, moves to the
				// callback tab and preselects crwReceiveDataBCC as the RXCHAR call; option 0
				// changes nothing.
				if (OpSendDataBCC[1].Checked)
				{
					sdbccACKCount.Text = Conversions.ToString(1);
				}
				else if (OpSendDataBCC[2].Checked)
				{
					sdbccACKCount.Text = Conversions.ToString(0);
				}
				else if (OpSendDataBCC[3].Checked)
				{
					Interaction.MsgBox("事前にコールバック関数のレスポンス関数を指定してください", MsgBoxStyle.OkOnly, "コールバック関数設定警告");
					SSTab1.SelectedIndex = 4;
					OpEVT_RXCHAR_Return[4].Checked = true;
					OpEVT_RXCHAR_Return[4].Focus();
				}
			}
		}
		
		/// <summary>
		/// Only the Enabled state of the eight boxes changes; their check states are kept, and the
		/// mask code ignores them while All Events is checked.
		/// </summary>
		private void rbepCheckALL_CheckStateChanged(System.Object eventSender, System.EventArgs eventArgs)
		{
			if (rbepCheckALL.CheckState == System.Windows.Forms.CheckState.Checked)
			{
				
				for (short i = 0; i <= 7; i++)
				{
					rbepCheck[i].Enabled = false;
				}
			}
			else
			{
				
				for (short i = 0; i <= 7; i++)
				{
					rbepCheck[i].Enabled = true;
				}
			}
		}
		
		/// <summary>
		/// This mirrors rbepCheckALL_CheckStateChanged for the ten response-event boxes.
		/// </summary>
		private void repCheckAll_CheckStateChanged(System.Object eventSender, System.EventArgs eventArgs)
		{
			if (repCheckAll.CheckState == System.Windows.Forms.CheckState.Checked)
			{
				
				for (short i = 0; i <= 9; i++)
				{
					repCheck[i].Enabled = false;
				}
			}
			else
			{
				
				for (short i = 0; i <= 9; i++)
				{
					repCheck[i].Enabled = true;
				}
			}
		}
		
		private void sbdqSendData_TextChanged(object eventSender, System.EventArgs eventArgs)
		{
			// Length divided by 2.0 shows a fraction for odd lengths, e.g. 5 characters show
			// "2.5".
			sbdqSendDataLen.Text = Conversions.ToString(Strings.Len(sbdqSendData.Text) / 2.0d);
			ToolTip1.SetToolTip(sbdqSendData, sbdqSendData.Text);
			// A leading "16" ticks UHF Command and anything else unticks it, so a manual choice is
			// overwritten whenever the text changes.
			if (Operators.CompareString(Strings.Left(sbdqSendData.Text, 2), "16", false) == 0)
			{
				CheckUHF.CheckState = CheckState.Checked;
			}
			else
			{
				CheckUHF.CheckState = CheckState.Unchecked;
			}
		}
	}
}
