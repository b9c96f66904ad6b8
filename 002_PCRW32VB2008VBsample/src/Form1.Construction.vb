' Partial half of a Windows Forms form class that holds the form's shared state and its control
' fields. It creates three Worker objects, each given its own name string, when the form is
' constructed. It also holds a 256-slot Boolean array and an integer counter. The constructor only
' calls InitializeComponent, and Dispose releases the components container before handing off to
' the base form. The control fields are grouped by prefix, one set per operation panel: open port,
' send command, receive response, send data, receive data, receive binary report and RX buffer
' clear.
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'フラグ設定
    Dim portflag(255) As Boolean
    ''' <summary>
    ''' Starts at zero, and nothing in this part of the class changes it.
    ''' </summary>
    Dim portcount As Integer = 0
    ''' <summary>
    ''' Field initializers run before the constructor body, so all three workers exist before
    ''' InitializeComponent is called.
    ''' </summary>
    Dim myWorker1 As New Worker("Worker1")
    Dim myWorker2 As New Worker("Worker2")
    Dim myWorker3 As New Worker("Worker3")

    ''' <summary>
    ''' The control fields below stay Nothing until InitializeComponent assigns them, so nothing
    ''' should touch them before this call.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Managed components are released only on an explicit Dispose, when Disposing is True, and
        ' never during finalization. The Nothing check covers a form whose components container
        ' was never created.
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on both paths, whether or not the If branch ran, so the base form always releases
        ' its own resources.
        MyBase.Dispose(Disposing)
    End Sub

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls, and assigning a new object to a
    ''' field moves those handlers to it.
    ''' </summary>
    Public WithEvents crxbcPortNo As System.Windows.Forms.ComboBox
    Public WithEvents ComRXBufferClear As System.Windows.Forms.Button
    Public WithEvents FramecrwComRXBufferClear As System.Windows.Forms.GroupBox
    Public WithEvents RetMsg As System.Windows.Forms.TextBox
    Public WithEvents RetVal As System.Windows.Forms.TextBox
    Public WithEvents opParity As System.Windows.Forms.ComboBox
    Public WithEvents opDataBit As System.Windows.Forms.ComboBox
    Public WithEvents opBaudRate As System.Windows.Forms.ComboBox
    Public WithEvents opPortNo As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The op-prefixed combo boxes above supply this button's port number, baud rate, data bits and
    ''' parity.
    ''' </summary>
    Public WithEvents OpenPort As System.Windows.Forms.Button
    Public WithEvents Label81 As System.Windows.Forms.Label
    Public WithEvents Frame15 As System.Windows.Forms.GroupBox
    Public WithEvents scrPortNo As System.Windows.Forms.ComboBox
    Public WithEvents scrCmdCode As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The scr-prefixed fields group one panel's inputs and results, with command code, parameters
    ''' and timeouts in, and status, error and response data out.
    ''' </summary>
    Public WithEvents SendCommandRR As System.Windows.Forms.Button
    Public WithEvents scrResDATA As System.Windows.Forms.TextBox
    Public WithEvents scrERRSEN As System.Windows.Forms.TextBox
    Public WithEvents scrCOMSTS As System.Windows.Forms.TextBox
    Public WithEvents scrParamLen As System.Windows.Forms.TextBox
    Public WithEvents scrCmdParam As System.Windows.Forms.TextBox
    Public WithEvents scrDSRCheck As System.Windows.Forms.TextBox
    Public WithEvents scrBusyTimeOut As System.Windows.Forms.TextBox
    Public WithEvents scrTimeOut As System.Windows.Forms.TextBox
    Public WithEvents scrRecMode As System.Windows.Forms.TextBox
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The indexed names 0 to 2 form one radio group for choosing a send-command mode.
    ''' </summary>
    Public WithEvents _OpSendCommand_2 As System.Windows.Forms.RadioButton
    Public WithEvents _OpSendCommand_1 As System.Windows.Forms.RadioButton
    Public WithEvents _OpSendCommand_0 As System.Windows.Forms.RadioButton
    Public WithEvents scPortNo As System.Windows.Forms.ComboBox
    Public WithEvents scTimeOut As System.Windows.Forms.TextBox
    Public WithEvents scDSRCheck As System.Windows.Forms.TextBox
    Public WithEvents scCmdParam As System.Windows.Forms.TextBox
    Public WithEvents scParamLen As System.Windows.Forms.TextBox
    Public WithEvents SendCommand As System.Windows.Forms.Button
    Public WithEvents scCmdCode As System.Windows.Forms.ComboBox
    Public WithEvents Label22 As System.Windows.Forms.Label
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents rrPortNo As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The rr-prefixed fields serve the response-only receive, which shows the same status, error
    ''' and data outputs as the scr panel.
    ''' </summary>
    Public WithEvents ReceiveResponse As System.Windows.Forms.Button
    Public WithEvents rrResDATA As System.Windows.Forms.TextBox
    Public WithEvents rrERRSEN As System.Windows.Forms.TextBox
    Public WithEvents rrCOMSTS As System.Windows.Forms.TextBox
    Public WithEvents rrTimeOut As System.Windows.Forms.TextBox
    Public WithEvents rrRecMode As System.Windows.Forms.TextBox
    Public WithEvents rrDSRCheck As System.Windows.Forms.TextBox
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label28 As System.Windows.Forms.Label
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents rdPortNo As System.Windows.Forms.ComboBox
    Public WithEvents rdDataLen As System.Windows.Forms.TextBox
    Public WithEvents rdResData As System.Windows.Forms.TextBox
    Public WithEvents rdDSRCheck As System.Windows.Forms.TextBox
    Public WithEvents ReceiveData As System.Windows.Forms.Button
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents Label40 As System.Windows.Forms.Label
    Public WithEvents Frame5 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Kept apart from the other sd-prefixed inputs and paired with the _OpSendData radio group.
    ''' </summary>
    Public WithEvents TxtTimeSendData As System.Windows.Forms.TextBox
    Public WithEvents _OpSendData_2 As System.Windows.Forms.RadioButton
    Public WithEvents _OpSendData_1 As System.Windows.Forms.RadioButton
    Public WithEvents _OpSendData_0 As System.Windows.Forms.RadioButton
    Public WithEvents sdPortNo As System.Windows.Forms.ComboBox
    Public WithEvents SendDataQR As System.Windows.Forms.Button
    Public WithEvents sdTimeOut As System.Windows.Forms.TextBox
    Public WithEvents sdDSRCheck As System.Windows.Forms.TextBox
    Public WithEvents sdData As System.Windows.Forms.TextBox
    Public WithEvents sdDatalen As System.Windows.Forms.TextBox
    ''' <summary>
    ''' SendDataWR and SendDataQR share the sd-prefixed port, data, length and timeout fields.
    ''' </summary>
    Public WithEvents SendDataWR As System.Windows.Forms.Button
    Public WithEvents Label35 As System.Windows.Forms.Label
    Public WithEvents Label29 As System.Windows.Forms.Label
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Public WithEvents _SSTab1_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents rbrPortNo As System.Windows.Forms.ComboBox
    Public WithEvents ReceiveBinaryReport As System.Windows.Forms.Button
    Public WithEvents rbrDataLenRes As System.Windows.Forms.TextBox
    Public WithEvents rbrResDataLen As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The rbr-prefixed fields show the result of the binary report receive, with separate boxes
    ''' for the requested and received lengths.
    ''' </summary>
    Public WithEvents rbrResData As System.Windows.Forms.TextBox
End Class
