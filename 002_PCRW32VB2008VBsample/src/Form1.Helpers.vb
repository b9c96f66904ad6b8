' Helpers for a sample form that moves strings and bytes between managed code and unmanaged ANSI
' BSTRs or HGlobal blocks, reads and writes an INI file through the Win32 profile functions, and
' starts device-library calls from button clicks. A click handler builds a Crw function object
' with a completion callback and passes it to CallCrwFunction. The callback uses BeginInvoke to
' hand the results to a handler on the UI thread, which fills in the controls and frees the
' returned BSTR. CreateINI needs INIFName and DLLMajor to be set before it is called.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Runtime.InteropServices
Partial Friend Class Form1
	Inherits System.Windows.Forms.Form
	
	'----------------------------------------------------------------------------------
	'[VB2008 sample form - Form1.vb]
	'----------------------------------------------------------------------------------
    Private Shared INIFName As String = String.Empty, DLLMajor As String = String.Empty
	
	''' <summary>
	''' Allocates a BSTR sized by the lstrlenA byte count of the ANSI text. A Nothing input becomes
	''' a zero-length BSTR, not a null pointer. The caller owns the result and must release it with
	''' DeleteAnsiBSTR or Marshal.FreeBSTR.
	''' </summary>
	Private Shared Function ConvertStringToAnsiBSTR(ByVal str As String) As IntPtr
		If str Is Nothing Then
			str = String.Empty
		End If
		Return SysAllocStringByteLen(str, lstrlenA(str))
	End Function
	
	''' <summary>
	''' Takes the length from the BSTR's byte-length prefix instead of scanning for a terminator, so
	''' it reads exactly that many bytes. A zero pointer returns an empty string.
	''' </summary>
	Private Shared Function ConvertAnsiBSTRToString(ByVal bstr As IntPtr) As String
		If bstr = IntPtr.Zero Then
			Return String.Empty
		End If
		Return Marshal.PtrToStringAnsi(bstr, SysStringByteLen(bstr))
	End Function
	
	''' <summary>
	''' Returns True when the declared SysFreeString result is zero or positive.
	''' </summary>
	Public Shared Function DeleteAnsiBSTR(ByVal bstr As IntPtr) As Boolean
		Return SysFreeString(bstr) >= 0
	End Function
	
	''' <summary>
	''' Allocates one byte more than the data and writes a zero after it, so the block also works as
	''' a terminated ANSI string. For example, 5 bytes give a 6-byte block with the zero at offset
	''' 5. Nothing returns IntPtr.Zero. Free the block with Marshal.FreeHGlobal, for example through
	''' UnmanagedBufferToByteArray.
	''' </summary>
	Private Shared Function ByteArrayToUnmanagedBuffer(ByVal value() As Byte) As IntPtr
		
		If value Is Nothing Then Return IntPtr.Zero
		Dim NewValue As IntPtr = Marshal.AllocHGlobal(value.Length + 1)
		RtlMoveMemory(NewValue, value, CType(value.Length, UInteger))
		' The target address is the first byte after the copied data.
		RtlMoveMemory(CType(NewValue.ToInt32() + value.Length, IntPtr), New Byte(0) {}, 1)
		Return NewValue
	End Function
	
    ''' <summary>
    ''' This overload always frees the unmanaged block after copying.
    ''' </summary>
    Private Shared Function UnmanagedBufferToByteArray(ByRef value As IntPtr, ByVal Length As UInteger) As Byte()
        Return UnmanagedBufferToByteArray(value, Length, True)
    End Function

	''' <summary>
	''' Copies Length bytes into a new array. When Deallocate is True, it frees the HGlobal block
	''' and sets the caller's pointer to zero through ByRef, so that variable no longer points at
	''' released memory. A zero pointer returns Nothing.
	''' </summary>
	Private Shared Function UnmanagedBufferToByteArray(ByRef value As IntPtr, ByVal Length As UInteger, ByVal Deallocate As Boolean) As Byte()

	    If value = IntPtr.Zero Then Return Nothing
	    Dim NewValue(Length - 1) As Byte
		
		RtlMoveMemory(NewValue, value, Length)
		If Deallocate Then
			Marshal.FreeHGlobal(value)
			value = IntPtr.Zero
		End If
		
		Return NewValue
	End Function
	
	''' <summary>
	''' Uses an empty default and a 256-character buffer. A missing section or key gives an empty
	''' string, and longer values come back cut to the buffer.
	''' </summary>
	Private Shared Function ReadINI(ByVal Section As String, ByVal Entry As String, ByVal FileID As String) As String
		Dim Buffer As New System.Text.StringBuilder, Res As Integer
		Buffer.Capacity = 256
        Res = GetPrivateProfileString(Section, Entry, "", Buffer, Buffer.Capacity, FileID)
		ReadINI = Buffer.ToString()
	End Function
	
    ''' <summary>
    ''' Writes a single key, creating the section or file if needed. The API result is not checked.
    ''' </summary>
    Private Shared Sub WriteINI(ByVal Section As String, ByVal Entry As String, ByVal EntryData As String, ByVal fileid As String)
        Dim Res As Integer
		
        Res = WritePrivateProfileString(Section, Entry, EntryData, fileid)
    End Sub
	
    ''' <summary>
    ''' Writes the default settings to INIFName. DLLMajor "2" writes Logging "-1", "1" writes "0",
    ''' and any other value writes an empty string.
    ''' </summary>
    Private Shared Sub CreateINI()
        Dim DLLLOG As String = String.Empty
        If DLLMajor = "2" Then
            DLLLOG = "-1"
        ElseIf DLLMajor = "1" Then
            DLLLOG = "0"
        End If
		
        WriteINI("Application", "Name", "PCardRW32DLL INI File", INIFName)
        WriteINI("Log", "Logging", DLLLOG, INIFName)
        ' VB does not treat the backslashes as escapes, so both are written to the file exactly as
        ' they appear.
        WriteINI("Log", "LogFileName", ".\\PCardRW32_%03d.log", INIFName)
        WriteINI("Delay", "Delay", "0", INIFName)
        WriteINI("TimeOut", "WriteFileTimeOut", "5000", INIFName)
    End Sub
	
    ''' <summary>
    ''' Clears the output boxes and disables the button while the call runs. The results arrive
    ''' later through crwGetPortNamesResultInvoker, not from this method.
    ''' </summary>
    Private Sub GetPortNames_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles GetPortNames.Click
		
		'crwGetPortNames
		
        Dim _bpPortNames As IntPtr, _piNumOfPort As Short
		
        ' This BSTR is created and freed around the call but never passed to it.
        Dim FuncPortNames As IntPtr = ConvertStringToAnsiBSTR(String.Empty)
		
        RetMsgInitialize()
        SendFlag = 0
		
        Me.PortNames.Text = ""
        NumOfPort.Text = ""
		
        _bpPortNames = 0
        GetPortNames.Enabled = False

        ' The button is enabled again as soon as CallCrwFunction returns.
        CallCrwFunction(New CrwGetPortNamesFunction(_bpPortNames, _piNumOfPort, AddressOf Me.crwGetPortNamesResultInvoker))
        System.Runtime.InteropServices.Marshal.FreeBSTR(FuncPortNames)

        GetPortNames.Enabled = True
        GetPortNames.Select()
    End Sub

    ''' <summary>
    ''' Runs on the UI thread because the invoker queues it with BeginInvoke. The label shows the
    ''' button caption, not the returned value. The BSTR is converted twice on success, and it is
    ''' freed on both paths, so this handler owns bpPortNames and nothing may use it afterwards.
    ''' </summary>
    Public Sub crwGetPortNamesResult(ByVal ret As Boolean, ByVal bpPortNames As IntPtr, ByVal piNumOfPort As Short)
        Me.LbRetValue.Text = "ReturnValue: " & Chr(34) & Me.GetPortNames.Text & Chr(34)

        If ret Then
            Me.PortNames.Text = ConvertAnsiBSTRToString(bpPortNames)
            ToolTip1.SetToolTip(Me.PortNames, ConvertAnsiBSTRToString(bpPortNames))
            Me.NumOfPort.Text = piNumOfPort.ToString()

            Me.RetVal.Text = "TRUE"
        Else
            Me.RetVal.Text = "FALSE"
        End If

        Marshal.FreeBSTR(bpPortNames)

    End Sub


    ''' <summary>
    ''' Runs when the queued function finishes and may be on another thread. BeginInvoke queues the
    ''' result handler on the UI thread without blocking, and passes the three result fields in the
    ''' same order as the handler's parameters.
    ''' </summary>
    Public Sub crwGetPortNamesResultInvoker(ByVal completedFunction As CrwFunction)
        Dim portNamesFunction As CrwGetPortNamesFunction = CType(completedFunction, CrwGetPortNamesFunction)
        Me.BeginInvoke(New CrwGetPortNamesResultHandler(AddressOf Me.crwGetPortNamesResult), New Object() {portNamesFunction._ret, portNamesFunction._bpPortNames, portNamesFunction._piNumOfPort})
    End Sub

	''' <summary>
	''' Passes four empty ANSI BSTRs as the command, parameter and device-info buffer arguments. The
	''' results come back through crwGetComDevInfoResultInvoker.
	''' </summary>
	Private Sub GetComDevInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GetComDevInfo.Click
		
        Dim Cmd As IntPtr = ConvertStringToAnsiBSTR(String.Empty)
        Dim FuncParam As IntPtr = ConvertStringToAnsiBSTR(String.Empty), opbDevInfoBuf As IntPtr, dwDevInfoBufLen As IntPtr
        opbDevInfoBuf = ConvertStringToAnsiBSTR(String.Empty)
        dwDevInfoBufLen = ConvertStringToAnsiBSTR(String.Empty)
        '## 最新のコマンド復命に対応;20100308COM_No6
        '------------------------------------
        RetMsgInitialize()
        ' Val reads leading digits, so "3a" gives 3 and non-numeric text gives 0. CShort fails for
        ' numbers outside the Short range.
        Dim opPortNo_Renamed As Short = CShort(Val(Me.opPortNo.Text))

        Me.GetComDevInfo.Enabled = False

        CallCrwFunction(New CrwGetComDevInfoFunction(opPortNo_Renamed, Cmd, FuncParam, opbDevInfoBuf, dwDevInfoBufLen, AddressOf Me.crwGetComDevInfoResultInvoker))

        Me.GetComDevInfo.Enabled = True
        GetComDevInfo.Select()
    End Sub


#Region "Add COM serise 2007.12.13"


	''' <summary>
	''' These controls are declared WithEvents so that Handles clauses, such as those on
	''' GetComDevInfo and GetPortNames, can bind to their events.
	''' </summary>
	Public WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents ComDSRCTSsw As System.Windows.Forms.Button
    Public WithEvents ChDSRsw As System.Windows.Forms.CheckBox
    Public WithEvents ChCTSsw As System.Windows.Forms.CheckBox
    Public WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Public WithEvents shPortNo As System.Windows.Forms.ComboBox
    Public WithEvents ghHandshake As System.Windows.Forms.TextBox
    Public WithEvents shHandshake As System.Windows.Forms.TextBox
    Public WithEvents SetHandshake As System.Windows.Forms.Button
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents GetHandshakeStatus As System.Windows.Forms.Button
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Public WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents glsPortNo As System.Windows.Forms.ComboBox
    Public WithEvents glsCTS As System.Windows.Forms.TextBox
    Public WithEvents GetLineStatus As System.Windows.Forms.Button
    Public WithEvents Label24 As System.Windows.Forms.Label
    Public WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Public WithEvents Label23 As System.Windows.Forms.Label
    Public WithEvents slcBREAK As System.Windows.Forms.TextBox
    Public WithEvents Label26 As System.Windows.Forms.Label
    Public WithEvents slcRTS As System.Windows.Forms.TextBox
    Public WithEvents Label27 As System.Windows.Forms.Label
    Public WithEvents slcPortNo As System.Windows.Forms.ComboBox
    Public WithEvents slcDTR As System.Windows.Forms.TextBox
    Public WithEvents SetLineControl As System.Windows.Forms.Button
    Public WithEvents Label30 As System.Windows.Forms.Label
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents glsRLSD As System.Windows.Forms.TextBox
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents glsDSR As System.Windows.Forms.TextBox
    Public WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Public WithEvents LbComDevInfo_3 As System.Windows.Forms.Label
    Public WithEvents LbComDevInfo_2 As System.Windows.Forms.Label
    Public WithEvents LbComDevInfo_1 As System.Windows.Forms.Label
    Public WithEvents LbComDevInfo_0 As System.Windows.Forms.Label
    Public WithEvents GetComDevInfo As System.Windows.Forms.Button
    Public WithEvents Frame16 As System.Windows.Forms.GroupBox
    Public WithEvents cpPortNo As System.Windows.Forms.ComboBox
    Public WithEvents ClosePort As System.Windows.Forms.Button
    Public WithEvents Label90 As System.Windows.Forms.Label
    Public WithEvents Frame7 As System.Windows.Forms.GroupBox
    Public WithEvents NumOfPort As System.Windows.Forms.TextBox
    Public WithEvents PortNames As System.Windows.Forms.TextBox
    Public WithEvents GetPortNames As System.Windows.Forms.Button
	Public WithEvents Label45 As System.Windows.Forms.Label
#End Region

End Class
