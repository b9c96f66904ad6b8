Option Strict Off
Option Explicit On
Partial Friend Class Form1
	Inherits System.Windows.Forms.Form

#Region "Result handlers"
	' Each invoker queues its ...Result method through one of these with BeginInvoke, so the
	' parameters match that method one for one.
	Private Delegate Sub CrwGetPortNamesResultHandler(ByVal ret As Boolean, ByVal bpPortNames As IntPtr, ByVal piNumOfPort As Short)
	Private Delegate Sub CrwGetComDevInfoResultHandler(ByVal ret As Boolean, ByRef bpDriverDescBSTR As IntPtr, ByRef bpProviderNameBSTR As IntPtr, ByRef bpDriverDateBSTR As IntPtr, ByRef bpDriverVersionBSTR As IntPtr)
	Private Delegate Sub CrwOpenPortResultHandler(ByVal ret As Short, ByVal iPortNo As Short)
	Private Delegate Sub CrwClosePortResultHandler(ByVal ret As Short, ByVal iPortNo As Short)
	Private Delegate Sub CrwSendCommandRRResultHandler(ByVal ret As Short, ByVal bpCOMSTS As IntPtr, ByVal bpERRSEN As IntPtr, ByVal bpResDATA As IntPtr)
	Private Delegate Sub CrwSendCommandResultHandler(ByVal ret As Short)
	Private Delegate Sub CrwReceiveResponseResultHandler(ByVal ret As Short, ByVal bpCOMSTS As IntPtr, ByVal bpERRSEN As IntPtr, ByVal bpResDATA As IntPtr)
	Private Delegate Sub CrwSendDataWRResultHandler(ByVal ret As Short, ByVal UnmanagedBuff As IntPtr)
	Private Delegate Sub CrwSendDataQRResultHandler(ByVal ret As Short, ByVal UnmanagedBuff As IntPtr)
	Private Delegate Sub CrwReceiveDataResultHandler(ByVal ret As Short, ByRef bpResDATA As IntPtr, ByRef iDataLength As Short)
	Private Delegate Sub CrwSendDataRRResultHandler(ByVal ret As Short, ByRef UnmanagedBuff As IntPtr, ByVal bpResDATA As IntPtr, ByVal piDataLength As Short)
	Private Delegate Sub CrwSendDataBCCResultHandler(ByVal ret As Short, ByRef UnmanagedBuff As IntPtr, ByVal iPortNo As Short)
	Private Delegate Sub CrwReceiveDataBCCResultHandler(ByVal ret As Short, ByVal bpResDATA As IntPtr, ByVal piDataLength As Short)
	Private Delegate Sub CrwReceiveDataBCCHFResultHandler(ByVal ret As Short, ByVal iACKJudge As Short, ByRef bpResReserveF_BSTR As IntPtr, ByVal bpResRespF_BSTR As IntPtr, ByVal bpResStatF_BSTR As IntPtr, ByVal bpResReserveS_BSTR As IntPtr, ByVal bpResRespS_BSTR As IntPtr, ByVal bpResStatS_BSTR As IntPtr, ByVal bpResDATA_BSTR As IntPtr, ByRef piDataLength As Short)
	Private Delegate Sub CrwComRXBufferClearResultHandler(ByVal ret As Short)
	Private Delegate Sub CrwSendBinaryCommandRRResultHandler(ByVal ret As Short, ByVal lpReceiveData0 As IntPtr, ByRef piDataLengthReceived As Short)
	Private Delegate Sub CrwSendBinaryDataResultHandler(ByVal ret As Short, ByVal iPortNo As Short)
	Private Delegate Sub CrwReceiveBinaryReportResultHandler(ByVal ret As Short, ByVal lpData As IntPtr, ByVal piDataLength As Short)
	Private Delegate Sub CrwSendBinaryDataQRResultHandler(ByVal ret As Short, ByVal iPortNo As Short)
	Private Delegate Sub CrwReceiveBinaryDataResultHandler(ByVal ret As Short, ByVal lpData As IntPtr, ByRef piDataLength As Short)
	Private Delegate Sub CrwComDSRCTSswResultHandler(ByVal ret As Short, ByVal iDSRChk As Short, ByVal iCTSChk As Short)
	Private Delegate Sub CrwSetResponseEventProcResultHandler(ByVal ret As Short)
	Private Delegate Sub CrwSetReceiveBinaryEventProcResultHandler(ByVal ret As Short)
	Private Delegate Sub CrwSetCommEventProcResultHandler(ByVal ret As Short, ByVal iPortNo As Short, ByVal pCommEventProc As CallBack3)
	Private Delegate Sub CrwSetHandshakeResultHandler(ByVal ret As Short)
	Private Delegate Sub CrwGethandshakeStatusResultHandler(ByVal ret As Short, ByVal piAutoHandshake As Short)
	Private Delegate Sub CrwGetLineStatusResultHandler(ByVal ret As Short, ByVal piCTSLine As Short, ByVal piDSRLine As Short, ByVal piRLSDLine As Short)
	Private Delegate Sub CrwSetLineControlResultHandler(ByVal ret As Short)
#End Region

	''' <summary>
	''' Runs the call on the thread chosen by the opThread buttons and shows its name in
	''' Runningthread. On Main the call is made here and its result is queued with BeginInvoke;
	''' on a Worker this returns at once and the result comes later.
	''' </summary>
	Private Sub CallCrwFunction(ByVal crwFunction As CrwFunction)
		Dim selectedThread As Worker = Nothing

		If opThreadWorker1.Checked Then
			selectedThread = myWorker1
		ElseIf opThreadWorker2.Checked Then
			selectedThread = myWorker2
		ElseIf opThreadWorker3.Checked Then
			selectedThread = myWorker3
		End If

		' With no Worker chosen the call runs on the main thread.
		If selectedThread Is Nothing Then
			Runningthread.Text = "Main"
			crwFunction.Call()
		Else
			Runningthread.Text = selectedThread.GetName()
			selectedThread.CallCrwFunction(crwFunction)
		End If
	End Sub

	'戻り値初期化
	Private Sub RetMsgInitialize()
		RetVal.Text = ""
		RetVal.BackColor = System.Drawing.Color.White
		RetVal.Refresh()
		RetMsg.Text = ""
		RetMsg.BackColor = System.Drawing.Color.White
		RetMsg.Refresh()
	End Sub

	''' <summary>
	''' Shows the return code of the call named FuncName: green for 0, red for any other code,
	''' known or not.
	''' </summary>
	Private Sub DisplayResult(ByVal ret As Short, ByVal FuncName As String)
		LbRetValue.Text = "ReturnValue: """ & FuncName & """"
		RetVal.Text = ret.ToString()

		If ret = 0 Then
			RetVal.BackColor = System.Drawing.Color.Green
			RetMsg.BackColor = System.Drawing.Color.Green
		Else
			RetVal.BackColor = System.Drawing.Color.Red
			RetMsg.BackColor = System.Drawing.Color.Red
		End If

		Select Case ret
			Case 0
				RetMsg.Text = "OK/ACK/RESPONSE"
			Case 1
				RetMsg.Text = "FAILURE/NAK/READY"
			Case 2
				RetMsg.Text = "BUSY"
			Case 100
				RetMsg.Text = "PARAM ERR"
			Case 101
				RetMsg.Text = "PORT ERR"
			Case 110
				RetMsg.Text = "RES TIMEOUT"
			Case 111
				RetMsg.Text = "CTS TIMEOUT"
			Case 112
				RetMsg.Text = "DSR ERR"
			Case 120
				RetMsg.Text = "BCC ERR"
			Case 140
				RetMsg.Text = "非同期処理実行中！"
			Case 200
				RetMsg.Text = "COMM WRITE ERR"
			Case 201
				RetMsg.Text = "COMM READ ERR"
			Case Else
				RetMsg.Text = "OTHER ERR"
		End Select
	End Sub

	''' <summary>
	''' Waits PauseTime seconds while the form keeps handling its messages.
	''' </summary>
	Private Sub Pause(ByVal PauseTime As Single)
		Dim Start As Double = Microsoft.VisualBasic.DateAndTime.Timer

		Do While Microsoft.VisualBasic.DateAndTime.Timer < Start + PauseTime
			System.Windows.Forms.Application.DoEvents()
		Loop
	End Sub

	''' <summary>
	''' Comm event callback, called from the driver's thread. The checked OpEVT_RXCHAR_Return
	''' option decides whether it shows the event values or runs one of the receives and brings
	''' its tab forward. With no option checked it does nothing. It always returns 0.
	''' </summary>
	Public Function CommEvent(ByVal iPortNo As Short, ByVal lBufferLength As Integer, ByVal lEvent As Integer, ByVal pParam As Integer) As Integer
		Dim wkstrAll As String

		If OpEVT_RXCHAR_Return(0).Checked Then
			wkstrAll = "iPortNo = " & iPortNo.ToString & " lEvent = " & lEvent.ToString & " iDataLength = " & lBufferLength.ToString
			MessageBox.Show(wkstrAll, "CallBack結果")
		ElseIf InvokeRequired Then
			' The receives below touch the controls, so they are queued onto the form's thread.
			BeginInvoke(New CallBack3(AddressOf CommEvent), iPortNo, lBufferLength, lEvent, pParam)
		ElseIf OpEVT_RXCHAR_Return(1).Checked Then
			ReceiveData_Click(ReceiveData, New System.EventArgs())
			SSTab1.SelectedIndex = 1
		ElseIf OpEVT_RXCHAR_Return(2).Checked Then
			ReceiveBinaryReport_Click(ReceiveBinaryReport, New System.EventArgs())
			SSTab1.SelectedIndex = 2
		ElseIf OpEVT_RXCHAR_Return(3).Checked Then
			ReceiveBinaryData_Click(ReceiveBinaryData, New System.EventArgs())
			SSTab1.SelectedIndex = 3
		ElseIf OpEVT_RXCHAR_Return(4).Checked Then
			ReceiveDataBCC_Click(ReceiveDataBCC, New System.EventArgs())
			SSTab1.SelectedIndex = 5
		ElseIf OpEVT_RXCHAR_Return(5).Checked Then
			ReceiveDataBCCHF_Click(ReceiveDataBCCHF, New System.EventArgs())
			SSTab1.SelectedIndex = 5
		End If
		CommEvent = 0
	End Function

	''' <summary>
	''' Writes the Logging entry of the INI file as Form1_Load reads it: for DLL major 2, "0" is on
	''' and "-1" off; for major 1, "1" is on and "0" off.
	''' </summary>
	Private Sub ChkGetLOG_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ChkGetLOG.CheckedChanged
		Dim wkstrLOG As String = String.Empty

		' Form1_Load sets the box from the INI file, which is not a change to write back.
		If LoadFlag Then Exit Sub

		If DLLMajor = "2" Then
			wkstrLOG = IIf(ChkGetLOG.Checked, "0", "-1")
		ElseIf DLLMajor = "1" Then
			wkstrLOG = IIf(ChkGetLOG.Checked, "1", "0")
		End If
		WriteINI("Log", "Logging", wkstrLOG, INIFName)
	End Sub

	''' <summary>
	''' Switches the plain data entry between text (sdData) and hex pairs (TxtSdDataBin).
	''' </summary>
	Private Sub ChksdDataBin_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ChksdDataBin.Click
		TxtSdDataBin.Enabled = ChksdDataBin.Checked
	End Sub

	Private Sub repCheckAll_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles repCheckAll.CheckStateChanged
		Dim i As Short

		' As rbepCheckALL: while "all" is checked the single boxes are ignored, so they are
		' disabled.
		If repCheckAll.CheckState = System.Windows.Forms.CheckState.Checked Then
			For i = 0 To 9
				repCheck(i).Enabled = False
			Next i
		Else
			For i = 0 To 9
				repCheck(i).Enabled = True
			Next i
		End If
	End Sub
End Class

''' <summary>
''' Shows an exception that a click handler caught.
''' </summary>
Friend Class BaseLib
	Public Shared Sub ExceptionCatch(ByVal ex As Exception)
		MessageBox.Show(ex.Message, ex.GetType().Name, MessageBoxButtons.OK, MessageBoxIcon.Error)
	End Sub
End Class
