/*
 * Drives a card reader/writer driver DLL over a serial port: click handlers parse the form's text
 * boxes, call the crw* native functions, and pass each return code to DisplayResult for the RetVal
 * line. ResponseEvent, BinaryEvent and CommEvent are handed to the driver through the
 * crwSet*EventProc functions. CommEvent hands receive work to the form's thread with BeginInvoke.
 * Settings go through the kernel32 profile functions, and CreateINI writes a default file whose
 * Logging value depends on DLLMajor, so DLLMajor must be set before CreateINI runs.
 */
using System;
using System.Drawing;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using System.Runtime.InteropServices;
using System.Windows.Forms;

namespace PCRW32_VB2005
{
	/// <summary>
	/// Short and Integer fix the 16- and 32-bit widths of the native callbacks' arguments; text
	/// data arrives as a BSTR, binary data as a pointer to iDataLength bytes.
	/// </summary>
	internal delegate short ResponseEventDelegate(short iPortNo, int lEvent, [MarshalAs(UnmanagedType.BStr)] string lpData, short iDataLength, int pParam);
	/// <summary>
	/// Unlike the response callback, the data stays a raw pointer, so the handler copies the bytes
	/// itself.
	/// </summary>
	internal delegate short BinaryEventDelegate(short iPortNo, int lEvent, IntPtr lpData, short iDataLength, int pParam);
	internal delegate short CommEventDelegate(short iPortNo, int lBufferLength, int lEvent, int pParam);

	internal partial class Form1
	{
		private short SendFlag;
		private float PauseTimems;
		private bool LoadFlag;
		/// <summary>
		/// DLLMajor picks the default Logging value in CreateINI, and INIFName is the profile file
		/// every INI read and write uses.
		/// </summary>
		private string INIFName = string.Empty, DLLMajor = string.Empty;

		// The driver keeps a pointer to each registered delegate, so the delegates are held in
		// fields for as long as they may be called.
		private ResponseEventDelegate ResponseEventCallBack;
		private BinaryEventDelegate BinaryEventCallBack;
		private CommEventDelegate CommEventCallBack;

		[DllImport("PCardRW32.dll", EntryPoint = "crwOpenPort")]
		private static extern short crwOpenPort(short iPortNo, int lBaudRate, string lpDataBit, string lpParity);
		[DllImport("PCardRW32.dll", EntryPoint = "crwClosePort")]
		private static extern short crwClosePort(short iPortNo);
		[DllImport("PCardRW32.dll", EntryPoint = "crwReceiveBinaryReport")]
		private static extern short crwReceiveBinaryReport(short iPortNo, int lTimeOut, short iRetryCount, short iDSRCheck, short iCTSCheck, IntPtr lpData, short iDataLength, ref short piDataLength);
		[DllImport("PCardRW32.dll", EntryPoint = "crwSendBinaryDataQR")]
		private static extern short crwSendBinaryDataQR(short iPortNo, int lTimeOut, short iDSRCheck, short iCTSCheck, byte[] lpData, short iDataLength);
		[DllImport("PCardRW32.dll", EntryPoint = "crwReceiveBinaryData")]
		private static extern short crwReceiveBinaryData(short iPortNo, int lTimeOut, short iDSRCheck, IntPtr lpData, short iDataLength, ref short piDataLength);
		[DllImport("PCardRW32.dll", EntryPoint = "crwSetResponseEventProc")]
		private static extern short crwSetResponseEventProc(short iPortNo, short iRecMode, int lTimeOut, ResponseEventDelegate pResponseEventProc, int pParam, int lEvent);
		[DllImport("PCardRW32.dll", EntryPoint = "crwSetReceiveBinaryEventProc")]
		private static extern short crwSetReceiveBinaryEventProc(short iPortNo, int lTimeOut, BinaryEventDelegate pReceiveBinaryEventProc, int pParam, int lEvent);
		[DllImport("PCardRW32.dll", EntryPoint = "crwSetCommEventProc")]
		private static extern short crwSetCommEventProc(short iPortNo, CommEventDelegate pCommEventProc, int pParam, int lEvent);
		[DllImport("PCardRW32.dll", EntryPoint = "crwComDSRCTSsw")]
		private static extern short crwComDSRCTSsw(short iPortNo, short iDSRCheck, short iCTSCheck);

		/// <summary>
		/// The caller's StringBuilder receives the value, and its capacity is passed as nSize.
		/// </summary>
		[DllImport("KERNEL32.DLL", EntryPoint = "GetPrivateProfileString", CharSet = CharSet.Auto)]
		private static extern int GetPrivateProfileString(string lpAppName, string lpKeyName, string lpDefault, System.Text.StringBuilder lpReturnedString, int nSize, string lpFileName);
		[DllImport("KERNEL32.DLL", EntryPoint = "WritePrivateProfileString")]
		private static extern int WritePrivateProfileString(string lpAppName, string lpKeyName, string lpString, string lpFileName);

		/// <summary>
		/// A missing section or entry returns the empty default. The API copies at most nSize-1
		/// characters plus a terminator, so a value longer than 255 characters comes back cut to
		/// 255.
		/// </summary>
		private string ReadINI(string Section, string Entry, string FileID)
		{
			System.Text.StringBuilder Buffer = new System.Text.StringBuilder(256);
			GetPrivateProfileString(Section, Entry, "", Buffer, Buffer.Capacity, FileID);
			return Buffer.ToString();
		}

		/// <summary>
		/// For example, DLLMajor "2" writes Logging=-1 and "1" writes Logging=0. Any other value
		/// writes an empty Logging entry. The other four entries are fixed defaults.
		/// </summary>
		private void CreateINI()
		{
			string DLLLOG = string.Empty;
			// With the third argument false, the comparison is binary and case-sensitive, and 0
			// means the strings are equal.
			if (Operators.CompareString(DLLMajor, "2", false) == 0)
			{
				DLLLOG = "-1";
			}
			else if (Operators.CompareString(DLLMajor, "1", false) == 0)
			{
				DLLLOG = "0";
			}
			WritePrivateProfileString("Application", "Name", "PCardRW32DLL INI File", INIFName);
			WritePrivateProfileString("Log", "Logging", DLLLOG, INIFName);
			WritePrivateProfileString("Log", "LogFileName", @".\PCardRW32_%03d.log", INIFName);
			WritePrivateProfileString("Delay", "Delay", "0", INIFName);
			WritePrivateProfileString("TimeOut", "WriteFileTimeOut", "5000", INIFName);
		}

		private void OpenPort_Click(object eventSender, System.EventArgs eventArgs)
		{
			RetMsgInitialize();
			OpenPort.Enabled = false;
			// Conversion.Val reads the leading number, so "2" gives 2 and an empty box gives 0.
			// Convert.ToInt16 throws OverflowException above 32767. Strings.Left passes only the
			// parity's first letter, so text starting with "E" sends "E".
			short retVal = crwOpenPort(Convert.ToInt16(Math.Round(Conversion.Val(opPortNo.Text))), (int) Math.Round(Conversion.Val(opBaudRate.Text)), opDataBit.Text, Strings.Left(opParity.Text, 1));
			OpenPort.Enabled = true;
			// The close-port box takes the number only when the open succeeded.
			if (retVal == 0)
			{
				cpPortNo.Text = opPortNo.Text;
			}
			// The button's caption serves as the function name in the result line, round-tripped
			// through the ref parameter.
			string resText = OpenPort.Text;
			DisplayResult(retVal, ref resText);
			OpenPort.Text = resText;
		}

		// Waits PauseTime seconds while the form keeps handling its messages.
		private void Pause(ref float PauseTime)
		{
			// DateAndTime.Timer counts seconds since midnight, so PauseTime 0.1 loops about 100
			// ms. DoEvents inside the loop can run other handlers, including clicks, before Pause
			// returns.
			double start = DateAndTime.Timer;
			while (DateAndTime.Timer < start + PauseTime)
			{
				System.Windows.Forms.Application.DoEvents();
			}
		}

		private void RetMsgInitialize()
		{
			RetVal.Text = "";
			RetVal.BackColor = Color.White;
		}

		// Shows the function name, its return value and what the value means; green only for 0.
		private void DisplayResult(short ret, ref string FuncName)
		{
			string msg;
			// Any code not listed falls to OTHER ERR. For example, 101 yields "name = 101 : PORT
			// ERR" on red.
			switch (ret)
			{
				case 0: msg = "OK/ACK/RESPONSE"; break;
				case 1: msg = "FAILURE/NAK/READY"; break;
				case 2: msg = "BUSY"; break;
				case 100: msg = "PARAM ERR"; break;
				case 101: msg = "PORT ERR"; break;
				case 110: msg = "RES TIMEOUT"; break;
				case 111: msg = "CTS TIMEOUT"; break;
				case 112: msg = "DSR ERR"; break;
				case 120: msg = "BCC ERR"; break;
				case 140: msg = "非同期処理実行中！"; break;
				case 200: msg = "COMM WRITE ERR"; break;
				case 201: msg = "COMM READ ERR"; break;
				default: msg = "OTHER ERR"; break;
			}
			RetVal.Text = FuncName + " = " + Conversions.ToString(ret) + " : " + msg;
			RetVal.BackColor = ret == 0 ? Color.Green : Color.Red;
		}

		// Runs on the driver's thread; the box stays until it is closed.
		private short ResponseEvent(short iPortNo, int lEvent, string lpData, short iDataLength, int pParam)
		{
			// MessageBox.Show blocks, so the driver gets 0 only after the box is closed.
			MessageBox.Show("iPortNo = " + iPortNo.ToString() + " lEvent = " + lEvent.ToString() + " lpData = " + lpData + " iDataLength = " + iDataLength.ToString(), "CallBack結果");
			return 0;
		}

		private short BinaryEvent(short iPortNo, int lEvent, IntPtr lpData, short iDataLength, int pParam)
		{
			// The array is sized to iDataLength even when lpData is null, so a null pointer still
			// prints that many "00" pairs.
			byte[] strData = new byte[iDataLength];
			if (lpData != IntPtr.Zero)
			{
				Marshal.Copy(lpData, strData, 0, iDataLength);
			}
			string wkstrAll = "iPortNo = " + iPortNo.ToString() + " lEvent = " + lEvent.ToString() + " iDataLength = " + iDataLength.ToString() + " lpData = ";
			for (int i = 0; i < iDataLength; i++)
			{
				// Conversion.Hex does not pad, so the code prefixes "0" and keeps the last two
				// characters. For example, 0x0A gives "A", then "0A", then "0A", and 0xAF gives
				// "AF", then "0AF", then "AF".
				wkstrAll = wkstrAll + Strings.Right("0" + Conversion.Hex(strData[i]), 2);
			}
			MessageBox.Show(wkstrAll, "CallBack結果");
			return 0;
		}

		// The option chosen under FrmEVT_RXCHAR_Return shows the event or runs the receive
		// handler of this form that reads what arrived, on the form's thread.
		private short CommEvent(short iPortNo, int lBufferLength, int lEvent, int pParam)
		{
			// If none of options 0, 2 or 3 is checked, the event is only acknowledged with 0.
			if (OpEVT_RXCHAR_Return[0].Checked)
			{
				MessageBox.Show("iPortNo = " + iPortNo.ToString() + " lEvent = " + lEvent.ToString() + " iDataLength = " + lBufferLength.ToString(), "CallBack結果");
			}
			else if (OpEVT_RXCHAR_Return[2].Checked)
			{
				// BeginInvoke only posts the work, so the driver gets its return value at once.
				// The receive click handler then runs later on the form's thread, before the tab
				// switches to page 2.
				BeginInvoke(new MethodInvoker(delegate
				{
					ReceiveBinaryReport_Click(ReceiveBinaryReport, new System.EventArgs());
					SSTab1.SelectedIndex = 2;
				}));
			}
			else if (OpEVT_RXCHAR_Return[3].Checked)
			{
				BeginInvoke(new MethodInvoker(delegate
				{
					ReceiveBinaryData_Click(ReceiveBinaryData, new System.EventArgs());
					SSTab1.SelectedIndex = 3;
				}));
			}
			return 0;
		}
	}

	// Shows an exception that a click handler caught.
	internal static class BaseLib
	{
		/// <summary>
		/// The caption is the exception type's short name.
		/// </summary>
		internal static void ExceptionCatch(Exception exc)
		{
			MessageBox.Show(exc.Message, exc.GetType().Name, MessageBoxButtons.OK, MessageBoxIcon.Error);
		}
	}
}
