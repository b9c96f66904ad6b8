' Declares the form's designer-created controls, along with the native entry points the form uses
' to drive a serial-port device and to handle memory, strings and INI settings. Every device call
' except crwGetPortNames takes the port number as its first argument, so the number given to
' crwOpenPort is the one the later send, receive, event and line-control calls pass. Replies come
' back either through ByRef IntPtr outputs set by the library or through caller-owned buffers, and
' the RtlMoveMemory and BSTR helpers copy that memory into managed arrays. The delegate fields
' keep the callbacks registered with the library reachable from the form.
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.Compatibility

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class Form1
	Inherits System.Windows.Forms.Form

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	''' <summary>
	''' WithEvents lets Handles clauses in this class bind to these controls' events, and assigning
	''' a new control to the field moves those handlers to it.
	''' </summary>
	Friend WithEvents ChkGetLOG As System.Windows.Forms.CheckBox
	Friend WithEvents _SSTab1_TabPage6 As System.Windows.Forms.TabPage
	Friend WithEvents opThreadMain As System.Windows.Forms.RadioButton
	Friend WithEvents opThreadWorker3 As System.Windows.Forms.RadioButton
	Friend WithEvents opThreadWorker2 As System.Windows.Forms.RadioButton
	Friend WithEvents opThreadWorker1 As System.Windows.Forms.RadioButton
	Friend WithEvents label As System.Windows.Forms.Label
	Friend WithEvents Runningthread As System.Windows.Forms.TextBox
	Friend WithEvents ChksdDataBin As System.Windows.Forms.CheckBox
	Friend WithEvents TxtSdDataBin As System.Windows.Forms.TextBox
	Friend WithEvents TxtrdResDataBin As System.Windows.Forms.TextBox

#Region " Declare command "

	''' <summary>
	''' The Integer parameters carry raw addresses, so this form can only hold 32-bit pointers; the
	''' IntPtr and Byte() overloads of RtlMoveMemory below do not have that limit.
	''' </summary>
	Public Declare Sub MoveMemory Lib "kernel32" Alias "RtlMoveMemory" (ByVal Destination As Integer, ByVal Source As Integer, ByVal Length As Integer)

	Public myCallBack As CallBack
	Public myCallBack2 As CallBack2
	Public myCallBack3 As CallBack3

	'Delegate routine for event processing and variable for Invoke control
	Dim SendFlag As Short
	Dim PauseTimems As Single
	''' <summary>
	''' Storing each callback delegate in a field keeps it from being garbage-collected while the
	''' native library still holds its function pointer.
	''' </summary>
	Public BinaryEventCallBack As BinaryEventDelegate
	Public ResponseEventCallBack As ResponseEventDelegate
	Dim LoadFlag As Boolean
	''' <summary>
	''' Used with crwSetCommEventProc; it is kept as a field for the same reason as the public
	''' callback fields above.
	''' </summary>
	Dim CommEventCallBack As CommEventDelegate

	'Thread control variable

#End Region

#Region " Muledll(pCardRW32.dll) "
	''' <summary>
	''' The library writes a pointer to the port-name data into bpPortNames and the count into
	''' piNumOfPort; the Boolean result reports success.
	''' </summary>
	<DllImport("PCardRW32.dll", EntryPoint:="crwGetPortNames")> _
	Private Shared Function crwGetPortNames(ByRef bpPortNames As IntPtr, ByRef piNumOfPort As Short) As Boolean
	End Function

	''' <summary>
	''' Each of the four ByRef IntPtr arguments receives a pointer written by the library for one
	''' piece of driver information about the given port.
	''' </summary>
	<DllImport("PCardRW32.dll", EntryPoint:="crwGetComDevInfo")> _
	Private Shared Function crwGetComDevInfo(ByVal iPortNo As Short, ByRef bpDriveDesc As IntPtr, ByRef bpProviderName As IntPtr, ByRef bpDriveDate As IntPtr, ByRef bpDriverVersion As IntPtr) As Boolean
	End Function

	''' <summary>
	''' The String arguments are marshaled as null-terminated ANSI text, since no CharSet is given;
	''' the Short result is the library's status code.
	''' </summary>
	<DllImport("PCardRW32.dll", EntryPoint:="crwOpenPort")> _
	Private Shared Function crwOpenPort(ByVal iPortNo As Short, ByVal lBaudRate As Integer, ByVal lpDataBit As String, ByVal lpParity As String) As Short
	End Function
	<DllImport("PCardRW32.dll", EntryPoint:="crwClosePort")> _
	Private Shared Function crwClosePort(ByVal iPortNo As Short) As Short
	End Function

	''' <summary>
	''' Apart from lBusyTimeOut, its arguments are the union of those of crwSendCommand and
	''' crwReceiveResponse below, so it can stand in for that pair called in sequence.
	''' </summary>
	<DllImport("PCardRW32.dll", EntryPoint:="crwSendCommandRR")> _
	Private Shared Function crwSendCommandRR(ByVal iPortNo As Short, ByVal iRecMode As Short, ByVal lTimeOut As Integer, ByVal lBusyTimeOut As Integer, ByVal iDSRCheck As Short, ByVal lpCommandCode As String, ByVal lpCommandParameter As String, ByVal iParameterLength As Short, ByRef bpCOMSTS As IntPtr, ByRef bpERRSEN As IntPtr, ByRef bpResDATA As IntPtr) As Short
	End Function
	<DllImport("PCardRW32.dll", EntryPoint:="crwSendCommand")> _
	Private Shared Function crwSendCommand(ByVal iPortNo As Short, ByVal lTimeOut As Integer, ByVal DSRCheck As Short, ByVal lpCommandCode As String, ByVal lpCommandParameter As String, ByVal iParameterLength As Short) As Short
	End Function
	<DllImport("PCardRW32.dll", EntryPoint:="crwReceiveResponse")> _
	Private Shared Function crwReceiveResponse(ByVal iPortNo As Short, ByVal iRecMode As Short, ByVal lTimeOut As Integer, ByVal iDSRCheck As Short, ByRef bpCOMSTS As IntPtr, ByRef bpERRSEN As IntPtr, ByRef bpResDATA As IntPtr) As Short
	End Function

	''' <summary>
	''' lpData must point to unmanaged memory that the caller fills and keeps valid for the call;
	''' iDataLength is a Short, so a single call sends at most 32767 bytes.
	''' </summary>
	<DllImport("PCardRW32.dll", EntryPoint:="crwSendDataWR")> _
	Private Shared Function crwSendDataWR(ByVal iPortNo As Short, ByVal lTimeOut As Integer, ByVal iDSRCheck As Short, ByVal lpData As IntPtr, ByVal iDataLength As Short) As Short
	End Function
	<DllImport("PCardRW32.dll", EntryPoint:="crwSendDataQR")> _
	Private Shared Function crwSendDataQR(ByVal iPortNo As Short, ByVal lTimeOut As Integer, ByVal iDSRCheck As Short, ByVal lpData As IntPtr, ByVal iDataLength As Short) As Short
	End Function
	''' <summary>
	''' On return, bpResDATA points to the received bytes and piDataLength holds their count.
	''' </summary>
	<DllImport("PCardRW32.dll", EntryPoint:="crwReceiveData")> _
	Private Shared Function crwReceiveData(ByVal iPortNo As Short, ByVal iDSRCheck As Short, ByRef bpResDATA As IntPtr, ByRef piDataLength As Short) As Short
	End Function

	''' <summary>
	''' Adds iRetryCount to a send and returns the reply through the same pointer-and-length pair
	''' that crwReceiveData uses.
	''' </summary>
	<DllImport("PCardRW32.dll", EntryPoint:="crwSendDataRR")> _
	Private Shared Function crwSendDataRR(ByVal iPortNo As Short, ByVal iRetryCount As Short, ByVal lTimeOut As Integer, ByVal iDSRCheck As Short, ByVal lpData As IntPtr, ByVal iDataLength As Short, ByRef bpResDATA As IntPtr, ByRef piDataLength As Short) As Short
	End Function
	''' <summary>
	''' iACKCheck here and iACKResponse in crwReceiveDataBCC are flags controlling acknowledgement
	''' handling for data exchanged in this BCC-framed form.
	''' </summary>
	<DllImport("PCardRW32.dll", EntryPoint:="crwSendDataBCC")> _
	Private Shared Function crwSendDataBCC(ByVal iPortNo As Short, ByVal iACKCheck As Short, ByVal iRetryCount As Short, ByVal lTimeOut As Integer, ByVal iDSRCheck As Short, ByVal lpData As IntPtr, ByVal iDataLength As Short) As Short
	End Function
	<DllImport("PCardRW32.dll", EntryPoint:="crwReceiveDataBCC")> _
	Private Shared Function crwReceiveDataBCC(ByVal iPortNo As Short, ByVal iACKResponse As Short, ByVal lTimeOut As Integer, ByVal iDSRCheck As Short, ByRef bpResDATA As IntPtr, ByRef piDataLength As Short) As Short
	End Function
	''' <summary>
	''' Splits the reply into six separate field pointers, in two groups of reserve, response and
	''' status, plus the data pointer and its length.
	''' </summary>
	<DllImport("PCardRW32.dll", EntryPoint:="crwReceiveDataBCCHF")> _
	Private Shared Function crwReceiveDataBCCHF(ByVal iPortNo As Short, ByVal iACKJudge As Short, ByVal lTimeOut As Integer, ByVal iDSRCheck As Short, ByRef bpResReserveF As IntPtr, ByRef bpResRespF As IntPtr, ByRef bpResStatF As IntPtr, ByRef bpResReserveS As IntPtr, ByRef bpResRespS As IntPtr, ByRef bpResStatS As IntPtr, ByRef bpResDATA As IntPtr, ByRef piDataLength As Short) As Short
	End Function

	''' <summary>
	''' Unlike most calls here, it returns Boolean rather than a Short status.
	''' </summary>
	<DllImport("PCardRW32.dll", EntryPoint:="crwComRXBufferClear")> _
	Private Shared Function crwComRXBufferClear(ByVal iPortNo As Short) As Boolean
	End Function

	''' <summary>
	''' lpSendData is a managed Byte() that the marshaler passes directly. lpReceiveData must be a
	''' caller-allocated buffer of at least iReceiveDataLength bytes, and piDataLengthReceived
	''' reports how many of those bytes were filled.
	''' </summary>
	<DllImport("PCardRW32.dll", EntryPoint:="crwSendBinaryCommandRR")> _
	Private Shared Function crwSendBinaryCommandRR(ByVal iPortNo As Short, ByVal lTimeout As Integer, ByVal iRetryCount As Short, ByVal iDSRCheck As Short, ByVal iCTSCheck As Short, ByVal lpSendData As Byte(), ByVal iSendDataLength As Integer, ByVal pTimeOut As Integer, ByVal lpReceiveData As IntPtr, ByVal iReceiveDataLength As Short, ByRef piDataLengthReceived As Short) As Short
	End Function
	''' <summary>
	''' The send length is a Short here, even though crwSendBinaryCommandRR takes an Integer for its
	''' send length.
	''' </summary>
	<DllImport("PCardRW32.dll", EntryPoint:="crwSendBinaryData")> _
	Private Shared Function crwSendBinaryData(ByVal iPortNo As Short, ByVal lTimeout As Integer, ByVal iRetryCount As Short, ByVal iDSRCheck As Short, ByVal iCTSCheck As Short, ByVal lpData As Byte(), ByVal iDataLength As Short) As Short
	End Function
	''' <summary>
	''' lpData is a caller buffer of iDataLength bytes; piDataLength returns the count actually
	''' received.
	''' </summary>
	<DllImport("PCardRW32.dll", EntryPoint:="crwReceiveBinaryReport")> _
	Private Shared Function crwReceiveBinaryReport(ByVal iPortNo As Short, ByVal lTimeOut As Integer, ByVal iRetryCount As Short, ByVal iDSRCheck As Short, ByVal iCTSCheck As Short, ByVal lpData As IntPtr, ByVal iDataLength As Short, ByRef piDataLength As Short) As Short
	End Function

	<DllImport("PCardRW32.dll", EntryPoint:="crwSendBinaryDataQR")> _
	Private Shared Function crwSendBinaryDataQR(ByVal iPortNo As Short, ByVal lTimeOut As Integer, ByVal iDSRCheck As Short, ByVal iCTSCheck As Short, ByVal lpData As Byte(), ByVal iDataLength As Short) As Short
	End Function
	''' <summary>
	''' Same buffer contract as crwReceiveBinaryReport, but without the retry and CTS arguments.
	''' </summary>
	<DllImport("PCardRW32.dll", EntryPoint:="crwReceiveBinaryData")> _
	Private Shared Function crwReceiveBinaryData(ByVal iPortNo As Short, ByVal lTimeOut As Integer, ByVal iDSRCheck As Short, ByVal lpData As IntPtr, ByVal iDataLength As Short, ByRef piDataLength As Short) As Short
	End Function

	''' <summary>
	''' The delegate is marshaled to a native function pointer that the library stores, so the
	''' delegate instance passed here must stay referenced for as long as events can arrive. pParam
	''' is an Integer and can only carry 32-bit values.
	''' </summary>
	<DllImport("PCardRW32.dll", EntryPoint:="crwSetResponseEventProc")> _
	Private Shared Function crwSetResponseEventProc(ByVal iPortNo As Short, ByVal iRecMode As Short, ByVal lTimeOut As Integer, ByVal pResponseEventProc As ResponseEventDelegate, ByVal pParam As Integer, ByVal lEvent As Integer) As Short
	End Function
	''' <summary>
	''' Takes BinaryEventDelegate under the same lifetime rule as crwSetResponseEventProc.
	''' </summary>
	<DllImport("PCardRW32.dll", EntryPoint:="crwSetReceiveBinaryEventProc")> _
	Private Shared Function crwSetReceiveBinaryEventProc(ByVal iPortNo As Short, ByVal lTimeOut As Integer, ByVal pReceiveBinaryEventProc As BinaryEventDelegate, ByVal pParam As Integer, ByVal lEvent As Integer) As Short
	End Function
	<DllImport("PCardRW32.dll", EntryPoint:="crwSetCommEventProc")> _
	Private Shared Function crwSetCommEventProc(ByVal iPortNo As Short, ByVal pCommEventProc As CommEventDelegate, ByVal pParam As Integer, ByVal lEvent As Integer) As Short
	End Function

	''' <summary>
	''' Sets whether later calls check the DSR and CTS input lines for this port.
	''' </summary>
	<DllImport("PCardRW32.dll", EntryPoint:="crwComDSRCTSsw")> _
	Private Shared Function crwComDSRCTSsw(ByVal iPortNo As Short, ByVal iDSRCheck As Short, ByVal iCTSCheck As Short) As Short
	End Function

	<DllImport("PCardRW32.dll", EntryPoint:="crwSetHandshake")> _
	Private Shared Function crwSetHandshake(ByVal iPortNo As Short, ByVal iHandshake As Short) As Short
	End Function
	''' <summary>
	''' Reads the handshake state selected by crwSetHandshake back through piAutoHandshake.
	''' </summary>
	<DllImport("PCardRW32.dll", EntryPoint:="crwGetHandshakeStatus")> _
	Private Shared Function crwGetHandshakeStatus(ByVal iPortNo As Short, ByRef piAutoHandshake As Short) As Short
	End Function
	''' <summary>
	''' Each ByRef Short receives the current state of one modem input line.
	''' </summary>
	<DllImport("PCardRW32.dll", EntryPoint:="crwGetLineStatus")> _
	Private Shared Function crwGetLineStatus(ByVal iPortNo As Short, ByRef piCTSLine As Short, ByRef piDSRLine As Short, ByRef piRLSDLine As Short) As Short
	End Function
	''' <summary>
	''' Drives the DTR and RTS output lines and the break condition, one Short per line.
	''' </summary>
	<DllImport("PCardRW32.dll", EntryPoint:="crwSetLineControl")> _
	Private Shared Function crwSetLineControl(ByVal iPortNo As Short, ByVal iDTRLine As Short, ByVal iRTSLine As Short, ByVal iBreakLine As Short) As Short
	End Function

	''' <summary>
	''' Allocates a BSTR of len bytes copied from the ANSI form of sz, so embedded zero bytes are
	''' kept; the result must be released with SysFreeString.
	''' </summary>
	<DllImport("OleAut32.dll", EntryPoint:="SysAllocStringByteLen", ExactSpelling:=True, CharSet:=CharSet.Ansi)> _
	Private Shared Function SysAllocStringByteLen(ByVal sz As String, ByVal len As Integer) As IntPtr
	End Function
	''' <summary>
	''' Reads the byte length stored in the BSTR header instead of scanning for a terminator, so
	''' data containing zeros is measured in full.
	''' </summary>
	<DllImport("OleAut32.dll", EntryPoint:="SysStringByteLen", ExactSpelling:=True, CharSet:=CharSet.Ansi)> _
	Private Shared Function SysStringByteLen(ByVal bstr As IntPtr) As Integer
	End Function
	<DllImport("OleAut32.dll", EntryPoint:="SysFreeString", ExactSpelling:=True, CharSet:=CharSet.Ansi)> _
	Private Shared Function SysFreeString(ByVal bstr As IntPtr) As Integer
	End Function
	''' <summary>
	''' Counts bytes up to the first zero byte of the ANSI form of sz.
	''' </summary>
	<DllImport("Kernel32.dll", EntryPoint:="lstrlenA", ExactSpelling:=True, CharSet:=CharSet.Ansi)> _
	Private Shared Function lstrlenA(ByVal sz As String) As Integer
	End Function
	''' <summary>
	''' Each overload copies Length bytes. A Byte() argument is pinned and passed as the address of
	''' its first element, so Length must not exceed either buffer.
	''' </summary>
	<DllImport("KERNEL32.DLL", EntryPoint:="RtlMoveMemory", ExactSpelling:=True, SetLastError:=True, CallingConvention:=CallingConvention.StdCall)> _
	Private Shared Sub RtlMoveMemory(ByVal Destination As IntPtr, ByVal Source As IntPtr, ByVal Length As UInteger)
	End Sub
	<DllImport("KERNEL32.DLL", EntryPoint:="RtlMoveMemory", ExactSpelling:=True, SetLastError:=True, CallingConvention:=CallingConvention.StdCall)> _
	Private Shared Sub RtlMoveMemory(ByVal Destination As [Byte](), ByVal Source As [Byte](), ByVal Length As UInteger)
	End Sub
	<DllImport("KERNEL32.DLL", EntryPoint:="RtlMoveMemory", ExactSpelling:=True, SetLastError:=True, CallingConvention:=CallingConvention.StdCall)> _
	Private Shared Sub RtlMoveMemory(ByVal Destination As IntPtr, ByVal Source As [Byte](), ByVal Length As UInteger)
	End Sub
	<DllImport("KERNEL32.DLL", EntryPoint:="RtlMoveMemory", ExactSpelling:=True, SetLastError:=True, CallingConvention:=CallingConvention.StdCall)> _
	Private Shared Sub RtlMoveMemory(ByVal Destination As [Byte](), ByVal Source As IntPtr, ByVal Length As UInteger)
	End Sub

	''' <summary>
	''' CharSet.Auto selects the wide-character API on NT-based Windows. The value is copied into
	''' lpReturnedString, truncated to nSize characters, and the result is the number of characters
	''' copied, not counting the terminator.
	''' </summary>
	<DllImport("KERNEL32.DLL", EntryPoint:="GetPrivateProfileString", CharSet:=CharSet.Auto)> _
	Private Shared Function GetPrivateProfileString(ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As System.Text.StringBuilder, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
	End Function
	''' <summary>
	''' Without a CharSet, the ANSI entry point is used; a nonzero result means the write succeeded.
	''' </summary>
	<DllImport("KERNEL32.DLL", EntryPoint:="WritePrivateProfileString")> _
	Private Shared Function WritePrivateProfileString(ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
	End Function
	''' <summary>
	''' Returns nDefault when the key is missing or the file cannot be read.
	''' </summary>
	<DllImport("KERNEL32.DLL", EntryPoint:="GetPrivateProfileInt", CharSet:=CharSet.Auto)> _
	Private Shared Function GetPrivateProfileInt(ByVal lpAppName As String, ByVal lpKeyName As String, ByVal nDefault As Integer, ByVal lpFileName As String) As Integer
	End Function

#End Region

End Class
