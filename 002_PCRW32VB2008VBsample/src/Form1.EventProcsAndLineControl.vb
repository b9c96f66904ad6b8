' Handles the form's event-callback registration, handshake and line-control buttons, plus form
' load and close and several checkbox and radio-button interactions. The button handlers read
' their inputs from the form with Val and, for the event procedures, build a bit mask. Each one
' disables its button, passes a Crw...Function object and an invoker method to CallCrwFunction,
' then re-enables the button. Each invoker is handed a function object, casts it to its concrete
' type, and posts its result fields through BeginInvoke to a matching ...Result method on the UI
' thread, which labels LbRetValue and calls DisplayResult. Load reads the DLL version and the INI
' log setting; closing closes each port flagged open and stops three worker objects.
Imports System.IO
Imports System.IO.Ports
Imports System.Runtime.InteropServices

Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Registers crwResponseEventProc for the port in repPortNo when the entry radio is checked, or
    ''' sends Nothing with the same mask when the cancel radio is checked. If neither is checked, no
    ''' call is made. The outcome comes back later through crwSetResponseEventProcResultInvoker.
    ''' </summary>
    Private Sub SetResponseEventProc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SetResponseEventProc.Click
        Dim lMask As Integer 'レスポンスマスク(0:登録応答Event非通知、1:登録応答Event通知)

        Call RetMsgInitialize() '戻り値初期化

        'パラメータの設定
        If repCheckAll.CheckState = System.Windows.Forms.CheckState.Checked Then '全てをチェックの場合
            ' In VB, &HFFFFFFFF is the Integer -1, so every bit is set and the individual
            ' checkboxes are ignored.
            lMask = &HFFFFFFFF
        Else
            ' Each checkbox owns a distinct bit, so adding is the same as OR-ing. For example,
            ' repCheck(0) and repCheck(3) checked give &H1 + &H100 = &H101. Note that repCheck(9)
            ' maps to &H8, not to the next higher bit.
            lMask = 0 '入力値確認用変数の初期化
            If repCheck(0).CheckState = System.Windows.Forms.CheckState.Checked Then lMask = lMask + &H1
            If repCheck(1).CheckState = System.Windows.Forms.CheckState.Checked Then lMask = lMask + &H2
            If repCheck(2).CheckState = System.Windows.Forms.CheckState.Checked Then lMask = lMask + &H4
            If repCheck(3).CheckState = System.Windows.Forms.CheckState.Checked Then lMask = lMask + &H100
            If repCheck(4).CheckState = System.Windows.Forms.CheckState.Checked Then lMask = lMask + &H200
            If repCheck(5).CheckState = System.Windows.Forms.CheckState.Checked Then lMask = lMask + &H400
            If repCheck(6).CheckState = System.Windows.Forms.CheckState.Checked Then lMask = lMask + &H800
            If repCheck(7).CheckState = System.Windows.Forms.CheckState.Checked Then lMask = lMask + &H1000
            If repCheck(8).CheckState = System.Windows.Forms.CheckState.Checked Then lMask = lMask + &H2000
            If repCheck(9).CheckState = System.Windows.Forms.CheckState.Checked Then lMask = lMask + &H8
        End If

        ' Val reads the leading number from the text and yields 0 for empty or non-numeric text,
        ' so a blank port, mode or timeout box sends 0.
        If repEntry.Checked Then 'コールバック関数の登録要求の場合
            '「SetResponseEventProc」ボタンの使用禁止
            SetResponseEventProc.Enabled = False
            '非同期処理用：デリゲートの設定
            If myCallBack Is Nothing Then myCallBack = AddressOf crwResponseEventProc
            ' These fields are assigned only while empty, so repeated registrations reuse one
            ' delegate instance. Keeping the passed delegate in a field keeps it reachable while
            ' unmanaged code may still call it.
            If ResponseEventCallBack Is Nothing Then ResponseEventCallBack = AddressOf crwResponseEventProc
            ' DLL呼び出し
            CallCrwFunction(New CrwSetResponseEventProcFunction( _
              Val(repPortNo.Text), _
              Val(repRecMode.Text), _
              Val(repTimeOut.Text), _
              myCallBack, _
              0, _
              lMask, _
              AddressOf crwSetResponseEventProcResultInvoker))
            '「SetResponseEventProc」ボタンの使用許可
            SetResponseEventProc.Enabled = True
        ElseIf repCancel.Checked Then 'コールバック関数の登録解除の場合
            '「SetResponseEventProc」ボタンの使用禁止
            SetResponseEventProc.Enabled = False
            ' DLL呼び出し
            CallCrwFunction(New CrwSetResponseEventProcFunction( _
              Val(repPortNo.Text), _
              Val(repRecMode.Text), _
              Val(repTimeOut.Text), _
              Nothing, _
              0, _
              lMask, _
              AddressOf crwSetResponseEventProcResultInvoker))

            '「SetResponseEventProc」ボタンの使用許可
            SetResponseEventProc.Enabled = True
            '「SetResponseEventProc」ボタンへフォーカスセット　
            SetResponseEventProc.Select()
        End If

    End Sub

    ''' <summary>
    ''' Runs on the UI thread after BeginInvoke. It labels the result with the button's caption and
    ''' hands the DLL return code to DisplayResult.
    ''' </summary>
    Public Sub crwSetResponseEventProcResult(ByVal ret As Short)
        ' ReturnValueの出力
        LbRetValue.Text = "ReturnValue: """ & SetResponseEventProc.Text & """"
        ' 戻り値の表示処理
        Call DisplayResult(ret, SetResponseEventProc.Text)
        ' Focus goes back to the button once the result has been shown.
        SetResponseEventProc.Select()
    End Sub

    ''' <summary>
    ''' Called with the completed function object. CType throws InvalidCastException if the object
    ''' is not a CrwSetResponseEventProcFunction. BeginInvoke queues the handler and returns without
    ''' waiting, carrying _ret boxed in the argument array.
    ''' </summary>
    Public Sub crwSetResponseEventProcResultInvoker(ByVal crwFunction As CrwFunction)
        Dim crwTypedFunction As CrwSetResponseEventProcFunction = CType(crwFunction, CrwSetResponseEventProcFunction)
        ' GUIスレッド上で処理するためInvoke
        BeginInvoke(New CrwSetResponseEventProcResultHandler(AddressOf crwSetResponseEventProcResult), New Object() {crwTypedFunction._ret})
    End Sub

    ''' <summary>
    ''' Response-event callback given to the DLL. It joins port, event code, text data and length
    ''' into one line and shows it. MessageBox.Show blocks until the user closes it, so the call
    ''' does not return to its caller before then. It always returns 0.
    ''' </summary>
    Public Function crwResponseEventProc(ByVal iPortNo As Short, ByVal lEvent As Integer, ByVal lpData As String, ByVal iDataLength As Short, ByVal pParam As Integer) As Short

        Dim wkstr1 As String
        Dim wkstr2 As String
        Dim wkstr3 As String
        Dim wkstrAll As String
        wkstr1 = iPortNo.ToString
        wkstr2 = lEvent.ToString
        wkstr3 = iDataLength.ToString
        ' For example, port 1, event 2, data "AB" and length 2 give "iPortNo = 1 lEvent = 2 lpData
        ' = AB iDataLength = 2".
        wkstrAll = "iPortNo = " & wkstr1 & " lEvent = " & wkstr2 & " lpData = " & lpData & " iDataLength = " & wkstr3
        MessageBox.Show(wkstrAll, "CallBack結果")
        crwResponseEventProc = 0
    End Function

    ''' <summary>
    ''' Same flow as SetResponseEventProc_Click, but for binary receive events. The port and timeout
    ''' come from the rbep boxes, the mask is built from eight checkboxes, and there is no
    ''' receive-mode argument.
    ''' </summary>
    Private Sub SetReceiveBinaryEventProc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SetReceiveBinaryEventProc.Click
        Dim lMask As Integer 'レスポンスマスク(0:登録応答Event非通知、1:登録応答Event通知)

        Call RetMsgInitialize() '戻り値初期化

        'パラメータの設定
        If rbepCheckALL.CheckState = System.Windows.Forms.CheckState.Checked Then '全てをチェックの場合
            ' Every bit is set, so the rbepCheck boxes are ignored.
            lMask = &HFFFFFFFF
        Else
            ' The bits are disjoint, so addition acts as OR. For example, rbepCheck(1) and
            ' rbepCheck(7) give &H100 + &H8 = &H108.
            lMask = 0 '入力値確認用変数の初期化
            If rbepCheck(0).CheckState = System.Windows.Forms.CheckState.Checked Then lMask = lMask + &H1
            If rbepCheck(1).CheckState = System.Windows.Forms.CheckState.Checked Then lMask = lMask + &H100
            If rbepCheck(2).CheckState = System.Windows.Forms.CheckState.Checked Then lMask = lMask + &H200
            If rbepCheck(3).CheckState = System.Windows.Forms.CheckState.Checked Then lMask = lMask + &H400
            If rbepCheck(4).CheckState = System.Windows.Forms.CheckState.Checked Then lMask = lMask + &H800
            If rbepCheck(5).CheckState = System.Windows.Forms.CheckState.Checked Then lMask = lMask + &H1000
            If rbepCheck(6).CheckState = System.Windows.Forms.CheckState.Checked Then lMask = lMask + &H2000
            If rbepCheck(7).CheckState = System.Windows.Forms.CheckState.Checked Then lMask = lMask + &H8
        End If


        If rbepEntry.Checked Then 'コールバック関数の登録要求の場合
            '「SetReceiveBinaryEventProc」ボタンの使用禁止
            SetReceiveBinaryEventProc.Enabled = False
            '非同期処理用：デリゲートの設定
            If BinaryEventCallBack Is Nothing Then BinaryEventCallBack = AddressOf crwReceiveBinaryEventProc
            ' The delegate is created once and kept in a field. Only myCallBack2 is passed to the
            ' DLL.
            If myCallBack2 Is Nothing Then myCallBack2 = AddressOf crwReceiveBinaryEventProc
            ' DLL呼び出し
            CallCrwFunction(New CrwSetReceiveBinaryEventProcFunction( _
              Val(rbepPortNo.Text), _
              Val(rbepTimeOut.Text), _
              myCallBack2, _
              0, _
              lMask, _
              AddressOf crwSetReceiveBinaryEventProcResultInvoker))


            '「SetReceiveBinaryEventProc」ボタンの使用許可
            SetReceiveBinaryEventProc.Enabled = True
        ElseIf rbepCancel.Checked Then 'コールバック関数の登録解除の場合
            '「SetReceiveBinaryEventProc」ボタンの使用禁止
            SetReceiveBinaryEventProc.Enabled = False
            ' DLL呼び出し
            CallCrwFunction(New CrwSetReceiveBinaryEventProcFunction( _
              Val(rbepPortNo.Text), _
              Val(rbepTimeOut.Text), _
              Nothing, _
              0, _
              lMask, _
              AddressOf crwSetReceiveBinaryEventProcResultInvoker))

            '「SetReceiveBinaryEventProc」ボタンの使用許可
            SetReceiveBinaryEventProc.Enabled = True
            '「SetReceiveBinaryEventProc」ボタンへフォーカスセット　
            SetReceiveBinaryEventProc.Select()
        End If

    End Sub

    ''' <summary>
    ''' UI-thread result display for the binary event registration. It mirrors
    ''' crwSetResponseEventProcResult.
    ''' </summary>
    Public Sub crwSetReceiveBinaryEventProcResult(ByVal ret As Short)
        ' ReturnValueの出力
        LbRetValue.Text = "ReturnValue: """ & SetReceiveBinaryEventProc.Text & """"
        ' 戻り値の表示処理
        Call DisplayResult(ret, SetReceiveBinaryEventProc.Text)
        ' Focus returns to the registration button after the result is shown.
        SetReceiveBinaryEventProc.Select()
    End Sub

    ''' <summary>
    ''' Casts the function object back to its concrete type and posts its _ret to the UI thread
    ''' without waiting.
    ''' </summary>
    Public Sub crwSetReceiveBinaryEventProcResultInvoker(ByVal crwFunction As CrwFunction)
        Dim crwTypedFunction As CrwSetReceiveBinaryEventProcFunction = CType(crwFunction, CrwSetReceiveBinaryEventProcFunction)
        ' GUIスレッド上で処理するためInvoke
        BeginInvoke(New CrwSetReceiveBinaryEventProcResultHandler(AddressOf crwSetReceiveBinaryEventProcResult), _
                    New Object() {crwTypedFunction._ret})
    End Sub

    ''' <summary>
    ''' Binary receive callback. It copies iDataLength bytes from the unmanaged pointer into a
    ''' managed array, renders them as two-digit hex, and shows the result in a blocking message box
    ''' before returning 0.
    ''' </summary>
    Public Function crwReceiveBinaryEventProc(ByVal iPortNo As Short, ByVal lEvent As Integer, _
        ByVal lpData As IntPtr, ByVal iDataLength As Short, ByVal pParam As Integer) As Short

        Dim wkstr1 As String
        Dim wkstr2 As String
        Dim wkstr3 As String
        Dim i As Short
        Dim strData As Byte()
        wkstr1 = iPortNo.ToString
        wkstr2 = lEvent.ToString
        wkstr3 = iDataLength.ToString
        If CDbl(rbdResDataLen.Text) <> 0# Then
            ReDim strData(iDataLength)
        Else
            ReDim strData(1)
        End If
        ' In VB, ReDim takes the upper bound, so this gives exactly iDataLength bytes. A length of
        ' 0 gives an empty array, and the hex loop below then does not run.
        ReDim strData(iDataLength - 1)

        ' When the pointer is zero nothing is copied, so the bytes stay 0 and print as "00".
        If lpData <> 0 Then
            ' アンマネージ領域から配列にコピー
            System.Runtime.InteropServices.Marshal.Copy(lpData, strData, 0, iDataLength)
        End If

        Dim wkstrAll As String
        wkstrAll = "iPortNo = " & wkstr1 & " lEvent = " & wkstr2 & " iDataLength = " & wkstr3 & " lpData = "
        For i = 0 To iDataLength - 1
            ' Hex output has no leading zero, so "0" is prefixed and the last two characters are
            ' kept. Byte 5 gives "05"; byte &HAB gives "0AB", which becomes "AB".
            wkstrAll = wkstrAll & Microsoft.VisualBasic.Right("0" & Hex(strData(i)), 2)
        Next
        ' The data is appended after the other fields. For example, bytes 04 05 with length 2 end
        ' in "lpData = 0405".
        MessageBox.Show(wkstrAll, "CallBack結果")
        crwReceiveBinaryEventProc = 0
    End Function

    ''' <summary>
    ''' Registers the comm-event procedure for the port in cepPortNo, or unregisters it by passing
    ''' Nothing. The mask is built from up to ten checkboxes. After the branch, DisplayResult is
    ''' called directly with 0 as well.
    ''' </summary>
    Private Sub SetCommEventProc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SetCommEventProc.Click
        Dim lMask As Integer 'レスポンスマスク(0:登録応答Event非通知、1:登録応答Event通知)

        Call RetMsgInitialize() '戻り値初期化

        'パラメータの設定
        If cepCheckAll.CheckState = System.Windows.Forms.CheckState.Checked Then '全てをチェックの場合
            ' All bits are set, so the individual cepCheck states are ignored.
            lMask = &HFFFFFFFF
        Else
            ' The bits are disjoint, so addition acts as OR. For example, cepCheck(0) and
            ' cepCheck(9) give &H1 + &H10000 = &H10001.
            lMask = 0 '入力値確認用変数の初期化
            If cepCheck(0).CheckState = System.Windows.Forms.CheckState.Checked Then lMask = lMask + &H1
            If cepCheck(1).CheckState = System.Windows.Forms.CheckState.Checked Then lMask = lMask + &H4
            If cepCheck(2).CheckState = System.Windows.Forms.CheckState.Checked Then lMask = lMask + &H100
            If cepCheck(3).CheckState = System.Windows.Forms.CheckState.Checked Then lMask = lMask + &H200
            If cepCheck(4).CheckState = System.Windows.Forms.CheckState.Checked Then lMask = lMask + &H400
            If cepCheck(5).CheckState = System.Windows.Forms.CheckState.Checked Then lMask = lMask + &H1000
            If cepCheck(6).CheckState = System.Windows.Forms.CheckState.Checked Then lMask = lMask + &H2000
            If cepCheck(7).CheckState = System.Windows.Forms.CheckState.Checked Then lMask = lMask + &H4000
            If cepCheck(8).CheckState = System.Windows.Forms.CheckState.Checked Then lMask = lMask + &H8000
            If cepCheck(9).CheckState = System.Windows.Forms.CheckState.Checked Then lMask = lMask + &H10000
        End If

        If cepEntry.Checked Then 'コールバック関数の登録要求の場合
            '非同期処理用：デリゲートの設定
            If CommEventCallBack Is Nothing Then CommEventCallBack = AddressOf CommEvent
            ' Filled once and reused. myCallBack3 is the delegate handed to the DLL.
            If myCallBack3 Is Nothing Then myCallBack3 = AddressOf CommEvent
            '「SetCommEventProc」ボタンの使用禁止
            SetCommEventProc.Enabled = False
            ' DLL呼び出し
            CallCrwFunction(New CrwSetCommEventProcFunction( _
              Val(cepPortNo.Text), _
              myCallBack3, _
              0, _
              lMask, _
              AddressOf crwSetCommEventProcResultInvoker))

            '「SetCommEventProc」ボタンの使用許可
            SetCommEventProc.Enabled = True
        ElseIf cepCancel.Checked Then 'コールバック関数の登録解除の場合
            '「SetCommEventProc」ボタンの使用禁止
            SetCommEventProc.Enabled = False
            ' DLL呼び出し
            CallCrwFunction(New CrwSetCommEventProcFunction( _
              Val(cepPortNo.Text), _
              Nothing, _
              0, _
              lMask, _
              AddressOf crwSetCommEventProcResultInvoker))

            '「SetCommEventProc」ボタンの使用許可
            SetCommEventProc.Enabled = True
            '「SetCommEventProc」ボタンへフォーカスセット　
            SetCommEventProc.Select()
        End If

        ' 戻り値の表示処理 ------------------------------------------------------------
        Call DisplayResult(0, SetCommEventProc.Text)
        ' -----------------------------------------------------------------------------

    End Sub

    ''' <summary>
    ''' Receives the return code plus the port and callback copied from the function object. It
    ''' shows the button caption and passes ret to DisplayResult.
    ''' </summary>
    Public Sub crwSetCommEventProcResult(ByVal ret As Short, ByVal iPortNo As Short, ByVal pCommEventProc As CallBack3)
        ' ReturnValueの出力
        LbRetValue.Text = "ReturnValue: """ & SetCommEventProc.Text & """"
        ' 戻り値の表示処理
        Call DisplayResult(ret, SetCommEventProc.Text)
        ' Focus returns to the button after the result is shown.
        SetCommEventProc.Select()
    End Sub

    ''' <summary>
    ''' The argument array must follow crwSetCommEventProcResult's parameter order: return code,
    ''' port, then callback.
    ''' </summary>
    Public Sub crwSetCommEventProcResultInvoker(ByVal crwFunction As CrwFunction)
        Dim crwTypedFunction As CrwSetCommEventProcFunction = CType(crwFunction, CrwSetCommEventProcFunction)
        ' GUIスレッド上で処理するためInvoke
        BeginInvoke(New CrwSetCommEventProcResultHandler(AddressOf crwSetCommEventProcResult), _
                    New Object() {crwTypedFunction._ret, crwTypedFunction._iPortNo, crwTypedFunction._pCommEventProc})
    End Sub

    ''' <summary>
    ''' Sends the handshake method typed in shHandshake for the port in shPortNo. The result arrives
    ''' through crwSetHandshakeResultInvoker.
    ''' </summary>
    Private Sub SetHandshake_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SetHandshake.Click
        Dim iPortNo As Short 'ポートNo
        Dim iHandshake As Integer 'ハンドシェイク方式

        SendFlag = 0 '送信中フラグクリア(常に状態が変わったことが通知されるため不要)

        Call RetMsgInitialize() '戻り値初期化

        'ハンドシェイク方式指定の設定
        iPortNo = Val(shPortNo.Text)
        ' Val returns a Double, and this assignment converts it implicitly. Text outside the
        ' target type's range raises OverflowException.
        iHandshake = Val(shHandshake.Text)

        '「SetHandshake」ボタンの使用禁止
        SetHandshake.Enabled = False
        ' DLL呼び出し
        CallCrwFunction(New CrwSetHandshakeFunction( _
          iPortNo, _
          iHandshake, _
          AddressOf crwSetHandshakeResultInvoker))

        '「SetHandshake」ボタンの使用許可
        SetHandshake.Enabled = True
        '「SetHandshake」ボタンへフォーカスセット　
        SetHandshake.Select()

    End Sub

    ''' <summary>
    ''' UI-thread display of the handshake-setting return code.
    ''' </summary>
    Public Sub crwSetHandshakeResult(ByVal ret As Short)
        ' ReturnValueの出力
        LbRetValue.Text = "ReturnValue: """ & SetHandshake.Text & """"
        ' 戻り値の表示処理
        Call DisplayResult(ret, SetHandshake.Text)
    End Sub

    ''' <summary>
    ''' Casts to CrwSetHandshakeFunction and queues crwSetHandshakeResult with _ret on the UI
    ''' thread.
    ''' </summary>
    Public Sub crwSetHandshakeResultInvoker(ByVal crwFunction As CrwFunction)
        Dim crwTypedFunction As CrwSetHandshakeFunction = CType(crwFunction, CrwSetHandshakeFunction)
        ' GUIスレッド上で処理するためInvoke
        BeginInvoke(New CrwSetHandshakeResultHandler(AddressOf crwSetHandshakeResult), _
                    New Object() {crwTypedFunction._ret})
    End Sub

    ''' <summary>
    ''' Reads the handshake status for the port in shPortNo. The local piAutoHandshake goes in only
    ''' as its initial value 0; the value shown comes from the function object's _piAutoHandshake in
    ''' the invoker.
    ''' </summary>
    Public Sub GethandshakeStatus_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles GetHandshakeStatus.Click
        Dim iPortNo As Short 'ポートNo
        Dim piAutoHandshake As Integer 'READ値格納用

        SendFlag = 0 '送信中フラグクリア(常に状態が変わったことが通知されるため不要)

        Call RetMsgInitialize() '戻り値初期化

        'ハンドシェイク方式指定の設定
        iPortNo = Val(shPortNo.Text)

        '「GetHandshakeStatus」ボタンの使用禁止
        GetHandshakeStatus.Enabled = False
        ' DLL呼び出し
        CallCrwFunction(New CrwGetHandshakeStatusFunction( _
          iPortNo, _
          piAutoHandshake, _
          AddressOf crwGethandshakeStatusResultInvoker))

        '「GetHandshakeStatus」ボタンの使用許可
        GetHandshakeStatus.Enabled = True
        '「GetHandshakeStatus」ボタンへフォーカスセット　
        GetHandshakeStatus.Select()
    End Sub

    ''' <summary>
    ''' Writes the read handshake value into ghHandshake, converting the Short to text implicitly,
    ''' then shows the return code.
    ''' </summary>
    Public Sub crwGethandshakeStatusResult(ByVal ret As Short, ByVal piAutoHandshake As Short)
        ghHandshake.Text = piAutoHandshake
        ' ReturnValueの出力
        LbRetValue.Text = "ReturnValue: """ & GetHandshakeStatus.Text & """"
        ' 戻り値の表示処理
        Call DisplayResult(ret, GetHandshakeStatus.Text)
    End Sub

    ''' <summary>
    ''' The array order, _ret then _piAutoHandshake, must match crwGethandshakeStatusResult's
    ''' parameters.
    ''' </summary>
    Public Sub crwGethandshakeStatusResultInvoker(ByVal crwFunction As CrwFunction)
        Dim crwTypedFunction As CrwGetHandshakeStatusFunction = CType(crwFunction, CrwGetHandshakeStatusFunction)
        ' GUIスレッド上で処理するためInvoke
        BeginInvoke(New CrwGethandshakeStatusResultHandler(AddressOf crwGethandshakeStatusResult), _
                    New Object() {crwTypedFunction._ret, crwTypedFunction._piAutoHandshake})
    End Sub

    ''' <summary>
    ''' Queries the CTS, DSR and RLSD line states for the port in glsPortNo. The three locals are
    ''' passed as initial zeros; the real states are read from the function object's fields in the
    ''' invoker.
    ''' </summary>
    Public Sub GetLineStatus_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles GetLineStatus.Click
        Dim iPortNo As Short 'ポートNo
        Dim iCTSLine As Short 'CTS回線状態格納用
        Dim iDSRLine As Short 'DSR回線状態格納用 
        Dim iRLSDLine As Short 'RLSD回線状態格納用 

        SendFlag = 0 '送信中フラグクリア(常に状態が変わったことが通知されるため不要)

        Call RetMsgInitialize() '戻り値初期化

        'パラメータの設定
        iPortNo = Val(glsPortNo.Text)
        '「GetLineStatus」ボタンの使用禁止
        GetLineStatus.Enabled = False
        ' DLL呼び出し
        CallCrwFunction(New CrwGetLineStatusFunction( _
          iPortNo, _
          iCTSLine, _
          iDSRLine, _
          iRLSDLine, _
          AddressOf crwGetLineStatusResultInvoker))
        '「GetLineStatus」ボタンの使用許可
        GetLineStatus.Enabled = True
        '「GetLineStatus」ボタンへフォーカスセット　
        GetLineStatus.Select()

    End Sub

    ''' <summary>
    ''' Shows each line state as text in its own box, then reports the return code.
    ''' </summary>
    Public Sub crwGetLineStatusResult(ByVal ret As Short, ByVal piCTSLine As Short, ByVal piDSRLine As Short, ByVal piRLSDLine As Short)
        glsCTS.Text = piCTSLine
        glsDSR.Text = piDSRLine
        glsRLSD.Text = piRLSDLine
        ' ReturnValueの出力
        LbRetValue.Text = "ReturnValue: """ & GetLineStatus.Text & """"
        ' 戻り値の表示処理
        Call DisplayResult(ret, GetLineStatus.Text)
    End Sub

    ''' <summary>
    ''' The values are posted in the order return code, CTS, DSR, RLSD, matching
    ''' crwGetLineStatusResult's parameters.
    ''' </summary>
    Public Sub crwGetLineStatusResultInvoker(ByVal crwFunction As CrwFunction)
        Dim crwTypedFunction As CrwGetLineStatusFunction = CType(crwFunction, CrwGetLineStatusFunction)
        ' GUIスレッド上で処理するためInvoke
        BeginInvoke(New CrwGetLineStatusResultHandler(AddressOf crwGetLineStatusResult), _
                    New Object() {crwTypedFunction._ret, crwTypedFunction._piCTSLine, crwTypedFunction._piDSRLine, crwTypedFunction._piRLSDLine})
    End Sub

    ''' <summary>
    ''' Sends the DTR, RTS and BREAK settings typed in the slc boxes for the port in slcPortNo.
    ''' </summary>
    Public Sub SetLineControl_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SetLineControl.Click
        Dim iPortNo As Short 'ポートNo
        Dim iDTR As Short 'DTR設定値
        Dim iRTS As Short 'RTS設定値 
        Dim iBREAK As Short 'BREAK設定値 

        SendFlag = 0 '送信中フラグクリア(常に状態が変わったことが通知されるため不要)

        Call RetMsgInitialize() '戻り値初期化

        'パラメータの設定
        iPortNo = Val(slcPortNo.Text)
        ' Each value is the number Val reads from its text box, so empty boxes send 0.
        iDTR = Val(slcDTR.Text)
        iRTS = Val(slcRTS.Text)
        iBREAK = Val(slcBREAK.Text)

        '「SetLineControl」ボタンの使用禁止
        SetLineControl.Enabled = False
        ' DLL呼び出し
        CallCrwFunction(New CrwSetLineControlFunction( _
          iPortNo, _
          iDTR, _
          iRTS, _
          iBREAK, _
          AddressOf crwSetLineControlResultInvoker))
        '「SetLineControl」ボタンの使用許可
        SetLineControl.Enabled = True
        '「SetLineControl」ボタンへフォーカスセット　
        SetLineControl.Select()
    End Sub

    ''' <summary>
    ''' UI-thread display of the line-control return code.
    ''' </summary>
    Public Sub crwSetLineControlResult(ByVal ret As Short)
        ' ReturnValueの出力
        LbRetValue.Text = "ReturnValue: """ & SetLineControl.Text & """"
        ' 戻り値の表示処理
        Call DisplayResult(ret, SetLineControl.Text)
    End Sub

    ''' <summary>
    ''' Casts to CrwSetLineControlFunction and queues crwSetLineControlResult with _ret.
    ''' </summary>
    Public Sub crwSetLineControlResultInvoker(ByVal crwFunction As CrwFunction)
        Dim crwTypedFunction As CrwSetLineControlFunction = CType(crwFunction, CrwSetLineControlFunction)
        ' GUIスレッド上で処理するためInvoke
        BeginInvoke(New CrwSetLineControlResultHandler(AddressOf crwSetLineControlResult), _
                    New Object() {crwTypedFunction._ret})
    End Sub

    ''' <summary>
    ''' Prepares the form: it builds the title from the application and DLL versions, ensures the
    ''' INI file exists, sets the logging checkbox from the INI, and selects defaults in the combo
    ''' boxes.
    ''' </summary>
    Private Sub Form1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim wkstr As String = String.Empty
        Dim wkver As String = String.Empty
        Dim wkstrLOGCHK As String = String.Empty
        ' LoadFlag stays True until the last line of this method. The DLL version is read from
        ' ".\PCardRW32.dll", which is relative to the current directory, while the INI path is
        ' built from Application.StartupPath.
        LoadFlag = True
        'DLLのバージョン情報の取得
        Dim MyFileVer As FileVersionInfo = FileVersionInfo.GetVersionInfo(".\PCardRW32.dll")
        'INIファイルのフルパスファイル名を取得
        INIFName = Application.StartupPath & "\PCardRW32.ini"
        wkstr = Application.ProductVersion

        wkver = wkver & MyFileVer.FileVersion
        ' The major version is concatenated onto DLLMajor's existing text and compared as text
        ' below. Starting from empty, version 2 gives "2".
        DLLMajor = DLLMajor & MyFileVer.ProductMajorPart
        Me.Text = "PCardRW32.Dll 関数Test Program VB2008 Ver:" & wkstr & " [ DLL Ver:" & wkver & " ]"
        ' If the Application/Name entry lacks the expected marker text, CreateINI is called to
        ' write the INI file.
        If ReadINI("Application", "Name", INIFName) <> "PCardRW32DLL INI File" Then
            '初期設定ファイルが無い場合 初期設定ファイルを作成
            CreateINI()
        End If

        'INIファイルからLog設定を取得する
        wkstrLOGCHK = ReadINI("Log", "Logging", INIFName)
        ' The meaning of Logging depends on the DLL major version. With "2", "0" means on and "-1"
        ' means off; with "1", "1" means on and "0" means off. Any other pair leaves ChkGetLOG as
        ' it was.
        If (DLLMajor = "2" And wkstrLOGCHK = "0") Or (DLLMajor = "1" And wkstrLOGCHK = "1") Then
            'LOG出力設定がオンの場合
            ChkGetLOG.Checked = True
        ElseIf (DLLMajor = "2" And wkstrLOGCHK = "-1") Or (DLLMajor = "1" And wkstrLOGCHK = "0") Then
            'LOG出力設定がオフの場合
            ChkGetLOG.Checked = False
        End If

        '初期値設定
        opPortNo.SelectedIndex = 0
        ' These are positions in the combo lists, so the selected values depend on the list items.
        opBaudRate.SelectedIndex = 2
        opDataBit.SelectedIndex = 1
        opParity.SelectedIndex = 1

        sdData.Text = ""
        ' Default binary send data, typed as hex digit pairs.
        TxtSdDataBin.Text = "0405"

        '初期値設定
        SendFlag = 0

        ' All three select-all boxes start unchecked, so the masks are first built from the
        ' individual checkboxes.
        repCheckAll.CheckState = System.Windows.Forms.CheckState.Unchecked

        rbepCheckALL.CheckState = System.Windows.Forms.CheckState.Unchecked

        cepCheckAll.CheckState = System.Windows.Forms.CheckState.Unchecked

        ' The flag result boxes get the standard window background.
        rdbcchfResReserveF.BackColor = System.Drawing.SystemColors.Window
        rdbcchfResRespF.BackColor = System.Drawing.SystemColors.Window
        rdbcchfResStatF.BackColor = System.Drawing.SystemColors.Window
        rdbcchfResReserveS.BackColor = System.Drawing.SystemColors.Window
        rdbcchfResRespS.BackColor = System.Drawing.SystemColors.Window
        rdbcchfResStatS.BackColor = System.Drawing.SystemColors.Window
        ' The data and length result boxes get a fixed OLE colour instead.
        rdbcchfResData.BackColor = System.Drawing.ColorTranslator.FromOle(14737632)
        rdbcchfResDataLen.BackColor = System.Drawing.ColorTranslator.FromOle(14737632)

        ' Every port combo starts at its first entry.
        cpPortNo.SelectedIndex = 0
        scrPortNo.SelectedIndex = 0
        scPortNo.SelectedIndex = 0
        rrPortNo.SelectedIndex = 0
        sdPortNo.SelectedIndex = 0
        rdPortNo.SelectedIndex = 0
        sbcPortNo.SelectedIndex = 0
        sbdPortNo.SelectedIndex = 0
        rbrPortNo.SelectedIndex = 0
        sbdqPortNo.SelectedIndex = 0
        rbdPortNo.SelectedIndex = 0
        repPortNo.SelectedIndex = 0
        rbepPortNo.SelectedIndex = 0
        cepPortNo.SelectedIndex = 0
        sdrrPortNo.SelectedIndex = 0
        sdbccPortNo.SelectedIndex = 0
        rdbccPortNo.SelectedIndex = 0
        rdbcchfPortNo.SelectedIndex = 0
        crxbcPortNo.SelectedIndex = 0
        shPortNo.SelectedIndex = 0
        glsPortNo.SelectedIndex = 0

        slcPortNo.SelectedIndex = 0
        LoadFlag = False

    End Sub

    ''' <summary>
    ''' Before the form closes, closes every port whose flag is set, then stops the three worker
    ''' threads.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        Dim lLoop As Short

        If portcount > 0 Then
            ' Port numbers are 1-based and portflag is 0-based, so port n is checked at portflag(n
            ' - 1), covering ports 1 to 256.
            For lLoop = 1 To 256 '全てのポート
                If portflag(lLoop - 1) = True Then
                    Call crwClosePort(lLoop)
                End If
            Next
        End If

        'マルチスレッドのスレッド停止
        myWorker1.TerminateThread()
        ' The workers are stopped even when no port was open.
        myWorker2.TerminateThread()
        myWorker3.TerminateThread()

    End Sub

    ''' <summary>
    ''' Shared handler for the whole cepCheck array. Only cepCheck(0) decides whether the EVT_RXCHAR
    ''' return frame and its six option buttons, indexes 0 to 5, can be used.
    ''' </summary>
    Private Sub cepCheck_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cepCheck.CheckStateChanged
        Dim Index As Short = cepCheck.GetIndex(eventSender)
        Dim i As Short

        If cepCheck(0).CheckState = System.Windows.Forms.CheckState.Checked Then
            'EVT_RXCHARの受信数にチェックを入れたら、返り値を入力可とする
            FrmEVT_RXCHAR_Return.Enabled = True
            For i = 0 To 5
                OpEVT_RXCHAR_Return(i).Enabled = True
            Next i
        Else
            'EVT_RXCHARの受信数にチェックが入っていなければ、返り値を入力不可とする
            FrmEVT_RXCHAR_Return.Enabled = False
            For i = 0 To 5
                OpEVT_RXCHAR_Return(i).Enabled = False
            Next i
        End If

    End Sub

    ''' <summary>
    ''' When select-all is checked, the ten individual boxes are locked and the EVT_RXCHAR options
    ''' are enabled. When it is cleared, the boxes are unlocked and the options again follow
    ''' cepCheck(0).
    ''' </summary>
    Private Sub cepCheckAll_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cepCheckAll.CheckStateChanged
        Dim i As Short

        If cepCheckAll.CheckState = System.Windows.Forms.CheckState.Checked Then

            'すべてに選択するにチェックが入っていたら、一旦全てのcepCheckを使用不可とする
            For i = 0 To 9
                ' Disabling keeps each box's checked state, which is used again once select-all is
                ' cleared.
                cepCheck(i).Enabled = False
            Next i

            'EVT_RXCHARの受信数と返り値を入力可とする
            FrmEVT_RXCHAR_Return.Enabled = True
            For i = 0 To 5
                OpEVT_RXCHAR_Return(i).Enabled = True
            Next i
        Else

            '上記で使用不可状態にしていた場合には、一旦全て使用可能にする
            For i = 0 To 9
                cepCheck(i).Enabled = True
            Next i

            ' Same rule as cepCheck_CheckStateChanged, reapplied because the individual boxes have
            ' just been re-enabled.
            If cepCheck(0).CheckState = System.Windows.Forms.CheckState.Checked Then
                'EVT_RXCHARの受信数にチェックを入れたら、返り値を入力可とする
                FrmEVT_RXCHAR_Return.Enabled = True
                For i = 0 To 5
                    OpEVT_RXCHAR_Return(i).Enabled = True
                Next i
            Else
                'EVT_RXCHARの受信数にチェックが入っていなければ、返り値を入力不可とする
                FrmEVT_RXCHAR_Return.Enabled = False
                For i = 0 To 5
                    OpEVT_RXCHAR_Return(i).Enabled = False
                Next i
            End If
        End If


    End Sub

    ''' <summary>
    ''' Checked sets rdbcchfiACKJudge to 0 and Unchecked sets it to 1. The Indeterminate state
    ''' leaves it unchanged.
    ''' </summary>
    Private Sub ChkSendDataBCC_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ChkSendDataBCC.CheckStateChanged


        If ChkSendDataBCC.CheckState = System.Windows.Forms.CheckState.Checked Then
            'BCCデータ付加にチェックが入っている場合は、ACKカウントは不要なので0を指定する
            rdbcchfiACKJudge.Text = 0
        ElseIf ChkSendDataBCC.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            'rdbcchfiACKJudgeの値が0の場合は1に戻す
            rdbcchfiACKJudge.Text = 1
        End If

    End Sub


    ''' <summary>
    ''' Sets sdbccACKCount from the chosen radio button: option 1 gives 1 and option 2 gives 0.
    ''' Option 3 warns the user and moves to the callback settings. Option 0 changes nothing.
    ''' </summary>
    Private Sub OpSendDataBCC_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OpSendDataBCC.CheckedChanged

        ' CheckedChanged fires for the button losing its check as well, so only the newly checked
        ' sender is acted on. Checked is read late-bound from the Object sender.
        If eventSender.Checked Then
            Dim Index As Short = OpSendDataBCC.GetIndex(eventSender)
            'ラジオボタンの状態を見て、sdbccACKCountの値を決める
            If OpSendDataBCC(1).Checked Then
                sdbccACKCount.Text = 1
            ElseIf OpSendDataBCC(2).Checked Then
                sdbccACKCount.Text = 0
            ElseIf OpSendDataBCC(3).Checked Then
                'ACK再送処理を選ばれた場合は、コールバック関数のレスポンス関数が選択されていないとACK受信のイベントを検知出来ないため、
                'レスポンス関数が選択されていない場合は、メッセージを表示し強制的に受信イベント通知を選択する
                MsgBox("事前にコールバック関数のレスポンス関数を指定してください", MsgBoxStyle.OkOnly, "コールバック関数設定警告")
                ' Switches to tab index 4 and checks EVT_RXCHAR return option 4, so the user lands
                ' on the response-callback settings.
                SSTab1.SelectedIndex = 4
                OpEVT_RXCHAR_Return(4).Checked = True
                OpEVT_RXCHAR_Return(4).Focus()
                Exit Sub
            End If

        End If

    End Sub

    ''' <summary>
    ''' Locks the eight individual rbepCheck boxes while select-all is checked and unlocks them when
    ''' it is cleared. Their checked states are kept, and the click handler ignores them while all
    ''' bits are used.
    ''' </summary>
    Private Sub rbepCheckALL_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbepCheckALL.CheckStateChanged
        Dim i As Short

        If rbepCheckALL.CheckState = System.Windows.Forms.CheckState.Checked Then
            'すべて選択を押された場合は、全てのチェックボックスの選択を無効にする

            For i = 0 To 7
                rbepCheck(i).Enabled = False
            Next i
        Else
            'チェックが外されたら、再度チェックボックスを有効にする
            For i = 0 To 7
                rbepCheck(i).Enabled = True
            Next i
        End If

    End Sub

End Class
