' Handles the form's serial-port and command buttons in two steps. A click handler reads its
' settings from the form's boxes, wraps them with a callback in a Crw...Function object and passes
' it to CallCrwFunction. The matching "...ResultInvoker" callback casts the finished object back
' to its own type and uses BeginInvoke to queue the "...Result" method on the form's UI thread.
' The result methods show the return value, copy returned Ansi BSTR text into labels and release
' the unmanaged strings or buffers the call handed back. Opening and closing a port keep the
' shared portflag array and portcount counter in step, and SendFlag is set to 1 only on the plain
' send-command path.
Option Strict Off
Option Explicit On
Imports System.Runtime.InteropServices
Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

    ' <summary>
    ' デバイス情報取得します。
    ' </summary>
    ' <param name="ret">リターン値</param>
    ' <param name="bpDriverDescBSTR">Ansi(VB 文字列)デバイス名取得用（終端にNULLを含む)</param>
    ' <param name="bpProviderNameBSTR">Ansi(VB 文字列)デバイス供給者取得用（終端にNULLを含む)</param>
    ' <param name="bpDriverDateBSTR">Ansi(VB 文字列)デバイスドライバ作成日取得用（終端にNULLを含む)</param>
    ' <param name="bpDriverVersionBSTR">Ansi(VB 文字列)デバイスドライババージョン取得用（終端にNULLを含む)</param>
    ' <remarks>イベント通知関数内</remarks>
    Public Sub crwGetComDevInfoResult(ByVal ret As Boolean, ByRef bpDriverDescBSTR As IntPtr, ByRef bpProviderNameBSTR As IntPtr, ByRef bpDriverDateBSTR As IntPtr, ByRef bpDriverVersionBSTR As IntPtr)
        Dim strDriverDesc As String
        Dim strProviderName As String
        Dim strDriverDate As String
        Dim strDriverVersion As String ' 関数戻り値（文字列変換後）

        Dim pno As Short

        ' Val reads the leading number of the text, so "3" gives 3 and an empty box gives 0. The
        ' number only labels the description as COMn.
        pno = Val(opPortNo.Text)

        ' The pointers arrive ByRef, and each BSTR is copied to a managed string before
        ' DeleteAnsiBSTR releases it. Keep every convert-then-delete pair in this order, because
        ' reading a pointer after its delete would touch freed memory.
        strDriverDesc = ConvertAnsiBSTRToString(bpDriverDescBSTR) '文字列変換
        DeleteAnsiBSTR(bpDriverDescBSTR) ' BSTR 削除
        strProviderName = ConvertAnsiBSTRToString(bpProviderNameBSTR) '文字列変換
        DeleteAnsiBSTR(bpProviderNameBSTR) ' BSTR 削除
        strDriverDate = ConvertAnsiBSTRToString(bpDriverDateBSTR) '文字列変換
        DeleteAnsiBSTR(bpDriverDateBSTR) ' BSTR 削除
        strDriverVersion = ConvertAnsiBSTRToString(bpDriverVersionBSTR) '文字列変換
        DeleteAnsiBSTR(bpDriverVersionBSTR) ' BSTR 削除

        ' The four labels and tooltips are refreshed only when a description came back. With an
        ' empty description they keep what the previous call showed, while the return value below
        ' is still updated.
        If strDriverDesc <> "" Then
            LbComDevInfo_0.Text = "Desc    :" & strDriverDesc & "(COM" & CStr(pno) & ")"
            ToolTip1.SetToolTip(LbComDevInfo_0, strDriverDesc & "(COM" & CStr(pno) & ")")
            LbComDevInfo_1.Text = "Provider:" & strProviderName
            ToolTip1.SetToolTip(LbComDevInfo_1, strProviderName)
            LbComDevInfo_2.Text = "Date    :" & strDriverDate
            ToolTip1.SetToolTip(LbComDevInfo_2, strDriverDate)
            LbComDevInfo_3.Text = "Version :" & strDriverVersion
            ToolTip1.SetToolTip(LbComDevInfo_3, strDriverVersion)
        End If

        LbRetValue.Text = "ReturnValue: " & Chr(34) & GetComDevInfo.Text & Chr(34)

        ' ret is Boolean here, unlike the Short codes of the other callbacks, so it is shown as
        ' TRUE or FALSE rather than as a number.
        If ret Then
            RetVal.Text = "TRUE"
        Else
            RetVal.Text = "FALSE"
        End If

    End Sub

    ''' <summary>
    ''' CType throws InvalidCastException if any other CrwFunction subtype is passed in. BeginInvoke
    ''' queues crwGetComDevInfoResult on the thread that owns the controls and returns without
    ''' waiting. The object array must follow the handler's parameter order: return value, then the
    ''' description, provider, date and version pointers.
    ''' </summary>
    Public Sub crwGetComDevInfoResultInvoker(ByVal crwFunction As CrwFunction)
        Dim crwGetComDevInfoFunction As CrwGetComDevInfoFunction = CType(crwFunction, CrwGetComDevInfoFunction)
        Dim crwGetComDevInfoResultDelegate As New CrwGetComDevInfoResultHandler(AddressOf crwGetComDevInfoResult)
        BeginInvoke(crwGetComDevInfoResultDelegate, New Object() {crwGetComDevInfoFunction._ret _
                                                                 , crwGetComDevInfoFunction._bpDriveDesc _
                                                                 , crwGetComDevInfoFunction._bpProviderName _
                                                                 , crwGetComDevInfoFunction._bpDriverDate _
                                                                 , crwGetComDevInfoFunction._bpDriverVersion})
    End Sub

    ' <summary>
    ' COMポートを開きます。
    ' </summary>
    ' <param name="eventSender">イベントソース</param>
    ' <param name="eventArgs">イベント引数</param>
    ' <remarks>イベントハンドラ</remarks>
    Private Sub OpenPort_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OpenPort.Click
        Dim portNo As Short ' ポート番号 
        Dim nBaudRate As Integer ' ボーレート
        Dim DataBit As String ' データビット
        Dim Parity As String ' パリティ

        ' Device information is requested first through the same handler the GetComDevInfo button
        ' uses, so the labels describe the device behind the port about to be opened.
        GetComDevInfo_Click(GetComDevInfo, New System.EventArgs()) 'デバイス情報取得ボタンを押す
        Call RetMsgInitialize()

        portNo = Val(opPortNo.Text)
        nBaudRate = Val(opBaudRate.Text)
        DataBit = opDataBit.Text
        ' Only the first character of the parity text is sent, so a choice such as "Even" is
        ' passed as "E".
        Parity = Microsoft.VisualBasic.Left(opParity.Text, 1)

        ' The button is disabled only around the CallCrwFunction call and re-enabled as soon as it
        ' returns. The outcome is shown by crwOpenPortResult, which the invoker queues to the UI
        ' thread.
        OpenPort.Enabled = False ' ボタンコントロールを無効
        CallCrwFunction(New CrwOpenPortFunction(portNo, nBaudRate, DataBit, Parity, AddressOf crwOpenPortResultInvoker))
        OpenPort.Enabled = True ' ボタンコントロールを有効
        OpenPort.Select()
    End Sub

    ' <summary>
    ' COMの状態を取得します。
    ' </summary>
    ' <param name="ret">リターン値</param>
    ' <param name="iPortNo">ポート番号</param>
    ' <remarks>イベント通知関数内</remarks>
    Public Sub crwOpenPortResult(ByVal ret As Short, ByVal iPortNo As Short)
        Dim i As Short

        LbRetValue.Text = "ReturnValue: " & Chr(34) & OpenPort.Text & Chr(34)

        ' On success every port selector on the other tabs is moved to the port just opened, so
        ' later commands default to it. Each loop compares an item's numeric value with
        ' opPortNo.Text, and under Option Strict Off the text is converted to a number for this
        ' test, so an item "3" matches a box holding "3". A selector with no matching item keeps
        ' its current selection.
        If ret = 0 Then
            For i = 0 To cpPortNo.Items.Count - 1
                If Val(Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemString(cpPortNo, i)) = opPortNo.Text Then
                    cpPortNo.SelectedIndex = i
                    Exit For
                End If
            Next
            For i = 0 To scrPortNo.Items.Count - 1
                If Val(Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemString(scrPortNo, i)) = opPortNo.Text Then
                    scrPortNo.SelectedIndex = i
                    Exit For
                End If
            Next
            For i = 0 To scPortNo.Items.Count - 1
                If Val(Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemString(scPortNo, i)) = opPortNo.Text Then
                    scPortNo.SelectedIndex = i
                    Exit For
                End If
            Next
            For i = 0 To rrPortNo.Items.Count - 1
                If Val(Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemString(rrPortNo, i)) = opPortNo.Text Then
                    rrPortNo.SelectedIndex = i
                    Exit For
                End If
            Next
            For i = 0 To sdPortNo.Items.Count - 1
                If Val(Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemString(sdPortNo, i)) = opPortNo.Text Then
                    sdPortNo.SelectedIndex = i
                    Exit For
                End If
            Next
            For i = 0 To rdPortNo.Items.Count - 1
                If Val(Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemString(rdPortNo, i)) = opPortNo.Text Then
                    rdPortNo.SelectedIndex = i
                    Exit For
                End If
            Next
            For i = 0 To sbcPortNo.Items.Count - 1
                If Val(Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemString(sbcPortNo, i)) = opPortNo.Text Then
                    sbcPortNo.SelectedIndex = i
                    Exit For
                End If
            Next
            For i = 0 To sbdPortNo.Items.Count - 1
                If Val(Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemString(sbdPortNo, i)) = opPortNo.Text Then
                    sbdPortNo.SelectedIndex = i
                    Exit For
                End If
            Next
            For i = 0 To rbrPortNo.Items.Count - 1
                If Val(Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemString(rbrPortNo, i)) = opPortNo.Text Then
                    rbrPortNo.SelectedIndex = i
                    Exit For
                End If
            Next
            For i = 0 To sbdqPortNo.Items.Count - 1
                If Val(Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemString(sbdqPortNo, i)) = opPortNo.Text Then
                    sbdqPortNo.SelectedIndex = i
                    Exit For
                End If
            Next
            For i = 0 To rbdPortNo.Items.Count - 1
                If Val(Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemString(rbdPortNo, i)) = opPortNo.Text Then
                    rbdPortNo.SelectedIndex = i
                    Exit For
                End If
            Next
            For i = 0 To repPortNo.Items.Count - 1
                If Val(Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemString(repPortNo, i)) = opPortNo.Text Then
                    repPortNo.SelectedIndex = i
                    Exit For
                End If
            Next
            For i = 0 To rbepPortNo.Items.Count - 1
                If Val(Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemString(rbepPortNo, i)) = opPortNo.Text Then
                    rbepPortNo.SelectedIndex = i
                    Exit For
                End If
            Next
            For i = 0 To cepPortNo.Items.Count - 1
                If Val(Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemString(cepPortNo, i)) = opPortNo.Text Then
                    cepPortNo.SelectedIndex = i
                    Exit For
                End If
            Next
            For i = 0 To sdrrPortNo.Items.Count - 1
                If Val(Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemString(sdrrPortNo, i)) = opPortNo.Text Then
                    sdrrPortNo.SelectedIndex = i
                    Exit For
                End If
            Next
            For i = 0 To sdbccPortNo.Items.Count - 1
                If Val(Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemString(sdbccPortNo, i)) = opPortNo.Text Then
                    sdbccPortNo.SelectedIndex = i
                    Exit For
                End If
            Next
            For i = 0 To rdbccPortNo.Items.Count - 1
                If Val(Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemString(rdbccPortNo, i)) = opPortNo.Text Then
                    rdbccPortNo.SelectedIndex = i
                    Exit For
                End If
            Next
            For i = 0 To rdbcchfPortNo.Items.Count - 1
                If Val(Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemString(rdbcchfPortNo, i)) = opPortNo.Text Then
                    rdbcchfPortNo.SelectedIndex = i
                    Exit For
                End If
            Next
            For i = 0 To crxbcPortNo.Items.Count - 1
                If Val(Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemString(crxbcPortNo, i)) = opPortNo.Text Then
                    crxbcPortNo.SelectedIndex = i
                    Exit For
                End If
            Next

            ' portflag is indexed from zero while port numbers start at one, so port 1 sets
            ' portflag(0). portcount counts the ports opened here and is lowered again in
            ' crwClosePortResult.
            portflag(iPortNo - 1) = True
            portcount = portcount + 1
        End If

        ' The return code is shown whether or not the open succeeded. In this file a code of 0 is
        ' taken as success.
        RetVal.Text = ret.ToString()
    End Sub

    ''' <summary>
    ''' Queues crwOpenPortResult with the return code and the port number carried by the function
    ''' object, so portflag is updated from the port the call actually used.
    ''' </summary>
    Public Sub crwOpenPortResultInvoker(ByVal crwFunction As CrwFunction)
        Dim crwOpenPortFunction As CrwOpenPortFunction = CType(crwFunction, CrwOpenPortFunction)
        Dim crwOpenPortResultDelegate As New CrwOpenPortResultHandler(AddressOf crwOpenPortResult)
        BeginInvoke(crwOpenPortResultDelegate, New Object() {crwOpenPortFunction._ret, crwOpenPortFunction._iPortNo})
    End Sub


    ' <summary>
    ' COMポートをクローズします。
    ' </summary>
    ' <param name="eventSender">イベントソース</param>
    ' <param name="eventArgs">イベント引数</param>
    ' <remarks>イベントハンドラ</remarks>
    Private Sub ClosePort_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ClosePort.Click
        Dim portNo As Short
        Call RetMsgInitialize()
        ' The port to close comes from the close tab's own selector, which crwOpenPortResult moves
        ' to the most recently opened port.
        portNo = Val(cpPortNo.Text)

        Call RetMsgInitialize()
        ClosePort.Enabled = False ' ボタンコントロールを無効
        CallCrwFunction(New CrwClosePortFunction(portNo, AddressOf crwClosePortResultInvoker))
        ClosePort.Enabled = True ' ボタンコントロールを有効
        ClosePort.Select()
    End Sub

    ' <summary>
    ' COMの状態を取得します。
    ' </summary>
    ' <param name="ret">リターン値</param>
    ' <param name="iPortNo">ポート番号</param>
    ' <remarks>イベント通知関数内</remarks>
    Public Sub crwClosePortResult(ByVal ret As Short, ByVal iPortNo As Short)
        ' Only a successful close clears the port's flag and lowers portcount, mirroring
        ' crwOpenPortResult; a failed close leaves both as they were. As when opening, port n uses
        ' portflag(n - 1).
        If ret = 0 Then
            portflag(iPortNo - 1) = False
            portcount = portcount - 1
        End If
        ' DisplayResult receives the code and the button caption. Unlike crwOpenPortResult, this
        ' method does not write RetVal itself.
        DisplayResult(ret, ClosePort.Text)
    End Sub

    Public Sub crwClosePortResultInvoker(ByVal crwFunction As CrwFunction)
        Dim crwClosePortFunction As CrwClosePortFunction = CType(crwFunction, CrwClosePortFunction)
        Dim crwClosePortResultDelegate As New CrwClosePortResultHandler(AddressOf crwClosePortResult)
        BeginInvoke(crwClosePortResultDelegate, New Object() {crwClosePortFunction._ret, crwClosePortFunction._iPortNo})
    End Sub

    ' <summary>
    ' 設定コマンドを送信し、その応答電文を受信します。
    ' </summary>
    ' <param name="eventSender">イベントソース</param>
    ' <param name="eventArgs">イベント引数</param>
    ' <remarks>イベントハンドラ</remarks>
    Private Sub SendCommandRR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SendCommandRR.Click
        Dim bpCOMSTS As IntPtr ' CRW-32から受け取ったステータス
        Dim strCOMSTS As String
        Dim bpResDATA As IntPtr ' 応答電文
        Dim nPort As Short
        Dim nDevinfo As Short
        Dim nDSRCheck As Short
        Dim nParamLen As Short
        Dim strCT0 As String
        Dim strPRM0 As String
        Dim lTimeouts As Integer
        Dim lBusyTimeout As Integer
        Dim strERRSEN As String
        Dim bpNothing As IntPtr
        Dim strResDATA As String

        ' SendFlag is set to 0 on this send-and-receive path. The result boxes are emptied first,
        ' so a failed call does not leave the previous response on screen.
        SendFlag = 0
        scrCOMSTS.Text = ""
        scrERRSEN.Text = ""
        scrResDATA.Text = ""
        strCOMSTS = ""
        strERRSEN = ""
        strResDATA = ""

        Call RetMsgInitialize()

        ' dwTimeoutの設定コマンドをセット
        nPort = Val(scrPortNo.Text)
        nDevinfo = Val(scrRecMode.Text)
        ' Int32.Parse throws a FormatException for an empty or non-numeric timeout, whereas the
        ' Val calls around it turn such text into 0. Val results above 32767 overflow the Short
        ' variables.
        lTimeouts = Int32.Parse(scrTimeOut.Text)
        lBusyTimeout = Val(scrBusyTimeOut.Text)
        nDSRCheck = Val(scrDSRCheck.Text)
        strCT0 = scrCmdCode.Text
        strPRM0 = scrCmdParam.Text
        nParamLen = Val(scrParamLen.Text)

        ' Three empty Ansi BSTRs are allocated and passed in with the command. The result callback
        ' receives its status, signal and response pointers from the function object and frees
        ' them with Marshal.FreeBSTR.
        bpNothing = ConvertStringToAnsiBSTR(String.Empty)
        bpResDATA = ConvertStringToAnsiBSTR(String.Empty)
        bpCOMSTS = ConvertStringToAnsiBSTR(String.Empty)

        SendCommandRR.Enabled = False ' ボタンコントロールを無効
        CallCrwFunction(New CrwSendCommandRRFunction(nPort, nDevinfo, lTimeouts, lBusyTimeout, nDSRCheck, strCT0, strPRM0, nParamLen, bpNothing, bpResDATA, bpCOMSTS, AddressOf crwSendCommandRRResultInvoker))
        SendCommandRR.Select()
        SendCommandRR.Enabled = True ' ボタンコントロールを有効
        SendCommandRR.Select()
    End Sub

    ' <summary>
    ' 設定コマンドを送信し、その応答電文を受信します。
    ' </summary>
    ' <param name="ret">リターン値</param>
    ' <param name="bpCOMSTS">IOステータス格納ポインタ(ByRef (BSTR)COMSTS)</param>
    ' <param name="bpERRSEN">受信信号格納ポインタ（格納領域は10バイト固定）</param>
    ' <param name="bpResDATA">応答電文</param>
    ' <remarks>イベント通知関数内</remarks>
    Public Sub crwSendCommandRRResult(ByVal ret As Short, ByVal bpCOMSTS As IntPtr, ByVal bpERRSEN As IntPtr, ByVal bpResDATA As IntPtr)
        LbRetValue.Text = "ReturnValue: " & Chr(34) & SendCommandRR.Text & Chr(34)

        ' The returned strings are displayed only on success, but all three pointers are released
        ' below in every case, after any text has been copied out.
        If ret = 0 Then
            scrCOMSTS.Text = ConvertAnsiBSTRToString(bpCOMSTS)
            scrERRSEN.Text = ConvertAnsiBSTRToString(bpERRSEN)
            scrResDATA.Text = ConvertAnsiBSTRToString(bpResDATA)
            ToolTip1.SetToolTip(scrResDATA, scrResDATA.Text)
        End If

        RetVal.Text = ret.ToString()

        System.Runtime.InteropServices.Marshal.FreeBSTR(bpCOMSTS)
        System.Runtime.InteropServices.Marshal.FreeBSTR(bpERRSEN)
        System.Runtime.InteropServices.Marshal.FreeBSTR(bpResDATA)

        DisplayResult(ret, SendCommandRR.Text)
        SendCommandRR.Select()
    End Sub

    ''' <summary>
    ''' The argument order must match crwSendCommandRRResult: return code, status, received signals,
    ''' response.
    ''' </summary>
    Public Sub crwSendCommandRRResultInvoker(ByVal crwFunction As CrwFunction)
        Dim crwSendCommandRRFunction As CrwSendCommandRRFunction = CType(crwFunction, CrwSendCommandRRFunction)
        Dim crwSendCommandRRResultDelegate As New CrwSendCommandRRResultHandler(AddressOf crwSendCommandRRResult)
        BeginInvoke(crwSendCommandRRResultDelegate, New Object() {crwSendCommandRRFunction._ret, crwSendCommandRRFunction._bpCOMSTS, crwSendCommandRRFunction._bpERRSEN, crwSendCommandRRFunction._bpResDATA})
    End Sub

    ' <summary>
    ' 設定コマンドを送信します。
    ' </summary>
    ' <param name="eventSender">イベントソース</param>
    ' <param name="eventArgs">イベント引数</param>
    ' <remarks>イベントハンドラ</remarks>
    Private Sub SendCommand_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SendCommand.Click
        Dim nPort As Short
        Dim lTimeouts As Integer
        Dim nDSRCheck As Short
        Dim nParamLen As Short
        Dim strCT0 As String
        Dim strPRM0 As String

        ' This is the only handler in the file that sets SendFlag to 1; the other send and receive
        ' handlers set it to 0.
        SendFlag = 1
        Call RetMsgInitialize()
        ' dwTimeoutの設定コマンドをセット
        nPort = Val(scPortNo.Text)
        lTimeouts = Int32.Parse(scTimeOut.Text)
        nDSRCheck = Val(scDSRCheck.Text)
        strCT0 = scCmdCode.Text
        strPRM0 = scCmdParam.Text
        nParamLen = Val(scParamLen.Text)

        SendCommand.Enabled = False ' ボタンコントロールを無効
        ' No BSTR buffers are prepared because this call only sends. A reply is read afterwards,
        ' either by ReceiveResponse or by the event processing chosen in crwSendCommandResult.
        CallCrwFunction(New CrwSendCommandFunction(nPort, lTimeouts, nDSRCheck, strCT0, strPRM0, nParamLen, AddressOf crwSendCommandResultInvoker))
        SendCommand.Enabled = True ' ボタンコントロールを有効
        SendCommand.Select()
    End Sub

    ' <summary>
    ' 設定コマンドを送信します。
    ' </summary>
    ' <param name="ret">リターン値</param>
    ' <remarks>イベント通知関数内</remarks>
    Public Sub crwSendCommandResult(ByVal ret As Short)
        LbRetValue.Text = "ReturnValue: " & Chr(34) & SendCommand.Text & Chr(34)

        ' On success this only refreshes the tooltip of the send-and-receive response box with
        ' that box's current text. This path does not change the box itself.
        If ret = 0 Then
            ' PortIOの場合、応答あり
            ToolTip1.SetToolTip(scrResDATA, scrResDATA.Text)
        End If

        RetVal.Text = ret.ToString()
        DisplayResult(ret, SendCommand.Text)

        ' CRW/CPW応答受信のチェックボックスがONの時、応答受信する
        If ret = 0 Then
            ' After a successful send, the option buttons choose the follow-up. Option 1 runs
            ' ReceiveResponse_Click at once, using the receive tab's settings. Option 2 switches
            ' to tab index 4, sets the check boxes to a default record layout and starts
            ' event-driven response processing. Any other option does nothing more. The boxes are
            ' set before SetResponseEventProc_Click runs, so that handler sees this layout.
            If OpSendCommand(1).Checked = True Then
                ReceiveResponse_Click(ReceiveResponse, New System.EventArgs())
                ' CRW/CPW コマンドの応答受信のチェックボックスがONの時、タブをコマンド応答受信に切り替える
                ' CRW/CPW コマンドに対する応答を１レコード、従事者短縮ｺｰﾄﾞ、機械短縮ｺｰﾄﾞを受信可とする．
            ElseIf OpSendCommand(2).Checked = True Then
                SSTab1.SelectedIndex = 4

                ' repCheckAll is cleared before the individual boxes are set, leaving items 1 and
                ' 2 off and all other items on.
                repCheckAll.CheckState = CheckState.Unchecked
                repCheck(0).CheckState = CheckState.Checked ' レコードヘッダ情報　CRWｺｰﾄﾞ
                repCheck(1).CheckState = CheckState.Unchecked ' 処理番号 1,デフォルトで解除(2067)
                repCheck(2).CheckState = CheckState.Unchecked ' 処理番号 2,デフォルトで解除(2067)
                repCheck(3).CheckState = CheckState.Checked ' 機器状態
                repCheck(4).CheckState = CheckState.Checked ' スタータステータス
                repCheck(5).CheckState = CheckState.Checked ' アラームステータス
                repCheck(6).CheckState = CheckState.Checked ' ウォーニングレジスタ
                repCheck(7).CheckState = CheckState.Checked ' プレトリップレジスタ
                repCheck(8).CheckState = CheckState.Checked ' 従事者短縮コード
                repCheck(9).CheckState = CheckState.Checked ' 機械短縮コード

                'ＣＰＷでは、レコードヘッダーが5バイト長
                'ＣＲＷでは、レコードヘッダーが2バイト長

                SetResponseEventProc_Click(SetResponseEventProc, New System.EventArgs())
            End If
        End If
    End Sub

    ''' <summary>
    ''' Passes only the return code, since the plain send returns no strings that need releasing.
    ''' </summary>
    Public Sub crwSendCommandResultInvoker(ByVal crwFunction As CrwFunction)
        Dim crwSendCommandFunction As CrwSendCommandFunction = CType(crwFunction, CrwSendCommandFunction)
        Dim crwSendCommandResultDelegate As New CrwSendCommandResultHandler(AddressOf crwSendCommandResult)
        BeginInvoke(crwSendCommandResultDelegate, New Object() {crwSendCommandFunction._ret})
    End Sub

    ' <summary>
    ' コマンドに対する応答を受信します。
    ' </summary>
    ' <param name="eventSender">イベントソース</param>
    ' <param name="eventArgs">イベント引数</param>
    ' <remarks>イベントハンドラ</remarks>
    Private Sub ReceiveResponse_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ReceiveResponse.Click
        Dim nPort As Short
        Dim lTimeouts As Integer
        Dim nDSRCheck As Short
        Dim bpCOMSTS As IntPtr ' IOステータス格納ポインタ
        Dim bpResDATA As IntPtr ' 応答電文
        Dim nRecDevinfo As Short
        Dim bpNothing As IntPtr

        ' As in the send-and-receive path, the display fields are emptied and three empty Ansi
        ' BSTRs are passed in. The callback frees the three pointers it receives.
        SendFlag = 0
        rrCOMSTS.Text = ""
        rrERRSEN.Text = ""
        rrResDATA.Text = ""
        Call RetMsgInitialize()
        nPort = Val(rrPortNo.Text)
        nRecDevinfo = Val(rrRecMode.Text)
        lTimeouts = Int32.Parse(rrTimeOut.Text)
        nDSRCheck = Val(rrDSRCheck.Text)

        bpNothing = ConvertStringToAnsiBSTR(String.Empty)
        bpResDATA = ConvertStringToAnsiBSTR(String.Empty)
        bpCOMSTS = ConvertStringToAnsiBSTR(String.Empty)

        ReceiveResponse.Enabled = False ' ボタンコントロールを無効
        CallCrwFunction(New CrwReceiveResponseFunction(nPort, nRecDevinfo, lTimeouts, nDSRCheck, bpNothing, bpResDATA, bpCOMSTS, AddressOf crwReceiveResponseResultInvoker))
        ReceiveResponse.Enabled = True ' ボタンコントロールを有効
        ReceiveResponse.Select()
    End Sub

    ' <summary>
    ' コマンドに対する応答を受信します。
    ' </summary>
    ' <param name="ret">リターン値</param>
    ' <param name="bpCOMSTS">IOステータス格納ポインタ(ByRef (BSTR)COMSTS)</param>
    ' <param name="bpERRSEN">受信信号格納ポインタ（格納領域は10バイト固定）</param>
    ' <param name="bpResDATA">応答電文</param>
    ' <remarks>イベント通知関数内</remarks>
    Public Sub crwReceiveResponseResult(ByVal ret As Short, ByVal bpCOMSTS As IntPtr, ByVal bpERRSEN As IntPtr, ByVal bpResDATA As IntPtr)
        Dim str1 As String = ""
        Dim str2 As String = ""
        Dim str3 As String = ""

        LbRetValue.Text = "ReturnValue: " & Chr(34) & ReceiveResponse.Text & Chr(34)

        ' Unlike crwSendCommandRRResult, the strings are converted and freed whatever ret is, each
        ' copied before its FreeBSTR. This way even a failed receive shows what the call returned.
        str1 = ConvertAnsiBSTRToString(bpCOMSTS)
        System.Runtime.InteropServices.Marshal.FreeBSTR(bpCOMSTS)
        str2 = ConvertAnsiBSTRToString(bpERRSEN)
        System.Runtime.InteropServices.Marshal.FreeBSTR(bpERRSEN)
        str3 = ConvertAnsiBSTRToString(bpResDATA)
        System.Runtime.InteropServices.Marshal.FreeBSTR(bpResDATA)

        rrCOMSTS.Text = str1
        rrERRSEN.Text = str2
        rrResDATA.Text = str3
        ToolTip1.SetToolTip(rrResDATA, str3)

        DisplayResult(ret, ReceiveResponse.Text)
    End Sub

    ''' <summary>
    ''' The argument order must match crwReceiveResponseResult: return code, status, received
    ''' signals, response.
    ''' </summary>
    Public Sub crwReceiveResponseResultInvoker(ByVal crwFunction As CrwFunction)
        Dim crwReceiveResponseFunction As CrwReceiveResponseFunction = CType(crwFunction, CrwReceiveResponseFunction)
        Dim crwReceiveResponseResultDelegate As New CrwReceiveResponseResultHandler(AddressOf crwReceiveResponseResult)
        BeginInvoke(crwReceiveResponseResultDelegate, New Object() {crwReceiveResponseFunction._ret, crwReceiveResponseFunction._bpCOMSTS, crwReceiveResponseFunction._bpERRSEN, crwReceiveResponseFunction._bpResDATA})
    End Sub

    ' <summary>
    ' 任意のデータを送信します。
    ' </summary>
    ' <param name="eventSender">イベントソース</param>
    ' <param name="eventArgs">イベント引数</param>
    ' <remarks>イベントハンドラ</remarks>
    Private Sub SendDataWR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SendDataWR.Click
        Dim nPort As Short
        Dim nSendLen As Short
        Dim lTimeouts As Integer
        Dim nDSRCheck As Short
        Dim strSData As String
        Dim hgStrData As IntPtr
        Dim strASC As String
        Dim strDATA As String
        Dim i As Short

        SendFlag = 0
        Call RetMsgInitialize()
        ' dwTimeoutの設定コマンドをセット
        nPort = Val(sdPortNo.Text)
        lTimeouts = Int32.Parse(sdTimeOut.Text)
        nDSRCheck = Val(sdDSRCheck.Text)

        ' With the binary option on, the hex text is decoded two digits at a time into characters
        ' and written into sdData, which is what gets sent. For example, "4142" is read with Mid
        ' at positions 1 and 3 as "41" and "42", and &h41 and &h42 become "AB". An odd digit count
        ' is rejected with a message before anything is sent, and a pair that is not valid hex
        ' makes CInt throw.
        If ChksdDataBin.Checked = True Then
            If (Microsoft.VisualBasic.Len(TxtSdDataBin.Text) Mod 2) <> 0 Then
                MsgBox("データが偶数ではありません")
                Return
            End If
            i = 1
            strDATA = ""
            Do While i <= Microsoft.VisualBasic.Len(TxtSdDataBin.Text)
                strASC = Microsoft.VisualBasic.Mid(TxtSdDataBin.Text, i, 2)
                strDATA = strDATA & Microsoft.VisualBasic.Chr(CInt("&h" & strASC))
                i = i + 2
            Loop
            sdData.Text = strDATA
        End If

        strSData = sdData.Text
        ' nSendLen is taken as typed in sdDatalen and is not derived from the length of strSData.
        nSendLen = Val(sdDatalen.Text)
        ' StringToHGlobalAnsi copies the text into unmanaged memory. The function object carries
        ' this pointer as _lpData, and crwSendDataWRResult releases it with FreeHGlobal, so the
        ' buffer must stay allocated until that callback runs.
        hgStrData = System.Runtime.InteropServices.Marshal.StringToHGlobalAnsi(strSData)

        SendDataWR.Enabled = False ' ボタンコントロールを無効
        CallCrwFunction(New CrwSendDataWRFunction(nPort, lTimeouts, nDSRCheck, hgStrData, nSendLen, AddressOf crwSendDataWRResultInvoker))
        SendDataWR.Enabled = True ' ボタンコントロールを有効
        SendDataWR.Select()
    End Sub

    ' <summary>
    ' 任意のデータを送信します。
    ' </summary>
    ' <param name="ret">リターン値</param>
    ' <remarks>イベント通知関数内</remarks>
    Public Sub crwSendDataWRResult(ByVal ret As Short, ByVal UnmanagedBuff As IntPtr)
        LbRetValue.Text = "ReturnValue: " & Chr(34) & SendDataWR.Text & Chr(34)

        ' Frees the buffer allocated in SendDataWR_Click whatever ret is. The pointer must not be
        ' used after this line.
        System.Runtime.InteropServices.Marshal.FreeHGlobal(UnmanagedBuff)

        DisplayResult(ret, SendDataWR.Text)
    End Sub

    ''' <summary>
    ''' Hands the result method both the return code and the _lpData pointer, so the data buffer is
    ''' freed on the UI thread once the call has finished.
    ''' </summary>
    Public Sub crwSendDataWRResultInvoker(ByVal crwFunction As CrwFunction)
        Dim crwSendDataWRFunction As CrwSendDataWRFunction = CType(crwFunction, CrwSendDataWRFunction)
        Dim crwSendDataWRResultDelegate As New CrwSendDataWRResultHandler(AddressOf crwSendDataWRResult)
        BeginInvoke(crwSendDataWRResultDelegate, New Object() {crwSendDataWRFunction._ret, crwSendDataWRFunction._lpData})
    End Sub


End Class
