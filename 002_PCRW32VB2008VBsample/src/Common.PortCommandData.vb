Option Explicit On
Imports System.Runtime.InteropServices
' The function classes for the port, command and plain data calls, in the pattern of Common.vb:
' the constructor stores the arguments, DoCall makes the call and leaves the return in _ret and
' the driver's outputs in the fields that the Form1 invokers read.

''' <summary>
''' The driver hands back a BSTR with the port names; the result handler frees it.
''' </summary>
Public Class CrwGetPortNamesFunction
	Inherits CrwFunction
	''' <summary>
	''' Stays False until DoCall stores the driver's return; by default a Boolean return is
	''' marshaled as a four-byte Win32 BOOL.
	''' </summary>
	Public _ret As Boolean = False
	''' <summary>
	''' The constructor copies the caller's pointer value. DoCall passes this field ByRef, not the
	''' caller's variable, so the handle the driver writes back lands only here.
	''' </summary>
	Public _bpPortNames As IntPtr
	''' <summary>
	''' Whatever the caller passed in is what the driver sees on entry. The driver's count then
	''' replaces it in place.
	''' </summary>
	Public _piNumOfPort As Short

	''' <summary>
	''' ByRef on these arguments keeps no link to the caller's variables. Each value is copied into
	''' a field once, and later writes by the driver reach only the fields.
	''' </summary>
	Public Sub New(ByRef bpPortNames As IntPtr, ByRef piNumOfPort As Short, ByRef crwFunctionResultHandler As CrwFunction.CrwFunctionResultHandler)
		MyBase.New(crwFunctionResultHandler)

		_bpPortNames = bpPortNames
		_piNumOfPort = piNumOfPort
	End Sub

	Public Overrides Sub DoCall()
		' If the DLL or this entry point cannot be loaded, the marshaler throws here.
		' CrwFunction.Call then never reaches the result handler, so no invoker runs.
		_ret = crwGetPortNames(_bpPortNames, _piNumOfPort)
	End Sub

	''' <summary>
	''' No CharSet or CallingConvention is given, so the attribute's defaults apply: Ansi strings
	''' and the platform's Winapi convention.
	''' </summary>
	<DllImport("PCardRW32.dll")> _
	Private Shared Function crwGetPortNames(ByRef bpPortNames As IntPtr, ByRef piNumOfPort As Short) As Boolean
	End Function
End Class

''' <summary>
''' The four BSTRs go ByRef; what the driver writes back is in the fields after DoCall.
''' </summary>
Public Class CrwGetComDevInfoFunction
	Inherits CrwFunction
	Public _ret As Boolean = False
	Public _iPortNo As Short
	''' <summary>
	''' Each of the four pointer fields starts as the value the caller supplied and is overwritten
	''' in place by the driver, so handlers must read them from this object.
	''' </summary>
	Public _bpDriveDesc As IntPtr
	Public _bpProviderName As IntPtr
	Public _bpDriverDate As IntPtr
	Public _bpDriverVersion As IntPtr

	Public Sub New(ByVal iPortNo As Short, ByRef bpDriveDesc As IntPtr, ByRef bpProviderName As IntPtr, ByRef bpDriverDate As IntPtr, ByRef bpDriverVersion As IntPtr, ByRef crwFunctionResultHandler As CrwFunction.CrwFunctionResultHandler)
		MyBase.New(crwFunctionResultHandler)

		' _iPortNo is the only pure input here. It goes ByVal, so the call leaves it unchanged.
		_iPortNo = iPortNo
		_bpDriveDesc = bpDriveDesc
		_bpProviderName = bpProviderName
		_bpDriverDate = bpDriverDate
		_bpDriverVersion = bpDriverVersion
	End Sub

	Public Overrides Sub DoCall()
		' P/Invoke matches arguments by position, not name, so this order must follow the
		' declaration: description, provider, date, version. The declaration's third parameter is
		' named differently from its field, and that has no effect.
		_ret = crwGetComDevInfo(_iPortNo, _bpDriveDesc, _bpProviderName, _bpDriverDate, _bpDriverVersion)
	End Sub

	<DllImport("PCardRW32.dll")> _
	Private Shared Function crwGetComDevInfo(ByVal iPortNo As Short, ByRef bpDriveDesc As IntPtr, ByRef bpProviderName As IntPtr, ByRef bpDriveDate As IntPtr, ByRef bpDriverVersion As IntPtr) As Boolean
	End Function
End Class

Public Class CrwOpenPortFunction
	Inherits CrwFunction
	''' <summary>
	''' This is a Short return code, unlike the Boolean of the two port-information calls above.
	''' </summary>
	Public _ret As Short = 0
	Public _iPortNo As Short
	Public _lBaudRate As Integer
	''' <summary>
	''' Both strings are marshaled as null-terminated Ansi text. A Nothing value reaches the driver
	''' as a null pointer rather than an empty string.
	''' </summary>
	Public _lpDataBit As String
	Public _lpParity As String

	Public Sub New(ByVal iPortNo As Short, ByVal lBaudRate As Integer, ByVal lpDataBit As String, ByVal lpParity As String, ByRef crwFunctionResultHandler As CrwFunction.CrwFunctionResultHandler)
		MyBase.New(crwFunctionResultHandler)

		_iPortNo = iPortNo
		_lBaudRate = lBaudRate
		_lpDataBit = lpDataBit
		_lpParity = lpParity
	End Sub

	Public Overrides Sub DoCall()
		' Every argument goes ByVal, so after the call only _ret differs from what the constructor
		' stored.
		_ret = crwOpenPort(_iPortNo, _lBaudRate, _lpDataBit, _lpParity)
	End Sub

	<DllImport("PCardRW32.dll")> _
	Private Shared Function crwOpenPort(ByVal iPortNo As Short, ByVal lBaudRate As Integer, ByVal lpDataBit As String, ByVal lpParity As String) As Short
	End Function
End Class

Public Class CrwClosePortFunction
	Inherits CrwFunction
	Public _ret As Short = 0
	Public _iPortNo As Short

	Public Sub New(ByVal iPortNo As Short, ByRef crwFunctionResultHandler As CrwFunction.CrwFunctionResultHandler)
		MyBase.New(crwFunctionResultHandler)

		_iPortNo = iPortNo
	End Sub

	Public Overrides Sub DoCall()
		' Only _ret changes here; the port number goes ByVal.
		_ret = crwClosePort(_iPortNo)
	End Sub

	<DllImport("PCardRW32.dll")> _
	Private Shared Function crwClosePort(ByVal iPortNo As Short) As Short
	End Function
End Class

''' <summary>
''' Sends the command and receives its response in one call. The three BSTRs come back in
''' _bpCOMSTS, _bpERRSEN and _bpResDATA.
''' </summary>
Public Class CrwSendCommandRRFunction
	Inherits CrwFunction
	Public _ret As Short = 0
	Public _iPortNo As Short
	Public _iRecMode As Short
	''' <summary>
	''' _lTimeOut and _lBusyTimeOut are Integers while most other arguments are Shorts. A value
	''' beyond Short range here is fine, but the same value in a Short field would throw when
	''' assigned.
	''' </summary>
	Public _lTimeOut As Integer
	Public _lBusyTimeOut As Integer
	Public _iDSRCheck As Short
	Public _lpCommandCode As String
	Public _lpCommandParameter As String
	''' <summary>
	''' _iParameterLength is sent exactly as given. Nothing here compares it with the length of
	''' _lpCommandParameter, so the caller has to keep the two consistent.
	''' </summary>
	Public _iParameterLength As Short
	''' <summary>
	''' These three pointer fields work in both directions. The caller's starting values are handed
	''' to the driver, and the driver's outputs replace them in place.
	''' </summary>
	Public _bpCOMSTS As IntPtr
	Public _bpERRSEN As IntPtr
	Public _bpResDATA As IntPtr

	Public Sub New(ByVal iPortNo As Short, ByVal iRecMode As Short, ByVal lTimeOut As Integer, ByVal lBusyTimeOut As Integer, ByVal iDSRCheck As Short, ByVal lpCommandCode As String, ByVal lpCommandParameter As String, ByVal iParameterLength As Short, ByRef bpCOMSTS As IntPtr, ByRef bpERRSEN As IntPtr, ByRef bpResDATA As IntPtr, ByRef crwFunctionResultHandler As CrwFunction.CrwFunctionResultHandler)
		MyBase.New(crwFunctionResultHandler)

		_iPortNo = iPortNo
		_iRecMode = iRecMode
		_lTimeOut = lTimeOut
		_lBusyTimeOut = lBusyTimeOut
		_iDSRCheck = iDSRCheck
		_lpCommandCode = lpCommandCode
		_lpCommandParameter = lpCommandParameter
		_iParameterLength = iParameterLength
		_bpCOMSTS = bpCOMSTS
		_bpERRSEN = bpERRSEN
		_bpResDATA = bpResDATA
	End Sub

	Public Overrides Sub DoCall()
		' Eleven arguments are bound by position. Swapping two of the Short arguments would still
		' compile but send wrong values, so this order must match the declaration.
		_ret = crwSendCommandRR(_iPortNo, _iRecMode, _lTimeOut, _lBusyTimeOut, _iDSRCheck, _lpCommandCode, _lpCommandParameter, _iParameterLength, _bpCOMSTS, _bpERRSEN, _bpResDATA)
	End Sub

	<DllImport("PCardRW32.dll")> _
	Private Shared Function crwSendCommandRR(ByVal iPortNo As Short, ByVal iRecMode As Short, ByVal lTimeOut As Integer, ByVal lBusyTimeOut As Integer, ByVal iDSRCheck As Short, ByVal lpCommandCode As String, ByVal lpCommandParameter As String, ByVal iParameterLength As Short, ByRef bpCOMSTS As IntPtr, ByRef bpERRSEN As IntPtr, ByRef bpResDATA As IntPtr) As Short
	End Function
End Class

''' <summary>
''' Sends the command only; the response is read by CrwReceiveResponseFunction.
''' </summary>
Public Class CrwSendCommandFunction
	Inherits CrwFunction
	Public _ret As Short = 0
	Public _iPortNo As Short
	Public _lTimeOut As Integer
	''' <summary>
	''' The declaration names this parameter DSRCheck. Only position matters to P/Invoke, so the
	''' field still reaches the right slot.
	''' </summary>
	Public _iDSRCheck As Short
	Public _lpCommandCode As String
	Public _lpCommandParameter As String
	Public _iParameterLength As Short

	Public Sub New(ByVal iPortNo As Short, ByVal lTimeOut As Integer, ByVal iDSRCheck As Short, ByVal lpCommandCode As String, ByVal lpCommandParameter As String, ByVal iParameterLength As Short, ByRef crwFunctionResultHandler As CrwFunction.CrwFunctionResultHandler)
		MyBase.New(crwFunctionResultHandler)

		_iPortNo = iPortNo
		_lTimeOut = lTimeOut
		_iDSRCheck = iDSRCheck
		_lpCommandCode = lpCommandCode
		_lpCommandParameter = lpCommandParameter
		_iParameterLength = iParameterLength
	End Sub

	Public Overrides Sub DoCall()
		' No pointer is passed ByRef, so _ret is the only output. The response has to be fetched
		' by a separate receive call.
		_ret = crwSendCommand(_iPortNo, _lTimeOut, _iDSRCheck, _lpCommandCode, _lpCommandParameter, _iParameterLength)
	End Sub

	<DllImport("PCardRW32.dll")> _
	Private Shared Function crwSendCommand(ByVal iPortNo As Short, ByVal lTimeOut As Integer, ByVal DSRCheck As Short, ByVal lpCommandCode As String, ByVal lpCommandParameter As String, ByVal iParameterLength As Short) As Short
	End Function
End Class

Public Class CrwReceiveResponseFunction
	Inherits CrwFunction
	Public _ret As Short = 0
	Public _iPortNo As Short
	''' <summary>
	''' The receive mode, timeout and DSR flag go ByVal, as in the combined send-and-receive call.
	''' No command or busy timeout is sent.
	''' </summary>
	Public _iRecMode As Short
	Public _lTimeOut As Integer
	Public _iDSRCheck As Short
	Public _bpCOMSTS As IntPtr
	Public _bpERRSEN As IntPtr
	Public _bpResDATA As IntPtr

	Public Sub New(ByVal iPortNo As Short, ByVal iRecMode As Short, ByVal lTimeOut As Integer, ByVal iDSRCheck As Short, ByRef bpCOMSTS As IntPtr, ByRef bpERRSEN As IntPtr, ByRef bpResDATA As IntPtr, ByRef crwFunctionResultHandler As CrwFunction.CrwFunctionResultHandler)
		MyBase.New(crwFunctionResultHandler)

		_iPortNo = iPortNo
		_iRecMode = iRecMode
		_lTimeOut = lTimeOut
		_iDSRCheck = iDSRCheck
		_bpCOMSTS = bpCOMSTS
		_bpERRSEN = bpERRSEN
		_bpResDATA = bpResDATA
	End Sub

	Public Overrides Sub DoCall()
		' The three output pointers are filled here the same way as in CrwSendCommandRRFunction.
		_ret = crwReceiveResponse(_iPortNo, _iRecMode, _lTimeOut, _iDSRCheck, _bpCOMSTS, _bpERRSEN, _bpResDATA)
	End Sub

	<DllImport("PCardRW32.dll")> _
	Private Shared Function crwReceiveResponse(ByVal iPortNo As Short, ByVal iRecMode As Short, ByVal lTimeOut As Integer, ByVal iDSRCheck As Short, ByRef bpCOMSTS As IntPtr, ByRef bpERRSEN As IntPtr, ByRef bpResDATA As IntPtr) As Short
	End Function
End Class

''' <summary>
''' The caller owns _lpData; the result handler frees it after the call.
''' </summary>
Public Class CrwSendDataWRFunction
	Inherits CrwFunction
	Public _ret As Short = 0
	Public _iPortNo As Short
	Public _lTimeOut As Integer
	Public _iDSRCheck As Short
	''' <summary>
	''' The pointer goes ByVal, so the driver gets the buffer's address, not a copy. The memory must
	''' therefore stay allocated at least until DoCall returns.
	''' </summary>
	Public _lpData As IntPtr
	''' <summary>
	''' As a Short, this length can describe at most 32767 bytes, and a negative value is passed on
	''' unchecked.
	''' </summary>
	Public _iDataLength As Short

	Public Sub New(ByVal iPortNo As Short, ByVal lTimeOut As Integer, ByVal iDSRCheck As Short, ByVal lpData As IntPtr, ByVal iDataLength As Short, ByRef crwFunctionResultHandler As CrwFunction.CrwFunctionResultHandler)
		MyBase.New(crwFunctionResultHandler)

		_iPortNo = iPortNo
		_lTimeOut = lTimeOut
		_iDSRCheck = iDSRCheck
		_lpData = lpData
		_iDataLength = iDataLength
	End Sub

	Public Overrides Sub DoCall()
		' Only _ret is written back; the data pointer and length go in unchanged.
		_ret = crwSendDataWR(_iPortNo, _lTimeOut, _iDSRCheck, _lpData, _iDataLength)
	End Sub

	<DllImport("PCardRW32.dll")> _
	Private Shared Function crwSendDataWR(ByVal iPortNo As Short, ByVal lTimeOut As Integer, ByVal iDSRCheck As Short, ByVal lpData As IntPtr, ByVal iDataLength As Short) As Short
	End Function
End Class

''' <summary>
''' The same arguments as CrwSendDataWRFunction.
''' </summary>
Public Class CrwSendDataQRFunction
	Inherits CrwFunction
	Public _ret As Short = 0
	Public _iPortNo As Short
	Public _lTimeOut As Integer
	Public _iDSRCheck As Short
	''' <summary>
	''' This is passed as a raw address, as in CrwSendDataWRFunction, with the same rule that the
	''' buffer must outlive DoCall.
	''' </summary>
	Public _lpData As IntPtr
	Public _iDataLength As Short

	Public Sub New(ByVal iPortNo As Short, ByVal lTimeOut As Integer, ByVal iDSRCheck As Short, ByVal lpData As IntPtr, ByVal iDataLength As Short, ByRef crwFunctionResultHandler As CrwFunction.CrwFunctionResultHandler)
		MyBase.New(crwFunctionResultHandler)

		_iPortNo = iPortNo
		_lTimeOut = lTimeOut
		_iDSRCheck = iDSRCheck
		_lpData = lpData
		_iDataLength = iDataLength
	End Sub

	Public Overrides Sub DoCall()
		' This calls a separate entry point from the WR variant, with the same argument order.
		_ret = crwSendDataQR(_iPortNo, _lTimeOut, _iDSRCheck, _lpData, _iDataLength)
	End Sub

	<DllImport("PCardRW32.dll")> _
	Private Shared Function crwSendDataQR(ByVal iPortNo As Short, ByVal lTimeOut As Integer, ByVal iDSRCheck As Short, ByVal lpData As IntPtr, ByVal iDataLength As Short) As Short
	End Function
End Class

''' <summary>
''' The received data comes back as a BSTR in _bpResDATA and its length in _iDataLength.
''' </summary>
Public Class CrwReceiveDataFunction
	Inherits CrwFunction
	Public _ret As Short = 0
	Public _iPortNo As Short
	Public _iDSRCheck As Short
	Public _bpResDATA As IntPtr
	''' <summary>
	''' It goes ByRef, so the value given to the constructor is what the driver sees on entry, and
	''' the driver's received count replaces it.
	''' </summary>
	Public _iDataLength As Short

	Public Sub New(ByVal iPortNo As Short, ByVal iDSRCheck As Short, ByRef bpResDATA As IntPtr, ByRef iDataLength As Short, ByRef crwFunctionResultHandler As CrwFunction.CrwFunctionResultHandler)
		MyBase.New(crwFunctionResultHandler)

		_iPortNo = iPortNo
		_iDSRCheck = iDSRCheck
		_bpResDATA = bpResDATA
		_iDataLength = iDataLength
	End Sub

	Public Overrides Sub DoCall()
		' Both _bpResDATA and _iDataLength are updated in place, so the invoker must read both
		' from this object.
		_ret = crwReceiveData(_iPortNo, _iDSRCheck, _bpResDATA, _iDataLength)
	End Sub

	<DllImport("PCardRW32.dll")> _
	Private Shared Function crwReceiveData(ByVal iPortNo As Short, ByVal iDSRCheck As Short, ByRef bpResDATA As IntPtr, ByRef piDataLength As Short) As Short
	End Function
End Class

''' <summary>
''' Sends _lpData and receives the answer: a BSTR in _bpResDATA and its length in _piDataLength.
''' </summary>
Public Class CrwSendDataRRFunction
	Inherits CrwFunction
	Public _ret As Short = 0
	Public _iPortNo As Short
	''' <summary>
	''' The retry count is handed to the driver as is; this code does no retrying of its own.
	''' </summary>
	Public _iRetryCount As Short
	Public _lTimeOut As Integer
	Public _iDSRCheck As Short
	Public _lpData As IntPtr
	''' <summary>
	''' This length describes the outgoing buffer and goes ByVal. _piDataLength is a separate field
	''' that goes ByRef for the answer's length.
	''' </summary>
	Public _iDataLength As Short
	Public _bpResDATA As IntPtr
	Public _piDataLength As Short

	Public Sub New(ByVal iPortNo As Short, ByVal iRetryCount As Short, ByVal lTimeOut As Integer, ByVal iDSRCheck As Short, ByVal lpData As IntPtr, ByVal iDataLength As Short, ByRef bpResDATA As IntPtr, ByRef piDataLength As Short, ByRef crwFunctionResultHandler As CrwFunction.CrwFunctionResultHandler)
		MyBase.New(crwFunctionResultHandler)

		_iPortNo = iPortNo
		_iRetryCount = iRetryCount
		_lTimeOut = lTimeOut
		_iDSRCheck = iDSRCheck
		_lpData = lpData
		_iDataLength = iDataLength
		_bpResDATA = bpResDATA
		_piDataLength = piDataLength
	End Sub

	Public Overrides Sub DoCall()
		' Eight arguments are bound by position. The two Short lengths sit apart, with the reply
		' pointer between them, which keeps the input and output lengths from being confused only
		' if this order follows the declaration.
		_ret = crwSendDataRR(_iPortNo, _iRetryCount, _lTimeOut, _iDSRCheck, _lpData, _iDataLength, _bpResDATA, _piDataLength)
	End Sub

	<DllImport("PCardRW32.dll")> _
	Private Shared Function crwSendDataRR(ByVal iPortNo As Short, ByVal iRetryCount As Short, ByVal lTimeOut As Integer, ByVal iDSRCheck As Short, ByVal lpData As IntPtr, ByVal iDataLength As Short, ByRef bpResDATA As IntPtr, ByRef piDataLength As Short) As Short
	End Function
End Class
