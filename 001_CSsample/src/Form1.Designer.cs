using System;
using System.Windows.Forms;

namespace CS_sample
{
	partial class Form1
	{
		internal ToolTip toolTip1;
		internal TabControl SSTab1;
		internal TabPage tabPage1, tabPage2, tabPage3, tabPage4, tabPage5, tabPage6, tabPage7, tabPage8;
		internal Label label126, LbComDevInfo_0, LbComDevInfo_1, LbComDevInfo_2, LbComDevInfo_3;
		internal Button OpenPort, ClosePort, ComDSRCTSsw, GetPortNames, GetComDevInfo, ComRXBufferClear,
			SendCommandRR, SendCommand, ReceiveResponse, SendDataWR, SendDataQR, ReceiveData, SendDataRR,
			SendBinaryCommandRR, SendBinaryData, ReceiveBinaryReport, SendBinaryDataQR, ReceiveBinaryData,
			SetResponseEventProc, SetReceiveBinaryEventProc, SetReceiveDataBCCEventProc, SetCommEventProc,
			SendDataBCC, ReceiveDataBCC, ReceiveDataBCCHF, SetHandshake, GetHandshakeStatus, GetLineStatus,
			SetLineControl, PIDataSend, IBBinarySend;
		internal ComboBox opPortNo, opBaudRate, opDataBit, opParity, cpPortNo, crxbcPortNo,
			scrPortNo, scrCmdCode, scPortNo, scCmdCode, rrPortNo, sdPortNo, rdPortNo, sdrrPortNo,
			sbcPortNo, sbdPortNo, rbrPortNo, sbdqPortNo, rbdPortNo, repPortNo, rbepPortNo, bccPortNo, cepPortNo,
			sdbccPortNo, rdbccPortNo, rdbcchfPortNo, shPortNo, glsPortNo, slcPortNo, pidsPortNo, ibbsPortNo;
		internal TextBox RetVal, RetMsg, RunningThread, PortNames, NumOfPort,
			scrRecMode, scrTimeOut, scrBusyTimeOut, scrDSRCheck, scrCmdParam, scrParamLen, scrCOMSTS, scrERRSEN, scrResDATA,
			scTimeOut, scDSRCheck, scCmdParam, scParamLen,
			rrRecMode, rrTimeOut, rrDSRCheck, rrCOMSTS, rrERRSEN, rrResDATA,
			sdTimeOut, sdDSRCheck, sdData, sdDatalen, TxtTimeSendData, rdDSRCheck, rdResData, rdDataLen,
			sdrrRetryCount, sdrrTimeOut, sdrrDSRCheck, sdrrSendData, sdrrSendDataLen, sdrrResData, sdrrResDataLen,
			sbclTimeOut, sbcRetryCount, sbcDSRCheck, sbcCTSCheck, sbcSendData, sbcSendDataLen, sbcpTimeOut,
			sbcResData, sbcResDataLen, sbcDataLenRes,
			sbdTimeOut, sbdRetryCount, sbdDSRCheck, sbdCTSCheck, sbdSendData, sbdSendDataLen, TxtTimeSendBinaryData,
			rbrTimeOut, rbrRetryCount, rbrDSRCheck, rbrCTSCheck, rbrResData, rbrResDataLen, rbrDataLenRes,
			sbdqTimeOut, sbdqDSRCheck, sbdqCTSCheck, sbdqSendData, sbdqSendDataLen, TxtTimeSendBinaryDataQR,
			rbdTimeOut, rbdDSRCheck, rbdDataLenRes, rbdResData, rbdResDataLen,
			repRecMode, repTimeOut, rbepTimeOut, bccACKRes, bccTimeOut,
			sdbccACKCount, sdbccRetryCount, sdbccTimeOut, sdbccDSRCheck, sdbccSendData, sdbccSendDataLen, TxtTimeSendDataBCC,
			rdbccACKResponse, rdbccTimeOut, rdbccDSRCheck, rdbccResData, rdbccResDataLen,
			rdbcchfiACKJudge, rdbcchfTimeOut, rdbcchfDSRCheck, rdbcchfResReserveF, rdbcchfResRespF, rdbcchfResStatF,
			rdbcchfResReserveS, rdbcchfResRespS, rdbcchfResStatS, rdbcchfResData, rdbcchfResDataLen,
			shHandshake, shHandshakeRes, glsCTSRes, glsDSRRes, glsRLSDRes, slcDTRSet, slcRTSSet, slcBreakSet,
			pidsRetryCount, pidsDSRCheck, pidsCTSCheck, pidsTimeOut, pidsComBufferSize, pidsWidth, pidsHeith,
			pidsStartX, pidsStartY, pidsstrPathFileName, pidsCOMSTS, pidsERRSEN,
			ibbsRetryCount, ibbsDSRCheck, ibbsCTSCheck, ibbsTimeOut, ibbsComBufferSize, ibbsWidth, ibbsHeith,
			ibbsStartY, ibbsstrPathFileName, ibbsCOMSTS, ibbsERRSEN;
		internal RadioButton opThreadMain, opThreadWorker1, opThreadWorker2, opThreadWorker3,
			OpSendCommand0, OpSendCommand1, OpSendCommand2, OpSendData0, OpSendData1, OpSendData2,
			OpSendBinaryData0, OpSendBinaryData1, OpSendBinaryData2, OpSendBinaryData3,
			OpSendBinaryDataQR0, OpSendBinaryDataQR1, OpSendBinaryDataQR2,
			OpSendDataBCC0, OpSendDataBCC1, OpSendDataBCC2, OpSendDataBCC3, OpSendDataBCC4,
			repEntry, repCancel, rbepEntry, rbepCancel, bccEntry, bccCancel, cepEntry, cepCancel,
			OpEVT_RXCHAR_Return, OpEVT_RXCHAR_Return1, OpEVT_RXCHAR_Return2, OpEVT_RXCHAR_Return3,
			OpEVT_RXCHAR_Return4, OpEVT_RXCHAR_Return5;
		internal CheckBox getlogchack, ChBoxDSR, chBoxCTS, ChkSendDataBCC,
			repCheck, repCheck2, repCheck3, repCheck4, repCheck5, repCheck6, repCheck7, repCheck8, repCheck9, repCheck10, repCheckAll,
			rbepCheck, rbepCheck2, rbepCheck3, rbepCheck4, rbepCheck5, rbepCheck6, rbepCheck7, rbepCheck8, rbepCheckALL,
			bccChk_0, bccChk_1, bccChk_2, bccChk_3, bccChk_4, bccChk_5, bccChk_6, bccChk_7, bccChkAll,
			cepCheck, cepCheck2, cepCheck3, cepCheck4, cepCheck5, cepCheck6, cepCheck7, cepCheck8, cepCheck9, cepCheck10, cepCheckAll;

#region	Layout helpers

		Control	_p ;		// the group box being filled
		int		_x, _y ;	// where the next control goes in it

		// Starts a group box titled with the function names.
		private void G( Control parent, string text, int x, int y, int w )
		{
			_p = new GroupBox() ;
			_p.Text = text ;
			_p.SetBounds( x, y, w, 20 ) ;
			parent.Controls.Add( _p ) ;
			_x = 6 ;
			_y = 14 ;
		}

		// The next group box on a tab page goes below the last one.
		private void G( TabPage page, string text )
		{
			G( page, text, 4, page.Controls.Count == 0 ? 4 : page.Controls[ page.Controls.Count - 1 ].Bottom + 4, 632 ) ;
		}

		// Next row of the group box.
		private void N( int h = 40 )
		{
			_x = 6 ;
			_y += h ;
		}

		// Puts c at the cursor, w wide, with its caption above it, and moves the cursor on.
		private T A<T>( T c, string caption, int w ) where T : Control
		{
			if ( caption != null )
			{
				Label l = new Label() ;
				l.Text = caption ;
				l.AutoSize = true ;
				l.Location = new System.Drawing.Point( _x, _y ) ;
				_p.Controls.Add( l ) ;
			}
			c.SetBounds( _x, _y + 17, w, c.Height ) ;
			_p.Controls.Add( c ) ;
			_p.Height = Math.Max( _p.Height, c.Bottom + 6 ) ;
			_x += w + 6 ;
			return c ;
		}

		private TextBox T( string caption, int w, string text )
		{
			TextBox t = A( new TextBox(), caption, w ) ;
			t.Text = text ;
			return t ;
		}

		// A result box.
		private TextBox O( string caption, int w )
		{
			TextBox t = T( caption, w, "" ) ;
			t.ReadOnly = true ;
			return t ;
		}

		private ComboBox C( string caption, int w, params string[] items )
		{
			ComboBox c = A( new ComboBox(), caption, w ) ;
			c.DropDownStyle = ComboBoxStyle.DropDownList ;
			c.Items.AddRange( items ) ;
			return c ;
		}

		// A port number box, ports 1 to 256.
		private ComboBox P()
		{
			ComboBox c = C( "PortNo", 50 ) ;
			for ( int i = 1 ; i <= 256 ; i++ )
			{
				c.Items.Add( i.ToString() ) ;
			}
			c.SelectedIndex = 0 ;
			return c ;
		}

		private Button B( string text, int w, EventHandler click )
		{
			Button b = A( new Button(), null, w ) ;
			b.Text = text ;
			b.Click += click ;
			return b ;
		}

		private RadioButton R( string text, int w, bool check )
		{
			RadioButton r = A( new RadioButton { Height = 18 }, null, w ) ;
			r.Text = text ;
			r.Checked = check ;
			return r ;
		}

		private CheckBox K( string text, int w, bool check )
		{
			CheckBox k = A( new CheckBox { Height = 18 }, null, w ) ;
			k.Text = text ;
			k.Checked = check ;
			return k ;
		}

		private TabPage Page( string text )
		{
			TabPage t = new TabPage( text ) ;
			SSTab1.TabPages.Add( t ) ;
			return t ;
		}

#endregion

#region	Windows Form Designer generated code

		private void InitializeComponent()
		{
			string[] cmdCodes = { "PA", "RS", "VS", "CI", "CO", "CL", "ST", "MS", "MR", "CT", "BZ", "LD", "HC", "PR", "EP", "PC", "IF", "RM" } ;

			toolTip1 = new ToolTip() ;
			ClientSize = new System.Drawing.Size( 686, 808 ) ;
			FormBorderStyle = FormBorderStyle.FixedSingle ;
			MaximizeBox = false ;
			FormClosing += Form1_FormClosing ;
			FormClosed += Form1_FormClosed ;

			G( this, "crwOpenPort", 8, 0, 354 ) ;
			OpenPort = B( "crwOpenPort", 84, OpenPort_Click ) ;
			opPortNo = P() ;
			opBaudRate = C( "BaudRate", 64, "2400", "4800", "9600", "19200", "38400", "57600", "115200" ) ;
			opDataBit = C( "DataBit", 42, "7", "8" ) ;
			opParity = C( "Parity", 74, "N：ﾊﾟﾘﾃｨなし", "E：偶数", "O：奇数" ) ;
			G( this, "crwClosePort", 366, 0, 152 ) ;
			ClosePort = B( "crwClosePort", 84, ClosePort_Click ) ;
			cpPortNo = P() ;
			G( this, "crwComDSRCTSsw", 520, 0, 158 ) ;
			ComDSRCTSsw = B( "crwComDSRCTSsw", 130, ComDSRCTSsw_Click ) ;
			N( 24 ) ;
			ChBoxDSR = K( "DSR ON", 70, true ) ;
			chBoxCTS = K( "CTS ON", 68, true ) ;
			G( this, "crwGetPortNames", 8, 82, 354 ) ;
			GetPortNames = B( "crwGetPortNames", 110, GetPortNames_Click ) ;
			PortNames = O( "PortNames", 166 ) ;
			NumOfPort = O( "Number", 44 ) ;
			G( this, "Thread", 366, 82, 312 ) ;
			opThreadMain = R( "main", 50, true ) ;
			opThreadWorker1 = R( "w1", 40, false ) ;
			opThreadWorker2 = R( "w2", 40, false ) ;
			opThreadWorker3 = R( "w3", 40, false ) ;
			getlogchack = K( "Get LOG", 80, false ) ;
			getlogchack.Click += getlogchack_Click ;
			G( this, "crwGetComDevInfo", 8, 146, 670 ) ;
			GetComDevInfo = B( "crwGetComDevInfo", 120, GetComDevInfo_Click ) ;
			LbComDevInfo_0 = A( new Label { Height = 16 }, null, 300 ) ;
			LbComDevInfo_1 = A( new Label { Height = 16 }, null, 220 ) ;
			N( 16 ) ;
			_x = 132 ;
			LbComDevInfo_2 = A( new Label { Height = 16 }, null, 300 ) ;
			LbComDevInfo_3 = A( new Label { Height = 16 }, null, 220 ) ;
			LbComDevInfo_0.Text = "Desc    :" ;
			LbComDevInfo_1.Text = "Provider:" ;
			LbComDevInfo_2.Text = "Date    :" ;
			LbComDevInfo_3.Text = "Version :" ;

			SSTab1 = new TabControl() ;
			SSTab1.SetBounds( 8, 210, 670, 530 ) ;
			Controls.Add( SSTab1 ) ;

			tabPage1 = Page( "Polling" ) ;
			G( tabPage1, "crwSendCommandRR" ) ;
			SendCommandRR = B( "crwSendCommandRR", 180, SendCommandRR_Click ) ;
			scrPortNo = P() ;
			scrRecMode = T( "RecMode", 60, "1" ) ;
			scrTimeOut = T( "TimeOut", 60, "3000" ) ;
			scrBusyTimeOut = T( "BusyTimeOut", 74, "3000" ) ;
			scrDSRCheck = T( "DSRCheck", 60, "1" ) ;
			N() ;
			scrCmdCode = C( "CmdCode", 60, cmdCodes ) ;
			scrCmdCode.SelectedIndex = 0 ;
			scrCmdParam = T( "CmdParam", 466, "" ) ;
			scrCmdParam.TextChanged += scrCmdParam_TextChanged ;
			scrParamLen = T( "ParamLen", 64, "0" ) ;
			N() ;
			scrCOMSTS = O( "COM/STS", 60 ) ;
			scrERRSEN = O( "ERR/SEN", 90 ) ;
			scrResDATA = O( "ResDATA", 446 ) ;
			G( tabPage1, "crwSendCommand" ) ;
			SendCommand = B( "crwSendCommand", 180, SendCommand_Click ) ;
			scPortNo = P() ;
			scTimeOut = T( "TimeOut", 60, "3000" ) ;
			scDSRCheck = T( "DSRCheck", 60, "1" ) ;
			N() ;
			scCmdCode = C( "CmdCode", 60, cmdCodes ) ;
			scCmdCode.SelectedIndex = 0 ;
			scCmdParam = T( "CmdParam", 466, "" ) ;
			scCmdParam.TextChanged += scCmdParam_TextChanged ;
			scParamLen = T( "ParamLen", 64, "0" ) ;
			N( 22 ) ;
			OpSendCommand0 = R( "Non", 60, true ) ;
			OpSendCommand1 = R( "crwReceiveResponse", 160, false ) ;
			OpSendCommand1.CheckedChanged += OpSendCommand1_CheckedChanged ;
			OpSendCommand2 = R( "crwSetResponseEventProc", 200, false ) ;
			G( tabPage1, "crwReceiveResponse" ) ;
			ReceiveResponse = B( "crwReceiveResponse", 180, ReceiveResponse_Click ) ;
			rrPortNo = P() ;
			rrRecMode = T( "RecMode", 60, "1" ) ;
			rrTimeOut = T( "TimeOut", 60, "3000" ) ;
			rrDSRCheck = T( "DSRCheck", 60, "1" ) ;
			N() ;
			rrCOMSTS = O( "COM/STS", 60 ) ;
			rrERRSEN = O( "ERR/SEN", 90 ) ;
			rrResDATA = O( "ResDATA", 446 ) ;

			tabPage2 = Page( "Normal" ) ;
			G( tabPage2, "crwSendDataWR / crwSendDataQR" ) ;
			SendDataWR = B( "crwSendDataWR", 180, SendDataWR_Click ) ;
			sdPortNo = P() ;
			sdTimeOut = T( "TimeOut", 60, "3000" ) ;
			sdDSRCheck = T( "DSRCheck", 60, "1" ) ;
			N() ;
			SendDataQR = B( "crwSendDataQR", 180, SendDataQR_Click ) ;
			sdData = T( "Data", 360, "" ) ;
			sdDatalen = T( "DataLen", 50, "0" ) ;
			N() ;
			TxtTimeSendData = T( "Wait(ms)", 50, "0" ) ;
			OpSendData0 = R( "Non", 60, true ) ;
			OpSendData1 = R( "crwReceiveData", 140, false ) ;
			OpSendData1.CheckedChanged += OpSendData1_CheckedChanged ;
			OpSendData2 = R( "crwReceiveBinaryData", 170, false ) ;
			OpSendData2.CheckedChanged += OpSendData2_CheckedChanged ;
			G( tabPage2, "crwReceiveData" ) ;
			ReceiveData = B( "crwReceiveData", 180, ReceiveData_Click ) ;
			rdPortNo = P() ;
			rdDSRCheck = T( "DSRCheck", 60, "1" ) ;
			N() ;
			rdResData = O( "ResData", 540 ) ;
			rdDataLen = O( "DataLen", 50 ) ;
			G( tabPage2, "crwSendDataRR" ) ;
			SendDataRR = B( "crwSendDataRR", 180, SendDataRR_Click ) ;
			sdrrPortNo = P() ;
			sdrrRetryCount = T( "RetryCount", 64, "3" ) ;
			sdrrTimeOut = T( "TimeOut", 60, "10000" ) ;
			sdrrDSRCheck = T( "DSRCheck", 60, "1" ) ;
			N() ;
			sdrrSendData = T( "SendData", 520, "" ) ;
			sdrrSendData.TextChanged += sdrrSendData_TextChanged_1 ;
			sdrrSendDataLen = T( "SendDataLen", 70, "0" ) ;
			N() ;
			sdrrResData = O( "ResData", 520 ) ;
			sdrrResDataLen = O( "ResDataLen", 70 ) ;

			tabPage3 = Page( "UHF Binary" ) ;
			G( tabPage3, "crwSendBinaryCommandRR" ) ;
			SendBinaryCommandRR = B( "crwSendBinaryCommandRR", 180, SendBinaryCommandRR_Click ) ;
			sbcPortNo = P() ;
			sbclTimeOut = T( "lTimeOut", 60, "3000" ) ;
			sbcRetryCount = T( "RetryCount", 64, "3" ) ;
			sbcDSRCheck = T( "DSRCheck", 60, "1" ) ;
			sbcCTSCheck = T( "CTSCheck", 60, "1" ) ;
			N() ;
			sbcSendData = T( "SendData(hex)", 420, "" ) ;
			sbcSendData.TextChanged += sbcSendData_TextChanged ;
			sbcSendDataLen = T( "SendDataLen", 70, "0" ) ;
			sbcpTimeOut = T( "pTimeOut", 60, "3000" ) ;
			sbcSendData.Text = "AAAA55555A00" ;
			N() ;
			sbcResData = O( "ResData", 420 ) ;
			sbcResDataLen = O( "ResDataLen", 70 ) ;
			sbcResDataLen.Text = "1024" ;
			sbcDataLenRes = O( "DataLenRes", 60 ) ;
			G( tabPage3, "crwSendBinaryData" ) ;
			SendBinaryData = B( "crwSendBinaryData", 180, SendBinaryData_Click ) ;
			sbdPortNo = P() ;
			sbdTimeOut = T( "lTimeOut", 60, "3000" ) ;
			sbdRetryCount = T( "RetryCount", 64, "3" ) ;
			sbdDSRCheck = T( "DSRCheck", 60, "1" ) ;
			sbdCTSCheck = T( "CTSCheck", 60, "1" ) ;
			N() ;
			sbdSendData = T( "SendData(hex)", 420, "" ) ;
			sbdSendData.TextChanged += sbdSendData_TextChanged ;
			sbdSendDataLen = T( "SendDataLen", 70, "0" ) ;
			sbdSendData.Text = "AAAA55555A00" ;
			N() ;
			TxtTimeSendBinaryData = T( "Wait(ms)", 50, "0" ) ;
			OpSendBinaryData0 = R( "Non", 50, true ) ;
			OpSendBinaryData1 = R( "crwReceiveBinaryReport", 170, false ) ;
			OpSendBinaryData1.CheckedChanged += OpSendBinaryData_CheckedChanged ;
			OpSendBinaryData2 = R( "crwSetReceiveBinaryEventProc", 200, false ) ;
			N( 18 ) ;
			_x = 118 ;
			OpSendBinaryData3 = R( "crwSetCommEventProc", 150, false ) ;
			OpSendBinaryData3.CheckedChanged += OpSendBinaryData3_CheckedChanged ;
			G( tabPage3, "crwReceiveBinaryReport" ) ;
			ReceiveBinaryReport = B( "crwReceiveBinaryReport", 180, ReceiveBinaryReport_Click ) ;
			rbrPortNo = P() ;
			rbrTimeOut = T( "lTimeOut", 60, "3000" ) ;
			rbrRetryCount = T( "RetryCount", 64, "3" ) ;
			rbrDSRCheck = T( "DSRCheck", 60, "1" ) ;
			rbrCTSCheck = T( "CTSCheck", 60, "1" ) ;
			N() ;
			rbrResData = O( "ResData", 420 ) ;
			rbrResDataLen = O( "ResDataLen", 70 ) ;
			rbrResDataLen.Text = "1024" ;
			rbrDataLenRes = O( "DataLenRes", 60 ) ;

			tabPage4 = Page( "Binary" ) ;
			G( tabPage4, "crwSendBinaryDataQR" ) ;
			SendBinaryDataQR = B( "crwSendBinaryDataQR", 180, SendBinaryDataQR_Click ) ;
			sbdqPortNo = P() ;
			sbdqTimeOut = T( "TimeOut", 60, "3000" ) ;
			sbdqDSRCheck = T( "DSRCheck", 60, "1" ) ;
			sbdqCTSCheck = T( "CTSCheck", 60, "1" ) ;
			N() ;
			sbdqSendData = T( "SendData(hex)", 420, "" ) ;
			sbdqSendData.TextChanged += sbdqSendData_TextChanged ;
			sbdqSendDataLen = T( "SendDataLen", 70, "0" ) ;
			sbdqSendData.Text = "1602AAAA55555A00" ;
			N() ;
			TxtTimeSendBinaryDataQR = T( "Wait(ms)", 50, "0" ) ;
			OpSendBinaryDataQR0 = R( "Non", 50, true ) ;
			OpSendBinaryDataQR1 = R( "crwReceiveBinaryData", 160, false ) ;
			OpSendBinaryDataQR1.CheckedChanged += OpSendBinaryDataQR1_CheckedChanged ;
			OpSendBinaryDataQR2 = R( "crwSetCommEventProc", 150, false ) ;
			OpSendBinaryDataQR2.CheckedChanged += OpSendBinaryDataQR2_CheckedChanged ;
			G( tabPage4, "crwReceiveBinaryData" ) ;
			ReceiveBinaryData = B( "crwReceiveBinaryData", 180, ReceiveBinaryData_Click ) ;
			rbdPortNo = P() ;
			rbdTimeOut = T( "TimeOut", 60, "3000" ) ;
			rbdDSRCheck = T( "DSRCheck", 60, "1" ) ;
			rbdDataLenRes = O( "DataLenRes", 60 ) ;
			N() ;
			rbdResData = O( "ResData", 420 ) ;
			rbdResDataLen = O( "ResDataLen", 70 ) ;
			rbdResDataLen.Text = "1024" ;

			tabPage5 = Page( "Callback" ) ;
			G( tabPage5, "crwSetResponseEventProc" ) ;
			SetResponseEventProc = B( "crwSetResponseEventProc", 180, SetResponseEventProc_Click ) ;
			repPortNo = P() ;
			repRecMode = T( "RecMode", 60, "1" ) ;
			repTimeOut = T( "TimeOut", 60, "3000" ) ;
			repEntry = R( "関数登録", 80, true ) ;
			repCancel = R( "登録解除", 80, false ) ;
			repCheckAll = K( "All Events", 80, false ) ;
			repCheckAll.CheckedChanged += repCheckAll_CheckedChanged_1 ;
			N( 22 ) ;
			repCheck = K( "RESPONSE", 118, true ) ;
			repCheck2 = K( "READY", 118, true ) ;
			repCheck3 = K( "BUSY", 118, true ) ;
			repCheck4 = K( "RES_TIMEOUT", 118, true ) ;
			repCheck5 = K( "CTS_TIMEOUT", 118, true ) ;
			N( 18 ) ;
			repCheck6 = K( "DSR", 118, true ) ;
			repCheck7 = K( "BCC_RETRY", 118, true ) ;
			repCheck8 = K( "COMM_WRITE", 118, true ) ;
			repCheck9 = K( "COMM_READ", 118, true ) ;
			repCheck10 = K( "CANCELED", 118, true ) ;
			G( tabPage5, "crwSetReceiveBinaryEventProc" ) ;
			SetReceiveBinaryEventProc = B( "crwSetReceiveBinaryEventProc", 200, SetReceiveBinaryEventProc_Click_1 ) ;
			rbepPortNo = P() ;
			rbepTimeOut = T( "TimeOut", 60, "3000" ) ;
			rbepEntry = R( "関数登録", 80, true ) ;
			rbepCancel = R( "登録解除", 80, false ) ;
			N( 22 ) ;
			rbepCheck = K( "RESPONSE", 118, true ) ;
			rbepCheck2 = K( "RES_TIMEOUT", 118, true ) ;
			rbepCheck3 = K( "CTS_TIMEOUT", 118, true ) ;
			rbepCheck4 = K( "DSR", 118, true ) ;
			rbepCheck5 = K( "BCC_RETRY", 118, true ) ;
			N( 18 ) ;
			rbepCheck6 = K( "COMM_WRITE", 118, true ) ;
			rbepCheck7 = K( "COMM_READ", 118, true ) ;
			rbepCheck8 = K( "CANCELED", 118, true ) ;
			rbepCheckALL = K( "All Events", 118, false ) ;
			rbepCheckALL.CheckedChanged += rbepCheckALL_CheckedChanged ;
			G( tabPage5, "crwSetReceiveDataBCCEventProc" ) ;
			SetReceiveDataBCCEventProc = B( "crwSetReceiveDataBCCEventProc", 200, SetReceiveDataBCCEventProc_Click ) ;
			bccPortNo = P() ;
			bccACKRes = T( "ACKRes", 60, "1" ) ;
			bccTimeOut = T( "TimeOut", 60, "3000" ) ;
			bccEntry = R( "関数登録", 80, true ) ;
			bccCancel = R( "登録解除", 80, false ) ;
			N( 22 ) ;
			bccChk_0 = K( "RESPONSE", 118, true ) ;
			bccChk_1 = K( "RES_TIMEOUT", 118, true ) ;
			bccChk_2 = K( "CTS_TIMEOUT", 118, true ) ;
			bccChk_3 = K( "DSR", 118, true ) ;
			bccChk_4 = K( "BCC_RETRY", 118, true ) ;
			N( 18 ) ;
			bccChk_5 = K( "COMM_WRITE", 118, true ) ;
			bccChk_6 = K( "COMM_READ", 118, true ) ;
			bccChk_7 = K( "CANCELED", 118, true ) ;
			bccChkAll = K( "All Events", 118, false ) ;
			G( tabPage5, "crwSetCommEventProc" ) ;
			SetCommEventProc = B( "crwSetCommEventProc", 180, SetCommEventProc_Click ) ;
			cepPortNo = P() ;
			cepEntry = R( "関数登録", 80, true ) ;
			cepCancel = R( "登録解除", 80, false ) ;
			cepCheckAll = K( "All Events", 80, false ) ;
			cepCheckAll.CheckedChanged += cepCheckAll_CheckedChanged ;
			N( 22 ) ;
			cepCheck = K( "RXCHAR", 118, true ) ;
			cepCheck2 = K( "TXEMPTY", 118, false ) ;
			cepCheck3 = K( "ERR_FRAME", 118, true ) ;
			cepCheck4 = K( "ERR_OVERRUN", 118, true ) ;
			cepCheck5 = K( "ERR_PARITY", 118, true ) ;
			N( 18 ) ;
			cepCheck6 = K( "CTS", 118, false ) ;
			cepCheck7 = K( "DSR", 118, true ) ;
			cepCheck8 = K( "RLSD", 118, false ) ;
			cepCheck9 = K( "BREAK", 118, true ) ;
			cepCheck10 = K( "RING", 118, false ) ;
			G( tabPage5, "EVT_CRW_RXCHAR受信時のCall関数" ) ;
			OpEVT_RXCHAR_Return = R( "Non", 60, true ) ;
			OpEVT_RXCHAR_Return1 = R( "crwReceiveData", 130, false ) ;
			OpEVT_RXCHAR_Return2 = R( "crwReceiveBinaryReport", 170, false ) ;
			OpEVT_RXCHAR_Return3 = R( "crwReceiveBinaryData", 160, false ) ;
			N( 18 ) ;
			OpEVT_RXCHAR_Return4 = R( "crwReceiveDataBCC", 150, false ) ;
			OpEVT_RXCHAR_Return4.CheckedChanged += OpEVT_RXCHAR_Return4_CheckedChanged ;
			OpEVT_RXCHAR_Return5 = R( "crwReceiveDataBCCHF", 160, false ) ;
			OpEVT_RXCHAR_Return5.CheckedChanged += OpEVT_RXCHAR_Return5_CheckedChanged ;

			tabPage6 = Page( "BCC" ) ;
			G( tabPage6, "crwSendDataBCC" ) ;
			SendDataBCC = B( "crwSendDataBCC", 180, SendDataBCC_Click ) ;
			sdbccPortNo = P() ;
			sdbccACKCount = T( "ACKCheck", 60, "1" ) ;
			sdbccRetryCount = T( "RetryCount", 64, "3" ) ;
			sdbccTimeOut = T( "TimeOut", 60, "3000" ) ;
			sdbccDSRCheck = T( "DSRCheck", 60, "0" ) ;
			N() ;
			sdbccSendData = T( "SendData", 520, "" ) ;
			sdbccSendData.TextChanged += sdbccSendData_TextChanged_1 ;
			sdbccSendDataLen = T( "SendDataLen", 70, "0" ) ;
			N() ;
			TxtTimeSendDataBCC = T( "Wait(ms)", 50, "0" ) ;
			OpSendDataBCC0 = R( "Non", 46, true ) ;
			OpSendDataBCC1 = R( "crwReceiveDataBCC", 140, false ) ;
			OpSendDataBCC1.CheckedChanged += radioButton20_CheckedChanged ;
			OpSendDataBCC2 = R( "crwReceiveDataBCCHF", 150, false ) ;
			OpSendDataBCC2.CheckedChanged += OpSendDataBCC2_CheckedChanged ;
			ChkSendDataBCC = K( "x2", 36, false ) ;
			ChkSendDataBCC.CheckedChanged += ChkSendDataBCC_CheckedChanged ;
			N( 18 ) ;
			_x = 62 ;
			OpSendDataBCC3 = R( "crwSetReceiveDataBCCEventProc", 220, false ) ;
			OpSendDataBCC4 = R( "crwSetCommEventProc", 150, false ) ;
			OpSendDataBCC4.CheckedChanged += OpSendDataBCC4_CheckedChanged ;
			G( tabPage6, "crwReceiveDataBCC" ) ;
			ReceiveDataBCC = B( "crwReceiveDataBCC", 180, ReceiveDataBCC_Click ) ;
			rdbccPortNo = P() ;
			rdbccACKResponse = T( "ACKResponse", 76, "1" ) ;
			rdbccTimeOut = T( "TimeOut", 60, "3000" ) ;
			rdbccDSRCheck = T( "DSRCheck", 60, "0" ) ;
			N() ;
			rdbccResData = O( "ResData", 520 ) ;
			rdbccResDataLen = O( "ResDataLen", 70 ) ;
			G( tabPage6, "crwReceiveDataBCCHF" ) ;
			ReceiveDataBCCHF = B( "crwReceiveDataBCCHF", 180, ReceiveDataBCCHF_Click ) ;
			rdbcchfPortNo = P() ;
			rdbcchfiACKJudge = T( "ACKJudge", 60, "1" ) ;
			rdbcchfTimeOut = T( "TimeOut", 60, "3000" ) ;
			rdbcchfDSRCheck = T( "DSRCheck", 60, "0" ) ;
			N() ;
			rdbcchfResReserveF = T( "ReserveF", 60, "" ) ;
			rdbcchfResRespF = T( "RespF", 40, "" ) ;
			rdbcchfResStatF = T( "StatF", 40, "" ) ;
			rdbcchfResReserveS = T( "ReserveS", 60, "" ) ;
			rdbcchfResRespS = T( "RespS", 40, "" ) ;
			rdbcchfResStatS = T( "StatS", 40, "" ) ;
			N() ;
			rdbcchfResData = O( "ResData", 520 ) ;
			rdbcchfResDataLen = O( "ResDataLen", 70 ) ;

			tabPage7 = Page( "LineControl" ) ;
			G( tabPage7, "crwSetHandshake / crwGetHandshakeStatus" ) ;
			SetHandshake = B( "crwSetHandshake", 180, SetHandshake_Click ) ;
			shPortNo = P() ;
			shHandshake = T( "Handshake", 60, "1" ) ;
			N() ;
			GetHandshakeStatus = B( "crwGetHandshakeStatus", 180, GetHandshakeStatus_Click ) ;
			_x += 56 ;
			shHandshakeRes = O( "Handshake", 60 ) ;
			G( tabPage7, "crwGetLineStatus" ) ;
			GetLineStatus = B( "crwGetLineStatus", 180, GetLineStatus_Click ) ;
			glsPortNo = P() ;
			glsCTSRes = O( "CTS", 40 ) ;
			glsDSRRes = O( "DSR", 40 ) ;
			glsRLSDRes = O( "RLSD", 40 ) ;
			G( tabPage7, "crwSetLineControl" ) ;
			SetLineControl = B( "crwSetLineControl", 180, SetLineControl_Click ) ;
			slcPortNo = P() ;
			slcDTRSet = T( "DTR", 40, "0" ) ;
			slcRTSSet = T( "RTS", 40, "0" ) ;
			slcBreakSet = T( "BREAK", 40, "0" ) ;

			tabPage8 = Page( "PI/IB" ) ;
			G( tabPage8, "crwPIDataSend" ) ;
			PIDataSend = B( "crwPIDataSend", 180, PIDataSend_Click ) ;
			pidsPortNo = P() ;
			pidsRetryCount = T( "RetryCount", 64, "3" ) ;
			pidsDSRCheck = T( "DSRCheck", 60, "1" ) ;
			pidsCTSCheck = T( "CTSCheck", 60, "1" ) ;
			pidsTimeOut = T( "TimeOut", 60, "3000" ) ;
			pidsComBufferSize = T( "ComBufferSize", 80, "256" ) ;
			N() ;
			pidsWidth = T( "Width", 50, "0" ) ;
			pidsHeith = T( "Height", 50, "0" ) ;
			pidsStartX = T( "StartX", 50, "0" ) ;
			pidsStartY = T( "StartY", 50, "0" ) ;
			pidsstrPathFileName = T( "PathFileName", 400, "" ) ;
			N() ;
			pidsCOMSTS = O( "COM/STS", 60 ) ;
			pidsERRSEN = O( "ERR/SEN", 90 ) ;
			G( tabPage8, "crwIBBinarySend" ) ;
			IBBinarySend = B( "crwIBBinarySend", 180, IBBinarySend_Click ) ;
			ibbsPortNo = P() ;
			ibbsRetryCount = T( "RetryCount", 64, "3" ) ;
			ibbsDSRCheck = T( "DSRCheck", 60, "1" ) ;
			ibbsCTSCheck = T( "CTSCheck", 60, "1" ) ;
			ibbsTimeOut = T( "TimeOut", 60, "3000" ) ;
			ibbsComBufferSize = T( "ComBufferSize", 80, "256" ) ;
			N() ;
			ibbsWidth = T( "Width", 50, "0" ) ;
			ibbsHeith = T( "Height", 50, "0" ) ;
			ibbsStartY = T( "StartY", 50, "0" ) ;
			ibbsstrPathFileName = T( "PathFileName", 456, "" ) ;
			N() ;
			ibbsCOMSTS = O( "COM/STS", 60 ) ;
			ibbsERRSEN = O( "ERR/SEN", 90 ) ;

			G( this, "crwComRXBufferClear", 8, 744, 220 ) ;
			crxbcPortNo = P() ;
			ComRXBufferClear = B( "crwComRXBufferClear", 140, ComRXBufferClear_Click ) ;
			G( this, "ReturnValue", 232, 744, 446 ) ;
			label126 = new Label() ;
			label126.SetBounds( 6, 12, 400, 15 ) ;
			_p.Controls.Add( label126 ) ;
			RetVal = O( null, 70 ) ;
			RetMsg = O( null, 250 ) ;
			RunningThread = O( null, 80 ) ;
		}

#endregion
	}
}
