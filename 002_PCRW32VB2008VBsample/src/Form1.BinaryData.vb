' Drives the form's binary-data pages. Each Click handler reads its page's boxes, turns an
' even-length hex string into bytes and passes a Crw...Function object to CallCrwFunction, along
' with an invoker callback. Each invoker unpacks the function object's result fields and uses
' BeginInvoke to run the matching ...Result method on the form's thread. That method shows the
' return value and, for receive calls, the data as hex. Receive calls allocate a 4096-byte
' unmanaged block in the Click handler, and the Result method copies from it and frees it.
' SendFlag is shared form state set before each call.
Option Strict Off
Option Explicit On

Imports System.Runtime.InteropServices

Partial Friend Class Form1
	Inherits System.Windows.Forms.Form

#Region "Send Binary Command Request And Response"
	''' <summary>
	''' Builds the command bytes from sbcSendData and sends them with a request for a response,
	''' which arrives later through crwSendBinaryCommandRRResultInvoker. SendFlag is set to 0 before
	''' the call.
	''' </summary>
	Private Sub SendBinaryCommandRR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SendBinaryCommandRR.Click
		
		Dim pDataRcv As IntPtr
		
		Dim totalPack As Short
		
		Dim SendData As Object
		Dim sbcSendBytes() As Byte
		Dim RcvBytes() As Byte
		
		Dim bcd1 As Object
		Dim cnt As Short
		Dim lRes As Short
		
		SendFlag = 0
		
		RetMsgInitialize() 
		
		' Text with an odd number of characters cannot split into hex pairs, so the handler stops
		' before touching any field. For example, "ABC" gives Len 3, and 3 Mod 2 = 1 counts as
		' True.
		If Len(sbcSendData.Text) Mod 2 Then
			MsgBox("偶数ではありません")
			Exit Sub
		End If
		
		sbcResData.Text = ""
		sbcDataLenRes.Text = ""
		RetVal.Text = ""
		' Lets the cleared boxes repaint before the call runs.
		System.Windows.Forms.Application.DoEvents()
		
		If sbcSendData.Text <> "" Then
			totalPack = Len(sbcSendData.Text) / 2
			' The hex pairs go into 0 to totalPack - 1 and the last element stays zero, as the driver
			' gets element 0. For example, "0A1B" gives totalPack 2, three elements, bytes(0) = &H0A
			' and bytes(1) = &H1B.
			ReDim sbcSendBytes(totalPack)
			cnt = 0
			' bcd1 steps 1, 3, 5 and so on over the 1-based string positions, while cnt counts the
			' 0-based byte index, so pair k lands in element k.
			For bcd1 = 1 To Len(sbcSendData.Text) Step 2
				SendData = Mid(sbcSendData.Text, bcd1, 2) 
				SendData = "&H" & SendData
				sbcSendBytes(cnt) = Val(SendData)
				cnt = cnt + 1
			Next 
		Else 
			' With empty text, totalPack stays 0, so a two-element zero array is passed with a
			' count of 0.
			ReDim sbcSendBytes(1)
		End If
		
		If sbcResDataLen.Text <> 0 Then
			ReDim RcvBytes(CShort(Val(sbcResDataLen.Text)))
		Else 
			ReDim RcvBytes(1)
		End If
		
		SendBinaryCommandRR.Enabled = False
		
		Try
			
			' Unmanaged block for the reply. It travels inside the function object, and
			' crwSendBinaryCommandRRResult copies and frees it, so nothing in this handler
			' releases it.
			pDataRcv = Marshal.AllocHGlobal(4096)
			CallCrwFunction(New CrwSendBinaryCommandRRFunction(CShort(Val(sbcPortNo.Text)), CInt(Val(sbclTimeOut.Text)), CShort(Val(sbcRetryCount.Text)), CShort(Val(sbcDSRCheck.Text)), CShort(Val(sbcCTSCheck.Text)), sbcSendBytes, totalPack, CInt(Val(sbcpTimeOut.Text)), pDataRcv, CShort(Val(sbcResDataLen.Text)), lRes, AddressOf crwSendBinaryCommandRRResultInvoker))
			
		Catch ex As Exception
			' Errors from building or running the call go to BaseLib.ExceptionCatch instead of
			' leaving the handler, so the button is still enabled again below.
			BaseLib.ExceptionCatch(ex)
			
		End Try
		
		SendBinaryCommandRR.Enabled = True
		SendBinaryCommandRR.Select()
		
	End Sub
	''' <summary>
	''' Runs on the form's thread with the return code, the reply block and the received length. The
	''' length sizes the array: 3 gives elements 0 to 2 and copies 3 bytes, while 0 gives an empty
	''' array, so the copy and the loop do nothing.
	''' </summary>
	Public Sub crwSendBinaryCommandRRResult(ByVal ret As Short, ByVal lpReceiveData0 As IntPtr, ByRef piDataLengthReceived As Short)
		
		Dim recdata As String
		Dim bcd2 As Object
		Dim strReceiveData() As Byte
		
		recdata = ""
		
		LbRetValue.Text = "ReturnValue: """ & SendBinaryCommandRR.Text & """"
		
		ReDim strReceiveData(piDataLengthReceived - 1)
		Marshal.Copy(lpReceiveData0, strReceiveData, 0, piDataLengthReceived)
		' The block is freed as soon as its bytes are in the managed array, so lpReceiveData0 must
		' not be read after this.
		Marshal.FreeHGlobal(lpReceiveData0)
		
		For bcd2 = 0 To piDataLengthReceived - 1
			' Right("0" & Hex(b), 2) pads each byte to two digits. &HA becomes "0A", and &H1B
			' gives "01B" trimmed to "1B", so a reply of 0A 1B shows as "0A1B".
			recdata = recdata & Microsoft.VisualBasic.Right("0" & Hex(strReceiveData(bcd2)), 2)
		Next 
		
		sbcResData.Text = recdata
		
		ToolTip1.SetToolTip(sbcResData, sbcResData.Text)
		
		sbcDataLenRes.Text = CStr(piDataLengthReceived)
		DisplayResult(ret, SendBinaryCommandRR.Text)
	End Sub
	''' <summary>
	''' Passed to CallCrwFunction as the callback. It reads the result fields of the function object
	''' and uses BeginInvoke so crwSendBinaryCommandRRResult runs on the form's thread. The three
	''' array elements must stay in the handler's parameter order.
	''' </summary>
	Public Sub crwSendBinaryCommandRRResultInvoker(ByVal crwFunction As CrwFunction)
		With CType(crwFunction, CrwSendBinaryCommandRRFunction)
			BeginInvoke(New CrwSendBinaryCommandRRResultHandler(AddressOf crwSendBinaryCommandRRResult), New Object(2) {._ret, ._lpReceiveData, ._piDataLengthReceived})
		End With
	End Sub
#End Region
	
#Region "Send Binary Data"
	''' <summary>
	''' Sends the bytes from sbdSendData without asking for a reply, with SendFlag 2. The follow-up
	''' chosen by OpSendBinaryData is started by crwSendBinaryDataResult.
	''' </summary>
	Private Sub SendBinaryData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SendBinaryData.Click
		
		SendFlag = 2
		
		Dim totalPack As Short
		Dim sbdSendBytes() As Byte
		Dim bcd1 As Object
		Dim SendData As Object
		Dim cnt As Short
		
		RetMsgInitialize() 
		
		If Len(sbdSendData.Text) Mod 2 Then
			MsgBox("偶数ではありません")
			Exit Sub
		End If
		
		RetVal.Text = ""
		System.Windows.Forms.Application.DoEvents()
		
		If sbdSendData.Text <> "" Then
			totalPack = Len(sbdSendData.Text) / 2
			' Same layout as the command page: the pairs fill 0 to totalPack - 1, with one spare
			' zero element at the end.
			ReDim sbdSendBytes(totalPack)
			cnt = 0
			For bcd1 = 1 To Len(sbdSendData.Text) Step 2
				SendData = Mid(sbdSendData.Text, bcd1, 2) 
				SendData = "&H" & SendData
				sbdSendBytes(cnt) = Val(SendData)
				cnt = cnt + 1
			Next 
			
		Else 
			ReDim sbdSendBytes(1)
		End If
		
		SendBinaryData.Enabled = False
		
		CallCrwFunction(New CrwSendBinaryDataFunction(CShort(Val(sbdPortNo.Text)), CInt(Val(sbdTimeOut.Text)), CShort(Val(sbdRetryCount.Text)), CShort(Val(sbdDSRCheck.Text)), CShort(Val(sbdCTSCheck.Text)), sbdSendBytes, totalPack, AddressOf crwSendBinaryDataResultInvoker))
		
		SendBinaryData.Enabled = True
		SendBinaryData.Select()
		
	End Sub
	''' <summary>
	''' Shows the result and, only when ret is 0, starts the follow-up chosen among
	''' OpSendBinaryData(1) to (3). With none of them checked, nothing more happens.
	''' </summary>
	Public Sub crwSendBinaryDataResult(ByVal ret As Short, ByVal iPortNo As Short)
		
		LbRetValue.Text = "ReturnValue: """ & SendBinaryData.Text & """"
		
		DisplayResult(ret, SendBinaryData.Text)
		
		If ret = 0 Then
			' Option 1 reads the reply at once through the report page's own Click handler, with
			' its button disabled while it runs.
			If OpSendBinaryData(1).Checked = True Then 
				ReceiveBinaryReport.Enabled = False
				' The delay box holds milliseconds and is divided by 1000 before Pause, so 500
				' gives 0.5. A value of 0, or text Val reads as 0, skips the pause.
				If Val(TxtTimeSendBinaryData.Text) <> 0 Then
					PauseTimems = Val(TxtTimeSendBinaryData.Text) / 1000
					Pause(PauseTimems)
				End If
				ReceiveBinaryReport_Click(ReceiveBinaryReport, New System.EventArgs())
				ReceiveBinaryReport.Enabled = True
			ElseIf OpSendBinaryData(2).Checked = True Then 
				' Option 2 moves to tab 4, ticks every receive-binary event box and registers the
				' event procedure through its Click handler.
				SSTab1.SelectedIndex = 4
				rbepCheckALL.CheckState = System.Windows.Forms.CheckState.Checked
				rbepEntry.Checked = True
				SetReceiveBinaryEventProc.Enabled = False
				If Val(TxtTimeSendBinaryData.Text) <> 0 Then
					PauseTimems = Val(TxtTimeSendBinaryData.Text) / 1000
					Pause(PauseTimems)
				End If
				SetReceiveBinaryEventProc_Click(SetReceiveBinaryEventProc, New System.EventArgs())
				SetReceiveBinaryEventProc.Enabled = True
			ElseIf OpSendBinaryData(3).Checked = True Then 
				' Option 3 moves to tab 4 and clears the select-all box. It then ticks comm-event
				' boxes 0, 2, 3, 4, 6 and 8 and return option 3 before registering through
				' SetCommEventProc_Click.
				SSTab1.SelectedIndex = 4
				SetCommEventProc.Enabled = False
				cepCheckAll.CheckState = System.Windows.Forms.CheckState.Unchecked
				cepCheck(0).CheckState = System.Windows.Forms.CheckState.Checked
				cepCheck(2).CheckState = System.Windows.Forms.CheckState.Checked
				cepCheck(3).CheckState = System.Windows.Forms.CheckState.Checked
				cepCheck(4).CheckState = System.Windows.Forms.CheckState.Checked
				cepCheck(6).CheckState = System.Windows.Forms.CheckState.Checked
				cepCheck(8).CheckState = System.Windows.Forms.CheckState.Checked
				cepEntry.Checked = True
				OpEVT_RXCHAR_Return(3).Checked = True
				SetCommEventProc.Enabled = False
				If Val(TxtTimeSendBinaryData.Text) <> 0 Then
					PauseTimems = Val(TxtTimeSendBinaryData.Text) / 1000
					Pause(PauseTimems)
				End If
				SetCommEventProc_Click(SetCommEventProc, New System.EventArgs())
				SetCommEventProc.Enabled = True
			End If
		End If
		
	End Sub
	''' <summary>
	''' Hands ret and iPortNo to crwSendBinaryDataResult on the form's thread.
	''' </summary>
	Public Sub crwSendBinaryDataResultInvoker(ByVal crwFunction As CrwFunction)
		With CType(crwFunction, CrwSendBinaryDataFunction)
			BeginInvoke(New CrwSendBinaryDataResultHandler(AddressOf crwSendBinaryDataResult), New Object(1) {._ret, ._iPortNo})
		End With
	End Sub
	''' <summary>
	''' Public because crwSendBinaryDataResult also calls it for option 1. Allocates the 4096-byte
	''' reply block that crwReceiveBinaryReportResult frees, and takes the requested length from
	''' rbrResDataLen.
	''' </summary>
	Public Sub ReceiveBinaryReport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ReceiveBinaryReport.Click
		
		Dim iDataLength As Short
		Dim pDataRcv As IntPtr
		
		SendFlag = 0
		
		rbrResData.Text = ""
		rbrDataLenRes.Text = ""
		
		RetMsgInitialize() 
		
		ReceiveBinaryReport.Enabled = False
		
		Try
			pDataRcv = Marshal.AllocHGlobal(4096)
			CallCrwFunction(New CrwReceiveBinaryReportFunction(CShort(Val(rbrPortNo.Text)), CInt(Val(rbrTimeOut.Text)), CShort(Val(rbrRetryCount.Text)), CShort(Val(rbrDSRCheck.Text)), CShort(Val(rbrCTSCheck.Text)), pDataRcv, CShort(Val(rbrResDataLen.Text)), iDataLength, AddressOf crwReceiveBinaryReportResultInvoker))
		Catch ex As Exception
			BaseLib.ExceptionCatch(ex)
		End Try
		
		ReceiveBinaryReport.Enabled = True
		ReceiveBinaryReport.Select()
		
	End Sub
	''' <summary>
	''' Copies piDataLength bytes from lpData, frees the block and shows the bytes as two-digit hex
	''' along with the byte count, as the command page does.
	''' </summary>
	Public Sub crwReceiveBinaryReportResult(ByVal ret As Short, ByVal lpData As IntPtr, ByVal piDataLength As Short)
		
		Dim rbrReceiveData() As Byte
		Dim recdata As String
		Dim bcd1 As Short
		
		recdata = ""
		
		LbRetValue.Text = "ReturnValue: """ & ReceiveBinaryReport.Text & """"
		
		If rbrResDataLen.Text <> 0 Then
			ReDim rbrReceiveData(CShort(Val(rbrResDataLen.Text)))
		Else 
			ReDim rbrReceiveData(1)
		End If
		
		ReDim rbrReceiveData(piDataLength - 1)
		Marshal.Copy(lpData, rbrReceiveData, 0, piDataLength)
		Marshal.FreeHGlobal(lpData)
		
		For bcd1 = 0 To piDataLength - 1
			recdata = recdata & Microsoft.VisualBasic.Right("0" & Hex(rbrReceiveData(bcd1)), 2)
		Next 
		
		rbrResData.Text = recdata
		
		ToolTip1.SetToolTip(rbrResData, recdata)
		rbrDataLenRes.Text = CStr(piDataLength)
		
		DisplayResult(ret, ReceiveBinaryReport.Text)
	End Sub
	Public Sub crwReceiveBinaryReportResultInvoker(ByVal crwFunction As CrwFunction)
		With CType(crwFunction, CrwReceiveBinaryReportFunction)
			' The three values go to crwReceiveBinaryReportResult in parameter order through
			' BeginInvoke.
			BeginInvoke(New CrwReceiveBinaryReportResultHandler(AddressOf crwReceiveBinaryReportResult), New Object(2) {._ret, ._lpData, ._piDataLength})
		End With
	End Sub
#End Region
	
#Region "Send Binary DataQR"
	''' <summary>
	''' SendFlag follows CheckUHF: 2 when it is ticked and 0 otherwise. No retry count is passed on
	''' this page.
	''' </summary>
	Private Sub SendBinaryDataQR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SendBinaryDataQR.Click
		
		RetMsgInitialize() 
		
		If CheckUHF.CheckState = System.Windows.Forms.CheckState.Checked Then
			SendFlag = 2
		Else 
			SendFlag = 0
		End If
		
		Dim bcd1 As Object
		Dim sbdqSendBytes() As Byte
		Dim SendDatas As Byte
		Dim totalPack As Short
		Dim SendData As String
		Dim cnt As Short
		
		If Len(sbdqSendData.Text) Mod 2 Then
			MsgBox("偶数ではありません")
			Exit Sub
		End If
		
		RetVal.Text = ""
		
		If sbdqSendData.Text <> "" Then
			' For example, "FF00" gives totalPack 2 and bytes &HFF and &H00 in a three-element
			' array.
			totalPack = Len(sbdqSendData.Text) / 2
			ReDim sbdqSendBytes(totalPack)
			cnt = 0
			For bcd1 = 1 To Len(sbdqSendData.Text) Step 2
				SendData = Mid(sbdqSendData.Text, bcd1, 2) 
				' As on the other pages, Val reads the pair as hex and gives 0 for one that is not hex.
				SendDatas = Val("&H" & SendData)
				sbdqSendBytes(cnt) = SendDatas
				cnt = cnt + 1
			Next 
		Else 
			ReDim sbdqSendBytes(1)
		End If
		
		SendBinaryDataQR.Enabled = False
		
		SendBinaryDataQR.Select()
		
		CallCrwFunction(New CrwSendBinaryDataQRFunction(CShort(Val(sbdqPortNo.Text)), CInt(Val(sbdqTimeOut.Text)), CShort(Val(sbdqDSRCheck.Text)), CShort(Val(sbdqCTSCheck.Text)), sbdqSendBytes, totalPack, AddressOf crwSendBinaryDataQRResultInvoker))
		
		SendBinaryDataQR.Enabled = True
		
	End Sub
	''' <summary>
	''' Follow-ups run only when ret is 0. Option 1 reads data through ReceiveBinaryData_Click, and
	''' option 2 registers the comm-event procedure with the same boxes as the send-data page.
	''' </summary>
	Public Sub crwSendBinaryDataQRResult(ByVal ret As Short, ByVal iPortNo As Short)
		
		LbRetValue.Text = "ReturnValue: """ & SendBinaryDataQR.Text & """"
		
		DisplayResult(ret, SendBinaryDataQR.Text)
		DisplayResult(ret, SendBinaryDataQR.Text)
		
		If ret = 0 Then
			If OpSendBinaryDataQR(1).Checked = True Then 
				ReceiveBinaryData.Enabled = False
				If Val(TxtTimeSendBinaryDataQR.Text) <> 0 Then
					PauseTimems = Val(TxtTimeSendBinaryDataQR.Text) / 1000
					Pause(PauseTimems)
				End If
				ReceiveBinaryData_Click(ReceiveBinaryData, New System.EventArgs())
				ReceiveBinaryData.Enabled = True
			ElseIf OpSendBinaryDataQR(2).Checked = True Then 
				SSTab1.SelectedIndex = 4
				SetCommEventProc.Enabled = False
				cepCheckAll.CheckState = System.Windows.Forms.CheckState.Unchecked
				cepCheck(0).CheckState = System.Windows.Forms.CheckState.Checked
				cepCheck(2).CheckState = System.Windows.Forms.CheckState.Checked
				cepCheck(3).CheckState = System.Windows.Forms.CheckState.Checked
				cepCheck(4).CheckState = System.Windows.Forms.CheckState.Checked
				cepCheck(6).CheckState = System.Windows.Forms.CheckState.Checked
				cepCheck(8).CheckState = System.Windows.Forms.CheckState.Checked
				cepEntry.Checked = True
				OpEVT_RXCHAR_Return(3).Checked = True
				If Val(TxtTimeSendBinaryDataQR.Text) <> 0 Then
					PauseTimems = Val(TxtTimeSendBinaryDataQR.Text) / 1000
					Pause(PauseTimems)
				End If
				SetCommEventProc_Click(SetCommEventProc, New System.EventArgs())
				SetCommEventProc.Enabled = True
			End If
		End If
		
	End Sub
	Public Sub crwSendBinaryDataQRResultInvoker(ByVal crwFunction As CrwFunction)
		With CType(crwFunction, CrwSendBinaryDataQRFunction)
			BeginInvoke(New CrwSendBinaryDataQRResultHandler(AddressOf crwSendBinaryDataQRResult), New Object(1) {._ret, ._iPortNo})
		End With
	End Sub
	''' <summary>
	''' Also called by crwSendBinaryDataQRResult for option 1. This page passes only a DSR value,
	''' with no retry count or CTS value.
	''' </summary>
	Public Sub ReceiveBinaryData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ReceiveBinaryData.Click
		
		Dim iDataLength As Short
		Dim pDataRcv As IntPtr
		
		SendFlag = 0
		rbdResData.Text = ""
		rbdDataLenRes.Text = ""
		
		RetMsgInitialize() 
		
		ReceiveBinaryData.Enabled = False
		
		Try
			
			' This gives 4096 unmanaged bytes for the received data. crwReceiveBinaryDataResult
			' frees them once it has copied the data.
			pDataRcv = Marshal.AllocHGlobal(4096)
			CallCrwFunction(New CrwReceiveBinaryDataFunction(CShort(Val(rbdPortNo.Text)), CInt(Val(rbdTimeOut.Text)), CShort(Val(rbdDSRCheck.Text)), pDataRcv, CShort(Val(rbdResDataLen.Text)), iDataLength, AddressOf crwReceiveBinaryDataResultInvoker))
			
		Catch ex As Exception
			BaseLib.ExceptionCatch(ex)
			
		End Try
		
		ReceiveBinaryData.Enabled = True
		ReceiveBinaryData.Select()
		
	End Sub
	''' <summary>
	''' Same steps as the report result: copy piDataLength bytes, free the block, then show the hex
	''' and the length. lpData must be the block allocated in ReceiveBinaryData_Click.
	''' </summary>
	Public Sub crwReceiveBinaryDataResult(ByVal ret As Short, ByVal lpData As IntPtr, ByRef piDataLength As Short)
		
		LbRetValue.Text = "ReturnValue: """ & ReceiveBinaryData.Text & """"
		
		Dim bcd1 As Short
		Dim rbdReceiveData() As Byte
		Dim recdata As String
		
		recdata = ""
		
		If rbdResDataLen.Text <> 0 Then
			ReDim rbdReceiveData(CShort(Val(rbdResDataLen.Text)))
		Else 
			ReDim rbdReceiveData(1)
		End If
		
		ReDim rbdReceiveData(piDataLength - 1)
		Marshal.Copy(lpData, rbdReceiveData, 0, piDataLength)
		Marshal.FreeHGlobal(lpData)
		
		For bcd1 = 0 To piDataLength - 1
			recdata = recdata & Microsoft.VisualBasic.Right("0" & Hex(rbdReceiveData(bcd1)), 2)
		Next bcd1
		
		rbdResData.Text = recdata
		
		ToolTip1.SetToolTip(rbdResData, recdata)
		
		rbdDataLenRes.Text = CStr(piDataLength)
		DisplayResult(ret, ReceiveBinaryData.Text)
	End Sub
	Public Sub crwReceiveBinaryDataResultInvoker(ByVal crwFunction As CrwFunction)
		With CType(crwFunction, CrwReceiveBinaryDataFunction)
			' Unpacks ret, lpData and piDataLength for crwReceiveBinaryDataResult on the form's
			' thread.
			BeginInvoke(New CrwReceiveBinaryDataResultHandler(AddressOf crwReceiveBinaryDataResult), New Object(2) {._ret, ._lpData, ._piDataLength})
		End With
	End Sub
#End Region
	
#Region "ComDSRCTSsw"
	''' <summary>
	''' Turns the two check boxes into 1 or 0 and sends them with the port from cpPortNo.
	''' crwComDSRCTSswResult spreads the settings the call returns to the other pages.
	''' </summary>
	Private Sub ComDSRCTSsw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComDSRCTSsw.Click
		
		RetVal.Text = ""
		
		Dim cpDSR As Short
		Dim iPortNo As Short
		Dim CTS_DSRCheck As Short
		
		iPortNo = CShort(Val(cpPortNo.Text))
		
		ComDSRCTSsw.Enabled = False
		
		If ChDSRsw.Checked = True Then
			cpDSR = 1
		ElseIf ChDSRsw.Checked = False Then 
			cpDSR = 0
		End If
		
		If ChCTSsw.Checked = True Then
			CTS_DSRCheck = 1
		ElseIf ChCTSsw.Checked = False Then 
			CTS_DSRCheck = 0
		End If
		
		CallCrwFunction(New CrwComDSRCTSswFunction(iPortNo, cpDSR, CTS_DSRCheck, AddressOf crwComDSRCTSswResultInvoker))
		
		ComDSRCTSsw.Enabled = True
		ComDSRCTSsw.Select()
		
	End Sub
	''' <summary>
	''' When ret is 0, copies the returned DSR value into fourteen DSR boxes and the CTS value into
	''' the four pages that have a CTS box, so later calls from those pages send the new settings.
	''' DisplayResult runs whatever ret is.
	''' </summary>
	Public Sub crwComDSRCTSswResult(ByVal ret As Short, ByVal iDSRChk As Short, ByVal iCTSChk As Short)
		LbRetValue.Text = "ReturnValue: """ & ComDSRCTSsw.Text & """"
		
		If ret = 0 Then
			scrDSRCheck.Text = CStr(iDSRChk)
			scDSRCheck.Text = CStr(iDSRChk)
			rrDSRCheck.Text = CStr(iDSRChk)
			sdDSRCheck.Text = CStr(iDSRChk)
			rdDSRCheck.Text = CStr(iDSRChk)
			sbcDSRCheck.Text = CStr(iDSRChk)
			sbcCTSCheck.Text = CStr(iCTSChk)
			sbdDSRCheck.Text = CStr(iDSRChk)
			sbdCTSCheck.Text = CStr(iCTSChk)
			rbrDSRCheck.Text = CStr(iDSRChk)
			rbrCTSCheck.Text = CStr(iCTSChk)
			sbdqDSRCheck.Text = CStr(iDSRChk)
			sbdqCTSCheck.Text = CStr(iCTSChk)
			rbdDSRCheck.Text = CStr(iDSRChk)
			sdrrDSRCheck.Text = CStr(iDSRChk)
			sdbccDSRCheck.Text = CStr(iDSRChk)
			rdbccDSRCheck.Text = CStr(iDSRChk)
			rdbcchfDSRCheck.Text = CStr(iDSRChk)
		End If
		
		DisplayResult(ret, "crwComDSRCTSsw")
	End Sub
	Public Sub crwComDSRCTSswResultInvoker(ByVal crwFunction As CrwFunction)
		With CType(crwFunction, CrwComDSRCTSswFunction)
			' The element order ret, DSR, CTS matches the parameters of crwComDSRCTSswResult.
			BeginInvoke(New CrwComDSRCTSswResultHandler(AddressOf crwComDSRCTSswResult), New Object(2) {._ret, ._iDSRCheck, ._iCTSCheck})
		End With
	End Sub
#End Region
End Class
