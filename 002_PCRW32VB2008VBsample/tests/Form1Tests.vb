Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports PCRW32_VB2008.VB_sample

''' <summary>
''' The jobs of the 002 program, each through Form1's own buttons with the thread set to Main:
''' a click runs the driver call at once and queues its ...Result, which Press lets run before the
''' result boxes are read. Each test starts with COM1 open and ends with every port closed.
''' </summary>
Public Class Form1Tests
	Implements IClassFixture(Of Form1Fixture), IDisposable

	''' <summary>
	''' The fixture and its form are shared by every test in the class, so whatever a test changes
	''' on the form carries into the next test unless that test puts it back.
	''' </summary>
	Private ReadOnly X As Form1Fixture
	Private ReadOnly F As Form1

	''' <summary>
	''' xUnit builds a new instance of this class for each test, so this constructor runs before
	''' every test. Boxes is cleared first so that Box cannot return text from a box that an earlier
	''' test left behind.
	''' </summary>
	Public Sub New(ByVal fixture As Form1Fixture)
		X = fixture
		F = fixture.F
		SyncLock X.Boxes
			X.Boxes.Clear()
		End SyncLock
		' The thread choice goes back to Main here because a test may have picked Worker1. COM1 is
		' then opened, and Open asserts that this succeeded.
		X.Ui(Sub()
			F.opThreadMain.Checked = True
			Open(1)
		End Sub)
	End Sub

	''' <summary>
	''' Runs after every test and closes ports 1 to 4 in turn through cpPortNo. A port that is not
	''' open only sets RetVal and RetMsg, and nothing here asserts them, so closing all four is
	''' harmless. The 30 ms settle only has to let each result land.
	''' </summary>
	Public Sub Dispose() Implements IDisposable.Dispose
		X.Ui(Sub()
			For port = 1 To 4
				F.cpPortNo.SelectedIndex = port - 1
				Press(F.ClosePort, 30)
			Next
		End Sub)
	End Sub

	''' <summary>
	''' Brings the button's tab forward, clicks it and lets the queued results run.
	''' </summary>
	Private Sub Press(ByVal b As Button, Optional ByVal ms As Integer = 100)
		' Walks up the parent chain to the enclosing TabPage. A button that sits on no tab leaves
		' the selected tab as it is.
		Dim page As Control = b.Parent
		Do While page IsNot Nothing AndAlso Not TypeOf page Is TabPage
			page = page.Parent
		Loop
		If page IsNot Nothing Then F.SSTab1.SelectedTab = DirectCast(page, TabPage)
		' PerformClick raises Click on this same UI thread. The ...Result queued by the click runs
		' only once Settle pumps messages.
		b.PerformClick()
		Settle(ms)
	End Sub

	''' <summary>
	''' A mouse click on a check box: it toggles and raises Click.
	''' </summary>
	Private Shared Sub ClickBox(ByVal c As CheckBox)
		' Setting Checked would raise only CheckedChanged. Invoking the protected OnClick also
		' raises Click, which is what the form handles.
		GetType(CheckBox).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
	End Sub

	Private Shared Sub Settle(ByVal ms As Integer)
		' The loop checks its condition after the body, so messages are pumped at least once even
		' when ms is 0. With ms = 100 it makes roughly twenty passes of DoEvents and a 5 ms sleep.
		Dim until = Environment.TickCount + ms
		Do
			Application.DoEvents()
			Thread.Sleep(5)
		Loop While Environment.TickCount < until
	End Sub

	''' <summary>
	''' Waits, handling messages, until a message box has been closed and returns its text.
	''' </summary>
	Private Function Box() As String
		' The fixture's timer runs on this same UI thread, so it can close a box only while Settle
		' pumps messages. Polling 200 times with 20 ms settles waits about four seconds. Texts are
		' taken oldest first.
		For i = 1 To 200
			SyncLock X.Boxes
				If X.Boxes.Count > 0 Then
					Box = X.Boxes(0)
					X.Boxes.RemoveAt(0)
					Exit Function
				End If
			End SyncLock
			Settle(20)
		Next
		' A fixed text, so a missing box shows up as a readable assertion failure rather than a
		' wait that never ends.
		Return "(no message box)"
	End Function

	Private Sub Open(ByVal port As Integer)
		' The port number maps to list index port - 1, so COM1 is index 0.
		F.opPortNo.SelectedIndex = port - 1
		Press(F.OpenPort)
		Assert.Equal("0", F.RetVal.Text)
	End Sub

	Private Sub Result(ByVal ret As String, ByVal msg As String)
		Assert.Equal(ret, F.RetVal.Text)
		Assert.Equal(msg, F.RetMsg.Text)
		' The message colour must match the code: green only for "0", red for any other code.
		Assert.Equal(If(ret = "0", Color.Green, Color.Red), F.RetMsg.BackColor)
	End Sub

	Private Shared Function Ini() As String
		' The file is read fresh on each call, so it shows what the form has just written.
		Return File.ReadAllText(Path.Combine(Application.StartupPath, "PCardRW32.ini"))
	End Function

	<Fact>
	Public Sub Start_ShowsVersionsAndLoggingFromTheIni()
		X.Ui(Sub()
			Assert.Equal("PCardRW32.Dll 関数Test Program VB2008 Ver:" & Application.ProductVersion & " [ DLL Ver:2.0.0.0 ]", F.Text)
			Assert.Contains("Name=PCardRW32DLL INI File", Ini())
			' The logging box is checked exactly when the INI holds Logging=0.
			Assert.Equal(Ini().Contains("Logging=0"), F.ChkGetLOG.Checked)
		End Sub)
	End Sub

	<Fact>
	Public Sub GetLOG_WritesLoggingForDllMajor2()
		X.Ui(Sub()
			Dim was = F.ChkGetLOG.Checked
			F.ChkGetLOG.Checked = True
			' CR is stripped so the check holds with either line ending. The trailing LF makes
			' sure the value is exactly 0 and not a longer value that starts with 0.
			Assert.Contains("Logging=0" & vbLf, Ini().Replace(vbCr, ""))
			F.ChkGetLOG.Checked = False
			Assert.Contains("Logging=-1", Ini())
			' Restores the box, so the INI is left as the start test expects.
			F.ChkGetLOG.Checked = was
		End Sub)
	End Sub

	<Fact>
	Public Sub GetPortNamesAndComDevInfo()
		X.Ui(Sub()
			Press(F.GetPortNames)
			Assert.Equal("COM1,COM2,COM3,COM4", F.PortNames.Text)
			Assert.Equal("4", F.NumOfPort.Text)
			Assert.Equal("TRUE", F.RetVal.Text)
			' Index 1 is COM2.
			F.opPortNo.SelectedIndex = 1
			Press(F.GetComDevInfo)
			Assert.Equal("Desc    :Communications Port (COM2) stand-in(COM2)", F.LbComDevInfo_0.Text)
			Assert.Equal("Version :2.0.0.0", F.LbComDevInfo_3.Text)
			Assert.Equal("TRUE", F.RetVal.Text)
		End Sub)
	End Sub

	<Fact>
	Public Sub OpenPort_MovesEveryPortBox_ClosePortThenReportsPortErr()
		X.Ui(Sub()
			' Opening COM3 moves every tab's port box to 3, cpPortNo included. That is why the
			' ClosePort presses that follow act on COM3 and leave COM1 open.
			Open(3)
			For Each list In {F.cpPortNo, F.scrPortNo, F.sdPortNo, F.sbcPortNo, F.repPortNo, F.cepPortNo, F.sdbccPortNo, F.rdbcchfPortNo, F.crxbcPortNo}
				Assert.Equal("3", list.Text)
			Next
			Press(F.ClosePort)
			Result("0", "OK/ACK/RESPONSE")
			' A second close of the same port fails with 101.
			Press(F.ClosePort)
			Result("101", "PORT ERR")
		End Sub)
	End Sub

	<Fact>
	Public Sub SendCommandRR_ShowsTheResponse()
		X.Ui(Sub()
			F.scrCmdCode.Text = "ST"
			F.scrCmdParam.Text = "12345"
			' A length of 3 with a five-character parameter sends only "123", and that is what
			' comes back.
			F.scrParamLen.Text = "3"
			Press(F.SendCommandRR)
			Result("0", "OK/ACK/RESPONSE")
			Assert.Equal("00", F.scrCOMSTS.Text)
			Assert.Equal("0000000000", F.scrERRSEN.Text)
			Assert.Equal("123", F.scrResDATA.Text)
		End Sub)
	End Sub

	<Fact>
	Public Sub SendCommand_ThenReceiveResponse()
		X.Ui(Sub()
			F.scCmdCode.Text = "CI"
			F.scCmdParam.Text = "AB"
			F.scParamLen.Text = "2"
			' Option 1 makes the send also run crwReceiveResponse, as LbRetValue shows. It is
			' reset to 0 straight away so later presses do not chain.
			F.OpSendCommand(1).Checked = True
			Press(F.SendCommand)
			F.OpSendCommand(0).Checked = True
			Assert.Equal("ReturnValue: ""crwReceiveResponse""", F.LbRetValue.Text)
			Result("0", "OK/ACK/RESPONSE")
			Assert.Equal("00", F.rrCOMSTS.Text)
			Assert.Equal("0000000000", F.rrERRSEN.Text)
			Assert.Equal("AB", F.rrResDATA.Text)
		End Sub)
	End Sub

	<Fact>
	Public Sub SendDataWR_ThenReceiveData_ShowsTextAndHex()
		X.Ui(Sub()
			F.sdData.Text = "AB1"
			F.sdDatalen.Text = "3"
			Press(F.SendDataWR)
			Result("0", "OK/ACK/RESPONSE")
			Press(F.ReceiveData)
			Result("0", "OK/ACK/RESPONSE")
			Assert.Equal("AB1", F.rdResData.Text)
			' The hex view writes each byte as two digits and a space: A, B, 1 becomes 41 42 31
			' with a trailing space.
			Assert.Equal("41 42 31 ", F.TxtrdResDataBin.Text)
			Assert.Equal("3", F.rdDataLen.Text)
		End Sub)
	End Sub

	<Fact>
	Public Sub HexEntry_SendsTheDecodedBytes()
		X.Ui(Sub()
			F.SSTab1.SelectedIndex = 1
			ClickBox(F.ChksdDataBin)
			Assert.True(F.TxtSdDataBin.Enabled)
			F.TxtSdDataBin.Text = "7E0931"
			F.sdDatalen.Text = "3"
			Press(F.SendDataWR)
			' The three hex pairs are decoded into the text box as three characters before
			' sending.
			Assert.Equal("~" & vbTab & "1", F.sdData.Text)
			Press(F.ReceiveData)
			Assert.Equal("7E 09 31 ", F.TxtrdResDataBin.Text)
			' A second click turns hex entry off again for later tests.
			ClickBox(F.ChksdDataBin)
			Assert.False(F.TxtSdDataBin.Enabled)
		End Sub)
	End Sub

	<Fact>
	Public Sub SendDataQR_ThenReceiveDataOrReceiveBinaryData()
		X.Ui(Sub()
			F.sdData.Text = "QR"
			F.sdDatalen.Text = "2"
			F.TxtTimeSendData.Text = "20"
			' Option 1 follows the send with ReceiveData. Option 2 follows it with
			' ReceiveBinaryData, which shows "QR" as 5152 with length 2.
			F.OpSendData(1).Checked = True
			Press(F.SendDataQR)
			Assert.Equal("QR", F.rdResData.Text)
			F.OpSendData(2).Checked = True
			Press(F.SendDataQR)
			F.OpSendData(0).Checked = True
			Result("0", "OK/ACK/RESPONSE")
			Assert.Equal("5152", F.rbdResData.Text)
			Assert.Equal("2", F.rbdDataLenRes.Text)
		End Sub)
	End Sub

	<Fact>
	Public Sub SendDataRR_ShowsTheAnswer()
		X.Ui(Sub()
			F.sdrrSendData.Text = "RR-1"
			F.sdrrSendDataLen.Text = "4"
			Press(F.SendDataRR)
			Result("0", "OK/ACK/RESPONSE")
			Assert.Equal("RR-1", F.sdrrResData.Text)
			Assert.Equal("4", F.sdrrResDataLen.Text)
		End Sub)
	End Sub

	<Fact>
	Public Sub SendDataBCC_ThenReceiveDataBCC()
		X.Ui(Sub()
			F.sdbccSendData.Text = "HELLO"
			F.sdbccSendDataLen.Text = "5"
			F.OpSendDataBCC(1).Checked = True
			' Choosing the ReceiveDataBCC follow-up sets the ACK count to 1. Option 2 sets it to
			' 0, as the next test checks.
			Assert.Equal("1", F.sdbccACKCount.Text)
			Press(F.SendDataBCC)
			F.OpSendDataBCC(0).Checked = True
			Assert.Equal("ReturnValue: ""crwReceiveDataBCC""", F.LbRetValue.Text)
			Result("0", "OK/ACK/RESPONSE")
			Assert.Equal("HELLO", F.rdbccResData.Text)
			Assert.Equal("5", F.rdbccResDataLen.Text)
		End Sub)
	End Sub

	<Fact>
	Public Sub SendDataBCC_ThenReceiveDataBCCHF_ColoursTheFields()
		X.Ui(Sub()
			F.sdData.Text = "Z"
			F.sdDatalen.Text = "1"
			' This byte is sent beforehand, and its hex value 5A is what the reserve field later
			' reports.
			Press(F.SendDataWR)
			F.sdbccSendData.Text = "HF"
			F.sdbccSendDataLen.Text = "2"
			F.OpSendDataBCC(2).Checked = True
			Assert.Equal("0", F.sdbccACKCount.Text)
			Press(F.SendDataBCC)
			F.OpSendDataBCC(0).Checked = True
			Result("0", "OK/ACK/RESPONSE")
			Assert.Equal("5A", F.rdbcchfResReserveF.Text)
			Assert.Equal("06", F.rdbcchfResRespF.Text)
			Assert.Equal("07", F.rdbcchfResStatF.Text)
			Assert.Equal("HF", F.rdbcchfResData.Text)
			Assert.Equal("2", F.rdbcchfResDataLen.Text)
			Assert.Equal(ColorTranslator.FromOle(&H80FF80), F.rdbcchfResRespF.BackColor)
			Assert.Equal(ColorTranslator.FromOle(&H80FF80), F.rdbcchfResData.BackColor)
			' A new receive resets the fields to the window colour.
			F.rdbcchfTimeOut.Text = "100"
			' The timeout is lowered to 100 ms so that this empty receive ends inside the 300 ms
			' settle.
			Press(F.ReceiveDataBCCHF, 300)
			Assert.Equal(SystemColors.Window, F.rdbcchfResRespF.BackColor)
		End Sub)
	End Sub

	<Fact>
	Public Sub ComRXBufferClear_EmptiesTheReceiveBuffer()
		X.Ui(Sub()
			F.sdData.Text = "XYZ"
			F.sdDatalen.Text = "3"
			Press(F.SendDataWR)
			' ComRXBufferClear must act on its own tab's port, COM1. Moving another tab's box to
			' COM2 checks that this box is not used.
			F.rdbcchfPortNo.SelectedIndex = 1 ' another tab's port box must not count
			Press(F.ComRXBufferClear)
			Result("0", "OK/ACK/RESPONSE")
			Press(F.ReceiveData)
			Assert.Equal("0", F.rdDataLen.Text)
			Assert.Equal("", F.rdResData.Text)
		End Sub)
	End Sub

	<Fact>
	Public Sub SendBinaryCommandRR_ShowsTheAnswerBytes()
		X.Ui(Sub()
			F.sbcSendData.Text = "0A1BFF"
			' Binary commands get a longer 250 ms settle before their results are read.
			Press(F.SendBinaryCommandRR, 250)
			Result("0", "OK/ACK/RESPONSE")
			Assert.Equal("0A1BFF", F.sbcResData.Text)
			Assert.Equal("3", F.sbcDataLenRes.Text)
		End Sub)
	End Sub

	<Fact>
	Public Sub SendBinaryData_ThenReceiveBinaryReport()
		X.Ui(Sub()
			F.sbdSendData.Text = "C0FFEE"
			F.OpSendBinaryData(1).Checked = True
			Press(F.SendBinaryData, 250)
			F.OpSendBinaryData(0).Checked = True
			Assert.Equal("ReturnValue: ""crwReceiveBinaryReprot""", F.LbRetValue.Text)
			Result("0", "OK/ACK/RESPONSE")
			Assert.Equal("C0FFEE", F.rbrResData.Text)
			Assert.Equal("3", F.rbrDataLenRes.Text)
		End Sub)
	End Sub

	<Fact>
	Public Sub SendBinaryDataQR_ThenReceiveBinaryData()
		X.Ui(Sub()
			F.sbdqSendData.Text = "1602AB03"
			F.OpSendBinaryDataQR(1).Checked = True
			Press(F.SendBinaryDataQR, 250)
			F.OpSendBinaryDataQR(0).Checked = True
			Assert.Equal("ReturnValue: ""crwReceiveBinaryData""", F.LbRetValue.Text)
			Result("0", "OK/ACK/RESPONSE")
			Assert.Equal("1602AB03", F.rbdResData.Text)
			' A pair that is not hex is sent as 00.
			F.sbdqSendData.Text = "ZZ41"
			' "ZZ41" goes out as the bytes 00 and 41, so the receive shows 0041.
			Press(F.SendBinaryDataQR)
			Press(F.ReceiveBinaryData)
			Assert.Equal("0041", F.rbdResData.Text)
		End Sub)
	End Sub

	<Fact>
	Public Sub ComDSRCTSsw_CopiesTheSwitchesToEveryTab()
		X.Ui(Sub()
			F.ChDSRsw.Checked = False
			Press(F.ComDSRCTSsw)
			' DSR is switched back on after the press, once the copies on the other tabs have
			' already been made. CTS was left on, so its copy stays 1.
			F.ChDSRsw.Checked = True
			Result("0", "OK/ACK/RESPONSE")
			Assert.Equal("0", F.sdDSRCheck.Text)
			Assert.Equal("0", F.rdbcchfDSRCheck.Text)
			Assert.Equal("1", F.sbcCTSCheck.Text)
		End Sub)
	End Sub

	<Fact>
	Public Sub SetHandshake_ThenGetHandshakeStatus()
		X.Ui(Sub()
			F.shHandshake.Text = "2"
			Press(F.SetHandshake)
			Result("0", "OK/ACK/RESPONSE")
			Press(F.GetHandshakeStatus)
			Result("0", "OK/ACK/RESPONSE")
			Assert.Equal("2", F.ghHandshake.Text)
		End Sub)
	End Sub

	<Fact>
	Public Sub SetLineControl_ThenGetLineStatus_AndDsrErr()
		X.Ui(Sub()
			F.slcDTR.Text = "0"
			F.slcRTS.Text = "1"
			Press(F.SetLineControl)
			Result("0", "OK/ACK/RESPONSE")
			Press(F.GetLineStatus)
			Result("0", "OK/ACK/RESPONSE")
			Assert.Equal({"1", "0", "0"}, {F.glsCTS.Text, F.glsDSR.Text, F.glsRLSD.Text})
			' Requiring DSR while GetLineStatus reports DSR 0 makes the send fail with 112.
			F.sdDSRCheck.Text = "1"
			Press(F.SendDataWR)
			Result("112", "DSR ERR")
		End Sub)
	End Sub

	<Fact>
	Public Sub ReceiveDataBCC_WithNothingToReceive_ReportsResTimeout()
		X.Ui(Sub()
			F.rdbccTimeOut.Text = "100"
			Press(F.ReceiveDataBCC)
			Result("110", "RES TIMEOUT")
			' Restores the timeout because the form outlives this test.
			F.rdbccTimeOut.Text = "3000"
		End Sub)
	End Sub

	<Fact>
	Public Sub OnWorker1_TheResultComesBackFromThatThread()
		X.Ui(Sub()
			F.opThreadWorker1.Checked = True
			' The 300 ms settle leaves time for the result to come back from the worker thread.
			' The constructor puts the next test back on Main.
			Press(F.GetLineStatus, 300)
			Assert.Equal("Worker1", F.Runningthread.Text)
			Result("0", "OK/ACK/RESPONSE")
			Assert.Equal("1", F.glsDSR.Text)
		End Sub)
	End Sub

	<Fact>
	Public Sub SetResponseEventProc_AfterSendCommand_ShowsTheResponse()
		X.Ui(Sub()
			F.scCmdCode.Text = "RS"
			F.scCmdParam.Text = "77"
			F.scParamLen.Text = "2"
			F.OpSendCommand(2).Checked = True
			' Entry registers the response callback with the send. Its message box is closed by
			' the fixture and read back through Box.
			F.repEntry.Checked = True
			Press(F.SendCommand)
			F.OpSendCommand(0).Checked = True
			Result("0", "OK/ACK/RESPONSE")
			Assert.Equal("CallBack結果: iPortNo = 1 lEvent = 1 lpData = 00000000000077 iDataLength = 14", Box())
			F.repCancel.Checked = True
			Press(F.SetResponseEventProc)
			Result("0", "OK/ACK/RESPONSE")
		End Sub)
	End Sub

	<Fact>
	Public Sub SetReceiveBinaryEventProc_AfterSendBinaryData_ShowsTheBytes()
		X.Ui(Sub()
			F.sbdSendData.Text = "A5B6"
			F.OpSendBinaryData(2).Checked = True
			Press(F.SendBinaryData)
			F.OpSendBinaryData(0).Checked = True
			Result("0", "OK/ACK/RESPONSE")
			Assert.Equal("CallBack結果: iPortNo = 1 lEvent = 1 iDataLength = 2 lpData = A5B6", Box())
			' The check-all box is cleared before cancelling the registration.
			F.rbepCheckALL.Checked = False
			F.rbepCancel.Checked = True
			Press(F.SetReceiveBinaryEventProc)
			Result("0", "OK/ACK/RESPONSE")
		End Sub)
	End Sub

	<Fact>
	Public Sub SetCommEventProc_ShowsTheEventOrRunsTheChosenReceive()
		X.Ui(Sub()
			F.cepCheckAll.Checked = False
			For i As Short = 0 To 9
				' Only the first of the ten event boxes stays checked.
				F.cepCheck(i).Checked = (i = 0)
			Next
			' Return option 0 reports the event in a message box. Option 4 instead runs
			' ReceiveDataBCC, which fills rdbccResData.
			F.OpEVT_RXCHAR_Return(0).Checked = True
			F.cepEntry.Checked = True
			Press(F.SetCommEventProc)
			Result("0", "OK/ACK/RESPONSE")
			F.sdData.Text = "C"
			F.sdDatalen.Text = "1"
			Press(F.SendDataWR)
			Assert.Equal("CallBack結果: iPortNo = 1 lEvent = 1 iDataLength = 1", Box())
			F.OpEVT_RXCHAR_Return(4).Checked = True
			F.sdbccSendData.Text = "EV"
			F.sdbccSendDataLen.Text = "2"
			' With an ACK count of 0 the send waits for no ACK, so the event-driven receive gets
			' the data.
			F.sdbccACKCount.Text = "0"
			Press(F.SendDataBCC, 300)
			Assert.Equal("EV", F.rdbccResData.Text)
			F.cepCancel.Checked = True
			Press(F.SetCommEventProc)
			Result("0", "OK/ACK/RESPONSE")
		End Sub)
	End Sub

	''' <summary>
	''' The delegate registered for COM1 must stay alive when COM2 registers, across a collection.
	''' </summary>
	<Fact>
	Public Sub SetCommEventProc_OnTwoPortsOutlivesACollection()
		X.Ui(Sub()
			Open(2)
			F.cepCheckAll.Checked = False
			For i As Short = 0 To 9
				F.cepCheck(i).Checked = (i = 0)
			Next
			' Option 1 makes the event run ReceiveData, which fills rdResData.
			F.OpEVT_RXCHAR_Return(1).Checked = True
			F.cepEntry.Checked = True
			For port = 1 To 2
				F.cepPortNo.SelectedIndex = port - 1
				Press(F.SetCommEventProc)
				Result("0", "OK/ACK/RESPONSE")
			Next
			' A forced collection and finalizer pass sit between registration and the event, so a
			' callback delegate that was not kept reachable would be gone when the driver calls
			' it.
			GC.Collect()
			GC.WaitForPendingFinalizers()
			F.sdPortNo.SelectedIndex = 0
			F.rdPortNo.SelectedIndex = 0
			F.sdData.Text = "GC"
			F.sdDatalen.Text = "2"
			Press(F.SendDataWR, 300)
			Assert.Equal("GC", F.rdResData.Text)
			' Index 1 is the tab that holds SendDataWR, the same tab the hex entry test selects.
			Assert.Equal(1, F.SSTab1.SelectedIndex)
			' Return option 0 is restored for later tests. The two registrations end when Dispose
			' closes the ports.
			F.OpEVT_RXCHAR_Return(0).Checked = True
		End Sub)
	End Sub

	<Fact>
	Public Sub InputHelpers_AllBoxesAndAckJudge()
		X.Ui(Sub()
			' Checking a check-all box disables its single boxes, and unchecking enables them
			' again.
			F.repCheckAll.CheckState = CheckState.Checked
			F.rbepCheckALL.CheckState = CheckState.Checked
			F.cepCheckAll.CheckState = CheckState.Checked
			Assert.Equal({False, False, False}, {F.repCheck(9).Enabled, F.rbepCheck(7).Enabled, F.cepCheck(9).Enabled})
			F.repCheckAll.CheckState = CheckState.Unchecked
			F.rbepCheckALL.CheckState = CheckState.Unchecked
			F.cepCheckAll.CheckState = CheckState.Unchecked
			Assert.Equal({True, True, True}, {F.repCheck(0).Enabled, F.rbepCheck(0).Enabled, F.cepCheck(0).Enabled})
			' The BCC follow-up box sets ACK judge to 0 when checked and to 1 when cleared.
			F.ChkSendDataBCC.CheckState = CheckState.Checked
			Assert.Equal("0", F.rdbcchfiACKJudge.Text)
			F.ChkSendDataBCC.CheckState = CheckState.Unchecked
			Assert.Equal("1", F.rdbcchfiACKJudge.Text)
		End Sub)
	End Sub

	<Fact>
	Public Sub Close_ClosesOpenPortsAndEndsTheWorkers()
		X.Ui(Sub()
			' A second form with its own workers is opened on COM4. Its worker threads are read by
			' reflection before it closes.
			Dim other = Form1Fixture.NewForm()
			other.opPortNo.SelectedIndex = 3
			other.OpenPort.PerformClick()
			Settle(100)
			Dim workers = From name In {"myWorker1", "myWorker2", "myWorker3"}
			              Let w = GetType(Form1).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(other)
			              Select DirectCast(w.GetType().GetField("_Thread", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(w), Thread)
			Dim threads = workers.ToArray()
			other.Close()
			' Close runs FormClosing, which joins each worker, so all three threads are dead by
			' the time Close returns.
			Assert.All(threads, Sub(t) Assert.False(t.IsAlive))
			F.glsPortNo.SelectedIndex = 3
			' COM4 now reports PORT ERR on the first form, which shows that the closed form
			' released the port.
			Press(F.GetLineStatus)
			' The box is reset to COM1 before the result is checked, so later tests start on COM1.
			F.glsPortNo.SelectedIndex = 0
			Result("101", "PORT ERR")
		End Sub)
	End Sub
End Class
