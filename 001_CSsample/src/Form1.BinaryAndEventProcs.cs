/*
 * Drives serial-port operations from a Windows Forms test screen. Each button handler reads its
 * parameters from text boxes and check boxes, packs them into a Crw…Function object, and hands
 * that object to CallCrwFunction together with a result invoker. Each invoker casts the finished
 * object back to its concrete type, copies its result fields into an argument array in the
 * parameter order of the matching result method, and posts that method to the form's UI thread
 * with BeginInvoke. The result methods display return codes and received data, and two of them
 * chain further calls after a delay. Event registrations keep their callback delegates in form
 * fields, and comm-event registration is tracked per port in CommEventFlag, indexed by port number
 * minus one.
 */
using System;
using System.Drawing;
using System.Threading;
using System.Windows.Forms;
using System.Runtime.InteropServices;

namespace CS_sample 
{
	public partial class Form1 : System.Windows.Forms.Form
	{
        /// <summary>
        /// Shows the outcome of a receive call in eight text boxes and colours them by what came
        /// back. Every box is first cleared and set to white, so a failed call (nonzero ret) leaves
        /// all of them empty and white. On success the first reserve/response/status group turns
        /// light green. The second group is filled only when iACKJudge is nonzero, and it turns
        /// orange only if its response text is not empty.
        /// </summary>
        private void crwReceiveDataBCCHFResult(short ret, short iACKJudge, ref System.IntPtr bpResReserveF, System.IntPtr bpResRespF, System.IntPtr bpResStatF, System.IntPtr bpResReserveS, System.IntPtr bpResRespS, System.IntPtr bpResStatS, System.IntPtr bpResDATA, ref short piDataLength)
        {
            rdbcchfResData.Clear();
            rdbcchfResDataLen.Clear();
            rdbcchfResReserveF.Clear();
            rdbcchfResRespF.Clear();
            rdbcchfResStatF.Clear();
            rdbcchfResReserveS.Clear();
            rdbcchfResRespS.Clear();
            rdbcchfResStatS.Clear();

            rdbcchfResReserveF.BackColor = Color.White;
            rdbcchfResRespF.BackColor = Color.White;
            rdbcchfResStatF.BackColor = Color.White;
            rdbcchfResReserveS.BackColor = Color.White;
            rdbcchfResRespS.BackColor = Color.White;
            rdbcchfResStatS.BackColor = Color.White;
            rdbcchfResData.BackColor = Color.White;
            rdbcchfResDataLen.BackColor = Color.White;

            if (ret == 0)
            {
                rdbcchfResReserveF.Text = ConvertAnsiBSTRToString(bpResReserveF);
                rdbcchfResRespF.Text = ConvertAnsiBSTRToString(bpResRespF);
                rdbcchfResStatF.Text = ConvertAnsiBSTRToString(bpResStatF);

                rdbcchfResReserveF.BackColor = Color.LightGreen;
                rdbcchfResRespF.BackColor = Color.LightGreen;
                rdbcchfResStatF.BackColor = Color.LightGreen;

                if (iACKJudge != 0)
                {
                    rdbcchfResReserveS.Text = ConvertAnsiBSTRToString(bpResReserveS);
                    rdbcchfResRespS.Text = ConvertAnsiBSTRToString(bpResRespS);
                    rdbcchfResStatS.Text = ConvertAnsiBSTRToString(bpResStatS);

                    if (rdbcchfResRespS.TextLength != 0)
                    {
                        rdbcchfResReserveS.BackColor = Color.Orange;
                        rdbcchfResRespS.BackColor = Color.Orange;
                        rdbcchfResStatS.BackColor = Color.Orange;
                    }
                }

                rdbcchfResData.Text = ConvertAnsiBSTRToString(bpResDATA);
                rdbcchfResDataLen.Text = piDataLength.ToString();

                // The data colour depends on the second response box. That box was cleared above,
                // so it is still empty when iACKJudge is 0, and a nonzero length then gives light
                // green. With iACKJudge set and a non-empty second response, the data boxes turn
                // orange instead. A length of 0 leaves both data boxes white.
                if (piDataLength != 0)
                {
                    if (rdbcchfResRespS.TextLength != 0)
                    {
                        rdbcchfResData.BackColor = Color.Orange;
                        rdbcchfResDataLen.BackColor = Color.Orange;
                    }
                    else
                    {
                        rdbcchfResData.BackColor = Color.LightGreen;
                        rdbcchfResDataLen.BackColor = Color.LightGreen;
                    }
                }
                // The tooltip repeats the full data text, so it can be read even when it is longer
                // than the box.
                toolTip1.SetToolTip(rdbcchfResData, rdbcchfResData.Text);
            }

            // Refresh repaints each box at once rather than waiting for the next paint message.
            rdbcchfResData.Refresh();
            rdbcchfResDataLen.Refresh();
            rdbcchfResReserveF.Refresh();
            rdbcchfResRespF.Refresh();
            rdbcchfResStatF.Refresh();
            rdbcchfResReserveS.Refresh();
            rdbcchfResRespS.Refresh();
            rdbcchfResStatS.Refresh();


            // All seven BSTR handles are freed whether or not ret was 0. Their text has already
            // been copied into the boxes, and converting any of them after this point would read
            // freed memory.
            Marshal.FreeBSTR(bpResReserveF);
            Marshal.FreeBSTR(bpResRespF);
            Marshal.FreeBSTR(bpResStatF);
            Marshal.FreeBSTR(bpResReserveS);
            Marshal.FreeBSTR(bpResRespS);
            Marshal.FreeBSTR(bpResStatS);
            Marshal.FreeBSTR(bpResDATA);
            RetVal.Text = ret.ToString();
            // ret is reinterpreted as uint before it goes to ErrMsg, so a negative short such as
            // -1 arrives as 4294967295.
            ErrMsg((uint)ret, "crwReceiveDataBCCHF");
        }

        /// <summary>
        /// The cast throws InvalidCastException if any other CrwFunction subtype is passed in. The
        /// ten arguments must stay in the exact parameter order of crwReceiveDataBCCHFResult.
        /// BeginInvoke queues the call on the form's thread without waiting, so this method returns
        /// before the display changes.
        /// </summary>
        private void crwReceiveDataBCCHFResultInvoker(CrwFunction crwFunction)
        {
            CrwReceiveDataBCCHFFunction invokeParam = (CrwReceiveDataBCCHFFunction)crwFunction;
            CrwReceiveDataBCCHFResultHandler handler = new CrwReceiveDataBCCHFResultHandler(crwReceiveDataBCCHFResult);
            object[] args = new object[10];
            args[0] = invokeParam._ret;
            args[1] = invokeParam._iACKJudge;
            args[2] = invokeParam._bpResReserveF;
            args[3] = invokeParam._bpResRespF;
            args[4] = invokeParam._bpResStatF;
            args[5] = invokeParam._bpResReserveS;
            args[6] = invokeParam._bpResRespS;
            args[7] = invokeParam._bpResStatS;
            args[8] = invokeParam._bpResDATA;
            args[9] = invokeParam._piDataLength;
            BeginInvoke(  handler,  args );
        }

		/// <summary>
		/// Int16.Parse throws on empty or non-numeric port text before any function object is
		/// built.
		/// </summary>
		private void ComRXBufferClear_Click(object sender, System.EventArgs e)
		{
			RefreshMsg();

			short lPortNo = Int16.Parse( crxbcPortNo.Text );

			CallCrwFunction( new CrwComRXBufferClearFunction(
				lPortNo,
				new CrwFunction.CrwFunctionResultHandler(crwComRXBufferClearResultInvoker) ) );
		}

		private void crwComRXBufferClearResult(short ret)
		{
			RetVal.Text = ret.ToString();
			ErrMsg((uint)ret,"crwComRXBufferClear");
		}

		/// <summary>
		/// Same invoker pattern, carrying only the return code.
		/// </summary>
		private void crwComRXBufferClearResultInvoker(CrwFunction crwFunction)
		{
			CrwComRXBufferClearFunction invokeParam = (CrwComRXBufferClearFunction)crwFunction;
			CrwComRXBufferClearResultHandler handler = new CrwComRXBufferClearResultHandler(crwComRXBufferClearResult);
			object[] args = new object[1];
			args[0] = invokeParam._ret;
			BeginInvoke(  handler,  args );
		}

		/// <summary>
		/// Converts the hex text in sbcSendData to bytes and passes both a send buffer and a
		/// 1024-byte receive buffer to the function object. The reply is shown later by
		/// crwSendBinaryCommandRRResult. The result boxes are cleared here first because that
		/// method appends to them.
		/// </summary>
		private void SendBinaryCommandRR_Click(object sender, System.EventArgs e)
		{
			RefreshMsg();

			sbcResData.Clear();
			sbcResData.Refresh();
			sbcDataLenRes.Clear();
			sbcDataLenRes.Refresh();

			//送受信パラメータ取得
			short lPortNo = Int16.Parse( sbcPortNo.Text );
			// Timeouts are parsed as signed Int32 and then cast to uint, so a typed -1 becomes
			// 4294967295.
			uint lReceiveTimeOut = (uint)Int32.Parse( sbclTimeOut.Text );
			short iCTSCheck = Int16.Parse( sbcCTSCheck.Text );
			short iDSRCheck = Int16.Parse( sbcDSRCheck.Text );
			short iRetryCount = Int16.Parse( sbcRetryCount.Text );
			short iDataLenSend = Int16.Parse( sbcSendDataLen.Text );
			uint lReceivePollingTimeOut = (uint)Int32.Parse( sbcpTimeOut.Text );
			short iDataLenRes = Int16.Parse( sbcResDataLen.Text );

			unsafe
			{
				//送信データフォーマット変換
				//2桁の16進数文字列（”C7”など）を
				//1バイトのバイナリデータ（199など）に変換


				byte* lpSendData = stackalloc byte[1024];  //送信データ
				// Each pair of characters becomes one byte, with Mid called at positions 1, 3, 5
				// and so on. For "C7A0" the loop runs for i = 1 and 3, stores 199 and 160 at
				// indexes 0 and 1, and stops when i reaches 5. Empty text skips the conversion and
				// leaves the buffer unwritten.
				if (sbcSendData.TextLength != 0)
				{
					int k =0;
					string buf;
					for (int i=1; i < sbcSendData.TextLength; i += 2)
					{
						buf = Mid(sbcSendData.Text, i, 2);
						lpSendData[k] = (byte)Convert.ToInt32(buf, 16);
						k += 1;
					}
				}

				byte* lpReceiveData = stackalloc byte[1024]; //受信データ
				short piDataLengthReceived = 0;   //受信データ長

				// The send length passed here is iDataLenSend as typed, not the number of bytes
				// parsed above, so the length box and the hex text have to agree.
				CallCrwFunction( new CrwSendBinaryCommandRRFunction(
					lPortNo,
					lReceiveTimeOut,
					iRetryCount,
					iDSRCheck,
					iCTSCheck,
					lpSendData,
					iDataLenSend,
					lReceivePollingTimeOut,
					lpReceiveData,
					iDataLenRes,
					ref piDataLengthReceived,
					new CrwFunction.CrwFunctionResultHandler(crwSendBinaryCommandRRResultInvoker) ) );
			}
		}

		/// <summary>
		/// Appends the BinToStr text of each of the first piDataLengthReceived bytes to sbcResData.
		/// The click handler emptied that box, so it ends up holding only this reply. Bytes past
		/// the count are ignored, and a count of 0 leaves the box empty while the length box shows
		/// 0.
		/// </summary>
		private void crwSendBinaryCommandRRResult(short ret, byte[] lpReceiveData, ref short piDataLengthReceived)
		{
			int i;
			string buf="";
			for (i=0; i < piDataLengthReceived; ++i)
			{
				BinToStr(lpReceiveData[i],ref buf);
				sbcResData.Text+=buf;
			}
			toolTip1.SetToolTip(sbcResData, sbcResData.Text);
			sbcDataLenRes.Text = piDataLengthReceived.ToString();
			RetVal.Text = ret.ToString();
			ErrMsg((uint)ret,"crwSendBinaryCommandRR");
		}

		/// <summary>
		/// Three arguments, in the order the result method declares them: return code, received
		/// bytes, received length.
		/// </summary>
		private void crwSendBinaryCommandRRResultInvoker(CrwFunction crwFunction)
		{
			CrwSendBinaryCommandRRFunction invokeParam = (CrwSendBinaryCommandRRFunction)crwFunction;
			CrwSendBinaryCommandRRResultHandler handler = new CrwSendBinaryCommandRRResultHandler(crwSendBinaryCommandRRResult);
			object[] args = new object[3];
			args[0] = invokeParam._ret;
			args[1] = invokeParam._lpReceiveData;
			args[2] = invokeParam._piDataLengthReceived;
			BeginInvoke(  handler,  args );
		}
        		/// <summary>
        		/// Unlike the other send handlers, this one also blanks RetVal and RetMsg and uses
        		/// a 2048-byte buffer. What happens after the send is decided by the option buttons
        		/// in crwSendBinaryDataResult.
        		/// </summary>
        		private void SendBinaryData_Click(object sender, System.EventArgs e)
		{
			//--------------------------------
			RetVal.Text = string.Empty;
			RetMsg.Text = string.Empty;
			//---------------------------------
			RefreshMsg();

			short  lPortNo      = Int16.Parse( sbdPortNo.Text );
			uint   lTimeOut     = (uint)Int32.Parse( sbdTimeOut.Text );
			short  iCTSCheck   = Int16.Parse( sbdCTSCheck.Text );
			short  iDSRCheck   = Int16.Parse( sbdDSRCheck.Text );
			short  iRetryCount = Int16.Parse( sbdRetryCount.Text );
			short  iDataLen    = Int16.Parse( sbdSendDataLen.Text );
			unsafe
			{
				//送信データフォーマット変換
				//2桁の16進数文字列（”C7”など）を
				//1バイトのバイナリデータ（199など）に変換
				byte* lpData = stackalloc byte[2048];  //送信データ
				if (sbdSendData.TextLength != 0)
				{
					int k =0;
					string buf;
					for (int i=1; i < sbdSendData.TextLength; i += 2)
					{
						buf = Mid(sbdSendData.Text, i, 2);
						lpData[k] = (byte)Convert.ToInt32(buf, 16);
						k += 1;
					}
				}

				CallCrwFunction( new CrwSendBinaryDataFunction(
					lPortNo,
					lTimeOut,
					iRetryCount,
					iDSRCheck,
					iCTSCheck,
					lpData,
					iDataLen,
					new CrwFunction.CrwFunctionResultHandler(crwSendBinaryDataResultInvoker) ) );

			}
		}

		/// <summary>
		/// After reporting the return code, waits TxtTimeSendBinaryData milliseconds and then runs
		/// one follow-up chosen by the option buttons. The choices are an immediate report receive,
		/// registering the binary receive callback, or registering a comm-event callback. The
		/// follow-up runs whatever ret was, and nothing more happens if no option is checked. The
		/// delay text is parsed first, so bad text throws before RetVal is updated. Thread.Sleep
		/// blocks the UI thread, so the form neither repaints nor responds during the wait.
		/// </summary>
		private void crwSendBinaryDataResult(short ret, short iPortNo)
		{
			int time = int.Parse(TxtTimeSendBinaryData.Text);
			RetVal.Text = ret.ToString();
			ErrMsg((uint)ret,"crwSendBinaryData");
			if( OpSendBinaryData1.Checked )
			{
				Thread.Sleep(time);
				ReceiveBinaryReport_Click(null,null);
			}
			else if( OpSendBinaryData2.Checked ) //受信完了イベント
			{
				Thread.Sleep(time);
				// rbepEntry is forced on because the registration handler reads it to choose
				// between registering and unregistering.
				rbepEntry.Checked=true;
				SetReceiveBinaryEventProc_Click_1(null,null);
				//受信完了待ちイメージ
				SSTab1.SelectedTab = tabPage5;
			}
			else if( OpSendBinaryData3.Checked ) //受信あり
			{
				Thread.Sleep(time);
				OpEVT_RXCHAR_Return3.Checked=true;  //受信あり
				//RXCHAR設定
				if ( CommEventFlag[iPortNo-1]==0)
				{
					// This branch runs only while CommEventFlag for iPortNo (element iPortNo minus
					// one) is 0, meaning no successful registration is recorded. cepEntry is
					// checked first so that the handler registers rather than unregisters.
					cepEntry.Checked=true;  //登録
					SetCommEventProc_Click(null,null);
				}

				//受信待ちイメージ
				SSTab1.SelectedTab = tabPage5;
			}
		}

		/// <summary>
		/// The port number is passed on so the result method can index CommEventFlag.
		/// </summary>
		private void crwSendBinaryDataResultInvoker(CrwFunction crwFunction)
		{
			CrwSendBinaryDataFunction invokeParam = (CrwSendBinaryDataFunction)crwFunction;
			CrwSendBinaryDataResultHandler handler = new CrwSendBinaryDataResultHandler(crwSendBinaryDataResult);
			object[] args = new object[2];
			args[0] = invokeParam._ret;
			args[1] = invokeParam._iPortNo;
			BeginInvoke(  handler,  args );
		}

		/// <summary>
		/// Also called with null arguments from crwSendBinaryDataResult, and neither argument is
		/// used. The result boxes are cleared because crwReceiveBinaryReportResult appends to them.
		/// The 1024-byte buffer and the zero length are filled in through the function object.
		/// </summary>
		private void ReceiveBinaryReport_Click(object sender, System.EventArgs e)
		{
			//--------------------------------
			RetVal.Text = string.Empty;
			RetMsg.Text = string.Empty;
			//---------------------------------
			RefreshMsg();

			rbrResData.Clear();
			rbrResData.Refresh();
			rbrDataLenRes.Clear();
			rbrDataLenRes.Refresh();

			//送受信パラメータ取得
			short lPortNo = Int16.Parse( rbrPortNo.Text );
			uint lTimeOut = (uint)Int32.Parse( rbrTimeOut.Text );
			short iCTSCheck =Int16.Parse( rbrCTSCheck.Text );
			short iDSRCheck =Int16.Parse( rbrDSRCheck.Text );
			short iRetryCount =Int16.Parse( rbrRetryCount.Text );
			short iDataLen =Int16.Parse( rbrResDataLen.Text );

			unsafe
			{
				byte* lpData = stackalloc byte[1024]; //受信データ
				short piDataLength = 0;
				CallCrwFunction( new CrwReceiveBinaryReportFunction(
					lPortNo,
					lTimeOut,
					iRetryCount,
					iDSRCheck,
					iCTSCheck,
					lpData,
					iDataLen,
					ref piDataLength,
					new CrwFunction.CrwFunctionResultHandler(crwReceiveBinaryReportResultInvoker) ) );
			}
		}

		/// <summary>
		/// Builds the display from the first piDataLength bytes, one BinToStr fragment per byte, in
		/// the box the click handler emptied.
		/// </summary>
		private void crwReceiveBinaryReportResult(short ret, byte[] lpData, ref short piDataLength)
		{
			string buf="";
			int i;
			for (i = 0; i < piDataLength; ++i)
			{
				BinToStr(lpData[i], ref buf);
				rbrResData.Text += buf;
			}
			toolTip1.SetToolTip(rbrResData, rbrResData.Text);

			rbrDataLenRes.Text=piDataLength.ToString();
			RetVal.Text = ret.ToString();
			ErrMsg((uint)ret,"crwReceiveBinaryReport");
		}

		private void crwReceiveBinaryReportResultInvoker(CrwFunction crwFunction)
		{
			CrwReceiveBinaryReportFunction invokeParam = (CrwReceiveBinaryReportFunction)crwFunction;
			CrwReceiveBinaryReportResultHandler handler = new CrwReceiveBinaryReportResultHandler(crwReceiveBinaryReportResult);
			object[] args = new object[3];
			args[0] = invokeParam._ret;
			args[1] = invokeParam._lpData;
			args[2] = invokeParam._piDataLength;
			BeginInvoke(  handler,  args );
		}

		/// <summary>
		/// Same hex-to-byte conversion as the other send handlers, but no retry count is read or
		/// passed.
		/// </summary>
		private void SendBinaryDataQR_Click(object sender, System.EventArgs e)
		{
			RefreshMsg();

			short lPortNo = Int16.Parse( sbdqPortNo.Text );
			uint lTimeOut = (uint)Int32.Parse( sbdqTimeOut.Text );
			short iCTSCheck = Int16.Parse( sbdqCTSCheck.Text );
			short iDSRCheck = Int16.Parse( sbdqDSRCheck.Text );
			short iDataLen = Int16.Parse( sbdqSendDataLen.Text );
			unsafe
			{
				//送信データフォーマット変換
				//2桁の16進数文字列（”C7”など）を
				//1バイトのバイナリデータ（199など）に変換
				byte* lpData = stackalloc byte[1024];  //送信データ
				if (sbdqSendData.TextLength != 0)
				{
					int k =0;
					string buf;
					for (int i=1; i < sbdqSendData.TextLength; i += 2)
					{
						buf = Mid(sbdqSendData.Text, i, 2);
						lpData[k] = (byte)Convert.ToInt32(buf, 16);
						k += 1;
					}
				}

				CallCrwFunction( new CrwSendBinaryDataQRFunction(
					lPortNo,
					lTimeOut,
					iDSRCheck,
					iCTSCheck,
					lpData,
					iDataLen,
					new CrwFunction.CrwFunctionResultHandler(crwSendBinaryDataQRResultInvoker) ) );
			}
		}

		/// <summary>
		/// Chains a follow-up after TxtTimeSendBinaryDataQR milliseconds of blocking sleep. The
		/// first option runs ReceiveBinaryData at once. The second registers the comm-event
		/// callback unless CommEventFlag already marks iPortNo.
		/// </summary>
		private void crwSendBinaryDataQRResult(short ret, short iPortNo)
		{
			int time = int.Parse(TxtTimeSendBinaryDataQR.Text);
			RetVal.Text = ret.ToString();
			ErrMsg((uint)ret,"crwSendBinaryDataQR");
			if( OpSendBinaryDataQR1.Checked )
			{
				Thread.Sleep(time);
				ReceiveBinaryData_Click(null,null);
			}
			else if( OpSendBinaryDataQR2.Checked ) //受信あり
			{
				Thread.Sleep(time);
				OpEVT_RXCHAR_Return3.Checked=true;  //受信あり
				//RXCHAR設定
				if ( CommEventFlag[iPortNo-1]==0)
				{
					cepEntry.Checked=true;  //登録
					SetCommEventProc_Click(null,null);
				}

				//受信待ちイメージ
				SSTab1.SelectedTab = tabPage5;
			}
		}

		private void crwSendBinaryDataQRResultInvoker(CrwFunction crwFunction)
		{
			CrwSendBinaryDataQRFunction invokeParam = (CrwSendBinaryDataQRFunction)crwFunction;
			CrwSendBinaryDataQRResultHandler handler = new CrwSendBinaryDataQRResultHandler(crwSendBinaryDataQRResult);
			object[] args = new object[2];
			args[0] = invokeParam._ret;
			args[1] = invokeParam._iPortNo;
			BeginInvoke(  handler,  args );

		}

		/// <summary>
		/// Reads only port, timeout, DSR check and expected length. The result boxes are cleared
		/// here because the result method appends to them.
		/// </summary>
		private void ReceiveBinaryData_Click(object sender, System.EventArgs e)
		{
			RefreshMsg();

			rbdResData.Clear();
			rbdResData.Refresh();
			rbdDataLenRes.Clear();
			rbdDataLenRes.Refresh();

			//送受信パラメータ取得
			short lPortNo = Int16.Parse( rbdPortNo.Text );
			uint lTimeOut =(uint)Int32.Parse( rbdTimeOut.Text );
			short iDSRCheck =Int16.Parse( rbdDSRCheck.Text );
			short iDataLen =Int16.Parse( rbdResDataLen.Text );
			unsafe
			{
				byte* lpData = stackalloc byte[1024]; //受信データ

				short piDataLength = 0;
				CallCrwFunction( new CrwReceiveBinaryDataFunction(
					lPortNo,
					lTimeOut,
					iDSRCheck,
					lpData,
					iDataLen,
					ref piDataLength,
					new CrwFunction.CrwFunctionResultHandler(crwReceiveBinaryDataResultInvoker) ) );
			}
		}

		/// <summary>
		/// Mirrors crwReceiveBinaryReportResult for rbdResData, converting only the first
		/// piDataLength bytes.
		/// </summary>
		private void crwReceiveBinaryDataResult(short ret, byte[] lpData, ref short piDataLength)
		{
			string buf="";
			int i;
			for (i = 0; i < piDataLength; ++i)
			{
				BinToStr(lpData[i], ref buf);
				rbdResData.Text += buf;
			}

			// 表示項目の値をツールチップにセット
			toolTip1.SetToolTip(rbdResData, rbdResData.Text);

			rbdDataLenRes.Text=piDataLength.ToString();
			RetVal.Text = ret.ToString();
			ErrMsg((uint)ret,"crwReceiveBinaryData");
		}

		private void crwReceiveBinaryDataResultInvoker(CrwFunction crwFunction)
		{
			CrwReceiveBinaryDataFunction invokeParam = (CrwReceiveBinaryDataFunction)crwFunction;
			CrwReceiveBinaryDataResultHandler handler = new CrwReceiveBinaryDataResultHandler(crwReceiveBinaryDataResult);
			object[] args = new object[3];
			args[0] = invokeParam._ret;
			args[1] = invokeParam._lpData;
			args[2] = invokeParam._piDataLength;
			BeginInvoke(  handler,  args );

		}

		/// <summary>
		/// The button is disabled until crwComDSRCTSswResult re-enables it, so a second request
		/// cannot start while one is pending.
		/// </summary>
		private void ComDSRCTSsw_Click(object sender, System.EventArgs e)
		{
			RefreshMsg();

			short lPortNo = Int16.Parse(opPortNo.Text);
			short iDSRCheck;
			// The DSR box switches the DSR check and the CTS box the CTS check, each sent as 1
			// or 0.
			if (ChBoxDSR.Checked == true)
			{
				iDSRCheck = 1;
			}
			else
			{
				iDSRCheck = 0;
			}
			short iCTSCheck;
			if (chBoxCTS.Checked == true)
			{
				iCTSCheck = 1;
			}
			else
			{
				iCTSCheck = 0;
			}

			ComDSRCTSsw.Enabled=false;
			CallCrwFunction( new CrwComDSRCTSswFunction(
				lPortNo,
				iDSRCheck,
				iCTSCheck,
				new CrwFunction.CrwFunctionResultHandler(crwComDSRCTSswResultInvoker) ) );

		}

		private void crwComDSRCTSswResult(short ret)
		{
			// Re-enabling here, on the UI thread via BeginInvoke, ends the pending state set by
			// the click handler.
			ComDSRCTSsw.Enabled=true;
			RetVal.Text = ret.ToString();
			ErrMsg((uint)ret,"crwComDSRCTSsw");
			
		}

		private void crwComDSRCTSswResultInvoker(CrwFunction crwFunction)
		{
			CrwComDSRCTSswFunction invokeParam = (CrwComDSRCTSswFunction)crwFunction;
			CrwComDSRCTSswResultHandler handler = new CrwComDSRCTSswResultHandler(crwComDSRCTSswResult);
			object[] args = new object[1];
			args[0] = invokeParam._ret;
			BeginInvoke(  handler,  args );

		}

		/// <summary>
		/// Each checked box adds a distinct power of two, so the sum equals their bitwise OR.
		/// Select-all gives 1+2+4+8+256+512+1024+2048+4096+8192 = 16143, the same as checking all
		/// ten boxes.
		/// </summary>
		private void SetResponseEventProc_Click(object sender, System.EventArgs e)
		{
			RefreshMsg();

			//パラメータ取得
			short lPortNo = Int16.Parse(repPortNo.Text);
			short lRecMode = Int16.Parse(repRecMode.Text);
			uint lTimeOut =(uint)Int32.Parse(repTimeOut.Text);
			// pParam is always 0 here.
			int pParam = 0; 

			uint lResponse =0;

			if( repCheckAll.Checked==true )
			{
				// 全選択
				lResponse = 1 + 2 +4 + 256 + 512 + 1024 + 2048 + 4096 + 8192 + 8 ;
			}
			else
			{
				if (repCheck.Checked==true)
				{
					lResponse += 1;					
				}
				if (repCheck2.Checked == true)
				{
					lResponse += 2;					
				}
				if (repCheck3.Checked == true)
				{
					lResponse += 4;
				}
				if (repCheck4.Checked==true)
				{
					lResponse += 256;
				}
				if (repCheck5.Checked == true)
				{
					lResponse += 512;
				}
				if (repCheck6.Checked == true)
				{
					lResponse += 1024;
				}
				if (repCheck7.Checked == true)
				{
					lResponse += 2048;
				}
				if (repCheck8.Checked == true)
				{
					lResponse += 4096;
				}
				if (repCheck9.Checked == true)
				{
					lResponse += 8192;
				}
				if (repCheck10.Checked == true)
				{
					lResponse += 8;
				}
			}

			// The delegate is created once and kept in myCallBack, so every registration passes
			// the same instance and the form keeps a reference to it.
			myCallBack = myCallBack ?? new CallBack(crwResponseEventProc);
			// Unchecking repEntry sends the same parameters with a null callback in place of the
			// delegate.
			if (repEntry.Checked == true)
			{
				CallCrwFunction( new CrwSetResponseEventProcFunction(
					lPortNo,
					lRecMode,
					lTimeOut,
					myCallBack,
					pParam,
					lResponse,
					new CrwFunction.CrwFunctionResultHandler(crwSetResponseEventProcResultInvoker) ) );
			}
			else
			{
				CallCrwFunction( new CrwSetResponseEventProcFunction(
					lPortNo,
					lRecMode,
					lTimeOut,
					null,
					pParam,
					lResponse,
					new CrwFunction.CrwFunctionResultHandler(crwSetResponseEventProcResultInvoker) ) );
			}
		}

		private void crwSetResponseEventProcResult(short ret)
		{
			RetVal.Text = ret.ToString();
			ErrMsg((uint)ret,"crwSetResponseEventProc");
		}

		private void crwSetResponseEventProcResultInvoker(CrwFunction crwFunction)
		{
			CrwSetResponseEventProcFunction invokeParam = (CrwSetResponseEventProcFunction)crwFunction;
			CrwSetResponseEventProcResultHandler handler = new CrwSetResponseEventProcResultHandler(crwSetResponseEventProcResult);
			object[] args = new object[1];
			args[0] = invokeParam._ret;
			BeginInvoke(  handler,  args );
		}

		/// <summary>
		/// Static, so it touches no form controls. It formats the port, event code, string data and
		/// length into a message box and returns 0. The BStr attribute makes the marshaller turn
		/// the incoming BSTR into a managed string.
		/// </summary>
		public static int crwResponseEventProc(short iPortNo, int lEvent,
			[MarshalAsAttribute(UnmanagedType.BStr)] string lpData, short iDataLength, int pParam)
		{

			string msg;
			string str1 = iPortNo.ToString() ;
			string str2 = lEvent.ToString() ;
			string str3 = iDataLength.ToString() ;
			msg = "iPortNo = " + str1 + " lEvent = " + str2 + " lpData = " + lpData + " iDataLength = " + str3;

			System.Windows.Forms.MessageBox.Show(msg,"CallBack結果");
			return 0;
		}

		/// <summary>
		/// Declared unsafe because the callback it registers takes a byte pointer. Select-all gives
		/// 1+8+256+512+1024+2048+4096+8192 = 16137, equal to checking all eight boxes.
		/// </summary>
		private unsafe void SetReceiveBinaryEventProc_Click_1(object sender, System.EventArgs e)
		{
			RefreshMsg();

			//パラメータ取得
			short lPortNo = Int16.Parse(rbepPortNo.Text);
			uint lTimeOut = (uint)Int32.Parse(rbepTimeOut.Text);
			int pParam = 0; 
			uint lResponse =0;

			if( rbepCheckALL.Checked==true )
			{
				lResponse = 1 + 256 + 512 + 1024 + 2048 + 4096 + 8192 + 8;
			}
			else
			{
				if (rbepCheck.Checked==true)
				{
					lResponse += 1;					
				}
				if (rbepCheck2.Checked == true)
				{
					lResponse += 256;					
				}
				if (rbepCheck3.Checked == true)
				{
					lResponse += 512;
				}
				if (rbepCheck4.Checked==true)
				{
					lResponse += 1024;
				}
				if (rbepCheck5.Checked == true)
				{
					lResponse += 2048;
				}
				if (rbepCheck6.Checked == true)
				{
					lResponse += 4096;
				}
				if (rbepCheck7.Checked == true)
				{
					lResponse += 8192;
				}
				if (rbepCheck8.Checked == true)
				{
					lResponse += 8;
				}
			}

			// The delegate is bound to this form instance and cached in myCallBack2, so repeated
			// registrations reuse one instance.
			myCallBack2 = myCallBack2 ?? new CallBack2(this.crwReceiveBinaryEventProc);
			if (rbepEntry.Checked == true)
			{
				CallCrwFunction( new CrwSetReceiveBinaryEventProcFunction(
					lPortNo,
					lTimeOut,
					myCallBack2,
					pParam,
					lResponse,
					new CrwFunction.CrwFunctionResultHandler(crwSetReceiveBinaryEventProcResultInvoker) ) );

			}
			else
			{
				CallCrwFunction( new CrwSetReceiveBinaryEventProcFunction(
					lPortNo,
					lTimeOut,
					null,
					pParam,
					lResponse,
					new CrwFunction.CrwFunctionResultHandler(crwSetReceiveBinaryEventProcResultInvoker) ) );
			}

		}

		private void crwSetReceiveBinaryEventProcResult(short ret)
		{
			RetVal.Text = ret.ToString();
			ErrMsg((uint)ret,"crwSetReceiveBinaryEventProc");
		}

		private void crwSetReceiveBinaryEventProcResultInvoker(CrwFunction crwFunction)
		{
			CrwSetReceiveBinaryEventProcFunction invokeParam = (CrwSetReceiveBinaryEventProcFunction)crwFunction;
			CrwSetReceiveBinaryEventProcResultHandler handler = new CrwSetReceiveBinaryEventProcResultHandler(crwSetReceiveBinaryEventProcResult);
			object[] args = new object[1];
			args[0] = invokeParam._ret;
			BeginInvoke(  handler,  args );
		}

		/// <summary>
		/// Reads iDataLength bytes directly from lpData, so the pointer must cover that many bytes
		/// during the call. Each byte's BinToStr text is appended to the header, and the whole
		/// message is shown in a message box.
		/// </summary>
		unsafe private int crwReceiveBinaryEventProc(short iPortNo, int lEvent,
			byte* lpData, short iDataLength, int pParam)
		{
			string msg;
			string str1 = iPortNo.ToString() ;
			string str2 = lEvent.ToString() ;
			string str3 = iDataLength.ToString() ;
			msg = "iPortNo = " + str1 + " lEvent = " + str2 + " iDataLength = " + str3 + " lpData = ";

			string buf="";
			int i;
			for (i=0; i < iDataLength; ++i)
			{
				BinToStr(lpData[i], ref buf);
				msg += buf;
			}
			System.Windows.Forms.MessageBox.Show(msg,"CallBack結果");
			return 0;
		}

		/// <summary>
		/// Select-all sets lGCondition to 0xFFFFFFFF, which is every bit. That is not the 16137
		/// that checking all eight boxes produces.
		/// </summary>
		private void SetReceiveDataBCCEventProc_Click(object sender, System.EventArgs e)
		{
			RefreshMsg();

			//パラメータ取得
			short lPortNo = Int16.Parse(bccPortNo.Text);
			short iACKRes = Int16.Parse(bccACKRes.Text);
			uint lTimeOut = (uint)Int32.Parse(bccTimeOut.Text);
			int pParam = 0; 
			uint lGCondition =0;

			if( bccChkAll.Checked==true )
			{
				lGCondition = 0xFFFFFFFF;
			}
			else
			{
				if (bccChk_0.Checked==true)
				{
					lGCondition += 1;					
				}
				if (bccChk_1.Checked == true)
				{
					lGCondition += 256;					
				}
				if (bccChk_2.Checked == true)
				{
					lGCondition += 512;
				}
				if (bccChk_3.Checked==true)
				{
					lGCondition += 1024;
				}
				if (bccChk_4.Checked == true)
				{
					lGCondition += 2048;
				}
				if (bccChk_5.Checked == true)
				{
					lGCondition += 4096;
				}
				if (bccChk_6.Checked == true)
				{
					lGCondition += 8192;
				}
				if (bccChk_7.Checked == true)
				{
					lGCondition += 8;
				}
			}

			// The cached delegate follows the same create-once pattern as the other registrations.
			myCallBackBCC = myCallBackBCC ?? new CallBack(crwReceiveDataBCCEventProc);
			if (bccEntry.Checked == true)
			{
				CallCrwFunction( new CrwSetReceiveDataBCCEventProcFunction(
					lPortNo,
					iACKRes,
					lTimeOut,
					myCallBackBCC,
					pParam,
					lGCondition,
					new CrwFunction.CrwFunctionResultHandler(crwSetReceiveDataBCCEventProcResultInvoker) ) );

			}
			else
			{
				CallCrwFunction( new CrwSetReceiveDataBCCEventProcFunction(
					lPortNo,
					iACKRes,
					lTimeOut,
					null,
					pParam,
					lGCondition,
					new CrwFunction.CrwFunctionResultHandler(crwSetReceiveDataBCCEventProcResultInvoker) ) );
			}

		}

		private void crwSetReceiveDataBCCEventProcResult(short ret)
		{
			RetVal.Text = ret.ToString();
			ErrMsg((uint)ret,"crwSetReceiveDataBCCEvent");
		}

		private void crwSetReceiveDataBCCEventProcResultInvoker(CrwFunction crwFunction)
		{
			CrwSetReceiveDataBCCEventProcFunction invokeParam = (CrwSetReceiveDataBCCEventProcFunction)crwFunction;
			CrwSetReceiveDataBCCEventProcResultHandler handler = new CrwSetReceiveDataBCCEventProcResultHandler(crwSetReceiveDataBCCEventProcResult);
			object[] args = new object[1];
			args[0] = invokeParam._ret;
			BeginInvoke(  handler,  args );
		}

		/// <summary>
		/// Same display as crwResponseEventProc, with the BSTR data marshalled to a managed string.
		/// </summary>
		public static int crwReceiveDataBCCEventProc(short iPortNo, int lEvent,
			[MarshalAsAttribute(UnmanagedType.BStr)] string bstrData, short iDataLength, int pParam)
		{
			string msg;
			string str1 = iPortNo.ToString() ;
			string str2 = lEvent.ToString() ;
			string str3 = iDataLength.ToString() ;
			msg = "iPortNo = " + str1 + " lEvent = " + str2 + " bstrData = " + bstrData + " iDataLength = " + str3;

			System.Windows.Forms.MessageBox.Show(msg,"CallBack結果");
			return 0;
		}



		/// <summary>
		/// Refuses to register again when the port's CommEventFlag entry is already 1, but still
		/// allows unregistering. The entry is at index port minus one, so port 0 gives index -1 and
		/// throws IndexOutOfRangeException.
		/// </summary>
		private void SetCommEventProc_Click(object sender, System.EventArgs e)
		{
			RefreshMsg();

			short lPortNo = Int16.Parse(cepPortNo.Text);
			int pParam = 0;          
			uint lEvent = 0;

			if (CommEventFlag[lPortNo-1]==1 && cepEntry.Checked == true)
			{
				System.Windows.Forms.MessageBox.Show("指定のポートは既に登録されています。","コールバック関数設定警告");
				return;
			}

			if( cepCheckAll.Checked==true )
			{
				// Select-all combines the literal bits with the three EVT_CRW_ constants. Any
				// constant that overlaps a literal would be counted twice.
				lEvent = 1 + 4 + 256 + 512 + 1024 + 4096 + 8192 + EVT_CRW_RLSD + EVT_CRW_BREAK + EVT_CRW_RING;
			}
			else
			{
				if (cepCheck.Checked==true)
				{
					lEvent += 1;					
				}
				if (cepCheck2.Checked == true)
				{
					lEvent += 4;					
				}
				if (cepCheck3.Checked == true)
				{
					lEvent += 256;
				}
				if (cepCheck4.Checked==true)
				{
					lEvent += 512;
				}
				if (cepCheck5.Checked == true)
				{
					lEvent += 1024;
				}
				if (cepCheck6.Checked == true)
				{
					lEvent += 4096;
				}
				if (cepCheck7.Checked == true)
				{
					lEvent += 8192;
				}
				if (cepCheck8.Checked == true)
				{
					lEvent += EVT_CRW_RLSD;
				}
				if (cepCheck9.Checked == true)
				{
					lEvent += EVT_CRW_BREAK;
				}
				if (cepCheck10.Checked == true)
				{
					lEvent += EVT_CRW_RING;
				}
			}

			// Bound to this instance and created only once, like the other cached callbacks.
			myCallBack3 = myCallBack3 ?? new CallBack3(this.crwCallBackCommEventProc); 
			if (cepEntry.Checked == true)
			{
				CallCrwFunction( new CrwSetCommEventProcFunction(
					lPortNo,
					myCallBack3,
					pParam,
					lEvent,
					new CrwFunction.CrwFunctionResultHandler(crwSetCommEventProcResultInvoker) ) );
			}
			else
			{
				CallCrwFunction( new CrwSetCommEventProcFunction(
					lPortNo,
					null,
					pParam,
					lEvent,
					new CrwFunction.CrwFunctionResultHandler(crwSetCommEventProcResultInvoker) ) );
			}
			return;
		}

		/// <summary>
		/// Updates CommEventFlag only when ret is 0. A non-null callback marks the port registered
		/// (1) and a null one marks it free (0). A failed call leaves the flag unchanged, so the
		/// duplicate check in SetCommEventProc_Click reflects only successful calls.
		/// </summary>
		private void crwSetCommEventProcResult(short ret, short iPortNo, CallBack3 pCommEventProc)
		{
			if (ret == 0)
			{
				if (pCommEventProc != null)
				{
					CommEventFlag[iPortNo-1]=1;
				}
				else
				{
					CommEventFlag[iPortNo-1]=0;
				}
			}
			RetVal.Text = ret.ToString();
			ErrMsg((uint)ret,"crwSetCommEventProc");
		}

		/// <summary>
		/// The callback is passed through so the result method can tell a registration from an
		/// unregistration.
		/// </summary>
		private void crwSetCommEventProcResultInvoker(CrwFunction crwFunction)
		{
			CrwSetCommEventProcFunction invokeParam = (CrwSetCommEventProcFunction)crwFunction;
			CrwSetCommEventProcResultHandler handler = new CrwSetCommEventProcResultHandler(crwSetCommEventProcResult);
			object[] args = new object[3];
			args[0] = invokeParam._ret;
			args[1] = invokeParam._iPortNo;
			args[2] = invokeParam._pCommEventProc;
			BeginInvoke(  handler,  args );
		}
	}
}
