/*
 * Builds a Windows Forms test bench that calls the serial-port functions of PCardRW32.dll and
 * shows each return value. Every button handler reads its tab's inputs, allocates empty ANSI BSTRs
 * for output strings, wraps the call in a Crw*Function object and hands it to CallCrwFunction with
 * a matching *ResultInvoker. The invoker casts the finished object back and uses BeginInvoke to
 * run the *Result method on the UI thread. That method fills the result boxes, frees the returned
 * BSTRs and reports the code through RetVal and ErrMsg. Open and close results update the shared
 * per-port state (portflag, portcount, CommEventFlag), and some send results chain straight into a
 * receive or event-registration handler.
 */
using System;
using System.Drawing;
using System.Text;
using System.Runtime.InteropServices;
using System.Timers;
using System.Windows.Forms;

namespace CS_sample
{
	public partial class Form1 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Sets up the form title, the default combo selections and the per-port event flags, then
		/// makes sure PCardRW32.ini exists with the expected header. The logging checkbox is set
		/// from that file.
		/// </summary>
		public Form1()
		{
		
			//Windows Form Designer generated code
			InitializeComponent();

			// The title shows the entry assembly's version next to the DLL file version that
			// GetVerion fills in.
			System.Version ver = System.Reflection.Assembly.GetEntryAssembly().GetName().Version;
			string strDLLVer = "";

			//PCARDRW32.DLL Version
			if (!GetVerion("PCardRW32.dll", ref strDLLVer))
			{
				// When GetVerion returns false the DLL version slot holds this text, so the title
				// still builds.
				strDLLVer = " File Not Found !! ";
			}
			//C#で記述したアプリケーションのバージョン（プロジェクト→プロパティ→バージョン情報も同時に変更して下さい）
			this.Text = "PCardRW32.Dll 関数Test Program C#2008 Ver:" + ver + " [ DLL Ver:" + strDLLVer + " ]";

			//GetPortNamesタブRestに表示
			//To initialize the port number indicated on a tab
			opPortNo.SelectedIndex = 0;
			// Index 0 is the first entry in each port combo, so every tab starts on the lowest
			// port until a successful OpenPort moves them all to the opened port.
			scrPortNo.SelectedIndex = 0;
			scPortNo.SelectedIndex = 0;
			rrPortNo.SelectedIndex = 0;
			cpPortNo.SelectedIndex = 0;
			sbcPortNo.SelectedIndex = 0;
			sbdPortNo.SelectedIndex = 0;
			rbrPortNo.SelectedIndex = 0;
			repPortNo.SelectedIndex = 0;
			sdPortNo.SelectedIndex = 0;
			rdPortNo.SelectedIndex = 0;
			sdrrPortNo.SelectedIndex = 0;
			sbdqPortNo.SelectedIndex = 0;
			rbdPortNo.SelectedIndex = 0;
			repPortNo.SelectedIndex = 0;
			rbepPortNo.SelectedIndex = 0;
			cepPortNo.SelectedIndex = 0;
			sdbccPortNo.SelectedIndex = 0;
			rdbccPortNo.SelectedIndex = 0;
			rdbcchfPortNo.SelectedIndex = 0;
			shPortNo.SelectedIndex = 0;
			glsPortNo.SelectedIndex = 0;
			slcPortNo.SelectedIndex = 0;
			glsPortNo.SelectedIndex = 0;
			slcPortNo.SelectedIndex = 0;



			//OpenPortタブ：初期設定　9600bps, 8bit, パリティなし
			//Initial setup by the OpenPort tab: 9600bps, 8bit, no parity
			opBaudRate.SelectedIndex = 2;
			// Data-bit index 1 is mapped to '8' by OpenPort_Click, and parity index 1 is mapped to
			// 'E' there.
			opDataBit.SelectedIndex = 1;
			opParity.SelectedIndex = 1;

			//SendDataタブ：初期データ
			//Initial data by the SendData tab
			sdData.Text = "\x0004\x0005";
			// The preset text is two control characters, so the length box starts at "2"; the
			// length is a count of UTF-16 characters, not bytes.
			int strLength = sdData.TextLength;
			sdDatalen.Text =  strLength.ToString();


			// One flag for each possible port index from 0 to 255, so a flag is found with port
			// number minus one.
			for (int port = 0; port < 256; port++)
			{
				CommEventFlag[port] = 0;
			}


			// Three named Worker instances are created for the form's later use.
			myWorker1 = new Worker("Worker1"); 
			myWorker2 = new Worker("Worker2"); 
			myWorker3 = new Worker("Worker3");

			bool bln = false;
			int iGetNamePos = 0;
			int iGetDLLNamePos = 0;
			string strGetLog = "-1";
			// The INI file is read and written with code page 932 in the working directory; the
			// relative path depends on the process's current directory.
			if (System.IO.File.Exists(".\\PCardRW32.ini"))
			{
				//INIファイル有り
				System.IO.StreamReader objReader = new System.IO.StreamReader(".\\PCardRW32.ini", System.Text.Encoding.GetEncoding(932));
				string stIniFile = objReader.ReadToEnd();
				objReader.Close();
	
				lookuptoken("Name", stIniFile, ref iGetNamePos, true);
				nexttoken(stIniFile, ref iGetNamePos);
				lookuptoken("PCardRW32DLL INI File", stIniFile, ref iGetDLLNamePos, false);
				// The file is kept only when the position reached after the Name key and the next
				// token equals the position where the expected application-name text was found;
				// any other result makes bln true, so the file is rewritten.
				if (iGetNamePos == iGetDLLNamePos)
				{
					//OK
					bln = false;
				}
				else
				{
					//INIファイル更新
					bln = true;
				}
			}
			else
			{
				//INIファイル無し
				bln = true;
			}
			// A missing or unrecognised file is replaced with the default sections (Application,
			// Log, Delay, TimeOut). In that case strGetLog stays "-1", so the logging checkbox
			// ends up unchecked.
			if (bln)
			{
				//--- INIファイルが存在しない場合は作成
				System.IO.StreamWriter objWriter = new System.IO.StreamWriter(".\\PCardRW32.ini", false, System.Text.Encoding.GetEncoding(932));
				// The doubled backslashes in the C# literal become a single escaped pair in the
				// file, so the file holds the log name with one backslash pair.
				objWriter.WriteLine("[Application] \r\nName=PCardRW32DLL INI File\r\n[Log]\r\nLogging=-1\r\nLogFileName=.\\\\PCardRW32_%03d.log\r\n[Delay]\r\nDelay=0\r\n[TimeOut]\r\nWriteFileTimeOut=5000");
				objWriter.Close();
			}
			else
			{
				// The file was recognised, so it is read again to get the Logging value.
				System.IO.StreamReader objReader = new System.IO.StreamReader(".\\PCardRW32.ini", System.Text.Encoding.GetEncoding(932));
				string stIniFile = objReader.ReadToEnd();
				objReader.Close();

				//--- Logging log
				//Logging
				lookuptoken("Logging", stIniFile, ref iGetNamePos, true);
				nexttoken(stIniFile, ref iGetNamePos);
				double val;
				// Only the single character one past the token position is parsed, using invariant
				// culture. A digit that parses gives "-1"; anything else, such as a full-width
				// digit, forces "0".
				if ( double.TryParse(stIniFile[iGetNamePos + 1].ToString(), System.Globalization.NumberStyles.Any, System.Globalization.NumberFormatInfo.InvariantInfo, out val) )
				{
					strGetLog = "-1";	//半角数字(valueはすでにdoubleに格納されています)
				}
				else
				{
					//全角数字などの場合はチェックボックスをFALSEにする。
					strGetLog = "0";	//半角数字(全角数値が記載されているため、強制的に0を返す)
				}
			}
			// The mapping is as written: "0" checks the box and every other value, including the
			// default "-1", clears it.
			if (strGetLog == "0")
			{
				getlogchack.Checked = true;
			}
			else
			{
				getlogchack.Checked = false;
			}
		}



		//COMポートの名称を取得
		//To get the name of a COM port
		private void GetPortNames_Click(object sender, System.EventArgs e)
		{
			// Clears the previous message and empties the result boxes, with Refresh so they
			// repaint before the call.
			RefreshMsg();	//Msg ラベルのクリア
			PortNames.Clear();
			PortNames.Refresh();
			NumOfPort.Clear();
			NumOfPort.Refresh();
			short iNumOfPort = 0;
			// The empty BSTR is passed by ref so the DLL call can store the port-name list in it.
			// crwGetPortNamesResult frees the pointer it receives.
			IntPtr bpPortName = ConvertStringToAnsiBSTR("");

			CallCrwFunction(new CrwGetPortNamesFunction(ref bpPortName, ref iNumOfPort, new CrwFunction.CrwFunctionResultHandler(crwGetPortNamesResultInvoker)));
		}

		// crwGetPortNames 呼出しの結果を受け取る
		// 本コールバックは、開発者が用意したスレッドから呼ばれる可能性がある。
		// その場合は、表示校正のアクセスは禁止されているため、
		// Form.Invoke 又は Form.BeginInvoke を使用して、
		// UIスレッド上で実行されるように制御する必要がある。
		private void crwGetPortNamesResult(bool ret, IntPtr bpPortNames, short piNumOfPort)
		{		
			// On success the BSTR is converted to the port-name text and the count is shown. The
			// function name is displayed on both paths, and only the RetVal colour and text
			// differ.
			if (ret == true)
			{
				PortNames.Text = ConvertAnsiBSTRToString(bpPortNames);
				NumOfPort.Text = piNumOfPort.ToString();

				label126.Text = "crwGetPortNames";	//Msg ラベルに関数名を表示
				RetVal.BackColor = Color.Green;
				RetVal.Text = "TRUE";

			}
			else
			{
				label126.Text = "crwGetPortNames";	//Msg ラベルに関数名を表示
				RetVal.BackColor = Color.Red;
				RetVal.Text = "FALSE";
	
			}
			// The returned BSTR is freed on both success and failure, so each call releases its
			// output string exactly once here.
			Marshal.FreeBSTR(bpPortNames);
		}

		// crwGetPortNames 呼出しの結果を受け取る(crwGetPortNamesResultを呼び出す)
		private void crwGetPortNamesResultInvoker(CrwFunction crwFunction)
		{
			// The cast holds because this invoker is only ever given to CrwGetPortNamesFunction.
			// BeginInvoke queues the result method on the UI thread and returns without waiting.
			CrwGetPortNamesFunction crwGetPortNames = (CrwGetPortNamesFunction)crwFunction;
			BeginInvoke(new CrwGetPortNamesResultHandler(crwGetPortNamesResult), new Object[] { crwGetPortNames._ret,
														crwGetPortNames._bpPortNames, 
														crwGetPortNames._piNumOfPort});
		}

		//指定したポート番号のドライバー情報を取得
		//Get the driver information on the specified port number
		private void GetComDevInfo_Click(object sender, System.EventArgs e)
		{
			RefreshMsg();	//Msg ラベルのクリア
			
			// The labels are reset to bare prefixes first, so a failed query does not leave the
			// previous port's driver details on screen.
			LbComDevInfo_0.Text = "Desc    :";
			LbComDevInfo_1.Text = "Provider:";
			LbComDevInfo_2.Text = "Date    :";
			LbComDevInfo_3.Text = "Version :";
			
			// short.Parse throws if the port combo text is empty or not a number, and that happens
			// before any BSTR is allocated.
			short iPortNo = short.Parse(opPortNo.Text);
			IntPtr bpDriverDescBSTR = ConvertStringToAnsiBSTR(string.Empty);
			IntPtr bpProviderNameBSTR = ConvertStringToAnsiBSTR(string.Empty);
			IntPtr bpDriverDateBSTR = ConvertStringToAnsiBSTR(string.Empty);
			IntPtr bpDriverVersionBSTR = ConvertStringToAnsiBSTR(string.Empty);


			// Four empty BSTRs are passed by ref for the description, provider, date and version
			// strings the DLL fills in.
			CallCrwFunction(new CrwGetComDevInfoFunction(iPortNo, ref bpDriverDescBSTR, ref bpProviderNameBSTR, ref bpDriverDateBSTR, ref bpDriverVersionBSTR, new CrwFunction.CrwFunctionResultHandler(crwGetComDevInfoResultInvoker)));
			
		}

		/// <summary>
		/// All four strings are converted before any freeing, because the pointers cannot be read
		/// after FreeBSTR.
		/// </summary>
		private void crwGetComDevInfoResult(bool ret, ref IntPtr bpDriverDescBSTR, ref IntPtr bpProviderNameBSTR, ref IntPtr bpDriverDateBSTR, ref IntPtr bpDriverVersionBSTR)
		{
			string Dversion_strPtr = ConvertAnsiBSTRToString(bpDriverVersionBSTR);
			string DName_strPtr = ConvertAnsiBSTRToString(bpDriverDescBSTR);
			string DProvider_strPtr = ConvertAnsiBSTRToString(bpProviderNameBSTR);
			string DDate_strPtr = ConvertAnsiBSTRToString(bpDriverDateBSTR);

			// The labels and tooltips are filled only when the description is non-empty and ret is
			// true. RetVal still follows ret alone, so TRUE with an empty description leaves just
			// the prefixes.
			if (DName_strPtr != "")
			{
				if (ret == true)
				{
					// The port suffix is taken from opPortNo at display time, so changing the
					// combo before the result arrives changes the label.
					LbComDevInfo_0.Text = "Desc    :" + DName_strPtr + "(COM" + opPortNo.Text + ")";
					toolTip1.SetToolTip(LbComDevInfo_0, DName_strPtr + "(COM" + opPortNo.Text + ")");
					LbComDevInfo_1.Text = "Provider:" +  DProvider_strPtr;
					toolTip1.SetToolTip(LbComDevInfo_1, DProvider_strPtr);
					LbComDevInfo_2.Text = "Date    :" + DDate_strPtr;
					toolTip1.SetToolTip(LbComDevInfo_2, DDate_strPtr);
					LbComDevInfo_3.Text = "Version :" + Dversion_strPtr;
					toolTip1.SetToolTip(LbComDevInfo_3, Dversion_strPtr);
				}
			}

			// All four BSTRs are freed on every path, including when nothing was displayed.
			Marshal.FreeBSTR(bpDriverDescBSTR);
			Marshal.FreeBSTR(bpProviderNameBSTR);
			Marshal.FreeBSTR(bpDriverDateBSTR);
			Marshal.FreeBSTR(bpDriverVersionBSTR);
			//ポートが存在して、情報を受取った場合はTRUE
			if (ret == true)
			{
				label126.Text = "crwGetComDevInfo";    //function name is display in a Msg label
				RetVal.BackColor = Color.Green;
				RetVal.Text = "TRUE";
				//TRUE returns if a port exists and it receives information.

			}
			//ポートが存在しない、又は情報を得る時にエラー状態がある場合はFALSE
			else
			{
				label126.Text = "crwGetComDevInfo";	//function name is display in a Msg label
				RetVal.BackColor = Color.Red;
				RetVal.Text = "FALSE";
				//FALSE returns if there are no ports or there is an error state when acquiring information
			}
		}

		private void crwGetComDevInfoResultInvoker(CrwFunction crwFunction)
		{
			CrwGetComDevInfoFunction crwGetComDevInfo = (CrwGetComDevInfoFunction)crwFunction;
			// The four BSTR fields are boxed into the argument array in the same order as the
			// crwGetComDevInfoResult parameters.
			BeginInvoke(new CrwGetComDevInfoResultHandler(crwGetComDevInfoResult), new Object[] { crwGetComDevInfo._ret,
														crwGetComDevInfo._bpDriveDesc, 
														crwGetComDevInfo._bpProviderName, 
														crwGetComDevInfo._bpDriverDate, 
														crwGetComDevInfo._bpDriverVersion});
		}

		//Openポート
		//Open port
		private void OpenPort_Click(object sender, System.EventArgs e)
		{
			RefreshMsg();	//Msg ラベルのクリア

			// uint.Parse reads the baud rate from the combo text itself, so the list entries must
			// be plain numbers.
			short iPortNo = short.Parse(opPortNo.Text);
			uint iBaudRate = uint.Parse(opBaudRate.Text);
			char iDataBits;
			char iParity;
			// Index 0 gives 7 data bits; index 1 and anything else, including -1 when nothing is
			// selected, give 8.
			switch (opDataBit.SelectedIndex)
			{
				case 0:
					iDataBits = '7';
					break;
				case 1:
					iDataBits = '8';
					break;
				default:
					iDataBits = '8';
					break;
			}
			// Index 0 gives 'N', 1 gives 'E', 2 gives 'O', and any other index falls back to 'E'.
			switch (opParity.SelectedIndex)
			{
				case 0:
					iParity = 'N';
					break;
				case 1:
					iParity = 'E';
					break;
				case 2:
					iParity = 'O';
					break;
				default:
					iParity = 'E';
					break;
			}


			// The addresses of the two local chars are passed into the function object, which
			// needs an unsafe block and a project compiled with unsafe code allowed.
			unsafe
			{
			CallCrwFunction(new CrwOpenPortFunction(iPortNo, iBaudRate,  &iDataBits , &iParity, new CrwFunction.CrwFunctionResultHandler(crwOpenPortResultInvoker)));
			}
			
		}

		/// <summary>
		/// Zero means the port opened. For example, opening port 3 moves every tab's port combo to
		/// index 2, sets portflag[2] and adds one to portcount.
		/// </summary>
		private void crwOpenPortResult(short ret, short portno)
		{
			//正常に Open したポートだけコンボボックスに設定しておく
			if (ret == 0)
			{
				scrPortNo.SelectedIndex = portno - 1;
				scPortNo.SelectedIndex = portno - 1;
				rrPortNo.SelectedIndex = portno - 1;
				sdPortNo.SelectedIndex = portno - 1;
				rdPortNo.SelectedIndex = portno - 1;
				sbcPortNo.SelectedIndex = portno - 1;
				sbdPortNo.SelectedIndex = portno - 1;
				rbrPortNo.SelectedIndex = portno - 1;
				sbdqPortNo.SelectedIndex = portno - 1;
				rbdPortNo.SelectedIndex = portno - 1;
				sdrrPortNo.SelectedIndex = portno - 1;
				sdbccPortNo.SelectedIndex = portno -1;
				rdbccPortNo.SelectedIndex = portno -1;
				rdbcchfPortNo.SelectedIndex = portno -1;
				repPortNo.SelectedIndex = portno - 1;
                rbepPortNo.SelectedIndex = portno - 1;
                bccPortNo.SelectedIndex = portno - 1;
				cepPortNo.SelectedIndex = portno - 1;
				shPortNo.SelectedIndex = portno - 1;
				glsPortNo.SelectedIndex = portno - 1;
				slcPortNo.SelectedIndex = portno - 1;
				pidsPortNo.SelectedIndex = portno - 1;
				ibbsPortNo.SelectedIndex = portno - 1;
				cpPortNo.SelectedIndex = portno - 1;
				crxbcPortNo.SelectedIndex = portno - 1;

				// portflag is indexed by port number minus one and portcount counts successful
				// opens; crwClosePortResult reverses both.
				portflag[portno - 1] = true;
				portcount++;
			}
			// The raw return code is shown on every path, and ErrMsg turns it into the message
			// label text. A negative short becomes a large value in the uint cast.
			RetVal.Text = ret.ToString();
			ErrMsg((uint)ret, "crwOpenPort");	//Msg ラベルにエラー内容を表示
		}

		private void crwOpenPortResultInvoker(CrwFunction crwFunction)
		{
			CrwOpenPortFunction crwOpenPort = (CrwOpenPortFunction)crwFunction;
			// _iPortNo is passed back so the result method knows which port's combos and flags to
			// update.
			BeginInvoke(new CrwOpenPortResultHandler(crwOpenPortResult), new Object[] { crwOpenPort._ret, crwOpenPort._iPortNo });
		}

		//Closeポート
		//Close port
		private void ClosePort_Click(object sender, System.EventArgs e)
		{
			RefreshMsg();	//Msg ラベルのクリア

			short iPortNo;
			// With no selection, SelectedIndex is -1 and port 1 is used. Otherwise the port is the
			// index plus one, so index 0 closes port 1.
			if (cpPortNo.SelectedIndex < 0)
			{
				iPortNo = 1;
			}
			else
			{
				iPortNo = (short )(cpPortNo.SelectedIndex + 1);
			}
			CallCrwFunction(new CrwClosePortFunction(iPortNo, new CrwFunction.CrwFunctionResultHandler(crwClosePortResultInvoker)));
		}

		/// <summary>
		/// On a successful close the port's event flag is zeroed, its portflag cleared and
		/// portcount lowered, matching the open handler's bookkeeping.
		/// </summary>
		private void crwClosePortResult(short ret, short portno)
		{
			//正常に ClosePort したらイベント要求フラグをクリアしておく
			if (ret == 0)
			{
				CommEventFlag[portno - 1] = 0;
				portflag[portno - 1] = false;
				portcount--;
			}
			RetVal.Text = ret.ToString();
			ErrMsg((uint)ret, "crwClosePort");	//Msg ラベルにエラー内容を表示
		}

		private void crwClosePortResultInvoker(CrwFunction crwFunction)
		{
			CrwClosePortFunction crwClosePort = (CrwClosePortFunction)crwFunction;
			BeginInvoke(new CrwClosePortResultHandler(crwClosePortResult), new Object[] { crwClosePort._ret, crwClosePort._iPortNo });
		}

		//Send Command(WR),Receive Response(R)
		private void SendCommandRR_Click(object sender, System.EventArgs e)
		{
			RefreshMsg();	//Msg ラベルのクリア

			scrCOMSTS.Clear();
			scrCOMSTS.Refresh();
			scrERRSEN.Clear();
			scrERRSEN.Refresh();
			scrResDATA.Clear();
			scrResDATA.Refresh();

			// Every numeric field is parsed before the call, so an empty or non-numeric box throws
			// a FormatException in the click handler. The timeouts are parsed as int and then cast
			// to uint.
			short iPortNo = short.Parse(scrPortNo.Text);
			short iRecMode = short.Parse(scrRecMode.Text);
			uint iTimeOut = (uint )(int.Parse(scrTimeOut.Text));
			uint iBusyTimeOut = (uint )(int.Parse(scrBusyTimeOut.Text));

			IntPtr bpCOMSTS = ConvertStringToAnsiBSTR("");
			IntPtr bpERRSEN = ConvertStringToAnsiBSTR("");
			IntPtr bpResDATA = ConvertStringToAnsiBSTR("");
			// The DSR check value comes from the text of the scrDSRCheck control as a short, not
			// from a checkbox state.
			short SelectedChecked = short.Parse(scrDSRCheck.Text);
			string iCmdCode = scrCmdCode.Text;
			string iCmdParam = scrCmdParam.Text;
			// The parameter length is the character count of the parameter text, cast to short.
			short iParameterLength=(short)(scrCmdParam.TextLength);




			CallCrwFunction(new CrwSendCommandRRFunction(iPortNo, iRecMode, iTimeOut, iBusyTimeOut, SelectedChecked, iCmdCode, iCmdParam, iParameterLength, ref bpCOMSTS, ref bpERRSEN, ref bpResDATA, new CrwFunction.CrwFunctionResultHandler(crwSendCommandRRResultInvoker)));


		}

		/// <summary>
		/// The status, error and response strings are shown only when ret is 0, but the three BSTRs
		/// are freed whatever the result.
		/// </summary>
		private void crwSendCommandRRResult(short ret, ref IntPtr bpCOMSTS, ref IntPtr bpERRSEN, ref IntPtr bpResDATA)
		{
			//正常時（ret = 0）はＩＯステータス等を表示
			if (ret == 0)
			{
				scrCOMSTS.Text = ConvertAnsiBSTRToString(bpCOMSTS);
				scrERRSEN.Text = ConvertAnsiBSTRToString(bpERRSEN);
				scrResDATA.Text = ConvertAnsiBSTRToString(bpResDATA);
				toolTip1.SetToolTip(scrResDATA, scrResDATA.Text);
			}
			Marshal.FreeBSTR(bpCOMSTS);
			Marshal.FreeBSTR(bpERRSEN);
			Marshal.FreeBSTR(bpResDATA);
			RetVal.Text = ret.ToString();
			ErrMsg((uint)ret, "crwSendCommandRR");	//Msg ラベルにエラー内容を表示
		}

		private void crwSendCommandRRResultInvoker(CrwFunction crwFunction)
		{
			CrwSendCommandRRFunction crwSendCommandRR = (CrwSendCommandRRFunction)crwFunction;
			// The BSTR fields are sent in the same order as the result method's COMSTS, ERRSEN,
			// ResDATA parameters.
			BeginInvoke(new CrwSendCommandRRResultHandler(this.crwSendCommandRRResult), new Object[] { crwSendCommandRR._ret,
											 crwSendCommandRR._bpCOMSTS, 
											 crwSendCommandRR._bpERRSEN,
											 crwSendCommandRR._bpResDATA});
		}

		//SendCommand
		private void SendCommand_Click(object sender, System.EventArgs e)
		{
			RefreshMsg();	//Msg ラベルのクリア
			short iPortNo = short.Parse(scPortNo.Text);
			uint iTimeOut = (uint )(int.Parse(scTimeOut.Text));
			short SelectedChecked = short.Parse(scDSRCheck.Text);
			short iParameterLength;

			string iCmdCode = scCmdCode.Text;
			string iCmdParam = scCmdParam.Text;
			iParameterLength=(short)(scCmdParam.TextLength);

			CallCrwFunction(new CrwSendCommandFunction(iPortNo, iTimeOut, SelectedChecked, iCmdCode, iCmdParam, iParameterLength, new CrwFunction.CrwFunctionResultHandler(crwSendCommandResultInvoker)));
		}

		/// <summary>
		/// The follow-up action does not depend on ret. OpSendCommand1 immediately starts a Receive
		/// Response call, and OpSendCommand2 switches to tabPage5, ticks repEntry and registers the
		/// response event.
		/// </summary>
		private void crwSendCommandResult(short ret)
		{
			RetVal.Text = ret.ToString();
			ErrMsg((uint)ret, "crwSendCommand");	//Msg ラベルにエラー内容を表示
			if (OpSendCommand1.Checked == true)
			{
				// Passing null sender and args works because the click handlers shown here never
				// read them.
				ReceiveResponse_Click(null, null);
			}
			else if (OpSendCommand2.Checked == true)
			{
				SSTab1.SelectedTab = tabPage5;
				repEntry.Checked = true;
				SetResponseEventProc_Click(null, null);
			}
		}

		private void crwSendCommandResultInvoker(CrwFunction crwFunction)
		{
			CrwSendCommandFunction crwSendCommand = (CrwSendCommandFunction)crwFunction;
			BeginInvoke(new CrwSendCommandResultHandler(crwSendCommandResult), new Object[] { crwSendCommand._ret, });
		}

		//Receive Response
		private void ReceiveResponse_Click(object sender, System.EventArgs e)
		{
			RefreshMsg();	//Msg ラベルのクリア

			rrCOMSTS.Clear();
			rrCOMSTS.Refresh();
			rrERRSEN.Clear();
			rrERRSEN.Refresh();
			rrResDATA.Clear();
			rrResDATA.Refresh();

			short iPortNo = short.Parse(rrPortNo.Text);
			short iRecMode = short.Parse(rrRecMode.Text);
			uint iTimeOut = (uint )(int.Parse(rrTimeOut.Text));

			IntPtr bpCOMSTS = ConvertStringToAnsiBSTR("");
			IntPtr bpERRSEN = ConvertStringToAnsiBSTR("");
			IntPtr bpResDATA = ConvertStringToAnsiBSTR("");

			short  SelectedChecked = short.Parse(rrDSRCheck.Text);


			CallCrwFunction(new CrwReceiveResponseFunction(iPortNo, iRecMode, iTimeOut, SelectedChecked, ref bpCOMSTS, ref bpERRSEN, ref bpResDATA, new CrwFunction.CrwFunctionResultHandler(crwReceiveResponseResultInvoker)));
		}

		/// <summary>
		/// Codes 0, 1 and 2 all count as a normal result and display the returned strings; any
		/// other code only shows RetVal and the message.
		/// </summary>
		private void crwReceiveResponseResult(short ret, ref IntPtr bpCOMSTS, ref IntPtr bpERRSEN, ref IntPtr bpResDATA)
		{
			//正常時（ret < 3）はＩＯステータス等を表示
			if (ret == 0 || ret == 1 || ret == 2)
			{
				rrCOMSTS.Text = ConvertAnsiBSTRToString(bpCOMSTS);
				rrERRSEN.Text = ConvertAnsiBSTRToString(bpERRSEN);
				rrResDATA.Text = ConvertAnsiBSTRToString(bpResDATA);
				toolTip1.SetToolTip(rrResDATA, rrResDATA.Text);
			}
			Marshal.FreeBSTR(bpCOMSTS);
			Marshal.FreeBSTR(bpERRSEN);
			Marshal.FreeBSTR(bpResDATA);
			RetVal.Text = ret.ToString();
			ErrMsg((uint)ret, "crwReceiveResponse");	//Msg ラベルにエラー内容を表示
		}

		private void crwReceiveResponseResultInvoker(CrwFunction crwFunction)
		{
			CrwReceiveResponseFunction crwReceiveResponse = (CrwReceiveResponseFunction)crwFunction;
			BeginInvoke(new CrwReceiveResponseResultHandler(crwReceiveResponseResult), new Object[] { crwReceiveResponse._ret,
												 crwReceiveResponse._bpCOMSTS,
												 crwReceiveResponse._bpERRSEN,
												 crwReceiveResponse._bpResDATA});
		}

		//SendDataWR
		private void SendDataWR_Click(object sender, System.EventArgs e)
		{
			RefreshMsg();	//Msg ラベルのクリア

			short iPortNo = short.Parse(sdPortNo.Text);
			short SelectedChecked = short.Parse(sdDSRCheck.Text);

			uint iTimeOut = (uint )(int.Parse(sdTimeOut.Text));
			// The same sdData text and character count feed both SendDataWR and SendDataQR.
			string iWriteData = sdData.Text;
			short iDataLength=(short)(sdData.TextLength);

			CallCrwFunction(new CrwSendDataWRFunction(iPortNo, iTimeOut, SelectedChecked, iWriteData, iDataLength, new CrwFunction.CrwFunctionResultHandler(crwSendDataWRResultInvoker)));
		}

		private void crwSendDataWRResult(short ret)
		{
			RetVal.Text = ret.ToString();
			ErrMsg((uint)ret, "crwSendDataWR");	//Msg ラベルにエラー内容を表示
		}

		private void crwSendDataWRResultInvoker(CrwFunction crwFunction)
		{
			CrwSendDataWRFunction crwSendDataWR = (CrwSendDataWRFunction)crwFunction;
			BeginInvoke(new CrwSendDataWRResultHandler(crwSendDataWRResult), new Object[] { crwSendDataWR._ret, });
		}

		//SendData
		private void SendDataQR_Click(object sender, System.EventArgs e)
		{
			RefreshMsg();	//Msg ラベルのクリア

			short  iPortNo= short.Parse(sdPortNo.Text);

			short SelectedChecked = short.Parse(sdDSRCheck.Text);
			uint iTimeOut = (uint )(int.Parse(sdTimeOut.Text));
			string iWriteData= sdData.Text;
			short iDataLength=(short)(sdData.TextLength);

			CallCrwFunction(new CrwSendDataQRFunction(iPortNo, iTimeOut , SelectedChecked, iWriteData, iDataLength, new CrwFunction.CrwFunctionResultHandler(crwSendDataQRResultInvoker)));
		}

		/// <summary>
		/// This runs on the UI thread, so the Sleep of TxtTimeSendData milliseconds freezes the
		/// form before the chained receive. int.Parse throws if that box is not numeric.
		/// </summary>
		private void crwSendDataQRResult(short ret)
		{
			int iTimeSendData = int.Parse(TxtTimeSendData.Text);	
			RetVal.Text = ret.ToString();
			ErrMsg((uint)ret, "crwSendDataQR");	//Msg ラベルにエラー内容を表示
			// The two options are tested independently, not with else, so each checked option runs
			// its own sleep and receive.
			if (OpSendData1.Checked == true)
			{
				System.Threading.Thread.Sleep(iTimeSendData);
				ReceiveData_Click(null, null);	//Receive Data
			}
			if (OpSendData2.Checked == true)
			{
				System.Threading.Thread.Sleep(iTimeSendData);
				// The binary-data tab is selected after the receive call has been queued.
				ReceiveBinaryData_Click(null, null);	//Receive Binary Data
				SSTab1.SelectedTab = tabPage4;
			}
		}

		private void crwSendDataQRResultInvoker(CrwFunction crwFunction)
		{
			CrwSendDataQRFunction crwSendDataQR = (CrwSendDataQRFunction)crwFunction;
			BeginInvoke(new CrwSendDataQRResultHandler(crwSendDataQRResult), new Object[] { crwSendDataQR._ret, });
		}

		//ReceiveData
		private void ReceiveData_Click(object sender, System.EventArgs e)
		{
			short iPortNo;
			short SelectedChecked;
			short iDataLength = 0;
			RefreshMsg();	//Msg ラベルのクリア
			rdResData.Clear();
			rdResData.Refresh();
			rdDataLen.Clear();
			rdDataLen.Refresh();

			IntPtr bpResDATA = ConvertStringToAnsiBSTR("");

			iPortNo = short.Parse(rdPortNo.Text);


			SelectedChecked = short.Parse(rdDSRCheck.Text);

			// iDataLength is passed by ref so the received length can come back next to the data
			// BSTR.
			CallCrwFunction(new CrwReceiveDataFunction(iPortNo,SelectedChecked, ref bpResDATA, ref iDataLength, new CrwFunction.CrwFunctionResultHandler(crwReceiveDataResultInvoker)));
		}

		/// <summary>
		/// Data and length are shown only on ret 0, and the BSTR is freed on every path.
		/// </summary>
		private void crwReceiveDataResult(short ret, ref IntPtr bpResDATA, ref short iDataLength)
		{
			//正常時（実行結果=0、受信データ長>0）はData を表示
			if (ret == 0)
			{
				rdResData.Text = ConvertAnsiBSTRToString(bpResDATA);
				rdDataLen.Text = iDataLength.ToString();
				toolTip1.SetToolTip(rdResData, rdResData.Text);
			}
			Marshal.FreeBSTR(bpResDATA);
			RetVal.Text = ret.ToString();
			ErrMsg((uint)ret, "crwReceiveData");	//Msg ラベルにエラー内容を表示
		}

		private void crwReceiveDataResultInvoker(CrwFunction crwFunction)
		{
			CrwReceiveDataFunction crwReceiveData = (CrwReceiveDataFunction)crwFunction;
			// _iDataLength is boxed here, so the ref parameter in the result method refers to the
			// boxed copy, not the function object's field.
			BeginInvoke(new CrwReceiveDataResultHandler(crwReceiveDataResult), new Object[] { crwReceiveData._ret, crwReceiveData._bpResDATA, crwReceiveData._iDataLength});
		}

		//SendDataRR
		private void SendDataRR_Click(object sender, System.EventArgs e)
		{
			short iPortNo;
			short iRetryCount;
			uint iTimeOut;
			short SelectedChecked;

			short iDataLength = 0;
			short piDataLength = 0;
			RefreshMsg();	//ラベルのクリア
			sdrrResData.Clear();
			sdrrResDataLen.Clear();
			sdrrResData.Refresh();
			sdrrResDataLen.Refresh();

			IntPtr bpResDATA = ConvertStringToAnsiBSTR("");

			iPortNo = short.Parse(sdrrPortNo.Text);
			iRetryCount = short.Parse(sdrrRetryCount.Text);
			SelectedChecked=short.Parse(sdrrDSRCheck.Text);
			// This timeout is parsed directly as uint, so a negative entry throws instead of
			// wrapping as the int-then-cast handlers do.
			iTimeOut = uint.Parse(sdrrTimeOut.Text);
			string iWriteData = sdrrSendData.Text;
			iDataLength=(short)(sdrrSendData.TextLength);

			CallCrwFunction(new CrwSendDataRRFunction(iPortNo, iRetryCount, iTimeOut, SelectedChecked, iWriteData, iDataLength, ref bpResDATA, ref piDataLength, new CrwFunction.CrwFunctionResultHandler(crwSendDataRRResultInvoker)));
		}

		/// <summary>
		/// The tooltip is set even on failure; it then shows the text left in sdrrResData, which
		/// the click handler cleared.
		/// </summary>
		private void crwSendDataRRResult(short ret, ref IntPtr bpResDATA, ref short piDataLength)
		{
			//正常時（実行結果=0、受信データ長>0）はData を表示
			if (ret == 0)
			{
				sdrrResData.Text = ConvertAnsiBSTRToString(bpResDATA);
				sdrrResDataLen.Text = piDataLength.ToString();
			}
			toolTip1.SetToolTip(sdrrResData, sdrrResData.Text);

			Marshal.FreeBSTR(bpResDATA);
			RetVal.Text = ret.ToString();
			ErrMsg((uint)ret, "crwSendDataRR");	//Msg ラベルにエラー内容を表示
		}

		private void crwSendDataRRResultInvoker(CrwFunction crwFunction)
		{
			CrwSendDataRRFunction crwSendDataRR = (CrwSendDataRRFunction)crwFunction;
			BeginInvoke(new CrwSendDataRRResultHandler(crwSendDataRRResult), new Object[] { crwSendDataRR._ret, crwSendDataRR._bpResDATA, crwSendDataRR._piDataLength});
		}


		//SendDataBCC
		private void SendDataBCC_Click(object sender, System.EventArgs e)
		{
			short iPortNo;
			short iRetryCount;
			uint iTimeOut;
			short ACKCount;
			RefreshMsg();	//Msg ラベルのクリア

			short iDataLength = 0;

			iPortNo = short.Parse(sdbccPortNo.Text);
			ACKCount = short.Parse(sdbccACKCount.Text);
			iRetryCount = short.Parse(sdbccRetryCount.Text);
			short SelectedChecked = short.Parse(sdbccDSRCheck.Text);
			// ACK count, retry count, DSR check and timeout are all parsed before the call; the
			// data length is the character count of the send text.
			iTimeOut = uint.Parse(sdbccTimeOut.Text);
			string iWriteData = sdbccSendData.Text;
			iDataLength=(short)(sdbccSendData.TextLength);


			CallCrwFunction(new CrwSendDataBCCFunction(iPortNo, ACKCount,iRetryCount, iTimeOut ,SelectedChecked, iWriteData, iDataLength, new CrwFunction.CrwFunctionResultHandler(crwSendDataBCCResultInvoker)));
		}







		/// <summary>
		/// iPortNo comes back from the function object and is used to index CommEventFlag in the
		/// fourth option.
		/// </summary>
		private void crwSendDataBCCResult(short ret, short iPortNo)
		{
			int iTimeSendDataBCC = int.Parse(TxtTimeSendDataBCC.Text);
			int SelSndDataBCC=0;
			RetVal.Text = ret.ToString();
			ErrMsg((uint)ret, "crwSendDataBCC");	//Msg ラベルにエラー内容を表示
			// The options are tested as an else-if chain, so only the first checked one runs, and
			// only after the Sleep on the UI thread.
			if (OpSendDataBCC1.Checked == true)
			{
				System.Threading.Thread.Sleep(iTimeSendDataBCC);
				ReceiveDataBCC_Click(null, null);	//Receive Data
			}

			else if (OpSendDataBCC2.Checked == true)
			{

				System.Threading.Thread.Sleep(iTimeSendDataBCC);
				// The checkbox picks one or two HF receive calls. With it checked the loop runs
				// twice, each followed by a 300 ms UI-thread sleep, so about 600 ms beyond the
				// initial delay.
				if (ChkSendDataBCC.Checked == true)
				{
					SelSndDataBCC=2;
				}
				else
				{
					SelSndDataBCC=1;
				}

				for (int j = 0; j < SelSndDataBCC; j++)
				{
					ReceiveDataBCCHF_Click(null, null);	//Receive Data
					System.Threading.Thread.Sleep(300);
				}
				
			}
			else if (OpSendDataBCC3.Checked == true)
			{
				System.Threading.Thread.Sleep(iTimeSendDataBCC);
				bccEntry.Checked = true;
				SetReceiveDataBCCEventProc_Click(null, null);	//Set Response
				SSTab1.SelectedTab = tabPage5;
			}
			else if (OpSendDataBCC4.Checked == true)
			{
				// The fourth option needs one of the two callback radio buttons set first;
				// otherwise a warning is shown, tabPage5 is selected, and no sleep or registration
				// happens.
				if ((OpEVT_RXCHAR_Return4.Checked != true) && (OpEVT_RXCHAR_Return5.Checked != true))
				{
					System.Windows.Forms.MessageBox.Show("事前にコールバック関数を指定して下さい。", "コールバック関数設定警告");
					SSTab1.SelectedTab = tabPage5;
				}
				else
				{
					System.Threading.Thread.Sleep(iTimeSendDataBCC);
					// The comm-event procedure is registered only while the port's flag is zero,
					// so a flag already set, for example by an earlier registration, blocks a
					// second one.
					if (CommEventFlag[iPortNo - 1] == 0)
					{
						cepEntry.Checked = true;
						SetCommEventProc_Click(null, null);	//SetCommEventProc
					}
				}
			}
		}

		private void crwSendDataBCCResultInvoker(CrwFunction crwFunction)
		{
			CrwSendDataBCCFunction crwSendDataBCC = (CrwSendDataBCCFunction)crwFunction;
			BeginInvoke(new CrwSendDataBCCResultHandler(crwSendDataBCCResult), new Object[] { crwSendDataBCC._ret, crwSendDataBCC._iPortNo });
		}


		//ReceiveDataBCC
		private void ReceiveDataBCC_Click(object sender, System.EventArgs e)
		{
			short iPortNo;
			short iACKResponse;
			short SelectedChecked;
			uint iTimeOut;
			short iDataLength = 0;

			RefreshMsg();	//Msg ラベルのクリア
			rdbccResData.Clear();
			rdbccResDataLen.Clear();
			rdbccResData.Refresh();
			rdbccResDataLen.Refresh();
			// The empty BSTR and iDataLength are passed by ref so the DLL can return the received
			// data and its length.
			IntPtr bpResDATA = ConvertStringToAnsiBSTR("");

			iPortNo = short.Parse(rdbccPortNo.Text);
			iACKResponse = short.Parse(rdbccACKResponse.Text);
			iTimeOut= uint.Parse(rdbccTimeOut.Text);
			
			SelectedChecked = short.Parse(rdbccDSRCheck.Text);
			CallCrwFunction(new CrwReceiveDataBCCFunction(iPortNo, iACKResponse,iTimeOut, SelectedChecked, ref bpResDATA, ref iDataLength, new CrwFunction.CrwFunctionResultHandler(crwReceiveDataBCCResultInvoker)));
		}

		/// <summary>
		/// Data and length are shown only when ret is 0, and the BSTR is freed on every path.
		/// </summary>
		private void crwReceiveDataBCCResult(short ret, ref IntPtr bpResDATA, ref short piDataLength)
		{
			//正常時（実行結果=0、受信データ長>0）はData を表示
			if (ret == 0)
			{
				rdbccResData.Text = ConvertAnsiBSTRToString(bpResDATA);
				rdbccResDataLen.Text = piDataLength.ToString();
				toolTip1.SetToolTip(rdbccResData, rdbccResData.Text);
			}
			Marshal.FreeBSTR(bpResDATA);
			RetVal.Text = ret.ToString();
			ErrMsg((uint)ret, "crwReceiveDataBCC");	//Msg ラベルにエラー内容を表示
		}

		private void crwReceiveDataBCCResultInvoker(CrwFunction crwFunction)
		{
			CrwReceiveDataBCCFunction crwReceiveDataBCC = (CrwReceiveDataBCCFunction)crwFunction;
			BeginInvoke(new CrwReceiveDataBCCResultHandler(crwReceiveDataBCCResult), new Object[] { crwReceiveDataBCC._ret, crwReceiveDataBCC._bpResDATA, crwReceiveDataBCC._piDataLength });
		}

		//ReceiveDataBCCHF
		private void ReceiveDataBCCHF_Click(object sender, System.EventArgs e)
		{
            RefreshMsg();	//Msg ラベルのクリア

			// Seven empty BSTRs are allocated for the reserve, response and status fields of two
			// parts (F and S) plus the data. Each must be freed by whatever handles this call's
			// result.
			IntPtr bpResReserveF = ConvertStringToAnsiBSTR("");
			IntPtr bpResRespF = ConvertStringToAnsiBSTR("");
			IntPtr bpResStatF = ConvertStringToAnsiBSTR("");
			IntPtr bpResReserveS = ConvertStringToAnsiBSTR("");
			IntPtr bpResRespS = ConvertStringToAnsiBSTR("");
			IntPtr bpResStatS = ConvertStringToAnsiBSTR("");
			IntPtr bpResDATA = ConvertStringToAnsiBSTR("");

			// All four inputs are parsed before the call, so a bad entry in any box throws before
			// the function object is built.
			short iPortNo = short.Parse(rdbcchfPortNo.Text);
			short iACKJudge = short.Parse(rdbcchfiACKJudge.Text);
			uint iTimeOut = uint.Parse(rdbcchfTimeOut.Text);
			short iSelectedChecked = short.Parse(rdbcchfDSRCheck.Text);
			short iDataLength=0;

			// iDataLength starts at zero and is passed by ref with the seven BSTRs so the DLL can
			// return the received length.
			CallCrwFunction(new CrwReceiveDataBCCHFFunction(iPortNo, iACKJudge, iTimeOut , iSelectedChecked, ref bpResReserveF, ref bpResRespF, ref bpResStatF, ref bpResReserveS, ref bpResRespS, ref bpResStatS, ref bpResDATA, ref iDataLength, new CrwFunction.CrwFunctionResultHandler(crwReceiveDataBCCHFResultInvoker)));
		}
	}
}
