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
		private void NewGroup( Control parent, string text, int x, int y, int w )
		{
			_p = new GroupBox() ;
			_p.Text = text ;
			_p.SetBounds( x, y, w, 20 ) ;
			parent.Controls.Add( _p ) ;
			_x = 6 ;
			_y = 14 ;
		}

		// The next group box on a tab page goes below the last one.
		private void NewGroup( TabPage page, string text )
		{
			NewGroup( page, text, 4, page.Controls.Count == 0 ? 4 : page.Controls[ page.Controls.Count - 1 ].Bottom + 4, 632 ) ;
		}

		// Next row of the group box.
		private void NextRow( int h = 40 )
		{
			_x = 6 ;
			_y += h ;
		}

		// Puts c at the cursor, w wide, with its caption above it, and moves the cursor on.
		private T Place<T>( T c, string caption, int w ) where T : Control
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

		private TextBox NewTextBox( string caption, int w, string text )
		{
			TextBox t = Place( new TextBox(), caption, w ) ;
			t.Text = text ;
			return t ;
		}

		// A result box.
		private TextBox NewResultBox( string caption, int w )
		{
			TextBox t = NewTextBox( caption, w, "" ) ;
			t.ReadOnly = true ;
			return t ;
		}

		private ComboBox NewComboBox( string caption, int w, params string[] items )
		{
			ComboBox c = Place( new ComboBox(), caption, w ) ;
			c.DropDownStyle = ComboBoxStyle.DropDownList ;
			c.Items.AddRange( items ) ;
			return c ;
		}

		// A port number box, ports 1 to 256.
		private ComboBox NewPortBox()
		{
			ComboBox c = NewComboBox( "PortNo", 50 ) ;
			for ( int i = 1 ; i <= 256 ; i++ )
			{
				c.Items.Add( i.ToString() ) ;
			}
			c.SelectedIndex = 0 ;
			return c ;
		}

		private Button NewButton( string text, int w, EventHandler click )
		{
			Button b = Place( new Button(), null, w ) ;
			b.Text = text ;
			b.Click += click ;
			return b ;
		}

		private RadioButton NewRadioButton( string text, int w, bool check )
		{
			RadioButton r = Place( new RadioButton { Height = 18 }, null, w ) ;
			r.Text = text ;
			r.Checked = check ;
			return r ;
		}

		private CheckBox NewCheckBox( string text, int w, bool check )
		{
			CheckBox k = Place( new CheckBox { Height = 18 }, null, w ) ;
			k.Text = text ;
			k.Checked = check ;
			return k ;
		}

		private TabPage NewPage( string text )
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

			NewGroup( this, "crwOpenPort", 8, 0, 354 ) ;
			OpenPort = NewButton( "crwOpenPort", 84, OpenPort_Click ) ;
			opPortNo = NewPortBox() ;
			opBaudRate = NewComboBox( "BaudRate", 64, "2400", "4800", "9600", "19200", "38400", "57600", "115200" ) ;
			opDataBit = NewComboBox( "DataBit", 42, "7", "8" ) ;
			opParity = NewComboBox( "Parity", 74, "N：ﾊﾟﾘﾃｨなし", "E：偶数", "O：奇数" ) ;
			NewGroup( this, "crwClosePort", 366, 0, 152 ) ;
			ClosePort = NewButton( "crwClosePort", 84, ClosePort_Click ) ;
			cpPortNo = NewPortBox() ;
			NewGroup( this, "crwComDSRCTSsw", 520, 0, 158 ) ;
			ComDSRCTSsw = NewButton( "crwComDSRCTSsw", 130, ComDSRCTSsw_Click ) ;
			NextRow( 24 ) ;
			ChBoxDSR = NewCheckBox( "DSR ON", 70, true ) ;
			chBoxCTS = NewCheckBox( "CTS ON", 68, true ) ;
			NewGroup( this, "crwGetPortNames", 8, 82, 354 ) ;
			GetPortNames = NewButton( "crwGetPortNames", 110, GetPortNames_Click ) ;
			PortNames = NewResultBox( "PortNames", 166 ) ;
			NumOfPort = NewResultBox( "Number", 44 ) ;
			NewGroup( this, "Thread", 366, 82, 312 ) ;
			opThreadMain = NewRadioButton( "main", 50, true ) ;
			opThreadWorker1 = NewRadioButton( "w1", 40, false ) ;
			opThreadWorker2 = NewRadioButton( "w2", 40, false ) ;
			opThreadWorker3 = NewRadioButton( "w3", 40, false ) ;
			getlogchack = NewCheckBox( "Get LOG", 80, false ) ;
			getlogchack.Click += getlogchack_Click ;
			NewGroup( this, "crwGetComDevInfo", 8, 146, 670 ) ;
			GetComDevInfo = NewButton( "crwGetComDevInfo", 120, GetComDevInfo_Click ) ;
			LbComDevInfo_0 = Place( new Label { Height = 16 }, null, 300 ) ;
			LbComDevInfo_1 = Place( new Label { Height = 16 }, null, 220 ) ;
			NextRow( 16 ) ;
			_x = 132 ;
			LbComDevInfo_2 = Place( new Label { Height = 16 }, null, 300 ) ;
			LbComDevInfo_3 = Place( new Label { Height = 16 }, null, 220 ) ;
			LbComDevInfo_0.Text = "Desc    :" ;
			LbComDevInfo_1.Text = "Provider:" ;
			LbComDevInfo_2.Text = "Date    :" ;
			LbComDevInfo_3.Text = "Version :" ;

			SSTab1 = new TabControl() ;
			SSTab1.SetBounds( 8, 210, 670, 530 ) ;
			Controls.Add( SSTab1 ) ;

			tabPage1 = NewPage( "Polling" ) ;
			NewGroup( tabPage1, "crwSendCommandRR" ) ;
			SendCommandRR = NewButton( "crwSendCommandRR", 180, SendCommandRR_Click ) ;
			scrPortNo = NewPortBox() ;
			scrRecMode = NewTextBox( "RecMode", 60, "1" ) ;
			scrTimeOut = NewTextBox( "TimeOut", 60, "3000" ) ;
			scrBusyTimeOut = NewTextBox( "BusyTimeOut", 74, "3000" ) ;
			scrDSRCheck = NewTextBox( "DSRCheck", 60, "1" ) ;
			NextRow() ;
			scrCmdCode = NewComboBox( "CmdCode", 60, cmdCodes ) ;
			scrCmdCode.SelectedIndex = 0 ;
			scrCmdParam = NewTextBox( "CmdParam", 466, "" ) ;
			scrCmdParam.TextChanged += scrCmdParam_TextChanged ;
			scrParamLen = NewTextBox( "ParamLen", 64, "0" ) ;
			NextRow() ;
			scrCOMSTS = NewResultBox( "COM/STS", 60 ) ;
			scrERRSEN = NewResultBox( "ERR/SEN", 90 ) ;
			scrResDATA = NewResultBox( "ResDATA", 446 ) ;
			NewGroup( tabPage1, "crwSendCommand" ) ;
			SendCommand = NewButton( "crwSendCommand", 180, SendCommand_Click ) ;
			scPortNo = NewPortBox() ;
			scTimeOut = NewTextBox( "TimeOut", 60, "3000" ) ;
			scDSRCheck = NewTextBox( "DSRCheck", 60, "1" ) ;
			NextRow() ;
			scCmdCode = NewComboBox( "CmdCode", 60, cmdCodes ) ;
			scCmdCode.SelectedIndex = 0 ;
			scCmdParam = NewTextBox( "CmdParam", 466, "" ) ;
			scCmdParam.TextChanged += scCmdParam_TextChanged ;
			scParamLen = NewTextBox( "ParamLen", 64, "0" ) ;
			NextRow( 22 ) ;
			OpSendCommand0 = NewRadioButton( "Non", 60, true ) ;
			OpSendCommand1 = NewRadioButton( "crwReceiveResponse", 160, false ) ;
			OpSendCommand1.CheckedChanged += OpSendCommand1_CheckedChanged ;
			OpSendCommand2 = NewRadioButton( "crwSetResponseEventProc", 200, false ) ;
			NewGroup( tabPage1, "crwReceiveResponse" ) ;
			ReceiveResponse = NewButton( "crwReceiveResponse", 180, ReceiveResponse_Click ) ;
			rrPortNo = NewPortBox() ;
			rrRecMode = NewTextBox( "RecMode", 60, "1" ) ;
			rrTimeOut = NewTextBox( "TimeOut", 60, "3000" ) ;
			rrDSRCheck = NewTextBox( "DSRCheck", 60, "1" ) ;
			NextRow() ;
			rrCOMSTS = NewResultBox( "COM/STS", 60 ) ;
			rrERRSEN = NewResultBox( "ERR/SEN", 90 ) ;
			rrResDATA = NewResultBox( "ResDATA", 446 ) ;

			tabPage2 = NewPage( "Normal" ) ;
			NewGroup( tabPage2, "crwSendDataWR / crwSendDataQR" ) ;
			SendDataWR = NewButton( "crwSendDataWR", 180, SendDataWR_Click ) ;
			sdPortNo = NewPortBox() ;
			sdTimeOut = NewTextBox( "TimeOut", 60, "3000" ) ;
			sdDSRCheck = NewTextBox( "DSRCheck", 60, "1" ) ;
			NextRow() ;
			SendDataQR = NewButton( "crwSendDataQR", 180, SendDataQR_Click ) ;
			sdData = NewTextBox( "Data", 360, "" ) ;
			sdDatalen = NewTextBox( "DataLen", 50, "0" ) ;
			NextRow() ;
			TxtTimeSendData = NewTextBox( "Wait(ms)", 50, "0" ) ;
			OpSendData0 = NewRadioButton( "Non", 60, true ) ;
			OpSendData1 = NewRadioButton( "crwReceiveData", 140, false ) ;
			OpSendData1.CheckedChanged += OpSendData1_CheckedChanged ;
			OpSendData2 = NewRadioButton( "crwReceiveBinaryData", 170, false ) ;
			OpSendData2.CheckedChanged += OpSendData2_CheckedChanged ;
			NewGroup( tabPage2, "crwReceiveData" ) ;
			ReceiveData = NewButton( "crwReceiveData", 180, ReceiveData_Click ) ;
			rdPortNo = NewPortBox() ;
			rdDSRCheck = NewTextBox( "DSRCheck", 60, "1" ) ;
			NextRow() ;
			rdResData = NewResultBox( "ResData", 540 ) ;
			rdDataLen = NewResultBox( "DataLen", 50 ) ;
			NewGroup( tabPage2, "crwSendDataRR" ) ;
			SendDataRR = NewButton( "crwSendDataRR", 180, SendDataRR_Click ) ;
			sdrrPortNo = NewPortBox() ;
			sdrrRetryCount = NewTextBox( "RetryCount", 64, "3" ) ;
			sdrrTimeOut = NewTextBox( "TimeOut", 60, "10000" ) ;
			sdrrDSRCheck = NewTextBox( "DSRCheck", 60, "1" ) ;
			NextRow() ;
			sdrrSendData = NewTextBox( "SendData", 520, "" ) ;
			sdrrSendData.TextChanged += sdrrSendData_TextChanged_1 ;
			sdrrSendDataLen = NewTextBox( "SendDataLen", 70, "0" ) ;
			NextRow() ;
			sdrrResData = NewResultBox( "ResData", 520 ) ;
			sdrrResDataLen = NewResultBox( "ResDataLen", 70 ) ;

			tabPage3 = NewPage( "UHF Binary" ) ;
			NewGroup( tabPage3, "crwSendBinaryCommandRR" ) ;
			SendBinaryCommandRR = NewButton( "crwSendBinaryCommandRR", 180, SendBinaryCommandRR_Click ) ;
			sbcPortNo = NewPortBox() ;
			sbclTimeOut = NewTextBox( "lTimeOut", 60, "3000" ) ;
			sbcRetryCount = NewTextBox( "RetryCount", 64, "3" ) ;
			sbcDSRCheck = NewTextBox( "DSRCheck", 60, "1" ) ;
			sbcCTSCheck = NewTextBox( "CTSCheck", 60, "1" ) ;
			NextRow() ;
			sbcSendData = NewTextBox( "SendData(hex)", 420, "" ) ;
			sbcSendData.TextChanged += sbcSendData_TextChanged ;
			sbcSendDataLen = NewTextBox( "SendDataLen", 70, "0" ) ;
			sbcpTimeOut = NewTextBox( "pTimeOut", 60, "3000" ) ;
			sbcSendData.Text = "AAAA55555A00" ;
			NextRow() ;
			sbcResData = NewResultBox( "ResData", 420 ) ;
			sbcResDataLen = NewResultBox( "ResDataLen", 70 ) ;
			sbcResDataLen.Text = "1024" ;
			sbcDataLenRes = NewResultBox( "DataLenRes", 60 ) ;
			NewGroup( tabPage3, "crwSendBinaryData" ) ;
			SendBinaryData = NewButton( "crwSendBinaryData", 180, SendBinaryData_Click ) ;
			sbdPortNo = NewPortBox() ;
			sbdTimeOut = NewTextBox( "lTimeOut", 60, "3000" ) ;
			sbdRetryCount = NewTextBox( "RetryCount", 64, "3" ) ;
			sbdDSRCheck = NewTextBox( "DSRCheck", 60, "1" ) ;
			sbdCTSCheck = NewTextBox( "CTSCheck", 60, "1" ) ;
			NextRow() ;
			sbdSendData = NewTextBox( "SendData(hex)", 420, "" ) ;
			sbdSendData.TextChanged += sbdSendData_TextChanged ;
			sbdSendDataLen = NewTextBox( "SendDataLen", 70, "0" ) ;
			sbdSendData.Text = "AAAA55555A00" ;
			NextRow() ;
			TxtTimeSendBinaryData = NewTextBox( "Wait(ms)", 50, "0" ) ;
			OpSendBinaryData0 = NewRadioButton( "Non", 50, true ) ;
			OpSendBinaryData1 = NewRadioButton( "crwReceiveBinaryReport", 170, false ) ;
			OpSendBinaryData1.CheckedChanged += OpSendBinaryData_CheckedChanged ;
			OpSendBinaryData2 = NewRadioButton( "crwSetReceiveBinaryEventProc", 200, false ) ;
			NextRow( 18 ) ;
			_x = 118 ;
			OpSendBinaryData3 = NewRadioButton( "crwSetCommEventProc", 150, false ) ;
			OpSendBinaryData3.CheckedChanged += OpSendBinaryData3_CheckedChanged ;
			NewGroup( tabPage3, "crwReceiveBinaryReport" ) ;
			ReceiveBinaryReport = NewButton( "crwReceiveBinaryReport", 180, ReceiveBinaryReport_Click ) ;
			rbrPortNo = NewPortBox() ;
			rbrTimeOut = NewTextBox( "lTimeOut", 60, "3000" ) ;
			rbrRetryCount = NewTextBox( "RetryCount", 64, "3" ) ;
			rbrDSRCheck = NewTextBox( "DSRCheck", 60, "1" ) ;
			rbrCTSCheck = NewTextBox( "CTSCheck", 60, "1" ) ;
			NextRow() ;
			rbrResData = NewResultBox( "ResData", 420 ) ;
			rbrResDataLen = NewResultBox( "ResDataLen", 70 ) ;
			rbrResDataLen.Text = "1024" ;
			rbrDataLenRes = NewResultBox( "DataLenRes", 60 ) ;

			tabPage4 = NewPage( "Binary" ) ;
			NewGroup( tabPage4, "crwSendBinaryDataQR" ) ;
			SendBinaryDataQR = NewButton( "crwSendBinaryDataQR", 180, SendBinaryDataQR_Click ) ;
			sbdqPortNo = NewPortBox() ;
			sbdqTimeOut = NewTextBox( "TimeOut", 60, "3000" ) ;
			sbdqDSRCheck = NewTextBox( "DSRCheck", 60, "1" ) ;
			sbdqCTSCheck = NewTextBox( "CTSCheck", 60, "1" ) ;
			NextRow() ;
			sbdqSendData = NewTextBox( "SendData(hex)", 420, "" ) ;
			sbdqSendData.TextChanged += sbdqSendData_TextChanged ;
			sbdqSendDataLen = NewTextBox( "SendDataLen", 70, "0" ) ;
			sbdqSendData.Text = "1602AAAA55555A00" ;
			NextRow() ;
			TxtTimeSendBinaryDataQR = NewTextBox( "Wait(ms)", 50, "0" ) ;
			OpSendBinaryDataQR0 = NewRadioButton( "Non", 50, true ) ;
			OpSendBinaryDataQR1 = NewRadioButton( "crwReceiveBinaryData", 160, false ) ;
			OpSendBinaryDataQR1.CheckedChanged += OpSendBinaryDataQR1_CheckedChanged ;
			OpSendBinaryDataQR2 = NewRadioButton( "crwSetCommEventProc", 150, false ) ;
			OpSendBinaryDataQR2.CheckedChanged += OpSendBinaryDataQR2_CheckedChanged ;
			NewGroup( tabPage4, "crwReceiveBinaryData" ) ;
			ReceiveBinaryData = NewButton( "crwReceiveBinaryData", 180, ReceiveBinaryData_Click ) ;
			rbdPortNo = NewPortBox() ;
			rbdTimeOut = NewTextBox( "TimeOut", 60, "3000" ) ;
			rbdDSRCheck = NewTextBox( "DSRCheck", 60, "1" ) ;
			rbdDataLenRes = NewResultBox( "DataLenRes", 60 ) ;
			NextRow() ;
			rbdResData = NewResultBox( "ResData", 420 ) ;
			rbdResDataLen = NewResultBox( "ResDataLen", 70 ) ;
			rbdResDataLen.Text = "1024" ;

			tabPage5 = NewPage( "Callback" ) ;
			NewGroup( tabPage5, "crwSetResponseEventProc" ) ;
			SetResponseEventProc = NewButton( "crwSetResponseEventProc", 180, SetResponseEventProc_Click ) ;
			repPortNo = NewPortBox() ;
			repRecMode = NewTextBox( "RecMode", 60, "1" ) ;
			repTimeOut = NewTextBox( "TimeOut", 60, "3000" ) ;
			repEntry = NewRadioButton( "関数登録", 80, true ) ;
			repCancel = NewRadioButton( "登録解除", 80, false ) ;
			repCheckAll = NewCheckBox( "All Events", 80, false ) ;
			repCheckAll.CheckedChanged += repCheckAll_CheckedChanged_1 ;
			NextRow( 22 ) ;
			repCheck = NewCheckBox( "RESPONSE", 118, true ) ;
			repCheck2 = NewCheckBox( "READY", 118, true ) ;
			repCheck3 = NewCheckBox( "BUSY", 118, true ) ;
			repCheck4 = NewCheckBox( "RES_TIMEOUT", 118, true ) ;
			repCheck5 = NewCheckBox( "CTS_TIMEOUT", 118, true ) ;
			NextRow( 18 ) ;
			repCheck6 = NewCheckBox( "DSR", 118, true ) ;
			repCheck7 = NewCheckBox( "BCC_RETRY", 118, true ) ;
			repCheck8 = NewCheckBox( "COMM_WRITE", 118, true ) ;
			repCheck9 = NewCheckBox( "COMM_READ", 118, true ) ;
			repCheck10 = NewCheckBox( "CANCELED", 118, true ) ;
			NewGroup( tabPage5, "crwSetReceiveBinaryEventProc" ) ;
			SetReceiveBinaryEventProc = NewButton( "crwSetReceiveBinaryEventProc", 200, SetReceiveBinaryEventProc_Click_1 ) ;
			rbepPortNo = NewPortBox() ;
			rbepTimeOut = NewTextBox( "TimeOut", 60, "3000" ) ;
			rbepEntry = NewRadioButton( "関数登録", 80, true ) ;
			rbepCancel = NewRadioButton( "登録解除", 80, false ) ;
			NextRow( 22 ) ;
			rbepCheck = NewCheckBox( "RESPONSE", 118, true ) ;
			rbepCheck2 = NewCheckBox( "RES_TIMEOUT", 118, true ) ;
			rbepCheck3 = NewCheckBox( "CTS_TIMEOUT", 118, true ) ;
			rbepCheck4 = NewCheckBox( "DSR", 118, true ) ;
			rbepCheck5 = NewCheckBox( "BCC_RETRY", 118, true ) ;
			NextRow( 18 ) ;
			rbepCheck6 = NewCheckBox( "COMM_WRITE", 118, true ) ;
			rbepCheck7 = NewCheckBox( "COMM_READ", 118, true ) ;
			rbepCheck8 = NewCheckBox( "CANCELED", 118, true ) ;
			rbepCheckALL = NewCheckBox( "All Events", 118, false ) ;
			rbepCheckALL.CheckedChanged += rbepCheckALL_CheckedChanged ;
			NewGroup( tabPage5, "crwSetReceiveDataBCCEventProc" ) ;
			SetReceiveDataBCCEventProc = NewButton( "crwSetReceiveDataBCCEventProc", 200, SetReceiveDataBCCEventProc_Click ) ;
			bccPortNo = NewPortBox() ;
			bccACKRes = NewTextBox( "ACKRes", 60, "1" ) ;
			bccTimeOut = NewTextBox( "TimeOut", 60, "3000" ) ;
			bccEntry = NewRadioButton( "関数登録", 80, true ) ;
			bccCancel = NewRadioButton( "登録解除", 80, false ) ;
			NextRow( 22 ) ;
			bccChk_0 = NewCheckBox( "RESPONSE", 118, true ) ;
			bccChk_1 = NewCheckBox( "RES_TIMEOUT", 118, true ) ;
			bccChk_2 = NewCheckBox( "CTS_TIMEOUT", 118, true ) ;
			bccChk_3 = NewCheckBox( "DSR", 118, true ) ;
			bccChk_4 = NewCheckBox( "BCC_RETRY", 118, true ) ;
			NextRow( 18 ) ;
			bccChk_5 = NewCheckBox( "COMM_WRITE", 118, true ) ;
			bccChk_6 = NewCheckBox( "COMM_READ", 118, true ) ;
			bccChk_7 = NewCheckBox( "CANCELED", 118, true ) ;
			bccChkAll = NewCheckBox( "All Events", 118, false ) ;
			NewGroup( tabPage5, "crwSetCommEventProc" ) ;
			SetCommEventProc = NewButton( "crwSetCommEventProc", 180, SetCommEventProc_Click ) ;
			cepPortNo = NewPortBox() ;
			cepEntry = NewRadioButton( "関数登録", 80, true ) ;
			cepCancel = NewRadioButton( "登録解除", 80, false ) ;
			cepCheckAll = NewCheckBox( "All Events", 80, false ) ;
			cepCheckAll.CheckedChanged += cepCheckAll_CheckedChanged ;
			NextRow( 22 ) ;
			cepCheck = NewCheckBox( "RXCHAR", 118, true ) ;
			cepCheck2 = NewCheckBox( "TXEMPTY", 118, false ) ;
			cepCheck3 = NewCheckBox( "ERR_FRAME", 118, true ) ;
			cepCheck4 = NewCheckBox( "ERR_OVERRUN", 118, true ) ;
			cepCheck5 = NewCheckBox( "ERR_PARITY", 118, true ) ;
			NextRow( 18 ) ;
			cepCheck6 = NewCheckBox( "CTS", 118, false ) ;
			cepCheck7 = NewCheckBox( "DSR", 118, true ) ;
			cepCheck8 = NewCheckBox( "RLSD", 118, false ) ;
			cepCheck9 = NewCheckBox( "BREAK", 118, true ) ;
			cepCheck10 = NewCheckBox( "RING", 118, false ) ;
			NewGroup( tabPage5, "EVT_CRW_RXCHAR受信時のCall関数" ) ;
			OpEVT_RXCHAR_Return = NewRadioButton( "Non", 60, true ) ;
			OpEVT_RXCHAR_Return1 = NewRadioButton( "crwReceiveData", 130, false ) ;
			OpEVT_RXCHAR_Return2 = NewRadioButton( "crwReceiveBinaryReport", 170, false ) ;
			OpEVT_RXCHAR_Return3 = NewRadioButton( "crwReceiveBinaryData", 160, false ) ;
			NextRow( 18 ) ;
			OpEVT_RXCHAR_Return4 = NewRadioButton( "crwReceiveDataBCC", 150, false ) ;
			OpEVT_RXCHAR_Return4.CheckedChanged += OpEVT_RXCHAR_Return4_CheckedChanged ;
			OpEVT_RXCHAR_Return5 = NewRadioButton( "crwReceiveDataBCCHF", 160, false ) ;
			OpEVT_RXCHAR_Return5.CheckedChanged += OpEVT_RXCHAR_Return5_CheckedChanged ;

			tabPage6 = NewPage( "BCC" ) ;
			NewGroup( tabPage6, "crwSendDataBCC" ) ;
			SendDataBCC = NewButton( "crwSendDataBCC", 180, SendDataBCC_Click ) ;
			sdbccPortNo = NewPortBox() ;
			sdbccACKCount = NewTextBox( "ACKCheck", 60, "1" ) ;
			sdbccRetryCount = NewTextBox( "RetryCount", 64, "3" ) ;
			sdbccTimeOut = NewTextBox( "TimeOut", 60, "3000" ) ;
			sdbccDSRCheck = NewTextBox( "DSRCheck", 60, "0" ) ;
			NextRow() ;
			sdbccSendData = NewTextBox( "SendData", 520, "" ) ;
			sdbccSendData.TextChanged += sdbccSendData_TextChanged_1 ;
			sdbccSendDataLen = NewTextBox( "SendDataLen", 70, "0" ) ;
			NextRow() ;
			TxtTimeSendDataBCC = NewTextBox( "Wait(ms)", 50, "0" ) ;
			OpSendDataBCC0 = NewRadioButton( "Non", 46, true ) ;
			OpSendDataBCC1 = NewRadioButton( "crwReceiveDataBCC", 140, false ) ;
			OpSendDataBCC1.CheckedChanged += radioButton20_CheckedChanged ;
			OpSendDataBCC2 = NewRadioButton( "crwReceiveDataBCCHF", 150, false ) ;
			OpSendDataBCC2.CheckedChanged += OpSendDataBCC2_CheckedChanged ;
			ChkSendDataBCC = NewCheckBox( "x2", 36, false ) ;
			ChkSendDataBCC.CheckedChanged += ChkSendDataBCC_CheckedChanged ;
			NextRow( 18 ) ;
			_x = 62 ;
			OpSendDataBCC3 = NewRadioButton( "crwSetReceiveDataBCCEventProc", 220, false ) ;
			OpSendDataBCC4 = NewRadioButton( "crwSetCommEventProc", 150, false ) ;
			OpSendDataBCC4.CheckedChanged += OpSendDataBCC4_CheckedChanged ;
			NewGroup( tabPage6, "crwReceiveDataBCC" ) ;
			ReceiveDataBCC = NewButton( "crwReceiveDataBCC", 180, ReceiveDataBCC_Click ) ;
			rdbccPortNo = NewPortBox() ;
			rdbccACKResponse = NewTextBox( "ACKResponse", 76, "1" ) ;
			rdbccTimeOut = NewTextBox( "TimeOut", 60, "3000" ) ;
			rdbccDSRCheck = NewTextBox( "DSRCheck", 60, "0" ) ;
			NextRow() ;
			rdbccResData = NewResultBox( "ResData", 520 ) ;
			rdbccResDataLen = NewResultBox( "ResDataLen", 70 ) ;
			NewGroup( tabPage6, "crwReceiveDataBCCHF" ) ;
			ReceiveDataBCCHF = NewButton( "crwReceiveDataBCCHF", 180, ReceiveDataBCCHF_Click ) ;
			rdbcchfPortNo = NewPortBox() ;
			rdbcchfiACKJudge = NewTextBox( "ACKJudge", 60, "1" ) ;
			rdbcchfTimeOut = NewTextBox( "TimeOut", 60, "3000" ) ;
			rdbcchfDSRCheck = NewTextBox( "DSRCheck", 60, "0" ) ;
			NextRow() ;
			rdbcchfResReserveF = NewTextBox( "ReserveF", 60, "" ) ;
			rdbcchfResRespF = NewTextBox( "RespF", 40, "" ) ;
			rdbcchfResStatF = NewTextBox( "StatF", 40, "" ) ;
			rdbcchfResReserveS = NewTextBox( "ReserveS", 60, "" ) ;
			rdbcchfResRespS = NewTextBox( "RespS", 40, "" ) ;
			rdbcchfResStatS = NewTextBox( "StatS", 40, "" ) ;
			NextRow() ;
			rdbcchfResData = NewResultBox( "ResData", 520 ) ;
			rdbcchfResDataLen = NewResultBox( "ResDataLen", 70 ) ;

			tabPage7 = NewPage( "LineControl" ) ;
			NewGroup( tabPage7, "crwSetHandshake / crwGetHandshakeStatus" ) ;
			SetHandshake = NewButton( "crwSetHandshake", 180, SetHandshake_Click ) ;
			shPortNo = NewPortBox() ;
			shHandshake = NewTextBox( "Handshake", 60, "1" ) ;
			NextRow() ;
			GetHandshakeStatus = NewButton( "crwGetHandshakeStatus", 180, GetHandshakeStatus_Click ) ;
			_x += 56 ;
			shHandshakeRes = NewResultBox( "Handshake", 60 ) ;
			NewGroup( tabPage7, "crwGetLineStatus" ) ;
			GetLineStatus = NewButton( "crwGetLineStatus", 180, GetLineStatus_Click ) ;
			glsPortNo = NewPortBox() ;
			glsCTSRes = NewResultBox( "CTS", 40 ) ;
			glsDSRRes = NewResultBox( "DSR", 40 ) ;
			glsRLSDRes = NewResultBox( "RLSD", 40 ) ;
			NewGroup( tabPage7, "crwSetLineControl" ) ;
			SetLineControl = NewButton( "crwSetLineControl", 180, SetLineControl_Click ) ;
			slcPortNo = NewPortBox() ;
			slcDTRSet = NewTextBox( "DTR", 40, "0" ) ;
			slcRTSSet = NewTextBox( "RTS", 40, "0" ) ;
			slcBreakSet = NewTextBox( "BREAK", 40, "0" ) ;

			tabPage8 = NewPage( "PI/IB" ) ;
			NewGroup( tabPage8, "crwPIDataSend" ) ;
			PIDataSend = NewButton( "crwPIDataSend", 180, PIDataSend_Click ) ;
			pidsPortNo = NewPortBox() ;
			pidsRetryCount = NewTextBox( "RetryCount", 64, "3" ) ;
			pidsDSRCheck = NewTextBox( "DSRCheck", 60, "1" ) ;
			pidsCTSCheck = NewTextBox( "CTSCheck", 60, "1" ) ;
			pidsTimeOut = NewTextBox( "TimeOut", 60, "3000" ) ;
			pidsComBufferSize = NewTextBox( "ComBufferSize", 80, "256" ) ;
			NextRow() ;
			pidsWidth = NewTextBox( "Width", 50, "0" ) ;
			pidsHeith = NewTextBox( "Height", 50, "0" ) ;
			pidsStartX = NewTextBox( "StartX", 50, "0" ) ;
			pidsStartY = NewTextBox( "StartY", 50, "0" ) ;
			pidsstrPathFileName = NewTextBox( "PathFileName", 400, "" ) ;
			NextRow() ;
			pidsCOMSTS = NewResultBox( "COM/STS", 60 ) ;
			pidsERRSEN = NewResultBox( "ERR/SEN", 90 ) ;
			NewGroup( tabPage8, "crwIBBinarySend" ) ;
			IBBinarySend = NewButton( "crwIBBinarySend", 180, IBBinarySend_Click ) ;
			ibbsPortNo = NewPortBox() ;
			ibbsRetryCount = NewTextBox( "RetryCount", 64, "3" ) ;
			ibbsDSRCheck = NewTextBox( "DSRCheck", 60, "1" ) ;
			ibbsCTSCheck = NewTextBox( "CTSCheck", 60, "1" ) ;
			ibbsTimeOut = NewTextBox( "TimeOut", 60, "3000" ) ;
			ibbsComBufferSize = NewTextBox( "ComBufferSize", 80, "256" ) ;
			NextRow() ;
			ibbsWidth = NewTextBox( "Width", 50, "0" ) ;
			ibbsHeith = NewTextBox( "Height", 50, "0" ) ;
			ibbsStartY = NewTextBox( "StartY", 50, "0" ) ;
			ibbsstrPathFileName = NewTextBox( "PathFileName", 456, "" ) ;
			NextRow() ;
			ibbsCOMSTS = NewResultBox( "COM/STS", 60 ) ;
			ibbsERRSEN = NewResultBox( "ERR/SEN", 90 ) ;

			NewGroup( this, "crwComRXBufferClear", 8, 744, 220 ) ;
			crxbcPortNo = NewPortBox() ;
			ComRXBufferClear = NewButton( "crwComRXBufferClear", 140, ComRXBufferClear_Click ) ;
			NewGroup( this, "ReturnValue", 232, 744, 446 ) ;
			label126 = new Label() ;
			label126.SetBounds( 6, 12, 400, 15 ) ;
			_p.Controls.Add( label126 ) ;
			RetVal = NewResultBox( null, 70 ) ;
			RetMsg = NewResultBox( null, 250 ) ;
			RunningThread = NewResultBox( null, 80 ) ;
		}

#endregion
	}
}
