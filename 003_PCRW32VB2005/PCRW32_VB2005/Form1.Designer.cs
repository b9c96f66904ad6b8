using System;
using System.Drawing;
using System.Windows.Forms;
using Microsoft.VisualBasic.Compatibility.VB6;

namespace PCRW32_VB2005
{
	internal partial class Form1
	{
		public Form1()
		{
			InitializeComponent();
		}

		protected override void Dispose(bool Disposing)
		{
			if (Disposing && components != null)
			{
				components.Dispose();
			}
			base.Dispose(Disposing);
		}

		private System.ComponentModel.IContainer components;
		internal ToolTip ToolTip1;
		internal TabControl SSTab1;
		internal TextBox RetVal;
		internal CheckBox ChkGetLOG;
		internal ComboBox opPortNo, opBaudRate, opDataBit, opParity, cpPortNo;
		internal Button OpenPort, ComDSRCTSsw;
		internal CheckBox ChDSRsw, ChCTSsw;
		internal ComboBox scrPortNo, scPortNo, rrPortNo, sdPortNo, rdPortNo, sbcPortNo, sbdPortNo;
		internal TextBox scrDSRCheck, scDSRCheck, rrDSRCheck, sdDSRCheck, sdData, DSRCheck, sbcDSRCheck, sbcCTSCheck, sbdDSRCheck, sbdCTSCheck;
		internal ComboBox rbrPortNo;
		internal TextBox rbrTimeOut, rbrRetryCount, rbrDSRCheck, rbrCTSCheck, rbrResData, rbrResDataLen, rbrDataLenRes;
		internal Button ReceiveBinaryReport;
		internal ComboBox sbdqPortNo;
		internal TextBox sbdqTimeOut, sbdqDSRCheck, sbdqCTSCheck, sbdqSendData, sbdqSendDataLen, TxtTimeSendBinaryDataQR;
		internal CheckBox CheckUHF;
		internal Button SendBinaryDataQR;
		internal RadioButtonArray OpSendBinaryDataQR;
		internal ComboBox rbdPortNo;
		internal TextBox rbdTimeOut, rbdDSRCheck, rbdResData, rbdResDataLen, rbdDataLenRes;
		internal Button ReceiveBinaryData;
		internal ComboBox repPortNo, rbepPortNo, cepPortNo;
		internal TextBox repRecMode, repTimeOut, rbepTimeOut;
		internal RadioButton repEntry, repCancel, rbepEntry, rbepCancel, cepEntry, cepCancel;
		internal CheckBox repCheckAll, rbepCheckALL, cepCheckAll;
		internal CheckBoxArray repCheck, rbepCheck, cepCheck;
		internal Button SetResponseEventProc, SetReceiveBinaryEventProc, SetCommEventProc;
		internal GroupBox FrmEVT_RXCHAR_Return;
		internal RadioButtonArray OpEVT_RXCHAR_Return;
		internal ComboBox sdrrPortNo, sdbccPortNo, rdbccPortNo, rdbcchfPortNo, crxbcPortNo;
		internal TextBox sdrrDSRCheck, sdbccACKCount, sdbccDSRCheck, rdbccDSRCheck;
		internal CheckBox ChkSendDataBCC;
		internal RadioButtonArray OpSendDataBCC;
		internal TextBox rdbcchfiACKJudge, rdbcchfDSRCheck, rdbcchfResReserveF, rdbcchfResRespF, rdbcchfResStatF, rdbcchfResReserveS, rdbcchfResRespS, rdbcchfResStatS, rdbcchfResData, rdbcchfResDataLen;

		private void InitializeComponent()
		{
			components = new System.ComponentModel.Container();
			ToolTip1 = new ToolTip(components);
			OpSendBinaryDataQR = new RadioButtonArray(components);
			OpEVT_RXCHAR_Return = new RadioButtonArray(components);
			OpSendDataBCC = new RadioButtonArray(components);
			repCheck = new CheckBoxArray(components);
			rbepCheck = new CheckBoxArray(components);
			cepCheck = new CheckBoxArray(components);
			SuspendLayout();

			GroupBox frame = Frame(this, "crwOpenPort", 8, 4, 440, 68);
			opPortNo = PortList(Put(new ComboBox(), frame, "PortNo", 8, 16, 55));
			opBaudRate = Put(new ComboBox(), frame, "BaudRate", 70, 16, 75);
			opBaudRate.Items.AddRange(new object[] {"2400", "4800", "9600", "19200", "38400", "57600", "115200"});
			opDataBit = Put(new ComboBox(), frame, "DataBit", 152, 16, 45);
			opDataBit.Items.AddRange(new object[] {"7", "8"});
			opParity = Put(new ComboBox(), frame, "Parity", 204, 16, 110);
			opParity.Items.AddRange(new object[] {"N：ﾊﾟﾘﾃｨなし", "E：偶数", "O：奇数"});
			OpenPort = Put(new Button(), frame, null, 324, 30, 106);
			OpenPort.Text = "crwOpenPort";
			frame = Frame(this, "crwComDSRCTSsw", 456, 4, 326, 68);
			cpPortNo = PortList(Put(new ComboBox(), frame, "PortNo", 8, 16, 55));
			ChDSRsw = Put(new CheckBox(), frame, null, 72, 14, 80);
			ChDSRsw.Text = "DSR ON";
			ChDSRsw.Checked = true;
			ChCTSsw = Put(new CheckBox(), frame, null, 72, 38, 80);
			ChCTSsw.Text = "CTS ON";
			ChCTSsw.Checked = true;
			ComDSRCTSsw = Put(new Button(), frame, null, 160, 30, 156);
			ComDSRCTSsw.Text = "crwComDSRCTSsw";
			ChkGetLOG = Put(new CheckBox(), this, null, 8, 76, 100);
			ChkGetLOG.Text = "Get LOG";
			SSTab1 = Put(new TabControl(), this, null, 8, 100, 774);
			SSTab1.Height = 490;
			Put(new Label(), this, null, 8, 600, 80).Text = "ReturnValue";
			RetVal = Put(new TextBox(), this, null, 90, 596, 692);
			RetVal.ReadOnly = true;

			TabPage page = Page("Polling Func(1)");
			frame = Frame(page, "crwSendCommandRR", 8, 8, 740, 64);
			scrPortNo = PortList(Put(new ComboBox(), frame, "PortNo", 8, 16, 55));
			scrDSRCheck = Box(frame, "DSRCheck", 70, 16, 60, "1");
			frame = Frame(page, "crwSendCommand", 8, 80, 740, 64);
			scPortNo = PortList(Put(new ComboBox(), frame, "PortNo", 8, 16, 55));
			scDSRCheck = Box(frame, "DSRCheck", 70, 16, 60, "1");
			frame = Frame(page, "crwReceiveResponse", 8, 152, 740, 64);
			rrPortNo = PortList(Put(new ComboBox(), frame, "PortNo", 8, 16, 55));
			rrDSRCheck = Box(frame, "DSRCheck", 70, 16, 60, "1");

			page = Page("Normal Func(2)");
			frame = Frame(page, "crwSendDataWR / crwSendDataQR", 8, 8, 740, 64);
			sdPortNo = PortList(Put(new ComboBox(), frame, "PortNo", 8, 16, 55));
			sdDSRCheck = Box(frame, "DSRCheck", 70, 16, 60, "1");
			sdData = Box(frame, "Data", 136, 16, 400, "");
			frame = Frame(page, "crwReceiveData", 8, 80, 740, 64);
			rdPortNo = PortList(Put(new ComboBox(), frame, "PortNo", 8, 16, 55));
			DSRCheck = Box(frame, "DSRCheck", 70, 16, 60, "1");

			page = Page("UHF Binary Func(1)");
			frame = Frame(page, "crwSendBinaryCommandRR", 8, 8, 740, 64);
			sbcPortNo = PortList(Put(new ComboBox(), frame, "PortNo", 8, 16, 55));
			sbcDSRCheck = Box(frame, "DSRCheck", 70, 16, 60, "1");
			sbcCTSCheck = Box(frame, "CTSCheck", 136, 16, 60, "1");
			frame = Frame(page, "crwSendBinaryData", 8, 80, 740, 64);
			sbdPortNo = PortList(Put(new ComboBox(), frame, "PortNo", 8, 16, 55));
			sbdDSRCheck = Box(frame, "DSRCheck", 70, 16, 60, "1");
			sbdCTSCheck = Box(frame, "CTSCheck", 136, 16, 60, "1");
			frame = Frame(page, "crwReceiveBinaryReport", 8, 152, 740, 110);
			rbrPortNo = PortList(Put(new ComboBox(), frame, "PortNo", 8, 16, 55));
			rbrTimeOut = Box(frame, "lTimeOut", 70, 16, 60, "3000");
			rbrRetryCount = Box(frame, "RetryCount", 136, 16, 60, "3");
			rbrDSRCheck = Box(frame, "DSRCheck", 202, 16, 60, "1");
			rbrCTSCheck = Box(frame, "CTSCheck", 268, 16, 60, "1");
			ReceiveBinaryReport = Put(new Button(), frame, null, 340, 30, 190);
			ReceiveBinaryReport.Text = "crwReceiveBinaryReport";
			rbrResData = Box(frame, "ResData", 8, 60, 560, "");
			rbrResDataLen = Box(frame, "ResDataLen", 574, 60, 70, "1024");
			rbrDataLenRes = Box(frame, "DataLenRes", 650, 60, 70, "");

			page = Page("Binary Func(2)");
			frame = Frame(page, "crwSendBinaryDataQR", 8, 8, 740, 160);
			sbdqPortNo = PortList(Put(new ComboBox(), frame, "PortNo", 8, 16, 55));
			sbdqTimeOut = Box(frame, "TimeOut", 70, 16, 60, "3000");
			sbdqDSRCheck = Box(frame, "DSRCheck", 136, 16, 60, "1");
			sbdqCTSCheck = Box(frame, "CTSCheck", 202, 16, 60, "1");
			CheckUHF = Put(new CheckBox(), frame, null, 272, 32, 110);
			CheckUHF.Text = "UHF Command";
			CheckUHF.Checked = true;
			SendBinaryDataQR = Put(new Button(), frame, null, 390, 30, 190);
			SendBinaryDataQR.Text = "crwSendBinaryDataQR";
			sbdqSendData = Box(frame, "SendData", 8, 60, 630, "1602AAAA55555A0053204854303000000000030000000000000000000000000001003200000002000102000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000080016030F");
			sbdqSendDataLen = Box(frame, "SendDataLen", 644, 60, 80, "95");
			Options(OpSendBinaryDataQR, frame, 8, 126, 170, 0, "Non", "crwReceiveBinaryData", "crwSetCommEventProc");
			TxtTimeSendBinaryDataQR = Box(frame, "Wait(ms)", 530, 110, 60, "0");
			frame = Frame(page, "crwReceiveBinaryData", 8, 176, 740, 110);
			rbdPortNo = PortList(Put(new ComboBox(), frame, "PortNo", 8, 16, 55));
			rbdTimeOut = Box(frame, "TimeOut", 70, 16, 60, "3000");
			rbdDSRCheck = Box(frame, "DSRCheck", 136, 16, 60, "1");
			ReceiveBinaryData = Put(new Button(), frame, null, 210, 30, 190);
			ReceiveBinaryData.Text = "crwReceiveBinaryData";
			rbdResData = Box(frame, "ResData", 8, 60, 560, "");
			rbdResDataLen = Box(frame, "ResDataLen", 574, 60, 70, "1024");
			rbdDataLenRes = Box(frame, "DataLenRes", 650, 60, 70, "");

			page = Page("Callback Func");
			frame = Frame(page, "crwSetResponseEventProc", 8, 8, 245, 444);
			repPortNo = PortList(Put(new ComboBox(), frame, "PortNo", 8, 16, 55));
			repRecMode = Box(frame, "RecMode", 70, 16, 50, "1");
			repTimeOut = Box(frame, "TimeOut", 126, 16, 60, "3000");
			repEntry = Put(new RadioButton(), frame, null, 8, 58, 100);
			repEntry.Text = "関数登録";
			repEntry.Checked = true;
			repCancel = Put(new RadioButton(), frame, null, 120, 58, 100);
			repCancel.Text = "登録解除";
			repCheckAll = Put(new CheckBox(), frame, null, 8, 80, 200);
			repCheckAll.Text = "All Events";
			Checks(repCheck, frame, "0123456789", "EVT_RSP_CRW_RESPONSE", "EVT_RSP_CRW_READY", "EVT_RSP_CRW_BUSY", "EVT_RSP_CRW_ERR_RES_TIMEOUT", "EVT_RSP_CRW_ERR_CTS_TIMEOUT", "EVT_RSP_CRW_ERR_DSR", "EVT_RSP_CRW_ERR_BCC_RETRY", "EVT_RSP_CRW_ERR_COMM_WRITE", "EVT_RSP_CRW_ERR_COMM_READ", "EVT_RSP_CRW_CANCELED");
			SetResponseEventProc = Put(new Button(), frame, null, 8, 412, 229);
			SetResponseEventProc.Text = "crwSetResponseEventProc";
			frame = Frame(page, "crwSetReceiveBinaryEventProc", 259, 8, 245, 444);
			rbepPortNo = PortList(Put(new ComboBox(), frame, "PortNo", 8, 16, 55));
			rbepTimeOut = Box(frame, "TimeOut", 70, 16, 60, "3000");
			rbepEntry = Put(new RadioButton(), frame, null, 8, 58, 100);
			rbepEntry.Text = "関数登録";
			rbepEntry.Checked = true;
			rbepCancel = Put(new RadioButton(), frame, null, 120, 58, 100);
			rbepCancel.Text = "登録解除";
			rbepCheckALL = Put(new CheckBox(), frame, null, 8, 80, 200);
			rbepCheckALL.Text = "All Events";
			Checks(rbepCheck, frame, "01234567", "EVT_BIN_CRW_RESPONSE", "EVT_BIN_CRW_ERR_RES_TIMEOUT", "EVT_BIN_CRW_ERR_CTS_TIMEOUT", "EVT_BIN_CRW_ERR_DSR", "EVT_BIN_CRW_ERR_BCC_RETRY", "EVT_BIN_CRW_ERR_COMM_WRITE", "EVT_BIN_CRW_ERR_COMM_READ", "EVT_BIN_CRW_CANCELED");
			SetReceiveBinaryEventProc = Put(new Button(), frame, null, 8, 412, 229);
			SetReceiveBinaryEventProc.Text = "crwSetReceiveBinaryEventProc";
			frame = Frame(page, "crwSetCommEventProc", 510, 8, 250, 444);
			cepPortNo = PortList(Put(new ComboBox(), frame, "PortNo", 8, 16, 55));
			cepEntry = Put(new RadioButton(), frame, null, 8, 58, 100);
			cepEntry.Text = "関数登録";
			cepEntry.Checked = true;
			cepCancel = Put(new RadioButton(), frame, null, 120, 58, 100);
			cepCancel.Text = "登録解除";
			cepCheckAll = Put(new CheckBox(), frame, null, 8, 80, 200);
			cepCheckAll.Text = "All Events";
			Checks(cepCheck, frame, "023468", "EVT_CRW_RXCHAR", "EVT_CRW_TXEMPTY", "EVT_CRW_ERR_FRAME", "EVT_CRW_ERR_OVERRUN", "EVT_CRW_ERR_PARITY", "EVT_CRW_CTS", "EVT_CRW_DSR", "EVT_CRW_RLSD", "EVT_CRW_BREAK", "EVT_CRW_RING");
			FrmEVT_RXCHAR_Return = Frame(frame, "EVT_CRW_RXCHAR受信時のCall関数", 8, 284, 234, 124);
			Options(OpEVT_RXCHAR_Return, FrmEVT_RXCHAR_Return, 8, 16, 0, 17, "Non", "crwReceiveData", "crwReceiveBinaryReport", "crwReceiveBinaryData", "crwReceiveDataBCC", "crwReceiveDataBCCHF");
			SetCommEventProc = Put(new Button(), frame, null, 8, 412, 234);
			SetCommEventProc.Text = "crwSetCommEventProc";

			page = Page("BCC Func(3)");
			frame = Frame(page, "crwSendDataRR", 8, 8, 740, 64);
			sdrrPortNo = PortList(Put(new ComboBox(), frame, "PortNo", 8, 16, 55));
			sdrrDSRCheck = Box(frame, "DSRCheck", 70, 16, 60, "1");
			frame = Frame(page, "crwSendDataBCC", 8, 80, 740, 90);
			sdbccPortNo = PortList(Put(new ComboBox(), frame, "PortNo", 8, 16, 55));
			sdbccACKCount = Box(frame, "iACKCheck", 70, 16, 60, "1");
			sdbccDSRCheck = Box(frame, "iDSRCheck", 136, 16, 60, "0");
			ChkSendDataBCC = Put(new CheckBox(), frame, null, 204, 32, 60);
			ChkSendDataBCC.Text = "x2";
			Options(OpSendDataBCC, frame, 8, 62, 170, 0, "Non", "crwReceiveDataBCC", "crwReceiveDataBCCHF", "crwSetCommEventProc");
			frame = Frame(page, "crwReceiveDataBCC", 8, 178, 740, 64);
			rdbccPortNo = PortList(Put(new ComboBox(), frame, "PortNo", 8, 16, 55));
			rdbccDSRCheck = Box(frame, "DSRCheck", 70, 16, 60, "0");
			frame = Frame(page, "crwReceiveDataBCCHF", 8, 250, 740, 110);
			rdbcchfPortNo = PortList(Put(new ComboBox(), frame, "PortNo", 8, 16, 55));
			rdbcchfiACKJudge = Box(frame, "ACKJudge", 70, 16, 60, "1");
			rdbcchfDSRCheck = Box(frame, "DSRCheck", 136, 16, 60, "0");
			rdbcchfResReserveF = Box(frame, "ReserveF", 210, 16, 60, "F");
			rdbcchfResRespF = Box(frame, "RespF", 276, 16, 40, "00");
			rdbcchfResStatF = Box(frame, "StatF", 322, 16, 40, "00");
			rdbcchfResReserveS = Box(frame, "ReserveS", 380, 16, 60, "F");
			rdbcchfResRespS = Box(frame, "RespS", 446, 16, 40, "00");
			rdbcchfResStatS = Box(frame, "StatS", 492, 16, 40, "00");
			rdbcchfResData = Box(frame, "ResData", 8, 60, 560, "");
			rdbcchfResDataLen = Box(frame, "ResDataLen", 574, 60, 70, "");
			frame = Frame(page, "crwComRXBufferClear", 8, 368, 740, 64);
			crxbcPortNo = PortList(Put(new ComboBox(), frame, "PortNo", 8, 16, 55));

			ClientSize = new Size(790, 628);
			Load += new EventHandler(Form1_Load);
			FormClosing += new FormClosingEventHandler(Form1_FormClosing);
			OpenPort.Click += new EventHandler(OpenPort_Click);
			ComDSRCTSsw.Click += new EventHandler(ComDSRCTSsw_Click);
			ReceiveBinaryReport.Click += new EventHandler(ReceiveBinaryReport_Click);
			SendBinaryDataQR.Click += new EventHandler(SendBinaryDataQR_Click);
			ReceiveBinaryData.Click += new EventHandler(ReceiveBinaryData_Click);
			SetResponseEventProc.Click += new EventHandler(SetResponseEventProc_Click);
			SetReceiveBinaryEventProc.Click += new EventHandler(SetReceiveBinaryEventProc_Click);
			SetCommEventProc.Click += new EventHandler(SetCommEventProc_Click);
			sbdqSendData.TextChanged += new EventHandler(sbdqSendData_TextChanged);
			repCheckAll.CheckStateChanged += new EventHandler(repCheckAll_CheckStateChanged);
			rbepCheckALL.CheckStateChanged += new EventHandler(rbepCheckALL_CheckStateChanged);
			cepCheckAll.CheckStateChanged += new EventHandler(cepCheckAll_CheckStateChanged);
			cepCheck.CheckStateChanged += new EventHandler(cepCheck_CheckStateChanged);
			ChkSendDataBCC.CheckStateChanged += new EventHandler(ChkSendDataBCC_CheckStateChanged);
			OpSendDataBCC.CheckedChanged += new EventHandler(OpSendDataBCC_CheckedChanged);
			ResumeLayout(false);
		}

		// The layout helpers below place each control under its caption inside its frame.
		private T Put<T>(T control, Control parent, string caption, int x, int y, int width) where T : Control
		{
			if (caption != null)
			{
				Label label = new Label();
				label.Text = caption;
				label.AutoSize = true;
				label.Location = new Point(x, y);
				parent.Controls.Add(label);
				y += 16;
			}
			control.Location = new Point(x, y);
			control.Width = width;
			parent.Controls.Add(control);
			return control;
		}

		private TextBox Box(Control parent, string caption, int x, int y, int width, string text)
		{
			TextBox box = Put(new TextBox(), parent, caption, x, y, width);
			box.Text = text;
			return box;
		}

		private GroupBox Frame(Control parent, string text, int x, int y, int width, int height)
		{
			GroupBox frame = Put(new GroupBox(), parent, null, x, y, width);
			frame.Text = text;
			frame.Height = height;
			return frame;
		}

		private TabPage Page(string text)
		{
			TabPage page = new TabPage(text);
			SSTab1.TabPages.Add(page);
			return page;
		}

		// Port lists hold the port numbers 1 to 256.
		private ComboBox PortList(ComboBox list)
		{
			for (int i = 1; i <= 256; i++)
			{
				list.Items.Add(i.ToString());
			}
			return list;
		}

		// One check box per text, indexed from 0; the indexes listed in checkedOnes start checked.
		private void Checks(CheckBoxArray array, Control parent, string checkedOnes, params string[] texts)
		{
			for (short i = 0; i < texts.Length; i++)
			{
				CheckBox box = Put(new CheckBox(), parent, null, 8, 100 + 18 * i, 230);
				box.Text = texts[i];
				box.Checked = checkedOnes.IndexOf(i.ToString()) >= 0;
				array.SetIndex(box, i);
			}
		}

		// One option per text, indexed from 0, each dx and dy from the one before; the first starts chosen.
		private void Options(RadioButtonArray array, Control parent, int x, int y, int dx, int dy, params string[] texts)
		{
			for (short i = 0; i < texts.Length; i++)
			{
				RadioButton option = Put(new RadioButton(), parent, null, x + dx * i, y + dy * i, dx > 0 ? dx : 200);
				option.Text = texts[i];
				option.Checked = i == 0;
				array.SetIndex(option, i);
			}
		}
	}
}
