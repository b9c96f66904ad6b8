Partial Class Form1
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナで生成されたコード "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.ComRXBufferClear = New System.Windows.Forms.Button
        Me.OpenPort = New System.Windows.Forms.Button
        Me.SendCommandRR = New System.Windows.Forms.Button
        Me.scrParamLen = New System.Windows.Forms.TextBox
        Me._OpSendCommand_2 = New System.Windows.Forms.RadioButton
        Me._OpSendCommand_1 = New System.Windows.Forms.RadioButton
        Me._OpSendCommand_0 = New System.Windows.Forms.RadioButton
        Me.scParamLen = New System.Windows.Forms.TextBox
        Me.SendCommand = New System.Windows.Forms.Button
        Me.ReceiveResponse = New System.Windows.Forms.Button
        Me.rdDataLen = New System.Windows.Forms.TextBox
        Me.ReceiveData = New System.Windows.Forms.Button
        Me.TxtTimeSendData = New System.Windows.Forms.TextBox
        Me._OpSendData_2 = New System.Windows.Forms.RadioButton
        Me._OpSendData_1 = New System.Windows.Forms.RadioButton
        Me._OpSendData_0 = New System.Windows.Forms.RadioButton
        Me.SendDataQR = New System.Windows.Forms.Button
        Me.sdDatalen = New System.Windows.Forms.TextBox
        Me.SendDataWR = New System.Windows.Forms.Button
        Me.ReceiveBinaryReport = New System.Windows.Forms.Button
        Me.rbrResDataLen = New System.Windows.Forms.TextBox
        Me.TxtTimeSendBinaryData = New System.Windows.Forms.TextBox
        Me.sbdSendDataLen = New System.Windows.Forms.TextBox
        Me.SendBinaryData = New System.Windows.Forms.Button
        Me.sbcSendDataLen = New System.Windows.Forms.TextBox
        Me.SendBinaryCommandRR = New System.Windows.Forms.Button
        Me.rbdResDataLen = New System.Windows.Forms.TextBox
        Me.ReceiveBinaryData = New System.Windows.Forms.Button
        Me._OpSendBinaryDataQR_2 = New System.Windows.Forms.RadioButton
        Me.TxtTimeSendBinaryDataQR = New System.Windows.Forms.TextBox
        Me.SendBinaryDataQR = New System.Windows.Forms.Button
        Me.sbdqSendDataLen = New System.Windows.Forms.TextBox
        Me._OpEVT_RXCHAR_Return_5 = New System.Windows.Forms.RadioButton
        Me._OpEVT_RXCHAR_Return_4 = New System.Windows.Forms.RadioButton
        Me._OpEVT_RXCHAR_Return_3 = New System.Windows.Forms.RadioButton
        Me._OpEVT_RXCHAR_Return_2 = New System.Windows.Forms.RadioButton
        Me._OpEVT_RXCHAR_Return_1 = New System.Windows.Forms.RadioButton
        Me.cepCheckAll = New System.Windows.Forms.CheckBox
        Me._cepCheck_8 = New System.Windows.Forms.CheckBox
        Me._cepCheck_7 = New System.Windows.Forms.CheckBox
        Me._cepCheck_0 = New System.Windows.Forms.CheckBox
        Me._cepCheck_1 = New System.Windows.Forms.CheckBox
        Me._cepCheck_2 = New System.Windows.Forms.CheckBox
        Me._cepCheck_3 = New System.Windows.Forms.CheckBox
        Me._cepCheck_4 = New System.Windows.Forms.CheckBox
        Me._cepCheck_5 = New System.Windows.Forms.CheckBox
        Me._cepCheck_6 = New System.Windows.Forms.CheckBox
        Me._cepCheck_9 = New System.Windows.Forms.CheckBox
        Me.SetCommEventProc = New System.Windows.Forms.Button
        Me.rbepCheckALL = New System.Windows.Forms.CheckBox
        Me._rbepCheck_7 = New System.Windows.Forms.CheckBox
        Me._rbepCheck_0 = New System.Windows.Forms.CheckBox
        Me._rbepCheck_1 = New System.Windows.Forms.CheckBox
        Me._rbepCheck_2 = New System.Windows.Forms.CheckBox
        Me._rbepCheck_3 = New System.Windows.Forms.CheckBox
        Me._rbepCheck_4 = New System.Windows.Forms.CheckBox
        Me._rbepCheck_5 = New System.Windows.Forms.CheckBox
        Me._rbepCheck_6 = New System.Windows.Forms.CheckBox
        Me.SetReceiveBinaryEventProc = New System.Windows.Forms.Button
        Me.repCheckAll = New System.Windows.Forms.CheckBox
        Me._repCheck_9 = New System.Windows.Forms.CheckBox
        Me._repCheck_8 = New System.Windows.Forms.CheckBox
        Me._repCheck_7 = New System.Windows.Forms.CheckBox
        Me._repCheck_6 = New System.Windows.Forms.CheckBox
        Me._repCheck_5 = New System.Windows.Forms.CheckBox
        Me._repCheck_4 = New System.Windows.Forms.CheckBox
        Me._repCheck_3 = New System.Windows.Forms.CheckBox
        Me._repCheck_2 = New System.Windows.Forms.CheckBox
        Me._repCheck_1 = New System.Windows.Forms.CheckBox
        Me._repCheck_0 = New System.Windows.Forms.CheckBox
        Me.SetResponseEventProc = New System.Windows.Forms.Button
        Me.SendDataRR = New System.Windows.Forms.Button
        Me.sdrrResDataLen = New System.Windows.Forms.TextBox
        Me.sdrrSendDataLen = New System.Windows.Forms.TextBox
        Me._OpSendDataBCC_3 = New System.Windows.Forms.RadioButton
        Me.ChkSendDataBCC = New System.Windows.Forms.CheckBox
        Me.TxtTimeSendDataBCC = New System.Windows.Forms.TextBox
        Me._OpSendDataBCC_2 = New System.Windows.Forms.RadioButton
        Me._OpSendDataBCC_1 = New System.Windows.Forms.RadioButton
        Me._OpSendDataBCC_0 = New System.Windows.Forms.RadioButton
        Me.SendDataBCC = New System.Windows.Forms.Button
        Me.ReceiveDataBCC = New System.Windows.Forms.Button
        Me.rdbccResDataLen = New System.Windows.Forms.TextBox
        Me.rdbcchfResDataLen = New System.Windows.Forms.TextBox
        Me.ReceiveDataBCCHF = New System.Windows.Forms.Button
        Me.rdbcchfResReservelbS = New System.Windows.Forms.Label
        Me.rdbcchfResReservelbF = New System.Windows.Forms.Label
        Me.ComDSRCTSsw = New System.Windows.Forms.Button
        Me.SetHandshake = New System.Windows.Forms.Button
        Me.GetHandshakeStatus = New System.Windows.Forms.Button
        Me.GetLineStatus = New System.Windows.Forms.Button
        Me.SetLineControl = New System.Windows.Forms.Button
        Me.LbComDevInfo_0 = New System.Windows.Forms.Label
        Me.GetComDevInfo = New System.Windows.Forms.Button
        Me.ClosePort = New System.Windows.Forms.Button
        Me.GetPortNames = New System.Windows.Forms.Button
        Me.shPortNo = New System.Windows.Forms.ComboBox
        Me.glsPortNo = New System.Windows.Forms.ComboBox
        Me.FramecrwComRXBufferClear = New System.Windows.Forms.GroupBox
        Me.crxbcPortNo = New System.Windows.Forms.ComboBox
        Me.RetMsg = New System.Windows.Forms.TextBox
        Me.RetVal = New System.Windows.Forms.TextBox
        Me.Frame15 = New System.Windows.Forms.GroupBox
        Me.opThreadWorker3 = New System.Windows.Forms.RadioButton
        Me.opThreadWorker2 = New System.Windows.Forms.RadioButton
        Me.opThreadWorker1 = New System.Windows.Forms.RadioButton
        Me.opThreadMain = New System.Windows.Forms.RadioButton
        Me.Frame7 = New System.Windows.Forms.GroupBox
        Me.NumOfPort = New System.Windows.Forms.TextBox
        Me.PortNames = New System.Windows.Forms.TextBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.Frame16 = New System.Windows.Forms.GroupBox
        Me.cpPortNo = New System.Windows.Forms.ComboBox
        Me.Label90 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.LbComDevInfo_3 = New System.Windows.Forms.Label
        Me.LbComDevInfo_2 = New System.Windows.Forms.Label
        Me.LbComDevInfo_1 = New System.Windows.Forms.Label
        Me.ChkGetLOG = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ChCTSsw = New System.Windows.Forms.CheckBox
        Me.ChDSRsw = New System.Windows.Forms.CheckBox
        Me.opParity = New System.Windows.Forms.ComboBox
        Me.opDataBit = New System.Windows.Forms.ComboBox
        Me.opBaudRate = New System.Windows.Forms.ComboBox
        Me.opPortNo = New System.Windows.Forms.ComboBox
        Me.Label81 = New System.Windows.Forms.Label
        Me.SSTab1 = New System.Windows.Forms.TabControl
        Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.scrPortNo = New System.Windows.Forms.ComboBox
        Me.scrCmdCode = New System.Windows.Forms.ComboBox
        Me.scrResDATA = New System.Windows.Forms.TextBox
        Me.scrERRSEN = New System.Windows.Forms.TextBox
        Me.scrCOMSTS = New System.Windows.Forms.TextBox
        Me.scrCmdParam = New System.Windows.Forms.TextBox
        Me.scrDSRCheck = New System.Windows.Forms.TextBox
        Me.scrBusyTimeOut = New System.Windows.Forms.TextBox
        Me.scrTimeOut = New System.Windows.Forms.TextBox
        Me.scrRecMode = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.scPortNo = New System.Windows.Forms.ComboBox
        Me.scTimeOut = New System.Windows.Forms.TextBox
        Me.scDSRCheck = New System.Windows.Forms.TextBox
        Me.scCmdParam = New System.Windows.Forms.TextBox
        Me.scCmdCode = New System.Windows.Forms.ComboBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Frame3 = New System.Windows.Forms.GroupBox
        Me.rrPortNo = New System.Windows.Forms.ComboBox
        Me.rrResDATA = New System.Windows.Forms.TextBox
        Me.rrERRSEN = New System.Windows.Forms.TextBox
        Me.rrCOMSTS = New System.Windows.Forms.TextBox
        Me.rrTimeOut = New System.Windows.Forms.TextBox
        Me.rrRecMode = New System.Windows.Forms.TextBox
        Me.rrDSRCheck = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage
        Me.Frame5 = New System.Windows.Forms.GroupBox
        Me.TxtrdResDataBin = New System.Windows.Forms.TextBox
        Me.rdPortNo = New System.Windows.Forms.ComboBox
        Me.rdResData = New System.Windows.Forms.TextBox
        Me.rdDSRCheck = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Frame4 = New System.Windows.Forms.GroupBox
        Me.TxtSdDataBin = New System.Windows.Forms.TextBox
        Me.ChksdDataBin = New System.Windows.Forms.CheckBox
        Me.sdPortNo = New System.Windows.Forms.ComboBox
        Me.sdTimeOut = New System.Windows.Forms.TextBox
        Me.sdDSRCheck = New System.Windows.Forms.TextBox
        Me.sdData = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me._SSTab1_TabPage2 = New System.Windows.Forms.TabPage
        Me.Frame9 = New System.Windows.Forms.GroupBox
        Me.rbrPortNo = New System.Windows.Forms.ComboBox
        Me.rbrDataLenRes = New System.Windows.Forms.TextBox
        Me.rbrResData = New System.Windows.Forms.TextBox
        Me.rbrDSRCheck = New System.Windows.Forms.TextBox
        Me.rbrCTSCheck = New System.Windows.Forms.TextBox
        Me.rbrTimeOut = New System.Windows.Forms.TextBox
        Me.rbrRetryCount = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Frame8 = New System.Windows.Forms.GroupBox
        Me._OpSendBinaryData_1 = New System.Windows.Forms.RadioButton
        Me._OpSendBinaryData_3 = New System.Windows.Forms.RadioButton
        Me._OpSendBinaryData_2 = New System.Windows.Forms.RadioButton
        Me._OpSendBinaryData_0 = New System.Windows.Forms.RadioButton
        Me.sbdPortNo = New System.Windows.Forms.ComboBox
        Me.sbdRetryCount = New System.Windows.Forms.TextBox
        Me.sbdTimeOut = New System.Windows.Forms.TextBox
        Me.sbdCTSCheck = New System.Windows.Forms.TextBox
        Me.sbdDSRCheck = New System.Windows.Forms.TextBox
        Me.sbdSendData = New System.Windows.Forms.TextBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Frame6 = New System.Windows.Forms.GroupBox
        Me.sbcPortNo = New System.Windows.Forms.ComboBox
        Me.sbcpTimeOut = New System.Windows.Forms.TextBox
        Me.sbcRetryCount = New System.Windows.Forms.TextBox
        Me.sbclTimeOut = New System.Windows.Forms.TextBox
        Me.sbcCTSCheck = New System.Windows.Forms.TextBox
        Me.sbcDSRCheck = New System.Windows.Forms.TextBox
        Me.sbcSendData = New System.Windows.Forms.TextBox
        Me.sbcResData = New System.Windows.Forms.TextBox
        Me.sbcResDataLen = New System.Windows.Forms.TextBox
        Me.sbcDataLenRes = New System.Windows.Forms.TextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me._SSTab1_TabPage3 = New System.Windows.Forms.TabPage
        Me.Frame11 = New System.Windows.Forms.GroupBox
        Me.rbdPortNo = New System.Windows.Forms.ComboBox
        Me.rbdTimeOut = New System.Windows.Forms.TextBox
        Me.rbdDSRCheck = New System.Windows.Forms.TextBox
        Me.rbdResData = New System.Windows.Forms.TextBox
        Me.rbdDataLenRes = New System.Windows.Forms.TextBox
        Me.Label75 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.Frame10 = New System.Windows.Forms.GroupBox
        Me._OpSendBinaryDataQR_1 = New System.Windows.Forms.RadioButton
        Me._OpSendBinaryDataQR_0 = New System.Windows.Forms.RadioButton
        Me.sbdqPortNo = New System.Windows.Forms.ComboBox
        Me.CheckUHF = New System.Windows.Forms.CheckBox
        Me.sbdqSendData = New System.Windows.Forms.TextBox
        Me.sbdqDSRCheck = New System.Windows.Forms.TextBox
        Me.sbdqCTSCheck = New System.Windows.Forms.TextBox
        Me.sbdqTimeOut = New System.Windows.Forms.TextBox
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me._SSTab1_TabPage4 = New System.Windows.Forms.TabPage
        Me.Frame14 = New System.Windows.Forms.GroupBox
        Me.cepPortNo = New System.Windows.Forms.ComboBox
        Me.FrmEVT_RXCHAR_Return = New System.Windows.Forms.GroupBox
        Me._OpEVT_RXCHAR_Return_0 = New System.Windows.Forms.RadioButton
        Me.Frame19 = New System.Windows.Forms.GroupBox
        Me.cepCancel = New System.Windows.Forms.RadioButton
        Me.cepEntry = New System.Windows.Forms.RadioButton
        Me.Label82 = New System.Windows.Forms.Label
        Me.Frame13 = New System.Windows.Forms.GroupBox
        Me.rbepPortNo = New System.Windows.Forms.ComboBox
        Me.Frame17 = New System.Windows.Forms.GroupBox
        Me.rbepCancel = New System.Windows.Forms.RadioButton
        Me.rbepEntry = New System.Windows.Forms.RadioButton
        Me.rbepTimeOut = New System.Windows.Forms.TextBox
        Me.Label78 = New System.Windows.Forms.Label
        Me.Label79 = New System.Windows.Forms.Label
        Me.Frame12 = New System.Windows.Forms.GroupBox
        Me.repPortNo = New System.Windows.Forms.ComboBox
        Me.Frame18 = New System.Windows.Forms.GroupBox
        Me.repCancel = New System.Windows.Forms.RadioButton
        Me.repEntry = New System.Windows.Forms.RadioButton
        Me.repTimeOut = New System.Windows.Forms.TextBox
        Me.repRecMode = New System.Windows.Forms.TextBox
        Me.Label83 = New System.Windows.Forms.Label
        Me.Label74 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me._SSTab1_TabPage5 = New System.Windows.Forms.TabPage
        Me.Frame20 = New System.Windows.Forms.GroupBox
        Me.sdrrPortNo = New System.Windows.Forms.ComboBox
        Me.sdrrResData = New System.Windows.Forms.TextBox
        Me.sdrrSendData = New System.Windows.Forms.TextBox
        Me.sdrrDSRCheck = New System.Windows.Forms.TextBox
        Me.sdrrRetryCount = New System.Windows.Forms.TextBox
        Me.sdrrTimeOut = New System.Windows.Forms.TextBox
        Me.Label94 = New System.Windows.Forms.Label
        Me.Label92 = New System.Windows.Forms.Label
        Me.Label77 = New System.Windows.Forms.Label
        Me.Frame21 = New System.Windows.Forms.GroupBox
        Me.sdbccPortNo = New System.Windows.Forms.ComboBox
        Me.sdbccTimeOut = New System.Windows.Forms.TextBox
        Me.sdbccSendDataLen = New System.Windows.Forms.TextBox
        Me.sdbccSendData = New System.Windows.Forms.TextBox
        Me.sdbccDSRCheck = New System.Windows.Forms.TextBox
        Me.sdbccACKCount = New System.Windows.Forms.TextBox
        Me.sdbccRetryCount = New System.Windows.Forms.TextBox
        Me.Label99 = New System.Windows.Forms.Label
        Me.Label76 = New System.Windows.Forms.Label
        Me.Frame22 = New System.Windows.Forms.GroupBox
        Me.rdbccPortNo = New System.Windows.Forms.ComboBox
        Me.rdbccACKResponse = New System.Windows.Forms.TextBox
        Me.rdbccResData = New System.Windows.Forms.TextBox
        Me.rdbccDSRCheck = New System.Windows.Forms.TextBox
        Me.rdbccTimeOut = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Frame23 = New System.Windows.Forms.GroupBox
        Me.rdbcchfPortNo = New System.Windows.Forms.ComboBox
        Me.rdbcchfiACKJudge = New System.Windows.Forms.TextBox
        Me.rdbcchfResReserveS = New System.Windows.Forms.TextBox
        Me.rdbcchfResStatS = New System.Windows.Forms.TextBox
        Me.rdbcchfResRespS = New System.Windows.Forms.TextBox
        Me.rdbcchfResRespF = New System.Windows.Forms.TextBox
        Me.rdbcchfResStatF = New System.Windows.Forms.TextBox
        Me.rdbcchfDSRCheck = New System.Windows.Forms.TextBox
        Me.rdbcchfResReserveF = New System.Windows.Forms.TextBox
        Me.rdbcchfResData = New System.Windows.Forms.TextBox
        Me.rdbcchfTimeOut = New System.Windows.Forms.TextBox
        Me.Line4 = New System.Windows.Forms.Label
        Me.Line2 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me._SSTab1_TabPage6 = New System.Windows.Forms.TabPage
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.slcBREAK = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.slcRTS = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.slcPortNo = New System.Windows.Forms.ComboBox
        Me.slcDTR = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.glsRLSD = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.glsDSR = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.glsCTS = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.ghHandshake = New System.Windows.Forms.TextBox
        Me.shHandshake = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.LbRetValue = New System.Windows.Forms.Label
        Me.OpEVT_RXCHAR_Return = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.OpSendBinaryData = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.OpSendBinaryDataQR = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.OpSendCommand = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.OpSendData = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.OpSendDataBCC = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.cepCheck = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.rbepCheck = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.repCheck = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.label = New System.Windows.Forms.Label
        Me.Runningthread = New System.Windows.Forms.TextBox
        Me.FramecrwComRXBufferClear.SuspendLayout()
        Me.Frame15.SuspendLayout()
        Me.Frame7.SuspendLayout()
        Me.Frame16.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SSTab1.SuspendLayout()
        Me._SSTab1_TabPage0.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me._SSTab1_TabPage1.SuspendLayout()
        Me.Frame5.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me._SSTab1_TabPage2.SuspendLayout()
        Me.Frame9.SuspendLayout()
        Me.Frame8.SuspendLayout()
        Me.Frame6.SuspendLayout()
        Me._SSTab1_TabPage3.SuspendLayout()
        Me.Frame11.SuspendLayout()
        Me.Frame10.SuspendLayout()
        Me._SSTab1_TabPage4.SuspendLayout()
        Me.Frame14.SuspendLayout()
        Me.FrmEVT_RXCHAR_Return.SuspendLayout()
        Me.Frame19.SuspendLayout()
        Me.Frame13.SuspendLayout()
        Me.Frame17.SuspendLayout()
        Me.Frame12.SuspendLayout()
        Me.Frame18.SuspendLayout()
        Me._SSTab1_TabPage5.SuspendLayout()
        Me.Frame20.SuspendLayout()
        Me.Frame21.SuspendLayout()
        Me.Frame22.SuspendLayout()
        Me.Frame23.SuspendLayout()
        Me._SSTab1_TabPage6.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.OpEVT_RXCHAR_Return, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OpSendBinaryData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OpSendBinaryDataQR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OpSendCommand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OpSendData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OpSendDataBCC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cepCheck, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rbepCheck, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repCheck, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ComRXBufferClear
        '
        Me.ComRXBufferClear.BackColor = System.Drawing.SystemColors.Control
        Me.ComRXBufferClear.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComRXBufferClear.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComRXBufferClear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ComRXBufferClear.Location = New System.Drawing.Point(60, 16)
        Me.ComRXBufferClear.Name = "ComRXBufferClear"
        Me.ComRXBufferClear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComRXBufferClear.Size = New System.Drawing.Size(147, 25)
        Me.ComRXBufferClear.TabIndex = 244
        Me.ComRXBufferClear.Text = "crwComRXBufferClear"
        Me.ToolTip1.SetToolTip(Me.ComRXBufferClear, "COM受信バッファークリア関数 （シリアルポート受信バッファに格納されているすべてのデータを初期化（破棄" & _
                "）します。）")
        Me.ComRXBufferClear.UseVisualStyleBackColor = False
        '
        'OpenPort
        '
        Me.OpenPort.BackColor = System.Drawing.SystemColors.Control
        Me.OpenPort.Cursor = System.Windows.Forms.Cursors.Default
        Me.OpenPort.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OpenPort.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OpenPort.Location = New System.Drawing.Point(11, 20)
        Me.OpenPort.Name = "OpenPort"
        Me.OpenPort.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OpenPort.Size = New System.Drawing.Size(89, 23)
        Me.OpenPort.TabIndex = 122
        Me.OpenPort.Text = "crwOpenPort"
        Me.ToolTip1.SetToolTip(Me.OpenPort, "シリアルポートをオープンします。")
        Me.OpenPort.UseVisualStyleBackColor = False
        '
        'SendCommandRR
        '
        Me.SendCommandRR.BackColor = System.Drawing.SystemColors.Control
        Me.SendCommandRR.Cursor = System.Windows.Forms.Cursors.Default
        Me.SendCommandRR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SendCommandRR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SendCommandRR.Location = New System.Drawing.Point(11, 22)
        Me.SendCommandRR.Name = "SendCommandRR"
        Me.SendCommandRR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SendCommandRR.Size = New System.Drawing.Size(177, 23)
        Me.SendCommandRR.TabIndex = 14
        Me.SendCommandRR.Text = "crwSendCommandRR"
        Me.ToolTip1.SetToolTip(Me.SendCommandRR, "Polling コマンド送受信関数  ")
        Me.SendCommandRR.UseVisualStyleBackColor = False
        '
        'scrParamLen
        '
        Me.scrParamLen.AcceptsReturn = True
        Me.scrParamLen.BackColor = System.Drawing.SystemColors.Window
        Me.scrParamLen.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.scrParamLen.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.scrParamLen.ForeColor = System.Drawing.SystemColors.WindowText
        Me.scrParamLen.Location = New System.Drawing.Point(550, 62)
        Me.scrParamLen.MaxLength = 0
        Me.scrParamLen.Name = "scrParamLen"
        Me.scrParamLen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.scrParamLen.Size = New System.Drawing.Size(34, 21)
        Me.scrParamLen.TabIndex = 10
        Me.scrParamLen.Text = "0"
        Me.ToolTip1.SetToolTip(Me.scrParamLen, "ParamLen")
        '
        '_OpSendCommand_2
        '
        Me._OpSendCommand_2.BackColor = System.Drawing.SystemColors.Control
        Me._OpSendCommand_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._OpSendCommand_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._OpSendCommand_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OpSendCommand.SetIndex(Me._OpSendCommand_2, CType(2, Short))
        Me._OpSendCommand_2.Location = New System.Drawing.Point(198, 92)
        Me._OpSendCommand_2.Name = "_OpSendCommand_2"
        Me._OpSendCommand_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OpSendCommand_2.Size = New System.Drawing.Size(155, 15)
        Me._OpSendCommand_2.TabIndex = 266
        Me._OpSendCommand_2.TabStop = True
        Me._OpSendCommand_2.Text = "crwSetResponseEventProc"
        Me.ToolTip1.SetToolTip(Me._OpSendCommand_2, "crwSendCommand関数の後にcrwSetResponseEventProc(コールバック)関数を実行します")
        Me._OpSendCommand_2.UseVisualStyleBackColor = False
        '
        '_OpSendCommand_1
        '
        Me._OpSendCommand_1.BackColor = System.Drawing.SystemColors.Control
        Me._OpSendCommand_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._OpSendCommand_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._OpSendCommand_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OpSendCommand.SetIndex(Me._OpSendCommand_1, CType(1, Short))
        Me._OpSendCommand_1.Location = New System.Drawing.Point(60, 92)
        Me._OpSendCommand_1.Name = "_OpSendCommand_1"
        Me._OpSendCommand_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OpSendCommand_1.Size = New System.Drawing.Size(139, 15)
        Me._OpSendCommand_1.TabIndex = 265
        Me._OpSendCommand_1.TabStop = True
        Me._OpSendCommand_1.Text = "crwReceiveResponse"
        Me.ToolTip1.SetToolTip(Me._OpSendCommand_1, "crwSendCommand関数の後にcrwReceiveResponse関数を実行します")
        Me._OpSendCommand_1.UseVisualStyleBackColor = False
        '
        '_OpSendCommand_0
        '
        Me._OpSendCommand_0.BackColor = System.Drawing.SystemColors.Control
        Me._OpSendCommand_0.Checked = True
        Me._OpSendCommand_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._OpSendCommand_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._OpSendCommand_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OpSendCommand.SetIndex(Me._OpSendCommand_0, CType(0, Short))
        Me._OpSendCommand_0.Location = New System.Drawing.Point(12, 92)
        Me._OpSendCommand_0.Name = "_OpSendCommand_0"
        Me._OpSendCommand_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OpSendCommand_0.Size = New System.Drawing.Size(39, 15)
        Me._OpSendCommand_0.TabIndex = 264
        Me._OpSendCommand_0.TabStop = True
        Me._OpSendCommand_0.Text = "Non"
        Me.ToolTip1.SetToolTip(Me._OpSendCommand_0, "Response関数を指定しません。")
        Me._OpSendCommand_0.UseVisualStyleBackColor = False
        '
        'scParamLen
        '
        Me.scParamLen.AcceptsReturn = True
        Me.scParamLen.BackColor = System.Drawing.SystemColors.Window
        Me.scParamLen.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.scParamLen.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.scParamLen.ForeColor = System.Drawing.SystemColors.WindowText
        Me.scParamLen.Location = New System.Drawing.Point(550, 60)
        Me.scParamLen.MaxLength = 0
        Me.scParamLen.Name = "scParamLen"
        Me.scParamLen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.scParamLen.Size = New System.Drawing.Size(31, 21)
        Me.scParamLen.TabIndex = 19
        Me.scParamLen.Text = "0"
        Me.ToolTip1.SetToolTip(Me.scParamLen, "ParamLen")
        '
        'SendCommand
        '
        Me.SendCommand.BackColor = System.Drawing.SystemColors.Control
        Me.SendCommand.Cursor = System.Windows.Forms.Cursors.Default
        Me.SendCommand.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SendCommand.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SendCommand.Location = New System.Drawing.Point(11, 17)
        Me.SendCommand.Name = "SendCommand"
        Me.SendCommand.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SendCommand.Size = New System.Drawing.Size(177, 23)
        Me.SendCommand.TabIndex = 18
        Me.SendCommand.Text = "crwSendCommand"
        Me.ToolTip1.SetToolTip(Me.SendCommand, "Pollingコマンド送信関数")
        Me.SendCommand.UseVisualStyleBackColor = False
        '
        'ReceiveResponse
        '
        Me.ReceiveResponse.BackColor = System.Drawing.SystemColors.Control
        Me.ReceiveResponse.Cursor = System.Windows.Forms.Cursors.Default
        Me.ReceiveResponse.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReceiveResponse.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ReceiveResponse.Location = New System.Drawing.Point(11, 22)
        Me.ReceiveResponse.Name = "ReceiveResponse"
        Me.ReceiveResponse.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ReceiveResponse.Size = New System.Drawing.Size(177, 23)
        Me.ReceiveResponse.TabIndex = 32
        Me.ReceiveResponse.Text = "crwReceiveResponse"
        Me.ToolTip1.SetToolTip(Me.ReceiveResponse, "Pollingコマンド受信関数")
        Me.ReceiveResponse.UseVisualStyleBackColor = False
        '
        'rdDataLen
        '
        Me.rdDataLen.AcceptsReturn = True
        Me.rdDataLen.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.rdDataLen.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.rdDataLen.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdDataLen.ForeColor = System.Drawing.SystemColors.WindowText
        Me.rdDataLen.Location = New System.Drawing.Point(569, 66)
        Me.rdDataLen.MaxLength = 0
        Me.rdDataLen.Name = "rdDataLen"
        Me.rdDataLen.ReadOnly = True
        Me.rdDataLen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rdDataLen.Size = New System.Drawing.Size(32, 21)
        Me.rdDataLen.TabIndex = 50
        Me.rdDataLen.Text = "0"
        Me.ToolTip1.SetToolTip(Me.rdDataLen, "ParamLen")
        '
        'ReceiveData
        '
        Me.ReceiveData.BackColor = System.Drawing.SystemColors.Control
        Me.ReceiveData.Cursor = System.Windows.Forms.Cursors.Default
        Me.ReceiveData.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReceiveData.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ReceiveData.Location = New System.Drawing.Point(11, 22)
        Me.ReceiveData.Name = "ReceiveData"
        Me.ReceiveData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ReceiveData.Size = New System.Drawing.Size(177, 23)
        Me.ReceiveData.TabIndex = 45
        Me.ReceiveData.Text = "crwReceiveData"
        Me.ToolTip1.SetToolTip(Me.ReceiveData, "シリアルポート受信バッファに格納されているデータを読み込みます。")
        Me.ReceiveData.UseVisualStyleBackColor = False
        '
        'TxtTimeSendData
        '
        Me.TxtTimeSendData.AcceptsReturn = True
        Me.TxtTimeSendData.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTimeSendData.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTimeSendData.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTimeSendData.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTimeSendData.Location = New System.Drawing.Point(16, 108)
        Me.TxtTimeSendData.MaxLength = 0
        Me.TxtTimeSendData.Name = "TxtTimeSendData"
        Me.TxtTimeSendData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTimeSendData.Size = New System.Drawing.Size(33, 18)
        Me.TxtTimeSendData.TabIndex = 270
        Me.TxtTimeSendData.Text = "0"
        Me.TxtTimeSendData.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.TxtTimeSendData, "レスポンスを取得するまでのWait Time ""ms""で指定してください。例:[0.5s→500ms]")
        '
        '_OpSendData_2
        '
        Me._OpSendData_2.BackColor = System.Drawing.SystemColors.Control
        Me._OpSendData_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._OpSendData_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._OpSendData_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OpSendData.SetIndex(Me._OpSendData_2, CType(2, Short))
        Me._OpSendData_2.Location = New System.Drawing.Point(54, 108)
        Me._OpSendData_2.Name = "_OpSendData_2"
        Me._OpSendData_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OpSendData_2.Size = New System.Drawing.Size(144, 18)
        Me._OpSendData_2.TabIndex = 269
        Me._OpSendData_2.TabStop = True
        Me._OpSendData_2.Text = "crwReceiveBinaryData"
        Me.ToolTip1.SetToolTip(Me._OpSendData_2, "crwSendDataWR/QR関数の後にcrwReceiveData関数を実行します")
        Me._OpSendData_2.UseVisualStyleBackColor = False
        '
        '_OpSendData_1
        '
        Me._OpSendData_1.BackColor = System.Drawing.SystemColors.Control
        Me._OpSendData_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._OpSendData_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._OpSendData_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OpSendData.SetIndex(Me._OpSendData_1, CType(1, Short))
        Me._OpSendData_1.Location = New System.Drawing.Point(54, 90)
        Me._OpSendData_1.Name = "_OpSendData_1"
        Me._OpSendData_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OpSendData_1.Size = New System.Drawing.Size(133, 18)
        Me._OpSendData_1.TabIndex = 268
        Me._OpSendData_1.TabStop = True
        Me._OpSendData_1.Text = "crwReceiveData"
        Me.ToolTip1.SetToolTip(Me._OpSendData_1, "crwSendDataWR/QR関数の後にcrwReceiveData関数を実行します")
        Me._OpSendData_1.UseVisualStyleBackColor = False
        '
        '_OpSendData_0
        '
        Me._OpSendData_0.BackColor = System.Drawing.SystemColors.Control
        Me._OpSendData_0.Checked = True
        Me._OpSendData_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._OpSendData_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._OpSendData_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OpSendData.SetIndex(Me._OpSendData_0, CType(0, Short))
        Me._OpSendData_0.Location = New System.Drawing.Point(16, 90)
        Me._OpSendData_0.Name = "_OpSendData_0"
        Me._OpSendData_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OpSendData_0.Size = New System.Drawing.Size(41, 16)
        Me._OpSendData_0.TabIndex = 267
        Me._OpSendData_0.TabStop = True
        Me._OpSendData_0.Text = "Non"
        Me.ToolTip1.SetToolTip(Me._OpSendData_0, "Receive関数を指定しません。")
        Me._OpSendData_0.UseVisualStyleBackColor = False
        '
        'SendDataQR
        '
        Me.SendDataQR.BackColor = System.Drawing.SystemColors.Control
        Me.SendDataQR.Cursor = System.Windows.Forms.Cursors.Default
        Me.SendDataQR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SendDataQR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SendDataQR.Location = New System.Drawing.Point(11, 61)
        Me.SendDataQR.Name = "SendDataQR"
        Me.SendDataQR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SendDataQR.Size = New System.Drawing.Size(177, 23)
        Me.SendDataQR.TabIndex = 43
        Me.SendDataQR.Text = "crwSendDataQR"
        Me.ToolTip1.SetToolTip(Me.SendDataQR, "渡された文字列データを加工せずにシリアルポートへ出力します。ACK/NAK応答は待ちません。")
        Me.SendDataQR.UseVisualStyleBackColor = False
        '
        'sdDatalen
        '
        Me.sdDatalen.AcceptsReturn = True
        Me.sdDatalen.BackColor = System.Drawing.SystemColors.Window
        Me.sdDatalen.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sdDatalen.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sdDatalen.ForeColor = System.Drawing.SystemColors.WindowText
        Me.sdDatalen.Location = New System.Drawing.Point(563, 66)
        Me.sdDatalen.MaxLength = 0
        Me.sdDatalen.Name = "sdDatalen"
        Me.sdDatalen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sdDatalen.Size = New System.Drawing.Size(34, 21)
        Me.sdDatalen.TabIndex = 37
        Me.sdDatalen.Text = "0"
        Me.ToolTip1.SetToolTip(Me.sdDatalen, "DataLen")
        '
        'SendDataWR
        '
        Me.SendDataWR.BackColor = System.Drawing.SystemColors.Control
        Me.SendDataWR.Cursor = System.Windows.Forms.Cursors.Default
        Me.SendDataWR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SendDataWR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SendDataWR.Location = New System.Drawing.Point(10, 30)
        Me.SendDataWR.Name = "SendDataWR"
        Me.SendDataWR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SendDataWR.Size = New System.Drawing.Size(177, 23)
        Me.SendDataWR.TabIndex = 36
        Me.SendDataWR.Text = "crwSendDataWR"
        Me.ToolTip1.SetToolTip(Me.SendDataWR, "渡された文字列データを加工せずにシリアルポートへ出力し、機器からの応答(ACK)を受信します")
        Me.SendDataWR.UseVisualStyleBackColor = False
        '
        'ReceiveBinaryReport
        '
        Me.ReceiveBinaryReport.BackColor = System.Drawing.SystemColors.Control
        Me.ReceiveBinaryReport.Cursor = System.Windows.Forms.Cursors.Default
        Me.ReceiveBinaryReport.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReceiveBinaryReport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ReceiveBinaryReport.Location = New System.Drawing.Point(11, 22)
        Me.ReceiveBinaryReport.Name = "ReceiveBinaryReport"
        Me.ReceiveBinaryReport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ReceiveBinaryReport.Size = New System.Drawing.Size(177, 23)
        Me.ReceiveBinaryReport.TabIndex = 84
        Me.ReceiveBinaryReport.Text = "crwReceiveBinaryReprot"
        Me.ToolTip1.SetToolTip(Me.ReceiveBinaryReport, "UHF帯RFIDコマンド受信関数（シリアルポート受信バッファに格納されているデータを読み込み、制御コード" & _
                "を除いたデータのみを取り込みます。）")
        Me.ReceiveBinaryReport.UseVisualStyleBackColor = False
        '
        'rbrResDataLen
        '
        Me.rbrResDataLen.AcceptsReturn = True
        Me.rbrResDataLen.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.rbrResDataLen.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.rbrResDataLen.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbrResDataLen.ForeColor = System.Drawing.SystemColors.WindowText
        Me.rbrResDataLen.Location = New System.Drawing.Point(553, 56)
        Me.rbrResDataLen.MaxLength = 0
        Me.rbrResDataLen.Name = "rbrResDataLen"
        Me.rbrResDataLen.ReadOnly = True
        Me.rbrResDataLen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbrResDataLen.Size = New System.Drawing.Size(34, 21)
        Me.rbrResDataLen.TabIndex = 82
        Me.rbrResDataLen.Text = "1024"
        Me.ToolTip1.SetToolTip(Me.rbrResDataLen, "ResDataLen")
        '
        'TxtTimeSendBinaryData
        '
        Me.TxtTimeSendBinaryData.AcceptsReturn = True
        Me.TxtTimeSendBinaryData.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTimeSendBinaryData.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTimeSendBinaryData.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTimeSendBinaryData.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTimeSendBinaryData.Location = New System.Drawing.Point(58, 48)
        Me.TxtTimeSendBinaryData.MaxLength = 0
        Me.TxtTimeSendBinaryData.Name = "TxtTimeSendBinaryData"
        Me.TxtTimeSendBinaryData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTimeSendBinaryData.Size = New System.Drawing.Size(33, 18)
        Me.TxtTimeSendBinaryData.TabIndex = 274
        Me.TxtTimeSendBinaryData.Text = "0"
        Me.TxtTimeSendBinaryData.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.TxtTimeSendBinaryData, "レスポンスを取得するまでのWait Time ""ms""で指定してください。例:[0.5s→500ms]")
        '
        'sbdSendDataLen
        '
        Me.sbdSendDataLen.AcceptsReturn = True
        Me.sbdSendDataLen.BackColor = System.Drawing.SystemColors.Window
        Me.sbdSendDataLen.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sbdSendDataLen.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbdSendDataLen.ForeColor = System.Drawing.SystemColors.WindowText
        Me.sbdSendDataLen.Location = New System.Drawing.Point(553, 66)
        Me.sbdSendDataLen.MaxLength = 0
        Me.sbdSendDataLen.Name = "sbdSendDataLen"
        Me.sbdSendDataLen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sbdSendDataLen.Size = New System.Drawing.Size(34, 21)
        Me.sbdSendDataLen.TabIndex = 68
        Me.sbdSendDataLen.Text = "90"
        Me.ToolTip1.SetToolTip(Me.sbdSendDataLen, "SendDataLen")
        '
        'SendBinaryData
        '
        Me.SendBinaryData.BackColor = System.Drawing.SystemColors.Control
        Me.SendBinaryData.Cursor = System.Windows.Forms.Cursors.Default
        Me.SendBinaryData.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SendBinaryData.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SendBinaryData.Location = New System.Drawing.Point(11, 22)
        Me.SendBinaryData.Name = "SendBinaryData"
        Me.SendBinaryData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SendBinaryData.Size = New System.Drawing.Size(177, 23)
        Me.SendBinaryData.TabIndex = 67
        Me.SendBinaryData.Text = "crwSendBinaryData"
        Me.ToolTip1.SetToolTip(Me.SendBinaryData, "UHF帯RFIDコマンド送信関数（渡された電文をUHF帯RFID用の電文に加工しシリアルポートに出力、ACK/NA" & _
                "Kを受信します。）")
        Me.SendBinaryData.UseVisualStyleBackColor = False
        '
        'sbcSendDataLen
        '
        Me.sbcSendDataLen.AcceptsReturn = True
        Me.sbcSendDataLen.BackColor = System.Drawing.SystemColors.Window
        Me.sbcSendDataLen.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sbcSendDataLen.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbcSendDataLen.ForeColor = System.Drawing.SystemColors.WindowText
        Me.sbcSendDataLen.Location = New System.Drawing.Point(498, 66)
        Me.sbcSendDataLen.MaxLength = 0
        Me.sbcSendDataLen.Name = "sbcSendDataLen"
        Me.sbcSendDataLen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sbcSendDataLen.Size = New System.Drawing.Size(33, 21)
        Me.sbcSendDataLen.TabIndex = 56
        Me.sbcSendDataLen.Text = "90"
        Me.ToolTip1.SetToolTip(Me.sbcSendDataLen, "SendDataLen")
        '
        'SendBinaryCommandRR
        '
        Me.SendBinaryCommandRR.BackColor = System.Drawing.SystemColors.Control
        Me.SendBinaryCommandRR.Cursor = System.Windows.Forms.Cursors.Default
        Me.SendBinaryCommandRR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SendBinaryCommandRR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SendBinaryCommandRR.Location = New System.Drawing.Point(11, 33)
        Me.SendBinaryCommandRR.Name = "SendBinaryCommandRR"
        Me.SendBinaryCommandRR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SendBinaryCommandRR.Size = New System.Drawing.Size(177, 23)
        Me.SendBinaryCommandRR.TabIndex = 52
        Me.SendBinaryCommandRR.Text = "crwSendBinaryCommandRR"
        Me.ToolTip1.SetToolTip(Me.SendBinaryCommandRR, "UHF帯RFIDコマンド送受信関数（渡された電文をUHF帯RFID用の電文に加工し、シリアルポートに出力後、シリ" & _
                "アルポート受信バッファに格納されているデータを読み込み、制御コードを除くデータのみを取得します。）")
        Me.SendBinaryCommandRR.UseVisualStyleBackColor = False
        '
        'rbdResDataLen
        '
        Me.rbdResDataLen.AcceptsReturn = True
        Me.rbdResDataLen.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.rbdResDataLen.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.rbdResDataLen.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbdResDataLen.ForeColor = System.Drawing.SystemColors.WindowText
        Me.rbdResDataLen.Location = New System.Drawing.Point(556, 75)
        Me.rbdResDataLen.MaxLength = 0
        Me.rbdResDataLen.Name = "rbdResDataLen"
        Me.rbdResDataLen.ReadOnly = True
        Me.rbdResDataLen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbdResDataLen.Size = New System.Drawing.Size(34, 21)
        Me.rbdResDataLen.TabIndex = 99
        Me.rbdResDataLen.Text = "1024"
        Me.ToolTip1.SetToolTip(Me.rbdResDataLen, "ResDataLen")
        '
        'ReceiveBinaryData
        '
        Me.ReceiveBinaryData.BackColor = System.Drawing.SystemColors.Control
        Me.ReceiveBinaryData.Cursor = System.Windows.Forms.Cursors.Default
        Me.ReceiveBinaryData.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReceiveBinaryData.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ReceiveBinaryData.Location = New System.Drawing.Point(11, 22)
        Me.ReceiveBinaryData.Name = "ReceiveBinaryData"
        Me.ReceiveBinaryData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ReceiveBinaryData.Size = New System.Drawing.Size(177, 23)
        Me.ReceiveBinaryData.TabIndex = 97
        Me.ReceiveBinaryData.Text = "crwReceiveBinaryData"
        Me.ToolTip1.SetToolTip(Me.ReceiveBinaryData, "バイナリデータ受信関数（シリアルポート受信バッファに格納されているデータをバイナリ形式で読み込みます。" & _
                "）")
        Me.ReceiveBinaryData.UseVisualStyleBackColor = False
        '
        '_OpSendBinaryDataQR_2
        '
        Me._OpSendBinaryDataQR_2.BackColor = System.Drawing.SystemColors.Control
        Me._OpSendBinaryDataQR_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._OpSendBinaryDataQR_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._OpSendBinaryDataQR_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OpSendBinaryDataQR.SetIndex(Me._OpSendBinaryDataQR_2, CType(2, Short))
        Me._OpSendBinaryDataQR_2.Location = New System.Drawing.Point(54, 74)
        Me._OpSendBinaryDataQR_2.Name = "_OpSendBinaryDataQR_2"
        Me._OpSendBinaryDataQR_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OpSendBinaryDataQR_2.Size = New System.Drawing.Size(145, 15)
        Me._OpSendBinaryDataQR_2.TabIndex = 278
        Me._OpSendBinaryDataQR_2.TabStop = True
        Me._OpSendBinaryDataQR_2.Text = "crwSetCommEventProc"
        Me.ToolTip1.SetToolTip(Me._OpSendBinaryDataQR_2, "コールバック関数で通信イベントにてレスポンスを取得します（コールバック関数を事前に設定しといてください）" & _
                "")
        Me._OpSendBinaryDataQR_2.UseVisualStyleBackColor = False
        '
        'TxtTimeSendBinaryDataQR
        '
        Me.TxtTimeSendBinaryDataQR.AcceptsReturn = True
        Me.TxtTimeSendBinaryDataQR.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTimeSendBinaryDataQR.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTimeSendBinaryDataQR.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTimeSendBinaryDataQR.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTimeSendBinaryDataQR.Location = New System.Drawing.Point(14, 66)
        Me.TxtTimeSendBinaryDataQR.MaxLength = 0
        Me.TxtTimeSendBinaryDataQR.Name = "TxtTimeSendBinaryDataQR"
        Me.TxtTimeSendBinaryDataQR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTimeSendBinaryDataQR.Size = New System.Drawing.Size(33, 18)
        Me.TxtTimeSendBinaryDataQR.TabIndex = 277
        Me.TxtTimeSendBinaryDataQR.Text = "0"
        Me.TxtTimeSendBinaryDataQR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.TxtTimeSendBinaryDataQR, "レスポンスを取得するまでのWait Time ""ms""で指定してください。例:[0.5s→500ms]")
        '
        'SendBinaryDataQR
        '
        Me.SendBinaryDataQR.BackColor = System.Drawing.SystemColors.Control
        Me.SendBinaryDataQR.Cursor = System.Windows.Forms.Cursors.Default
        Me.SendBinaryDataQR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SendBinaryDataQR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SendBinaryDataQR.Location = New System.Drawing.Point(10, 23)
        Me.SendBinaryDataQR.Name = "SendBinaryDataQR"
        Me.SendBinaryDataQR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SendBinaryDataQR.Size = New System.Drawing.Size(177, 23)
        Me.SendBinaryDataQR.TabIndex = 93
        Me.SendBinaryDataQR.Text = "crwSendBinaryDataQR"
        Me.ToolTip1.SetToolTip(Me.SendBinaryDataQR, "バイナリデータ送信関数QR（渡されたバイナリデータを一切加工せずシリアルポートへ出力します。（ACK/NAK" & _
                "応答は待たない。））")
        Me.SendBinaryDataQR.UseVisualStyleBackColor = False
        '
        'sbdqSendDataLen
        '
        Me.sbdqSendDataLen.AcceptsReturn = True
        Me.sbdqSendDataLen.BackColor = System.Drawing.SystemColors.Window
        Me.sbdqSendDataLen.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sbdqSendDataLen.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbdqSendDataLen.ForeColor = System.Drawing.SystemColors.WindowText
        Me.sbdqSendDataLen.Location = New System.Drawing.Point(555, 66)
        Me.sbdqSendDataLen.MaxLength = 0
        Me.sbdqSendDataLen.Name = "sbdqSendDataLen"
        Me.sbdqSendDataLen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sbdqSendDataLen.Size = New System.Drawing.Size(34, 21)
        Me.sbdqSendDataLen.TabIndex = 92
        Me.sbdqSendDataLen.Text = "95"
        Me.ToolTip1.SetToolTip(Me.sbdqSendDataLen, "SendDataLen")
        '
        '_OpEVT_RXCHAR_Return_5
        '
        Me._OpEVT_RXCHAR_Return_5.BackColor = System.Drawing.SystemColors.Control
        Me._OpEVT_RXCHAR_Return_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._OpEVT_RXCHAR_Return_5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._OpEVT_RXCHAR_Return_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OpEVT_RXCHAR_Return.SetIndex(Me._OpEVT_RXCHAR_Return_5, CType(5, Short))
        Me._OpEVT_RXCHAR_Return_5.Location = New System.Drawing.Point(60, 82)
        Me._OpEVT_RXCHAR_Return_5.Name = "_OpEVT_RXCHAR_Return_5"
        Me._OpEVT_RXCHAR_Return_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OpEVT_RXCHAR_Return_5.Size = New System.Drawing.Size(143, 17)
        Me._OpEVT_RXCHAR_Return_5.TabIndex = 237
        Me._OpEVT_RXCHAR_Return_5.TabStop = True
        Me._OpEVT_RXCHAR_Return_5.Text = "crwReceiveDataBCCHF"
        Me.ToolTip1.SetToolTip(Me._OpEVT_RXCHAR_Return_5, "crwReceiveDataBCCHF(HF帯RFID電文データ受信関数)")
        Me._OpEVT_RXCHAR_Return_5.UseVisualStyleBackColor = False
        '
        '_OpEVT_RXCHAR_Return_4
        '
        Me._OpEVT_RXCHAR_Return_4.BackColor = System.Drawing.SystemColors.Control
        Me._OpEVT_RXCHAR_Return_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._OpEVT_RXCHAR_Return_4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._OpEVT_RXCHAR_Return_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OpEVT_RXCHAR_Return.SetIndex(Me._OpEVT_RXCHAR_Return_4, CType(4, Short))
        Me._OpEVT_RXCHAR_Return_4.Location = New System.Drawing.Point(60, 65)
        Me._OpEVT_RXCHAR_Return_4.Name = "_OpEVT_RXCHAR_Return_4"
        Me._OpEVT_RXCHAR_Return_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OpEVT_RXCHAR_Return_4.Size = New System.Drawing.Size(143, 18)
        Me._OpEVT_RXCHAR_Return_4.TabIndex = 236
        Me._OpEVT_RXCHAR_Return_4.TabStop = True
        Me._OpEVT_RXCHAR_Return_4.Text = "crwReceiveDataBCC"
        Me.ToolTip1.SetToolTip(Me._OpEVT_RXCHAR_Return_4, "crwReceiveDataBCC(電文データ受信関数)")
        Me._OpEVT_RXCHAR_Return_4.UseVisualStyleBackColor = False
        '
        '_OpEVT_RXCHAR_Return_3
        '
        Me._OpEVT_RXCHAR_Return_3.BackColor = System.Drawing.SystemColors.Control
        Me._OpEVT_RXCHAR_Return_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._OpEVT_RXCHAR_Return_3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._OpEVT_RXCHAR_Return_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OpEVT_RXCHAR_Return.SetIndex(Me._OpEVT_RXCHAR_Return_3, CType(3, Short))
        Me._OpEVT_RXCHAR_Return_3.Location = New System.Drawing.Point(60, 48)
        Me._OpEVT_RXCHAR_Return_3.Name = "_OpEVT_RXCHAR_Return_3"
        Me._OpEVT_RXCHAR_Return_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OpEVT_RXCHAR_Return_3.Size = New System.Drawing.Size(143, 18)
        Me._OpEVT_RXCHAR_Return_3.TabIndex = 235
        Me._OpEVT_RXCHAR_Return_3.TabStop = True
        Me._OpEVT_RXCHAR_Return_3.Text = "crwReceiveBinaryData"
        Me.ToolTip1.SetToolTip(Me._OpEVT_RXCHAR_Return_3, "crwReceiveBinaryData(バイナリデータ受信関数)")
        Me._OpEVT_RXCHAR_Return_3.UseVisualStyleBackColor = False
        '
        '_OpEVT_RXCHAR_Return_2
        '
        Me._OpEVT_RXCHAR_Return_2.BackColor = System.Drawing.SystemColors.Control
        Me._OpEVT_RXCHAR_Return_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._OpEVT_RXCHAR_Return_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._OpEVT_RXCHAR_Return_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OpEVT_RXCHAR_Return.SetIndex(Me._OpEVT_RXCHAR_Return_2, CType(2, Short))
        Me._OpEVT_RXCHAR_Return_2.Location = New System.Drawing.Point(60, 32)
        Me._OpEVT_RXCHAR_Return_2.Name = "_OpEVT_RXCHAR_Return_2"
        Me._OpEVT_RXCHAR_Return_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OpEVT_RXCHAR_Return_2.Size = New System.Drawing.Size(143, 18)
        Me._OpEVT_RXCHAR_Return_2.TabIndex = 234
        Me._OpEVT_RXCHAR_Return_2.TabStop = True
        Me._OpEVT_RXCHAR_Return_2.Text = "crwReceiveBinaryReprot"
        Me.ToolTip1.SetToolTip(Me._OpEVT_RXCHAR_Return_2, "crwReceiveBinaryReprot(UHF帯RFIDコマンド受信関数)")
        InitializeEventChecksAndButtons()
        InitializePortFrameAndTabs()
        InitializePollingAndNormalTabs()
        InitializeNormalAndUhfBinaryTabs()
        InitializeBinaryAndCallbackTabs()
        InitializeCallbackAndBccTabs()
        InitializeBccAndLineControlTabs()
        InitializeLineControlTabAndForm()
    End Sub
#End Region

End Class
