' Runs serial-port send and receive commands from the form's tabs. Each click handler reads the
' port number, timeout, DSR check and other settings from text boxes. It then copies outgoing text
' into unmanaged ANSI memory, or prepares empty BSTRs for replies, and passes a command object
' with an invoker callback to CallCrwFunction. Each invoker casts the finished command back to its
' concrete type and posts its return code and buffers to a matching result method through
' BeginInvoke, so display work runs on the form's UI thread. Result methods turn reply buffers
' into strings, free the unmanaged memory they receive and call DisplayResult; after a successful
' send, option buttons can chain into a receive or event-registration handler.
Option Strict Off
Option Explicit On

Imports System.Runtime.InteropServices

Partial Friend Class Form1
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Sends sdData's text on the port given in sdPortNo; the reply is shown later by
	''' crwSendDataQRResult, not here.
	''' </summary>
	Private Sub SendDataQR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SendDataQR.Click
        SendFlag = 0
        RetMsgInitialize()

        Dim i As Short, piDataLength As Short
        Dim iPortNo As Short, iTimeOut As Integer, iDSRCheck As Short
        Dim UnmanagedBuff As IntPtr
        Dim bpSendDATA_BSTR As String
        Dim sLen As Short
        Dim TmpSendDataBIN As String, BinStr As String

        ' Val returns 0 for empty or non-numeric text, and with Option Strict Off the Double is
        ' narrowed to Short implicitly, so a value above 32767 raises an OverflowException.
        iPortNo = Val(sdPortNo.Text)
        ' Unlike Val, Integer.Parse throws a FormatException on an empty or non-numeric timeout
        ' box, which aborts the click before anything is sent.
        iTimeOut = Integer.Parse(sdTimeOut.Text)
        iDSRCheck = Val(sdDSRCheck.Text)

        If (ChksdDataBin.Checked = True) Then
            ' In binary mode the box holds hex digit pairs; an odd count cannot be split into
            ' whole bytes, so a message box appears and nothing is sent.
            If Len(TxtSdDataBin.Text) Mod 2 <> 0 Then
                MsgBox("データが偶数ではありません")
                Exit Sub
            Else
                i = 1
                TmpSendDataBIN = ""
                sLen = Len(TxtSdDataBin.Text)
                ' Each pair becomes one character, e.g. "414A" gives Mid pairs "41" and "4A",
                ' CInt("&h41") = 65 and CInt("&h4A") = 74, so sdData becomes "AJ".
                For i = 1 To sLen Step 2
                    BinStr = Mid(TxtSdDataBin.Text, i, 2)
                    TmpSendDataBIN = TmpSendDataBIN & Chr(CInt("&h" & BinStr))
                Next
                sdData.Text = TmpSendDataBIN
            End If
        End If

        bpSendDATA_BSTR = sdData.Text
        ' The length is read from its own box and is not derived from the text, so the two can
        ' disagree.
        piDataLength = Val(sdDatalen.Text)

        ' Mark And Free the Ansi Strings.
        UnmanagedBuff = Marshal.StringToHGlobalAnsi(bpSendDATA_BSTR)


        ' The button is disabled only while CallCrwFunction runs and is re-enabled as soon as it
        ' returns.
        SendDataQR.Enabled = False
        ' crwSendDataQRResult frees the pointer it gets back as _lpData with FreeHGlobal, so this
        ' handler must not free UnmanagedBuff itself.
        CallCrwFunction(New CrwSendDataQRFunction(iPortNo, iTimeOut, iDSRCheck, UnmanagedBuff, piDataLength, AddressOf crwSendDataQRResultInvoker))
        SendDataQR.Enabled = True
        SendDataQR.Select()

    End Sub

    ''' <summary>
    ''' Called on the UI thread through BeginInvoke; it owns UnmanagedBuff and must free it exactly
    ''' once.
    ''' </summary>
    Public Sub crwSendDataQRResult(ByVal ret As Short, ByVal UnmanagedBuff As IntPtr)

        LbRetValue.Text = "ReturnValue: """ & SendDataQR.Text & """"
        If ret = 0 Then
            ToolTip1.SetToolTip(scrResDATA, scrResDATA.Text)
        End If

        ' Free the Ansi Strings.
        Marshal.FreeHGlobal(UnmanagedBuff)

        RetVal.Text = ret.ToString()
        DisplayResult(ret, SendDataQR.Text)

        If ret = 0 Then

            ' A successful send can go straight to a receive: option 1 runs the plain ReceiveData
            ' click, and option 2 switches to tab index 3 and runs the binary receive.
            If OpSendData(1).Checked Then
                ReceiveData.Enabled = False
                ' A zero or blank wait skips Pause. Otherwise the box value is divided by 1000, so
                ' 500 passes 0.5 to Pause.
                If Val(TxtTimeSendData.Text) <> 0 Then
                    PauseTimems = CSng((Val(TxtTimeSendData.Text) / 1000))
                    Pause(PauseTimems)
                End If

                ' The click handler is called directly with a new EventArgs, so it reads its own
                ' port and DSR boxes, not the send tab's values.
                ReceiveData_Click(ReceiveData, New System.EventArgs())
                ReceiveData.Enabled = True
            ElseIf OpSendData(2).Checked Then

                SSTab1.SelectedIndex = 3

                ReceiveBinaryData.Enabled = False

                If Val(TxtTimeSendData.Text) <> 0 Then
                    PauseTimems = CSng((Val(TxtTimeSendData.Text) / 1000))
                    Pause(PauseTimems)
                End If

                ReceiveBinaryData_Click(ReceiveBinaryData, New System.EventArgs())
                ReceiveBinaryData.Enabled = True

            End If
        End If

    End Sub

    ''' <summary>
    ''' DirectCast throws InvalidCastException if CallCrwFunction hands back any other command type;
    ''' the command's _ret and _lpData are passed as arguments to the posted call.
    ''' </summary>
    Public Sub crwSendDataQRResultInvoker(ByVal crwFunction As CrwFunction)
        Dim crwTypedFunction As CrwSendDataQRFunction = DirectCast(crwFunction, CrwSendDataQRFunction)
        BeginInvoke(New CrwSendDataQRResultHandler(AddressOf crwSendDataQRResult), crwTypedFunction._ret, crwTypedFunction._lpData)
    End Sub

    Public Sub ReceiveData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ReceiveData.Click
        ' An empty ANSI BSTR is handed to the command as the reply buffer; crwReceiveDataResult
        ' later converts the pointer it gets back and frees it with FreeBSTR.
        Dim bpResDATA_BSTR As IntPtr = ConvertStringToAnsiBSTR(String.Empty)
        Dim bp As String

        SendFlag = 0
        bp = ""

        ' iDataLength is never assigned here, so the command receives its default of 0.
        Dim iDataLength As Short, iPortNo As Short, iDSRCheck As Short
        rdResData.Text = ""
        rdDataLen.Text = ""
        TxtrdResDataBin.Text = ""

        Call RetMsgInitialize()

        iPortNo = Val(rdPortNo.Text)
        iDSRCheck = Val(rdDSRCheck.Text)

        ReceiveData.Enabled = False
        CallCrwFunction(New CrwReceiveDataFunction(iPortNo, iDSRCheck, bpResDATA_BSTR, iDataLength, AddressOf crwReceiveDataResultInvoker))
        ReceiveData.Enabled = True


        ReceiveData.Select()
    End Sub


    ''' <summary>
    ''' The local rdResData shadows the form's text box of the same name, so the box is reached only
    ''' through Me.rdResData below.
    ''' </summary>
    Public Sub crwReceiveDataResult(ByVal ret As Short, ByRef bpResDATA As IntPtr, ByRef iDataLength As Short)

        LbRetValue.Text = "ReturnValue: """ & ReceiveData.Text & """"

        Dim i As Short
        Dim rdResData As String
        ' The string is copied out before FreeBSTR, because the pointer must not be read after it
        ' is freed.
        rdResData = ConvertAnsiBSTRToString(bpResDATA)
        Marshal.FreeBSTR(bpResDATA)

        Me.rdResData.Text = rdResData
        Dim tmp As String
        Dim BinStrToHex As String

        BinStrToHex = ""
        i = 1

        ' Builds a hex dump, e.g. "A" gives Asc 65. Because tmp is a String it holds "65"; Hex of
        ' "65" is "41", and padding with Right("0" & …, 2) turns a code such as 10 into "0A". "AB"
        ' therefore shows as "41 42 ".
        For i = 1 To Len(rdResData)
            tmp = Asc(Mid(rdResData, i, 1))
            BinStrToHex = BinStrToHex & Strings.Right("0" & Hex(CStr(tmp)), 2) & " "
        Next
        TxtrdResDataBin.Text = BinStrToHex


        ToolTip1.SetToolTip(Me.rdResData, rdResData)

        Me.rdDataLen.Text = CStr(iDataLength)

        DisplayResult(ret, ReceiveData.Text)
    End Sub

    Public Sub crwReceiveDataResultInvoker(ByVal crwFunction As CrwFunction)
        Dim crwTypedFunction As CrwReceiveDataFunction = DirectCast(crwFunction, CrwReceiveDataFunction)
        BeginInvoke(New CrwReceiveDataResultHandler(AddressOf crwReceiveDataResult), crwTypedFunction._ret, crwTypedFunction._bpResDATA, crwTypedFunction._iDataLength)
    End Sub

    ''' <summary>
    ''' Sends sdrrSendData with a retry count and takes the reply through the same command, so one
    ''' call both sends and receives.
    ''' </summary>
    Private Sub SendDataRR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SendDataRR.Click
        Dim bpResDATA_BSTR As IntPtr = ConvertStringToAnsiBSTR(String.Empty)
        Dim iPortNo As Short, iTimeOut As Integer, iDSRCheck As Short
        Dim iRetryCount As Short
        Dim bpSendDATA As String
        Dim piDataLength As Short
        Dim UnmanagedBuff As IntPtr
        Dim bpResData As String
        Dim iRespDataLength As Short

        SendFlag = 0

        sdrrResData.Text = ""
        sdrrResDataLen.Text = ""
        bpResData = ""

        Call RetMsgInitialize()

        iPortNo = Val(sdrrPortNo.Text)
        iRetryCount = Val(sdrrRetryCount.Text)
        iTimeOut = Integer.Parse(sdrrTimeOut.Text)
        iDSRCheck = Val(sdrrDSRCheck.Text)

        bpSendDATA = (sdrrSendData.Text)
        piDataLength = Val(sdrrSendDataLen.Text)

        ' Mark and Free the Ansi Strings.
        UnmanagedBuff = Marshal.StringToHGlobalAnsi(bpSendDATA)

        SendDataRR.Enabled = False
        ' The command gets both the send buffer from StringToHGlobalAnsi and an empty reply BSTR.
        ' crwSendDataRRResult frees each with the matching call: FreeBSTR for the reply and
        ' FreeHGlobal for the send data.
        CallCrwFunction(New CrwSendDataRRFunction(iPortNo, iRetryCount, iTimeOut, iDSRCheck, UnmanagedBuff, piDataLength, bpResDATA_BSTR, iRespDataLength, AddressOf crwSendDataRRResultInvoker))
        SendDataRR.Enabled = True
        SendDataRR.Select()

    End Sub

    Public Sub crwSendDataRRResult(ByVal ret As Short, ByRef UnmanagedBuff As IntPtr, ByVal bpResDATA As IntPtr, ByVal piDataLength As Short)

        LbRetValue.Text = "ReturnValue: """ & SendDataRR.Text & """"

        Dim rdResData As String
        rdResData = ConvertAnsiBSTRToString(bpResDATA)
        Marshal.FreeBSTR(bpResDATA)

        sdrrResData.Text = rdResData

        ToolTip1.SetToolTip(sdrrResData, rdResData)

        ' piDataLength here is the reply length taken from the command's _piDataLength, not the
        ' send length typed in sdrrSendDataLen.
        sdrrResDataLen.Text = CStr(piDataLength)

        ' Free the Ansi Strings.
        Marshal.FreeHGlobal(UnmanagedBuff)

        DisplayResult(ret, SendDataRR.Text)
    End Sub

    Public Sub crwSendDataRRResultInvoker(ByVal crwFunction As CrwFunction)
        Dim crwTypedFunction As CrwSendDataRRFunction = DirectCast(crwFunction, CrwSendDataRRFunction)
        BeginInvoke(New CrwSendDataRRResultHandler(AddressOf crwSendDataRRResult), crwTypedFunction._ret, crwTypedFunction._lpData, crwTypedFunction._bpResDATA, crwTypedFunction._piDataLength)
    End Sub

    ''' <summary>
    ''' Sends sdbccSendData with an ACK count and retry count; crwSendDataBCCResult frees the send
    ''' buffer.
    ''' </summary>
    Private Sub SendDataBCC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SendDataBCC.Click
        SendFlag = 0
        Call RetMsgInitialize()

        Dim iPortNo As Short, iACKCount As Short, iRetryCount As Short, iTimeOut As Integer, iDSRCheck As Short
        Dim bpSendDATA As String
        Dim piDataLength As Short
        Dim UnmanagedBuff As IntPtr

        iPortNo = Val(sdbccPortNo.Text)
        iACKCount = Val(sdbccACKCount.Text)
        iRetryCount = Val(sdbccRetryCount.Text)
        iTimeOut = Integer.Parse(sdbccTimeOut.Text)
        iDSRCheck = Val(sdbccDSRCheck.Text)

        bpSendDATA = (sdbccSendData.Text)
        piDataLength = Val(sdbccSendDataLen.Text)

        ' Mark and Free the Ansi Strings.
        UnmanagedBuff = Marshal.StringToHGlobalAnsi(bpSendDATA)

        SendDataBCC.Enabled = False
        CallCrwFunction(New CrwSendDataBCCFunction(iPortNo, iACKCount, iRetryCount, iTimeOut, iDSRCheck, UnmanagedBuff, piDataLength, AddressOf crwSendDataBCCResultInvoker))
        SendDataBCC.Enabled = True
        SendDataBCC.Select()

    End Sub

    Public Sub crwSendDataBCCResult(ByVal ret As Short, ByRef UnmanagedBuff As IntPtr, ByVal iPortNo As Short)

        LbRetValue.Text = "ReturnValue: """ & SendDataBCC.Text & """"

        DisplayResult(ret, SendDataBCC.Text)
        DisplayResult(ret, SendDataBCC.Text)

        ' Option 1 chains to ReceiveDataBCC, option 2 to ReceiveDataBCCHF, and option 3 to
        ' registering a comm event procedure, each after the optional pause from
        ' TxtTimeSendDataBCC.
        If ret = 0 Then
            If OpSendDataBCC(1).Checked Then
                ReceiveDataBCC.Enabled = False
                If Val(TxtTimeSendDataBCC.Text) <> 0 Then
                    PauseTimems = CSng((Val(TxtTimeSendDataBCC.Text) / 1000))
                    Pause(PauseTimems)
                End If

                ReceiveDataBCC_Click(ReceiveDataBCC, New System.EventArgs())
                ReceiveDataBCC.Enabled = True
            ElseIf OpSendDataBCC(2).Checked Then
                ReceiveDataBCCHF.Enabled = False
                If Val(TxtTimeSendDataBCC.Text) <> 0 Then
                    PauseTimems = CSng((Val(TxtTimeSendDataBCC.Text) / 1000))
                    Pause(PauseTimems)
                End If

                ReceiveDataBCCHF_Click(ReceiveDataBCCHF, New System.EventArgs())
                ReceiveDataBCCHF.Enabled = True

                ' With the check box set, a second ReceiveDataBCCHF pass runs right after the
                ' first, reading one more reply.
                If ChkSendDataBCC.CheckState = CheckState.Checked Then
                    ReceiveDataBCCHF.Enabled = False
                    ReceiveDataBCCHF_Click(ReceiveDataBCCHF, New System.EventArgs())
                    ReceiveDataBCCHF.Enabled = True
                End If

            ElseIf OpSendDataBCC(3).Checked Then

                SSTab1.SelectedIndex = 4

                ' Option 3 switches to tab index 4 and presets the event check boxes before
                ' clicking SetCommEventProc: the check-all box is cleared, and boxes 0, 2, 3, 4, 6
                ' and 8 plus cepEntry are set.
                SetCommEventProc.Enabled = False
                Me.cepCheckAll.CheckState = CheckState.Unchecked

                cepCheck(0).CheckState = CheckState.Checked
                cepCheck(2).CheckState = CheckState.Checked
                cepCheck(3).CheckState = CheckState.Checked
                cepCheck(4).CheckState = CheckState.Checked
                cepCheck(6).CheckState = CheckState.Checked
                cepCheck(8).CheckState = CheckState.Checked
                Me.cepEntry.Checked = True

                If Val(TxtTimeSendDataBCC.Text) <> 0 Then
                    PauseTimems = CSng((Val(TxtTimeSendDataBCC.Text) / 1000))
                    Pause(PauseTimems)
                End If

                ' SetCommEventProc_Click reads the check boxes set just above, so they must be set
                ' before this call.
                SetCommEventProc_Click(SetCommEventProc, New System.EventArgs())
                SetCommEventProc.Enabled = True

            End If
        End If

        ' Free the Ansi Strings.
        Marshal.FreeHGlobal(UnmanagedBuff)

    End Sub

    ''' <summary>
    ''' Passes _iPortNo along with the return code and send buffer, though crwSendDataBCCResult uses
    ''' only the buffer and the code.
    ''' </summary>
    Public Sub crwSendDataBCCResultInvoker(ByVal crwFunction As CrwFunction)
        Dim crwTypedFunction As CrwSendDataBCCFunction = DirectCast(crwFunction, CrwSendDataBCCFunction)
        BeginInvoke(New CrwSendDataBCCResultHandler(AddressOf crwSendDataBCCResult), crwTypedFunction._ret, crwTypedFunction._lpData, crwTypedFunction._iPortNo)
    End Sub

    ''' <summary>
    ''' Receives one reply with an ACK response setting; the empty BSTR becomes the reply buffer
    ''' that crwReceiveDataBCCResult frees.
    ''' </summary>
    Public Sub ReceiveDataBCC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ReceiveDataBCC.Click
        Dim bpResDATA_BSTR As IntPtr = ConvertStringToAnsiBSTR(String.Empty)
        Dim bpResDATA As String
        Dim iPortNo As Short, iACKResponse As Short, iTimeOut As Integer, iDSRCheck As Short
        Dim iDatalength As Short

        SendFlag = 0
        rdbccResData.Text = ""
        rdbccResDataLen.Text = ""
        bpResDATA = ""

        Call RetMsgInitialize()

        iPortNo = Val(rdbccPortNo.Text)
        iACKResponse = Val(rdbccACKResponse.Text)
        iTimeOut = Integer.Parse(rdbccTimeOut.Text)
        iDSRCheck = Val(rdbccDSRCheck.Text)

        ReceiveDataBCC.Enabled = False
        CallCrwFunction(New CrwReceiveDataBCCFunction(iPortNo, iACKResponse, iTimeOut, iDSRCheck, bpResDATA_BSTR, iDatalength, AddressOf crwReceiveDataBCCResultInvoker))
        ReceiveDataBCC.Enabled = True
        ReceiveDataBCC.Select()
    End Sub

    Public Sub crwReceiveDataBCCResult(ByVal ret As Short, ByVal bpResDATA As IntPtr, ByVal piDataLength As Short)

        LbRetValue.Text = "ReturnValue: """ & ReceiveDataBCC.Text & """"
        ' The text is copied into the box before FreeBSTR runs below, so the box keeps its own
        ' string.
        Me.rdbccResData.Text = ConvertAnsiBSTRToString(bpResDATA)

        Me.rdbccResDataLen.Text = CStr(piDataLength)

        ' Free the Ansi Strings.
        Marshal.FreeBSTR(bpResDATA)
        DisplayResult(ret, ReceiveDataBCC.Text)
    End Sub

    Public Sub crwReceiveDataBCCResultInvoker(ByVal crwFunction As CrwFunction)
        Dim crwTypedFunction As CrwReceiveDataBCCFunction = DirectCast(crwFunction, CrwReceiveDataBCCFunction)
        BeginInvoke(New CrwReceiveDataBCCResultHandler(AddressOf crwReceiveDataBCCResult), crwTypedFunction._ret, crwTypedFunction._bpResDATA, crwTypedFunction._piDataLength)
    End Sub

    ''' <summary>
    ''' Receives a reply split into a first and a second frame (F and S), each with reserve,
    ''' response and status fields, plus a data part. Seven empty BSTRs are prepared to receive
    ''' them.
    ''' </summary>
    Public Sub ReceiveDataBCCHF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ReceiveDataBCCHF.Click

        Dim bpResReserveF As IntPtr = ConvertStringToAnsiBSTR(String.Empty)
        Dim bpResRespF As IntPtr = ConvertStringToAnsiBSTR(String.Empty)
        Dim bpResStatF As IntPtr = ConvertStringToAnsiBSTR(String.Empty)

        Dim bpResReserveS As IntPtr = ConvertStringToAnsiBSTR(String.Empty)
        Dim bpResRespS As IntPtr = ConvertStringToAnsiBSTR(String.Empty)
        Dim bpResStatS As IntPtr = ConvertStringToAnsiBSTR(String.Empty)

        Dim bpResDATA As IntPtr = ConvertStringToAnsiBSTR(String.Empty)

        Dim iPortNo As Short, iACKJudge As Short, iTimeOut As Integer, iDSRCheck As Short
        Dim piDataLength As Short

        SendFlag = 0
        Call RetMsgInitialize()

        ' Colours are reset before every receive so highlights from the previous reply do not
        ' linger. The fields take the system window-background colour; the data boxes use grey
        ' &HE0E0E0.
        rdbcchfResReserveF.BackColor = System.Drawing.SystemColors.Window
        rdbcchfResRespF.BackColor = System.Drawing.SystemColors.Window
        rdbcchfResStatF.BackColor = System.Drawing.SystemColors.Window

        rdbcchfResReserveS.BackColor = System.Drawing.SystemColors.Window
        rdbcchfResRespS.BackColor = System.Drawing.SystemColors.Window
        rdbcchfResStatS.BackColor = System.Drawing.SystemColors.Window

        rdbcchfResData.BackColor = System.Drawing.ColorTranslator.FromOle(&HE0E0E0)
        rdbcchfResDataLen.BackColor = System.Drawing.ColorTranslator.FromOle(&HE0E0E0)

        rdbcchfResReserveF.Text = ""
        rdbcchfResReservelbF.Text = ""
        rdbcchfResRespF.Text = ""
        rdbcchfResStatF.Text = ""

        rdbcchfResReserveS.Text = ""
        rdbcchfResReservelbS.Text = ""
        rdbcchfResRespS.Text = ""
        rdbcchfResStatS.Text = ""

        rdbcchfResData.Text = ""
        rdbcchfResDataLen.Text = ""

        iPortNo = Val(rdbcchfPortNo.Text)
        iACKJudge = Val(rdbcchfiACKJudge.Text)
        iTimeOut = Integer.Parse(rdbcchfTimeOut.Text)
        iDSRCheck = Val(rdbcchfDSRCheck.Text)

        ReceiveDataBCCHF.Enabled = False
        ReceiveDataBCCHF.Select()
        CallCrwFunction(New CrwReceiveDataBCCHFFunction(iPortNo, iACKJudge, iTimeOut, iDSRCheck, bpResReserveF, bpResRespF, bpResStatF, bpResReserveS, bpResRespS, bpResStatS, bpResDATA, piDataLength, AddressOf crwReceiveDataBCCHFResultInvoker))
        ReceiveDataBCCHF.Enabled = True

    End Sub

    ''' <summary>
    ''' Every BSTR is converted and then freed at once, so only the managed copies are used in the
    ''' colouring and display steps.
    ''' </summary>
    Public Sub crwReceiveDataBCCHFResult(ByVal ret As Short, ByVal iACKJudge As Short, ByRef bpResReserveF_BSTR As IntPtr, ByVal bpResRespF_BSTR As IntPtr, ByVal bpResStatF_BSTR As IntPtr, ByVal bpResReserveS_BSTR As IntPtr, ByVal bpResRespS_BSTR As IntPtr, ByVal bpResStatS_BSTR As IntPtr, ByVal bpResDATA_BSTR As IntPtr, ByRef piDataLength As Short)

        Dim rdbcchfResReserveF_BSTR As String
        Dim rdbcchfResRespF_BSTR As String
        Dim rdbcchfResStatF_BSTR As String

        Dim rdbcchfResReserveS_BSTR As String
        Dim rdbcchfResRespS_BSTR As String
        Dim rdbcchfResStatS_BSTR As String

        Dim rdbcchfResDATA_BSTR As String

        rdbcchfResReserveF_BSTR = ""
        rdbcchfResRespF_BSTR = ""
        rdbcchfResStatF_BSTR = ""

        rdbcchfResReserveS_BSTR = ""
        rdbcchfResRespS_BSTR = ""
        rdbcchfResStatS_BSTR = ""

        rdbcchfResDATA_BSTR = ""

        LbRetValue.Text = "ReturnValue: """ & ReceiveDataBCCHF.Text & """"
        rdbcchfResReserveF_BSTR = ConvertAnsiBSTRToString(bpResReserveF_BSTR)
        Marshal.FreeBSTR(bpResReserveF_BSTR)
        rdbcchfResRespF_BSTR = ConvertAnsiBSTRToString(bpResRespF_BSTR)
        Marshal.FreeBSTR(bpResRespF_BSTR)
        rdbcchfResStatF_BSTR = ConvertAnsiBSTRToString(bpResStatF_BSTR)
        Marshal.FreeBSTR(bpResStatF_BSTR)

        rdbcchfResReserveS_BSTR = ConvertAnsiBSTRToString(bpResReserveS_BSTR)
        Marshal.FreeBSTR(bpResReserveS_BSTR)
        rdbcchfResRespS_BSTR = ConvertAnsiBSTRToString(bpResRespS_BSTR)
        Marshal.FreeBSTR(bpResRespS_BSTR)
        rdbcchfResStatS_BSTR = ConvertAnsiBSTRToString(bpResStatS_BSTR)
        Marshal.FreeBSTR(bpResStatS_BSTR)

        rdbcchfResDATA_BSTR = ConvertAnsiBSTRToString(bpResDATA_BSTR)
        Marshal.FreeBSTR(bpResDATA_BSTR)

        ' When all three first-frame fields arrive non-empty, they turn light green (&H80FF80 in
        ' OLE BGR order). The data and length boxes turn green only if the reported length is
        ' non-zero.
        If (rdbcchfResReserveF_BSTR <> "") And (rdbcchfResRespF_BSTR <> "") And (rdbcchfResStatF_BSTR <> "") Then
            rdbcchfResReserveF.BackColor = System.Drawing.ColorTranslator.FromOle(&H80FF80)
            rdbcchfResRespF.BackColor = System.Drawing.ColorTranslator.FromOle(&H80FF80)
            rdbcchfResStatF.BackColor = System.Drawing.ColorTranslator.FromOle(&H80FF80)

            If piDataLength <> 0 Then
                rdbcchfResData.BackColor = System.Drawing.ColorTranslator.FromOle(&H80FF80)
                rdbcchfResDataLen.BackColor = System.Drawing.ColorTranslator.FromOle(&H80FF80)
            End If
        End If


        ' When ACK judging is on and the first frame's status is "02" with one of the listed
        ' response codes, the first frame stays green. The second frame, and the data if its
        ' length is non-zero, turn orange (&H80FF), overriding the green set above.
        If ((rdbcchfResRespF_BSTR = "02" And rdbcchfResStatF_BSTR = "02") Or (rdbcchfResRespF_BSTR = "05" And rdbcchfResStatF_BSTR = "02") Or (rdbcchfResRespF_BSTR = "07" And rdbcchfResStatF_BSTR = "02") Or (rdbcchfResRespF_BSTR = "0D" And rdbcchfResStatF_BSTR = "02") Or (rdbcchfResRespF_BSTR = "14" And rdbcchfResStatF_BSTR = "02") Or (rdbcchfResRespF_BSTR = "16" And rdbcchfResStatF_BSTR = "02") Or (rdbcchfResRespF_BSTR = "18" And rdbcchfResStatF_BSTR = "02") Or (rdbcchfResRespF_BSTR = "1A" And rdbcchfResStatF_BSTR = "02")) And (iACKJudge <> 0) Then
            rdbcchfResReserveF.BackColor = System.Drawing.ColorTranslator.FromOle(&H80FF80)
            rdbcchfResRespF.BackColor = System.Drawing.ColorTranslator.FromOle(&H80FF80)
            rdbcchfResStatF.BackColor = System.Drawing.ColorTranslator.FromOle(&H80FF80)

            rdbcchfResReserveS.BackColor = System.Drawing.ColorTranslator.FromOle(&H80FF)
            rdbcchfResRespS.BackColor = System.Drawing.ColorTranslator.FromOle(&H80FF)
            rdbcchfResStatS.BackColor = System.Drawing.ColorTranslator.FromOle(&H80FF)

            If piDataLength <> 0 Then
                rdbcchfResData.BackColor = System.Drawing.ColorTranslator.FromOle(&H80FF)
                rdbcchfResDataLen.BackColor = System.Drawing.ColorTranslator.FromOle(&H80FF)
            End If
        End If

        Me.rdbcchfResReserveF.Text = rdbcchfResReserveF_BSTR
        ' Asc raises an error on an empty string, so an empty reserve field is replaced with
        ' Chr(0) after the box has been filled. The box stays blank and the label shows "(0)"; a
        ' reserve of "A" shows "(41)".
        If rdbcchfResReserveF_BSTR = "" Then
            rdbcchfResReserveF_BSTR = Chr(&H0)
        End If
        Me.rdbcchfResReservelbF.Text = "(" & Hex(Asc(rdbcchfResReserveF_BSTR)) & ")"

        Me.rdbcchfResRespF.Text = rdbcchfResRespF_BSTR
        Me.rdbcchfResStatF.Text = rdbcchfResStatF_BSTR

        Me.rdbcchfResReserveS.Text = rdbcchfResReserveS_BSTR
        ' Same substitution for the second frame's reserve field, for the same reason.
        If rdbcchfResReserveS_BSTR = "" Then
            rdbcchfResReserveS_BSTR = Chr(&H0)
        End If
        Me.rdbcchfResReservelbS.Text = "(" & Hex(Asc(rdbcchfResReserveS_BSTR)) & ")"

        Me.rdbcchfResRespS.Text = rdbcchfResRespS_BSTR
        Me.rdbcchfResStatS.Text = rdbcchfResStatS_BSTR

        Me.rdbcchfResData.Text = rdbcchfResDATA_BSTR

        ToolTip1.SetToolTip(rdbcchfResData, rdbcchfResDATA_BSTR)

        Me.rdbcchfResDataLen.Text = CStr(piDataLength)

        DisplayResult(ret, ReceiveDataBCCHF.Text)

    End Sub

    ''' <summary>
    ''' Ten values are posted, including _iACKJudge, which the result method needs to decide on the
    ''' orange highlight.
    ''' </summary>
    Public Sub crwReceiveDataBCCHFResultInvoker(ByVal crwFunction As CrwFunction)
        Dim crwTypedFunction As CrwReceiveDataBCCHFFunction = DirectCast(crwFunction, CrwReceiveDataBCCHFFunction)
        BeginInvoke(New CrwReceiveDataBCCHFResultHandler(AddressOf crwReceiveDataBCCHFResult), crwTypedFunction._ret, crwTypedFunction._iACKJudge, crwTypedFunction._bpResReserveF, crwTypedFunction._bpResRespF, crwTypedFunction._bpResStatF, crwTypedFunction._bpResReserveS, crwTypedFunction._bpResRespS, crwTypedFunction._bpResStatS, crwTypedFunction._bpResDATA, crwTypedFunction._piDataLength)
    End Sub

    ''' <summary>
    ''' Clears the receive buffer of the port in crxbcPortNo; the command gets only the port number.
    ''' </summary>
    Public Sub ComRXBufferClear_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ComRXBufferClear.Click
        Dim iPortNo As Short
        iPortNo = Val(crxbcPortNo.Text)
        RetMsgInitialize()

        ComRXBufferClear.Enabled = False
        CallCrwFunction(New CrwComRXBufferClearFunction(iPortNo, AddressOf crwComRXBufferClearResultInvoker))
        ComRXBufferClear.Enabled = True

        ComRXBufferClear.Select()
    End Sub

    Public Sub crwComRXBufferClearResult(ByVal ret As Short)

        LbRetValue.Text = "ReturnValue: """ & ComRXBufferClear.Text & """"
        ' Only a zero return wipes the reply boxes on every tab, since after a failed clear the
        ' old replies may still describe the buffer.
        If ret = 0 Then

            Me.scrCOMSTS.Text = ""
            Me.scrERRSEN.Text = ""
            Me.scrResDATA.Text = ""


            Me.rrCOMSTS.Text = ""
            Me.rrERRSEN.Text = ""
            Me.rrResDATA.Text = ""

            Me.rdResData.Text = ""

            Me.sbcResData.Text = ""

            Me.rbrResData.Text = ""

            Me.rbdResData.Text = ""

            Me.sdrrResData.Text = ""

            Me.rdbccResData.Text = ""

            Me.rdbcchfResReserveF.Text = ""
            Me.rdbcchfResReservelbF.Text = ""
            Me.rdbcchfResRespF.Text = ""
            Me.rdbcchfResStatF.Text = ""

            Me.rdbcchfResReserveS.Text = ""
            Me.rdbcchfResReservelbS.Text = ""
            Me.rdbcchfResRespS.Text = ""
            Me.rdbcchfResStatS.Text = ""

            Me.rdbcchfResData.Text = ""
            Me.rdbcchfResDataLen.Text = ""

        End If

        ' rdbcchfResData is cleared whatever the return code, unlike the other boxes above.
        Me.rdbcchfResData.Text = ""

        ' A fixed name is passed instead of the button's caption, so the result line does not
        ' change if the caption does.
        DisplayResult(ret, "crwComRXBufferClear")
    End Sub

    ''' <summary>
    ''' The command carries only a return code, so just _ret is posted to the UI thread.
    ''' </summary>
    Public Sub crwComRXBufferClearResultInvoker(ByVal crwFunction As CrwFunction)
        Dim crwTypedFunction As CrwComRXBufferClearFunction = DirectCast(crwFunction, CrwComRXBufferClearFunction)
        BeginInvoke(New CrwComRXBufferClearResultHandler(AddressOf crwComRXBufferClearResult), crwTypedFunction._ret)
    End Sub


End Class
