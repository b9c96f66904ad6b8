/*
 * Event handlers and helpers of the main form, which pass each native port call to the selected
 * thread and show its result. Each button handler clears the result display, parses its text boxes
 * into arguments and wraps them in a CrwFunction object given to CallCrwFunction. That call runs
 * either on the UI thread or on a Worker. The object then hands itself to a ...ResultInvoker,
 * which reads the outputs from its fields and posts them with BeginInvoke to a ...Result method,
 * which fills the boxes and colours the return code through ErrMsg. The same file also has hex and
 * BSTR conversion helpers, the log switch that rewrites the ini file, and the port cleanup run on
 * close.
 */
using System;
using System.IO;
using System.Drawing;
using System.Diagnostics;
using System.Windows.Forms;
using System.Runtime.InteropServices;
using System.Text;
using System.Globalization;
namespace CS_sample
{
	public partial class Form1 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Open-port flags, indexed by port number minus one. Form1_FormClosing checks entries for
		/// port numbers 1 to 255 and closes each flagged port.
		/// </summary>
		public static bool[] portflag = new bool[256];
		/// <summary>
		/// Form1_FormClosing skips its port scan while this is zero or below.
		/// </summary>
		public static int portcount = 0;

		public static byte[] CommEventFlag = new byte[256];

		// CallCrwFunction hands calls to these threads when a Worker option is chosen.
		private Worker myWorker1;
		private Worker myWorker2;
		private Worker myWorker3;

		// The driver keeps only a pointer to a registered callback; these fields keep the delegates
		// alive while they are registered.
		private CallBack myCallBack;
		private CallBack myCallBackBCC;
		private CallBack2 myCallBack2;
		private CallBack3 myCallBack3;

		/// <summary>
		/// Each of these is a single bit (bits 14, 15 and 16), so several can be combined in one
		/// event mask and tested with a bitwise AND.
		/// </summary>
		private const uint EVT_CRW_RLSD = 0x4000;
		private const uint EVT_CRW_BREAK = 0x8000;
		private const uint EVT_CRW_RING = 0x10000;

		/// <summary>
		/// Runs as the driver's comm-event callback and returns 0 on every path. The order of the
		/// checks matters. The message-box option is tested before the thread check, so that box
		/// can appear straight from the calling thread. Every other option is first reposted to the
		/// UI thread, and the repost then runs one of the receive handlers and switches to its tab.
		/// If no option is checked, nothing happens.
		/// </summary>
		private int crwCallBackCommEventProc(short iPortNo,int lBufferLength,int lEvent,int pParam)
		{
			string stMsg;

			if(this.OpEVT_RXCHAR_Return.Checked)
			{
				stMsg = "iPortNo = " + iPortNo.ToString() +
					" lEvent = " + lEvent.ToString() + " iDataLength = " + lBufferLength.ToString();
				MessageBox.Show(stMsg , "CallBack結果");
			}	
			else if(this.InvokeRequired)
			{
				// The receives below touch the UI, so they are queued onto the UI thread.
				this.BeginInvoke(new CallBack3(this.crwCallBackCommEventProc), iPortNo, lBufferLength, lEvent, pParam);
			}
			else if(this.OpEVT_RXCHAR_Return1.Checked)
			{
				ReceiveData_Click(null, null);
				SSTab1.SelectedTab = this.tabPage2;
			}
			else if(this.OpEVT_RXCHAR_Return2.Checked)
			{
				ReceiveBinaryReport_Click(null, null);
				SSTab1.SelectedTab = this.tabPage3;
			}
			else if(this.OpEVT_RXCHAR_Return3.Checked)
			{
				ReceiveBinaryData_Click(null, null);
				SSTab1.SelectedTab = this.tabPage4;
			}
			else if(this.OpEVT_RXCHAR_Return4.Checked)
			{
				ReceiveDataBCC_Click(null, null);
				SSTab1.SelectedTab = this.tabPage6;
			}
			else if(this.OpEVT_RXCHAR_Return5.Checked)
			{
				ReceiveDataBCCHF_Click(null, null);
				SSTab1.SelectedTab = this.tabPage6;
			}
			return(0);
		}

		private void SetHandshake_Click(object sender, System.EventArgs e)
		{	
			RefreshMsg();
			// Int16.Parse throws on empty, non-numeric or out-of-range text, so a bad entry stops
			// the handler before any call is made.
			short iPortNo = Int16.Parse(shPortNo.Text);
			short iHandshake = Int16.Parse(shHandshake.Text);
			// The result does not come back from this line. CallCrwFunction may run the call on
			// another thread, and the outcome arrives later through crwSetHandshakeResultInvoker.
			CallCrwFunction(new CrwSetHandshakeFunction(iPortNo,iHandshake, new CrwFunction.CrwFunctionResultHandler(this.crwSetHandshakeResultInvoker)));
		}

		private void crwSetHandshakeResult(Int16 ret)
		{
			// Runs on the UI thread, because it is only reached through BeginInvoke in the invoker
			// below.
			RetVal.Text = ret.ToString();
			ErrMsg((uint)ret,"CrwSetHandshake");
		}

		private void crwSetHandshakeResultInvoker(CrwFunction crwFunction)
		{
			// The function object passes itself back as the base type. The cast is what gives
			// access to its result field, and it holds because the invoker is only registered with
			// a CrwSetHandshakeFunction.
			CrwSetHandshakeFunction concreteCrwFunction = (CrwSetHandshakeFunction)crwFunction;
			// The invoker may run on a worker thread, where it may not touch the controls.
			// BeginInvoke posts the return value to the UI thread and returns without waiting.
			this.BeginInvoke(new CrwSetHandshakeResultHandler(this.crwSetHandshakeResult), concreteCrwFunction._ret);
		}

		private void GetHandshakeStatus_Click(object sender, System.EventArgs e)
		{
			RefreshMsg();
			// The ref argument only seeds the function object. The value that is shown later is
			// read from its _piAutoHandshake field in the invoker, not from this local.
			short iPortNo,piAutoHandshake = 0;
			iPortNo = Int16.Parse(shPortNo.Text);
			CallCrwFunction(new CrwGetHandshakeStatusFunction(iPortNo,ref piAutoHandshake, new CrwFunction.CrwFunctionResultHandler(this.crwGetHandshakeStatusResultInvoker)));
		}
			
		private void crwGetHandshakeStatusResult(Int16 ret, Int16 piAutoHandshake)
		{
			shHandshakeRes.Text = piAutoHandshake.ToString();
			RetVal.Text = ret.ToString();
			ErrMsg((uint)ret,"CrwGetHandshakeStatus");
		}

		private void crwGetHandshakeStatusResultInvoker(CrwFunction crwFunction)
		{
			CrwGetHandshakeStatusFunction concreteCrwFunction = (CrwGetHandshakeStatusFunction)crwFunction;
			// The handler takes both the return code and the handshake state, so the two are
			// passed in the same order as crwGetHandshakeStatusResult's parameters.
			this.BeginInvoke(new CrwGetHandshakeStatusResultHandler(this.crwGetHandshakeStatusResult), concreteCrwFunction._ret, concreteCrwFunction._piAutoHandshake);
		}

		private void GetLineStatus_Click(object sender, System.EventArgs e)
		{
			RefreshMsg();
			// The three line-state locals start at 0 and only seed the call.
			// crwGetLineStatusResult shows the values taken from the function object's fields.
			short iPortNo,piCTSLine = 0,piDSRLine = 0,piRLSDLine =0;
			iPortNo = Int16.Parse(glsPortNo.Text);
			CallCrwFunction(new CrwGetLineStatusFunction(iPortNo,ref piCTSLine ,ref piDSRLine ,ref piRLSDLine, new CrwFunction.CrwFunctionResultHandler(this.crwGetLineStatusResultInvoker)));
		}

		private void crwGetLineStatusResult(Int16 ret, Int16 piCTSLine, Int16 piDSRLine,Int16 piRLSDLine)
		{
			glsCTSRes.Text = piCTSLine.ToString();
			glsDSRRes.Text = piDSRLine.ToString();
			glsRLSDRes.Text = piRLSDLine.ToString();
			RetVal.Text = ret.ToString();
			ErrMsg((uint)ret,"CrwGetLineStatus");
		}

		private void crwGetLineStatusResultInvoker(CrwFunction crwFunction)
		{
			CrwGetLineStatusFunction concreteCrwFunction = (CrwGetLineStatusFunction)crwFunction;
			// The four values are passed in the order of CrwGetLineStatusResultHandler: return
			// code, then CTS, DSR and RLSD.
			this.BeginInvoke(new  CrwGetLineStatusResultHandler(this.crwGetLineStatusResult), concreteCrwFunction._ret, concreteCrwFunction._piCTSLine, concreteCrwFunction._piDSRLine,concreteCrwFunction._piRLSDLine);
		}

		private void SetLineControl_Click(object sender, System.EventArgs e)
		{	
			RefreshMsg();
			short iPortNo = Int16.Parse(slcPortNo.Text);
			short iDTRSet = Int16.Parse(slcDTRSet.Text);
			short iRTSSet = Int16.Parse(slcRTSSet.Text);
			short iBreakSet = Int16.Parse(slcBreakSet.Text);
			// The four fields are parsed in order, and the first invalid one throws before any
			// call is made.
			CallCrwFunction(new CrwSetLineControlFunction(iPortNo,iDTRSet,iRTSSet,iBreakSet, new CrwFunction.CrwFunctionResultHandler(this.crwSetLineControlResultInvoker)));
		}

		private void crwSetLineControlResult(Int16 ret)
		{
			RetVal.Text = ret.ToString();
			ErrMsg((uint)ret,"CrwSetLineControl");
		}

		private void crwSetLineControlResultInvoker(CrwFunction crwFunction)
		{
			CrwSetLineControlFunction concreteCrwFunction = (CrwSetLineControlFunction)crwFunction;
			this.BeginInvoke(new CrwSetLineControlResultHandler(this.crwSetLineControlResult), concreteCrwFunction._ret);
		}

		// PI系通信送信（ポート関数は実行済みであることが前提）
		private void PIDataSend_Click(object sender, System.EventArgs e)
		{	
			RefreshMsg();
			// Clearing and repainting at once keeps the last run's status text from staying on
			// screen while a call on the UI thread blocks painting.
			pidsCOMSTS.Clear();
			pidsCOMSTS.Refresh();
			pidsERRSEN.Clear();
			pidsERRSEN.Refresh();
         
			short  iPortNo      = Int16.Parse(pidsPortNo.Text);
			short  iRetryCount  = Int16.Parse(pidsRetryCount.Text);
			short  iDSRCheck    = Int16.Parse(pidsDSRCheck.Text);
			short  iCTSCheck    = Int16.Parse(pidsCTSCheck.Text);
			short  iWidth       = Int16.Parse(pidsWidth.Text);
			short  iHeith       = Int16.Parse(pidsHeith.Text);
			short  iStartX      = Int16.Parse(pidsStartX.Text);
			short  iStartY      = Int16.Parse(pidsStartY.Text);
			// The text is parsed as a signed 32-bit value and then cast. A negative entry
			// therefore becomes a large unsigned value; for example, -1 becomes 4294967295.
			uint   ulTimeOut    = (uint) Int32.Parse(pidsTimeOut.Text);
			uint   ulComBufSize = (uint) Int32.Parse(pidsComBufferSize.Text);
			string szPathFileName   = pidsstrPathFileName.Text;

			// StringはBSTRに代入できないので、BSTR型の変数を用意しておく
			IntPtr bpCOMSTS = ConvertStringToAnsiBSTR("");
			// Each buffer is an empty BSTR allocated here. crwPIDataSendResult frees both of them,
			// whatever the return code, once the call is done.
			IntPtr bpERRSEN = ConvertStringToAnsiBSTR("");
            
			CallCrwFunction(new CrwPIDataSendFunction(iPortNo,iRetryCount,iDSRCheck,iCTSCheck,iWidth,iHeith,
				iStartX,iStartY,ulTimeOut,ulComBufSize,szPathFileName,ref bpCOMSTS,ref bpERRSEN, new CrwFunction.CrwFunctionResultHandler(this.crwPIDataSendResultInvoker)));
		}

		/// <summary>
		/// Runs on the UI thread with the BSTR pointers taken from the function object.
		/// </summary>
		private void crwPIDataSendResult(Int16 ret, ref IntPtr bpCOMSTS, ref IntPtr bpERRSEN)
		{
			if(ret == 0)
			{
				// エラーが無い場合にのみ、まずBSTR情報を正しくMarshalしてStringに変換
				pidsCOMSTS.Text = ConvertAnsiBSTRToString(bpCOMSTS);
				pidsERRSEN.Text = ConvertAnsiBSTRToString(bpERRSEN);
			}

			// 次に確保したBSTRメモリを解放
			Marshal.FreeBSTR(bpCOMSTS);
			Marshal.FreeBSTR(bpERRSEN);

			RetVal.Text = ret.ToString();
			ErrMsg((uint)ret,"crwPIDataSend");
		}

		private void crwPIDataSendResultInvoker(CrwFunction crwFunction)
		{
			CrwPIDataSendFunction concreteCrwFunction = (CrwPIDataSendFunction)crwFunction;
			this.BeginInvoke(new CrwPIDataSendResultHandler(this.crwPIDataSendResult), concreteCrwFunction._ret, concreteCrwFunction._bpCOMSTS, concreteCrwFunction._bpERRSEN);
		}

		// IB系バイナリ送信（ポート関数は実行済みであることが前提）
		private void IBBinarySend_Click(object sender, System.EventArgs e)
		{
			RefreshMsg();
			ibbsCOMSTS.Clear();
			ibbsCOMSTS.Refresh();
			ibbsERRSEN.Clear();
			ibbsERRSEN.Refresh();

			// Unlike the PI send, this call takes no X start position; only Y is parsed.
			short  iPortNo      = Int16.Parse(ibbsPortNo.Text);
			short  iRetryCount  = Int16.Parse(ibbsRetryCount.Text);
			short  iDSRCheck    = Int16.Parse(ibbsDSRCheck.Text);
			short  iCTSCheck    = Int16.Parse(ibbsCTSCheck.Text);
			short  iWidth       = Int16.Parse(ibbsWidth.Text);
			short  iHeith       = Int16.Parse(ibbsHeith.Text);
			short  iStartY      = Int16.Parse(ibbsStartY.Text);
			uint   ulTimeOut    = (uint) Int32.Parse(ibbsTimeOut.Text);
			uint   ulComBufSize = (uint) Int32.Parse(ibbsComBufferSize.Text);
			string szPathFileName   = ibbsstrPathFileName.Text;

            IntPtr bpCOMSTS = ConvertStringToAnsiBSTR("");
            IntPtr bpERRSEN = ConvertStringToAnsiBSTR("");
			
			CallCrwFunction(new CrwIBBinarySendFunction(iPortNo,iRetryCount,iDSRCheck,iCTSCheck,iWidth,iHeith,
                iStartY,ulTimeOut,ulComBufSize,szPathFileName,ref bpCOMSTS,ref bpERRSEN, new CrwFunction.CrwFunctionResultHandler(this.crwIBBinarySendResultInvoker)));
		}

		private void crwIBBinarySendResult(Int16 ret, ref IntPtr bpCOMSTS, ref IntPtr bpERRSEN)
		{
			// Either of these return codes is read as carrying status text. Any other code leaves
			// the two boxes empty, as PIDataSend_Click cleared them.
			if((ret == 0) || (ret == 1) )
			{
				// eスロ用とテスト用の戻りが0と1は値を返す
				ibbsCOMSTS.Text = ConvertAnsiBSTRToString(bpCOMSTS);
				ibbsERRSEN.Text = ConvertAnsiBSTRToString(bpERRSEN);
			}

			// Both BSTRs are released on every return code, matching the allocation in
			// IBBinarySend_Click.
			Marshal.FreeBSTR(bpCOMSTS);
			Marshal.FreeBSTR(bpERRSEN);

			RetVal.Text = ret.ToString();
			ErrMsg((uint)ret,"crwIBBinarySend");
		}

		private void crwIBBinarySendResultInvoker(CrwFunction crwFunction)
		{
			CrwIBBinarySendFunction concreteCrwFunction = (CrwIBBinarySendFunction)crwFunction;
			// The ret field and both BSTR pointers come from the function object, so the ones
			// freed in crwIBBinarySendResult are the pointers it holds after the call.
			this.BeginInvoke(new CrwIBBinarySendResultHandler(this.crwIBBinarySendResult), concreteCrwFunction._ret, concreteCrwFunction._bpCOMSTS, concreteCrwFunction._bpERRSEN);
		}

		//VBのMidステートメント
		private static string Mid(string stTarget, int iStart, int iLength)
		{
			if (iStart <= stTarget.Length)
			{
				if (iStart + iLength - 1 <= stTarget.Length)
				{
					return stTarget.Substring(iStart - 1, iLength);
				}
				else
				{
					return stTarget.Substring(iStart - 1);
				}
			}
			else
			{
				return string.Empty;
			}
		}

		/// <summary>
		/// WinForms raises FormClosing before FormClosed. The open ports are therefore closed in
		/// Form1_FormClosing before these threads are stopped and the process ends.
		/// </summary>
		private void Form1_FormClosed(object sender, System.Windows.Forms.FormClosedEventArgs e)
		{
			//スレッドを破棄
			this.myWorker1.TerminateThread();
			this.myWorker2.TerminateThread();
			this.myWorker3.TerminateThread();
			//プロセスを正常終了(0)
			System.Environment.Exit(0);
		}

		/// <summary>
		/// Reads two characters per output byte, high nibble first. Example: "1F" gives '1' (49) →
		/// 1 &lt;&lt; 4 = 16, then 'F' (70) → 70-65+10 = 15, so the byte is 31 (0x1F). Only '0'-'9'
		/// and upper-case 'A'-'F' are read as digits. Any other character adds 0 for that nibble.
		/// byFor needs at least Length/2 entries.
		/// </summary>
		public static void StrToBin(string strFrm, byte[] byFor)
		{
			byte bUpper, bLower, bHex;
			int i = 0;
			int j = 0;
			while (i < strFrm.Length){
				bUpper = System.Convert.ToByte(strFrm[i]);
				// With an odd-length input, the last pass reads one past the end and throws
				// IndexOutOfRangeException.
				bLower = System.Convert.ToByte(strFrm[i + 1]);

				bHex = 0;


				if (48 <= bUpper && bUpper <= 57) 
				{
				    // The digit's value shifted left by 4 sets the high nibble. For example, '3'
				    // (51) gives 3 << 4 = 48.
				    bHex = (byte)((bUpper -48) << 4);
				}
				else if (65 <= bUpper && bUpper <= 70)
				{
					bHex = (byte)(((bUpper -65) + 10) << 4);
				}

				if (48 <= bLower && bLower <= 57) {
					bHex += (byte)(bLower -48);
				}
				else if (65 <= bLower && bLower <= 70) {
					bHex += (byte)((bLower -65) + 10);
				}
				byFor[j] = bHex;
                j++;
				i = i + 2;
			}	

		}

		/// <summary>
		/// Writes the byte as two upper-case hex characters into strFor and replaces its old value.
		/// Example: 0x3C splits into 3 and 12. 3 + 48 = 51 is '3', and 12 - 10 + 65 = 67 is 'C', so
		/// the result is "3C". Each nibble is 0 to 15, so every byte gives exactly two characters.
		/// </summary>
		public static void BinToStr(byte byFrm, ref string strFor)
		{
			strFor = "";
			byte bUpper;
			byte bLower;

            // Shift_JIS に変換（7F）
            Encoding enc = Encoding.GetEncoding("Shift_JIS");
            byte[] bAry = new byte[1];
			   
			//上位4ビットと下位4ビットに分割
			bUpper = (byte)((byFrm & 0xF0) >> 4);
			bLower = (byte)(byFrm & 0xf);

			//上位4ビット補正(アルバムP93参照)
			if (0 <= bUpper && bUpper <= 9){
				bAry[0] = (byte)(bUpper + 48);
				// Each one-byte array holds an ASCII code from 48-57 or 65-70, which decodes to
				// the same single character in Shift_JIS.
				strFor += enc.GetString(bAry);
			}
			else if (10 <= bUpper && bUpper <= 15){
				bAry[0] = (byte)((bUpper - 10) + 65);
				strFor += enc.GetString(bAry);
			}
			if (0 <= bLower && bLower <= 9){
				bAry[0] = (byte)(bLower + 48);
				strFor += enc.GetString(bAry);
				return;
			}
			else if (10 <= bLower && bLower <= 15) {
				bAry[0] = (byte)((bLower - 10) + 65);
				strFor += enc.GetString(bAry);
				return;
			}

			return;
		}


		/// <summary>
		/// lstrlenA gives the length in ANSI bytes, not in UTF-16 chars. SysAllocStringByteLen
		/// copies that many bytes into a new BSTR that the caller must free with Marshal.FreeBSTR.
		/// For "" this is a zero-length BSTR, which still needs freeing.
		/// </summary>
		private static IntPtr ConvertStringToAnsiBSTR(string sz)
		{
			// C# string →  BSTRへ変換
			return SysAllocStringByteLen(sz, lstrlenA(sz));
		}

		private static string ConvertAnsiBSTRToString(IntPtr bstr)
		{
			// The length comes from the BSTR's own byte-count prefix, not from a terminating zero.
			// The bytes are then decoded with the system ANSI code page.
			return Marshal.PtrToStringAnsi(bstr, SysStringByteLen(bstr));
		}

		/// <summary>
		/// Resets the return-code boxes to empty and white before each call. Refresh repaints them
		/// at once, because with the Main thread option the call runs on the UI thread, and the
		/// screen would not update until it ends.
		/// </summary>
		private void RefreshMsg()
		{
			//入力値もどし
			RetVal.Clear();
			RetVal.BackColor = System.Drawing.Color.White;
			RetVal.Refresh();
			RetMsg.Clear();
			RetMsg.BackColor = System.Drawing.Color.White;
			RetMsg.Refresh();
		}
		/// <summary>
		/// Shows the function name in label126 and colours both boxes, green for 0 and red for
		/// anything else. The return code is cast from short to uint, so a negative code such as -1
		/// becomes 4294967295 and falls to "OTHER ERR".
		/// </summary>
		private void ErrMsg(uint err, string ms)
		{
			label126.Text = ms;
			switch (err)
			{
				case 0:
					RetVal.BackColor = System.Drawing.Color.Green;
					RetMsg.BackColor = System.Drawing.Color.Green;
					RetMsg.Text = "OK/ACK/RESPONSE";
					break;
				case 1:
					RetVal.BackColor = System.Drawing.Color.Red;
					RetMsg.BackColor = System.Drawing.Color.Red;
					RetMsg.Text = "FAILURE/NAK/READY";
					break;
				case 2:
					RetVal.BackColor = System.Drawing.Color.Red;
					RetMsg.BackColor = System.Drawing.Color.Red;
					RetMsg.Text = "BUSY";
					break;
				case 100:
					RetVal.BackColor = System.Drawing.Color.Red;
					RetMsg.BackColor = System.Drawing.Color.Red;
					RetMsg.Text = "PARAM ERR";
					break;
				case 101:
					RetVal.BackColor = System.Drawing.Color.Red;
					RetMsg.BackColor = System.Drawing.Color.Red;
					RetMsg.Text = "PORT ERR";
					break;
				case 110:
					RetVal.BackColor = System.Drawing.Color.Red;
					RetMsg.BackColor = System.Drawing.Color.Red;
					RetMsg.Text = "RES TIMEOUT";
					break;
				case 111:
					RetVal.BackColor = System.Drawing.Color.Red;
					RetMsg.BackColor = System.Drawing.Color.Red;
					RetMsg.Text = "CTS TIMEOUT";
					break;
				case 112:
					RetVal.BackColor = System.Drawing.Color.Red;
					RetMsg.BackColor = System.Drawing.Color.Red;
					RetMsg.Text = "DSR ERR";
					break;
				case 120:
					RetVal.BackColor = System.Drawing.Color.Red;
					RetMsg.BackColor = System.Drawing.Color.Red;
					RetMsg.Text = "BCC ERR";
					break;
				case 200:
					RetVal.BackColor = System.Drawing.Color.Red;
					RetMsg.BackColor = System.Drawing.Color.Red;
					RetMsg.Text = "COMM WRITE ERR";
					break;
				case 201:
					RetVal.BackColor = System.Drawing.Color.Red;
					RetMsg.BackColor = System.Drawing.Color.Red;
					RetMsg.Text = "COMM READ ERR";
					break;
				case 140:
					RetVal.BackColor = System.Drawing.Color.Red;
					RetMsg.BackColor = System.Drawing.Color.Red;
					// Code 140 has its own message. Like every code except 0, it is coloured red.
					RetMsg.Text = "非同期処理実行中！";
					break;
				default:
					RetVal.BackColor = System.Drawing.Color.Red;
					RetMsg.BackColor = System.Drawing.Color.Red;
					RetMsg.Text = "OTHER ERR";
					break;
			}
		}

		/// <summary>
		/// When the all option is checked, the eight single options are disabled, so only the all
		/// setting applies. Unchecking it enables them again.
		/// </summary>
		private void rbepCheckALL_CheckedChanged(object sender, System.EventArgs e)
		{
			if (rbepCheckALL.Checked)
			{
				rbepCheck.Enabled = false;
				rbepCheck2.Enabled = false;
				rbepCheck3.Enabled = false;
				rbepCheck4.Enabled = false;
				rbepCheck5.Enabled = false;
				rbepCheck6.Enabled = false;
				rbepCheck7.Enabled = false;
				rbepCheck8.Enabled = false;
			}
			else
			{
				rbepCheck.Enabled = true;
				rbepCheck2.Enabled = true;
				rbepCheck3.Enabled = true;
				rbepCheck4.Enabled = true;
				rbepCheck5.Enabled = true;
				rbepCheck6.Enabled = true;
				rbepCheck7.Enabled = true;
				rbepCheck8.Enabled = true;
			}
		}

		/// <summary>
		/// This does the same for the ten cep options: they are disabled while the all option is
		/// checked and enabled again when it is cleared.
		/// </summary>
		private void cepCheckAll_CheckedChanged(object sender, System.EventArgs e)
		{
			if (cepCheckAll.Checked)
			{
				cepCheck.Enabled = false;
				cepCheck2.Enabled = false;
				cepCheck3.Enabled = false;
				cepCheck4.Enabled = false;
				cepCheck5.Enabled = false;
				cepCheck6.Enabled = false;
				cepCheck7.Enabled = false;
				cepCheck8.Enabled = false;
				cepCheck9.Enabled = false;
				cepCheck10.Enabled = false;
			}
			else
			{
				cepCheck.Enabled = true;
				cepCheck2.Enabled = true;
				cepCheck3.Enabled = true;
				cepCheck4.Enabled = true;
				cepCheck5.Enabled = true;
				cepCheck6.Enabled = true;
				cepCheck7.Enabled = true;
				cepCheck8.Enabled = true;
				cepCheck9.Enabled = true;
				cepCheck10.Enabled = true;
			}
		}

		private void scrCmdParam_TextChanged(object sender, System.EventArgs e)
		{
			int i = scrCmdParam.TextLength;
			scrParamLen.Text = i.ToString();
		}

		private void sbcSendData_TextChanged(object sender, System.EventArgs e)
		{
			int i;

			// This field holds hex text with two characters per byte, so the count is halved by
			// integer division. For example, 7 characters show as 3.
			i = sbcSendData.TextLength / 2;
			sbcSendDataLen.Text = i.ToString();
		}

		private void sbdSendData_TextChanged(object sender, System.EventArgs e)
		{
			int i;
			i = sbdSendData.TextLength / 2;
			sbdSendDataLen.Text = i.ToString();
		}

		/// <summary>
		/// This does the same for the ten rep options as the other all-handlers.
		/// </summary>
		private void repCheckAll_CheckedChanged_1(object sender, System.EventArgs e)
		{
			if (repCheckAll.Checked)
			{
				repCheck.Enabled = false;
				repCheck2.Enabled = false;
				repCheck3.Enabled = false;
				repCheck4.Enabled = false;
				repCheck5.Enabled = false;
				repCheck6.Enabled = false;
				repCheck7.Enabled = false;
				repCheck8.Enabled = false;
				repCheck9.Enabled = false;
				repCheck10.Enabled = false;
			}
			else
			{
				repCheck.Enabled = true;
				repCheck2.Enabled = true;
				repCheck3.Enabled = true;
				repCheck4.Enabled = true;
				repCheck5.Enabled = true;
				repCheck6.Enabled = true;
				repCheck7.Enabled = true;
				repCheck8.Enabled = true;
				repCheck9.Enabled = true;
				repCheck10.Enabled = true;
			}
		}

		private void sdrrSendData_TextChanged_1(object sender, System.EventArgs e)
		{
			int i;
			// This field is counted in plain characters, not halved.
			i = sdrrSendData.TextLength;
			sdrrSendDataLen.Text = i.ToString();
		}


		private void scCmdParam_TextChanged(object sender, System.EventArgs e)
		{
			int i = scCmdParam.TextLength;
			scParamLen.Text = i.ToString();
		}

		private void sbdqSendData_TextChanged(object sender, System.EventArgs e)
		{
			int i;
			i = sbdqSendData.TextLength / 2;
			sbdqSendDataLen.Text = i.ToString();
		}

		private void sdbccSendData_TextChanged_1(object sender, System.EventArgs e)
		{
			int i;
			i = sdbccSendData.TextLength;
			sdbccSendDataLen.Text = i.ToString();	
		}

		private void OpSendData1_CheckedChanged(object sender, System.EventArgs e)
		{
			// CheckedChanged fires when a radio button is unchecked as well, so the boxes are only
			// cleared when this option becomes the checked one.
			if (OpSendData1.Checked == true)
			{
				rdResData.Clear();
				rdResData.Refresh();
				rdDataLen.Clear();
				rdDataLen.Refresh();
			}
		}

		private void OpSendData2_CheckedChanged(object sender, System.EventArgs e)
		{
			if (OpSendData2.Checked == true)
			{
				rbdResData.Clear();
				rbdResData.Refresh();
			}
		}

		private void OpSendBinaryData_CheckedChanged(object sender, System.EventArgs e)
		{
			if (OpSendBinaryData1.Checked == true)
			{
				rbrResData.Clear();
				rbrResData.Refresh();
				rbrDataLenRes.Clear();
				rbrDataLenRes.Refresh();
			}
		}

		private void OpSendBinaryData3_CheckedChanged(object sender, System.EventArgs e)
		{
			if (OpSendBinaryData3.Checked == true)
			{
				rbrResData.Clear();
				rbrResData.Refresh();
				rbrDataLenRes.Clear();
				rbrDataLenRes.Refresh();
			}
		}

		private void OpSendBinaryDataQR1_CheckedChanged(object sender, System.EventArgs e)
		{
			if (OpSendBinaryDataQR1.Checked == true)
			{
				rbdResData.Clear();
				rbdResData.Refresh();
				rbdDataLenRes.Clear();
				rbdDataLenRes.Refresh();
			}
		}
		
		private void OpSendBinaryDataQR2_CheckedChanged(object sender, System.EventArgs e)
		{
			if (OpSendBinaryDataQR2.Checked == true)
			{
                rbdResData.Clear();
                rbdResData.Refresh();
                rbdDataLenRes.Clear();
                rbdDataLenRes.Refresh();
				// Choosing this send mode also picks the callback option that runs
				// ReceiveBinaryData_Click when data arrives.
				OpEVT_RXCHAR_Return3.Checked = true;
			}
		}

		private void radioButton20_CheckedChanged(object sender, System.EventArgs e)
		{
			// This reads OpSendDataBCC1's state whatever the sender is, and clears the BCC result
			// boxes only when that option is checked.
			if (OpSendDataBCC1.Checked == true)
			{
				rdbccResData.Clear();
				rdbccResDataLen.Clear();
				rdbccResData.Refresh();
				rdbccResDataLen.Refresh();
			}

		}

		private void OpSendDataBCC2_CheckedChanged(object sender, System.EventArgs e)
		{
			if (OpSendDataBCC2.Checked == true)
			{
				rdbcchfResData.Clear();
				rdbcchfResDataLen.Clear();
                rdbcchfResReserveF.Clear();
                rdbcchfResRespF.Clear();
                rdbcchfResStatF.Clear();
                rdbcchfResReserveS.Clear();
                rdbcchfResRespS.Clear();
                rdbcchfResStatS.Clear();

                // Besides being cleared, the boxes are set back to a white background.
                rdbcchfResReserveF.BackColor = System.Drawing.Color.White;
                rdbcchfResRespF.BackColor = System.Drawing.Color.White;
                rdbcchfResStatF.BackColor = System.Drawing.Color.White;
                rdbcchfResReserveS.BackColor = System.Drawing.Color.White;
                rdbcchfResRespS.BackColor = System.Drawing.Color.White;
                rdbcchfResStatS.BackColor = System.Drawing.Color.White;
                rdbcchfResData.BackColor = System.Drawing.Color.White;
                rdbcchfResDataLen.BackColor = System.Drawing.Color.White;

				rdbcchfResData.Refresh();
				rdbcchfResDataLen.Refresh();
                rdbcchfResReserveF.Refresh();
                rdbcchfResRespF.Refresh();
                rdbcchfResStatF.Refresh();
                rdbcchfResReserveS.Refresh();
                rdbcchfResRespS.Refresh();
                rdbcchfResStatS.Refresh();
				
			}
		
		}

		private void OpSendDataBCC4_CheckedChanged(object sender, System.EventArgs e)
		{
			// Sending with OpSendDataBCC4 needs a BCC receive callback option chosen first.
			// Without one, the user is sent to tabPage5 and nothing is cleared.
			if (OpEVT_RXCHAR_Return4.Checked == false && OpEVT_RXCHAR_Return5.Checked == false && OpSendDataBCC4.Checked == true)
			{
				MessageBox.Show("事前にコールバック関数を指定して下さい。","コールバック関数設定警告");
				SSTab1.SelectedTab = this.tabPage5;
				return;
			}

			// Return4 is tested first, so its BCC boxes are cleared when that option is checked.
			// Otherwise the Return5 boxes are cleared when Return5 is checked. This part also runs
			// when OpSendDataBCC4 is being unchecked.
			if (OpEVT_RXCHAR_Return4.Checked == true)
			{
				rdbccResData.Clear();
				rdbccResDataLen.Clear();
				rdbccResData.Refresh();
				rdbccResDataLen.Refresh();
			}
			else if (OpEVT_RXCHAR_Return5.Checked == true)
			{
				rdbcchfResData.Clear();
				rdbcchfResDataLen.Clear();
				rdbcchfResData.Refresh();
				rdbcchfResDataLen.Refresh();
                rdbcchfResReserveF.Clear();
                rdbcchfResRespF.Clear();
                rdbcchfResStatF.Clear();
                rdbcchfResReserveS.Clear();
                rdbcchfResRespS.Clear();
                rdbcchfResStatS.Clear();
                rdbcchfResReserveF.Refresh();
                rdbcchfResRespF.Refresh();
                rdbcchfResStatF.Refresh();
                rdbcchfResReserveS.Refresh();
                rdbcchfResRespS.Refresh();
                rdbcchfResStatS.Refresh();
			}

		}
	
		/// <summary>
		/// Clears the BCC receive boxes each time this callback option becomes the chosen one.
		/// </summary>
		private void OpEVT_RXCHAR_Return4_CheckedChanged(object sender, System.EventArgs e)
		{
			if (OpEVT_RXCHAR_Return4.Checked == true)
			{
				rdbccResData.Clear();
				rdbccResDataLen.Clear();
				rdbccResData.Refresh();
				rdbccResDataLen.Refresh();
			}

		}

		/// <summary>
		/// Clears the data, length and the six F/S status boxes each time this callback option
		/// becomes the chosen one. Unlike OpSendDataBCC2, it leaves their colours unchanged.
		/// </summary>
		private void OpEVT_RXCHAR_Return5_CheckedChanged(object sender, System.EventArgs e)
		{
			if (OpEVT_RXCHAR_Return5.Checked == true)
			{
				rdbcchfResData.Clear();
				rdbcchfResDataLen.Clear();
				rdbcchfResData.Refresh();
				rdbcchfResDataLen.Refresh();
                rdbcchfResReserveF.Clear();
                rdbcchfResRespF.Clear();
                rdbcchfResStatF.Clear();
                rdbcchfResReserveS.Clear();
                rdbcchfResRespS.Clear();
                rdbcchfResStatS.Clear();
                rdbcchfResReserveF.Refresh();
                rdbcchfResRespF.Refresh();
                rdbcchfResStatF.Refresh();
                rdbcchfResReserveS.Refresh();
                rdbcchfResRespS.Refresh();
                rdbcchfResStatS.Refresh();
			}
		}

		private void OpSendCommand1_CheckedChanged(object sender, System.EventArgs e)
		{
			if (OpSendCommand1.Checked == true)
			{
				rrCOMSTS.Clear();
				rrCOMSTS.Refresh();
				rrERRSEN.Clear();
				rrERRSEN.Refresh();
				rrResDATA.Clear();
				rrResDATA.Refresh();
			}
		}
		
		//ＡＣＫ／ＮＡＫ判定タイプ状態表示ここから

		
		private void ChkSendDataBCC_CheckedChanged( object sender, System.EventArgs e )
		{
			// The mapping is inverted: a checked box writes "0" and an unchecked one writes "1".
			if ( ChkSendDataBCC.Checked == true )
			{
				rdbcchfiACKJudge.Text = "0";
			}
			else
			{
				rdbcchfiACKJudge.Text = "1";
			}
		}

		//ＡＣＫ／ＮＡＫ判定タイプ状態表示ここまで

		private void CallCrwFunction(CrwFunction crwFunction)
		{
			Worker selectedThread = GetSelectedThread();
			if (selectedThread == null)
			{
				RunningThread.Text = "Main";
				crwFunction.Call();
			}
			else
			{
				RunningThread.Text = selectedThread.GetName();
				selectedThread.CallCrwFunction(crwFunction);
			}
		}
		
		/// <summary>
		/// Returns null both when Main is chosen and when no thread option is checked, so
		/// CallCrwFunction runs the call on the UI thread in both cases.
		/// </summary>
		private Worker GetSelectedThread()
		{
			if (opThreadMain.Checked)
			{
				return null;
			}
			else if (opThreadWorker1.Checked)
			{
				return myWorker1;
			}
			else if (opThreadWorker2.Checked)
			{
				return myWorker2;
			}
			else if (opThreadWorker3.Checked)
			{
				return myWorker3;
			}
			return null;
		}


		//バージョン情報取得関数
		//ファイル名と保存用の文字列渡し
		//結果はFileVersionに格納される
		//ファイルがないときはfalseを返す
		private bool GetVerion(string FullPath, ref string FileVersion)
		{
	
			// Only a missing file gives false. Any other exception from GetVersionInfo propagates
			// to the caller.
			bool chk = false;

			try
			{
				
				//バージョン情報を取得
				System.Diagnostics.FileVersionInfo ver = 
					System.Diagnostics.FileVersionInfo.GetVersionInfo(FullPath);
				//ファイルバージョンを取得
				FileVersion = ver.FileVersion;
				chk = true;
			}
			catch(System.IO.FileNotFoundException)
			{
			}
			return chk; 
		}

		/// <summary>
		/// Cancel puts the check box back to its earlier state and leaves the file untouched.
		/// Setting Checked in code does not raise Click again. Yes and No both rewrite the file,
		/// and Yes then exits the application.
		/// </summary>
		private void getlogchack_Click(object sender, System.EventArgs e)
		{
			// The value written is -1 when the box is unchecked and 0 when it is checked.
			int log = -1;
			bool IniFilecreat = false;

			System.Windows.Forms.DialogResult result =System.Windows.Forms.MessageBox.Show("LOGのON/OFFを確実にするためには、一度アプリを終了させてください。"+ System.Environment.NewLine +
			"終了させる場合は「はい」を、しない場合は「いいえ」をクリックして下さい","PCRW32_VB",System.Windows.Forms.MessageBoxButtons.YesNoCancel,System.Windows.Forms.MessageBoxIcon.Exclamation ,System.Windows.Forms.MessageBoxDefaultButton.Button3);

			if(result == System.Windows.Forms.DialogResult.Cancel)
			{
				//チェックを元に戻す
				if(getlogchack.Checked == true)
				{
					getlogchack.Checked = false;
				}
				else
				{
					getlogchack.Checked = true;
				}

				return;
			}


			if(getlogchack.Checked == true)
			{
				log = 0;
			}
    
			if(IniFilecreat == false)
			{
				// The path is relative to the current working directory. Code page 932 is
				// Shift_JIS, and the same encoding is used for the write so the rest of the file
				// is kept byte for byte.
				StreamReader sr = new StreamReader(@".\PCardRW32.ini",Encoding.GetEncoding(932));
				string textdata;
				int index = 0;
				int indexcounter = 0;

				double valu;

				textdata = sr.ReadToEnd();
				sr.Close();


				//データのログ設定箇所を探す
				lookuptoken("Logging",textdata,ref index,true);
				// Without a Logging key the file is written back unchanged.
				if(index >= 0)
				{
					nexttoken(textdata,ref index);//パラメータの位置まで持っていく
					
					// The value is taken to be one or two characters long. Example: in "Logging =
					// -1", index stops on '-', the next character '1' parses as a number, so 2
					// characters are removed and log is inserted. For "Logging=0", the character
					// after '0' is not a digit, so only 1 is removed.
					indexcounter = 1;
					// If the value is the last character of the file, index+1 is past the end and
					// this throws IndexOutOfRangeException.
					if(double.TryParse( textdata[index+1].ToString(),NumberStyles.Any, NumberFormatInfo.InvariantInfo, out valu) == true)
					{
						indexcounter++;
					}
					textdata = textdata.Remove(index,indexcounter);
					textdata = textdata.Insert(index,log.ToString());
				}
      
      
				//  iniファイルを新規で書きこみ
				StreamWriter sw = new StreamWriter(@".\PCardRW32.ini",false,Encoding.GetEncoding(932));
				sw.Write(textdata);
				sw.Close();
			}


			if(result == System.Windows.Forms.DialogResult.Yes)
			{
				System.Windows.Forms.Application.Exit();
			}
		}

		private void Form1_FormClosing(object sender, System.EventArgs e )
		{
			short portno = 0;

			// Port numbers run from 1, while portflag is indexed from 0, hence the portno - 1
			// lookup.
			if ( portcount > 0 )
			{
				portno = 1;
				while ( portno < 256 )
				{
					if ( portflag[portno - 1] == true )
					{
						crwClosePort ( portno );
					}
					portno++;
				}
			}
		}

		/// <summary>
		/// With offsetflag set, index ends on the last character of the token. Example: if
		/// "Logging" starts at 10, index becomes 16. If the token is not found, index is -1.
		/// </summary>
		private void lookuptoken( string token, string data, ref int index, bool offsetflag)
		{
			// Only the first occurrence is found, so the token also matches where it sits inside a
			// longer name or text before the real key.
			index = data.IndexOf(token) ;
			if(offsetflag == true && index >= 0)
			{
				index = index + (token.Length -1);
			}
		}

		/// <summary>
		/// Moves index forward at least one character and stops on the first character that is
		/// neither '=' nor a space. Tabs are not skipped. If only those characters remain, the read
		/// past the end throws IndexOutOfRangeException.
		/// </summary>
		private void nexttoken(string data, ref int index)
		{
			char text1 ;
			do
			{
				index += 1;
				text1 = data[index];
			}
			while((text1 == '=') || (text1 == ' '));
		}
		/// <summary>
		/// BeginInvoke calls these delegates with an object array, so each list must match its
		/// Result method's parameters in order and type. A ref parameter gets only a boxed copy, so
		/// changes made to it never reach the caller.
		/// </summary>
		private delegate void CrwClosePortResultHandler(short ret, short portno);
		private delegate void CrwComDSRCTSswResultHandler(short ret);
		private delegate void CrwComRXBufferClearResultHandler(short ret);
		private delegate void CrwGetComDevInfoResultHandler(Boolean ret, ref IntPtr bpDriverDescBSTR, ref IntPtr bpProviderNameBSTR,ref IntPtr bpDriverDateBSTR, ref IntPtr bpDriverVersionBSTR);
		private delegate void CrwGetHandshakeStatusResultHandler(short ret, short piAutoHandshake);
		private delegate void CrwGetLineStatusResultHandler(short ret, short piCTSLine, short piDSRLine, short piRLSDLine);
		private delegate void CrwGetPortNamesResultHandler(Boolean ret, IntPtr bpPortNames, short piNumOfPort);

		private delegate void CrwIBBinarySendResultHandler(short ret, ref IntPtr bpCOMSTS, ref IntPtr bpERRSEN);
		private delegate void CrwOpenPortResultHandler(short ret, short portno);
		private delegate void CrwPIDataSendResultHandler(short ret, ref IntPtr bpCOMSTS, ref IntPtr bpERRSEN);
		private delegate void CrwReceiveBinaryDataResultHandler(short ret, byte[] lpData, ref short piDataLength);
		private delegate void CrwReceiveBinaryReportResultHandler(short ret, byte[] lpData, ref short piDataLength);
		private delegate void CrwReceiveDataBCCHFResultHandler(short ret, short iACKJudge, ref IntPtr bpResReserveF, IntPtr bpResRespF, IntPtr bpResStatF, IntPtr bpResReserveS, IntPtr bpResRespS, IntPtr bpResStatS, IntPtr bpResDATA, ref short piDataLength);
		private delegate void CrwReceiveDataBCCResultHandler(short ret, ref IntPtr bpResDATA, ref short piDataLength);
		private delegate void CrwReceiveDataResultHandler(short ret, ref IntPtr bpResDATA, ref short iDataLength);
		private delegate void CrwReceiveResponseResultHandler(short ret, ref IntPtr bpCOMSTS, ref IntPtr bpERRSEN, ref IntPtr bpResDATA);
		private delegate void CrwSendBinaryCommandRRResultHandler(short ret, byte[] lpReceiveData, ref short piDataLengthReceived);
		private delegate void CrwSendBinaryDataQRResultHandler(short ret, short iPortNo);
		private delegate void CrwSendBinaryDataResultHandler(short ret, short iPortNo);
		private delegate void CrwSendCommandRRResultHandler(short ret, ref IntPtr bpCOMSTS, ref IntPtr bpERRSEN, ref IntPtr bpResDATA);
		private delegate void CrwSendCommandResultHandler(short ret);
		private delegate void CrwSendDataBCCResultHandler(short ret, short iPortNo);
		private delegate void CrwSendDataQRResultHandler(short ret);
		private delegate void CrwSendDataRRResultHandler(short ret, ref IntPtr bpResDATA, ref short piDataLength);
		private delegate void CrwSendDataWRResultHandler(short ret);
		private delegate void CrwSetCommEventProcResultHandler(short ret, short iPortNo, CallBack3 pCommEventProc);
		private delegate void CrwSetHandshakeResultHandler(short ret);
		private delegate void CrwSetLineControlResultHandler(short ret);
		private delegate void CrwSetReceiveBinaryEventProcResultHandler(short ret);
		private delegate void CrwSetReceiveDataBCCEventProcResultHandler(short ret);
		private delegate void CrwSetResponseEventProcResultHandler(short ret);

		/// <summary>
		/// Used by Form1_FormClosing to close each port still flagged open when the form closes.
		/// </summary>
		[DllImport("PCardRW32.dll", EntryPoint="crwClosePort")]
		private static extern short crwClosePort(short iPortNo);
		/// <summary>
		/// CharSet.Ansi marshals the string as ANSI bytes, which matches the byte length given by
		/// lstrlenA.
		/// </summary>
		[DllImport("OleAut32.dll", EntryPoint="SysAllocStringByteLen", ExactSpelling=true, CharSet=CharSet.Ansi)]
		private static extern IntPtr SysAllocStringByteLen(string sz, int len);
		/// <summary>
		/// Reads the byte-count prefix stored just before the BSTR's data, which
		/// ConvertAnsiBSTRToString uses as the length to copy.
		/// </summary>
		[DllImport("OleAut32.dll", EntryPoint="SysStringByteLen", ExactSpelling=true, CharSet=CharSet.Ansi)]
		private static extern int SysStringByteLen(IntPtr bstr);
		/// <summary>
		/// Returns the string's length in ANSI bytes, not counting the terminating zero.
		/// </summary>
		[DllImport("Kernel32.dll", EntryPoint="lstrlenA", ExactSpelling=true, CharSet=CharSet.Ansi)]
		private static extern int lstrlenA(string sz);
	
	}

}
