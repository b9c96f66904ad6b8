' Wraps each PCardRW32.dll function the program uses in a small command object derived from
' CrwFunction. The constructor only copies the call's arguments into public fields and hands the
' result handler to the base class. DoCall then passes those fields to a private DllImport
' declaration and stores the native Short return code in _ret. Where a declaration takes a
' parameter ByRef, the field itself is passed, so anything the native function writes back is read
' from that field after DoCall, not from the variable given to the constructor. The objects share
' no state, so the only order needed is to construct, call DoCall, and then read _ret and any
' output fields.
Option Explicit On
Imports PCRW32_VB2008
Imports System.Runtime.InteropServices
Public Class CrwSendDataBCCFunction
    Inherits CrwFunction
	''' <summary>
	''' Holds the native return code; it stays 0 until DoCall runs, so reading it before the call
	''' gives a value that cannot be told apart from a native return of 0.
	''' </summary>
	Public _ret As Short = 0
	Public _iPortNo As Short
	Public _iACKCheck As Short
	Public _iRetryCount As Short
	Public _lTimeOut As Integer
	Public _iDSRCheck As Short
	''' <summary>
	''' Passed by value as a raw address, so the bytes must already sit in unmanaged memory that the
	''' caller owns and keeps valid until DoCall returns; _iDataLength is the only length the native
	''' side is given.
	''' </summary>
	Public _lpData As IntPtr
    Public _iDataLength As Short

	''' <summary>
	''' Stores the arguments and makes no native call; nothing reaches the device until DoCall.
	''' </summary>
	Public Sub New(ByVal iPortNo As Short, ByVal iACKCheck As Short, ByVal iRetryCount As Short, ByVal lTimeOut As Integer, ByVal iDSRCheck As Short, ByVal lpData As IntPtr, ByVal iDataLength As Short, ByRef crwFunctionResultHandler As CrwFunction.CrwFunctionResultHandler)
		MyBase.New(crwFunctionResultHandler)

		_iPortNo = iPortNo
		_iACKCheck = iACKCheck
		_iRetryCount = iRetryCount
		_lTimeOut = lTimeOut
		_iDSRCheck = iDSRCheck
		_lpData = lpData
		_iDataLength = iDataLength
	End Sub

    Public Overrides Sub DoCall()
		' Field values are read at call time, so any field changed between construction and DoCall
		' is what gets sent.
		_ret = crwSendDataBCC(_iPortNo, _iACKCheck, _iRetryCount, _lTimeOut, _iDSRCheck, _lpData, _iDataLength)
	End Sub

	''' <summary>
	''' With no EntryPoint given, the export is found by this method's name, and each parameter's
	''' width must match the native signature: Short is 16 bits and Integer is 32 bits.
	''' </summary>
	<DllImport("PCardRW32.dll")> _
	Private Shared Function crwSendDataBCC(ByVal iPortNo As Short, ByVal iACKCheck As Short, ByVal iRetryCount As Short, ByVal lTimeOut As Integer, ByVal iDSRCheck As Short, ByVal lpData As IntPtr, ByVal iDataLength As Short) As Short
	End Function
End Class

Public Class CrwReceiveDataBCCFunction
    Inherits CrwFunction
	Public _ret As Short = 0
	Public _iPortNo As Short
	Public _iACKResponse As Short
	Public _lTimeOut As Integer
	Public _iDSRCheck As Short
	''' <summary>
	''' Declared ByRef in the import, so after DoCall this field holds whatever address the native
	''' function left in it rather than the one passed to the constructor.
	''' </summary>
	Public _bpResDATA As IntPtr
    Public _piDataLength As Short

	''' <summary>
	''' piDataLength is taken ByVal, so it only seeds _piDataLength; the caller's variable never
	''' sees the length produced by the native call.
	''' </summary>
	Public Sub New(ByVal iPortNo As Short, ByVal iACKResponse As Short, ByVal lTimeOut As Integer, ByVal iDSRCheck As Short, ByVal bpResDATA As IntPtr, ByVal piDataLength As Short, ByRef crwFunctionResultHandler As CrwFunction.CrwFunctionResultHandler)
		MyBase.New(crwFunctionResultHandler)

		_iPortNo = iPortNo
		_iACKResponse = iACKResponse
		_lTimeOut = lTimeOut
		_iDSRCheck = iDSRCheck
		_bpResDATA = bpResDATA
		_piDataLength = piDataLength
	End Sub

    Public Overrides Sub DoCall()
		' Passing the two fields to ByRef parameters lets the native function overwrite _bpResDATA
		' and _piDataLength in place, and results are read from them afterwards.
		_ret = crwReceiveDataBCC(_iPortNo, _iACKResponse, _lTimeOut, _iDSRCheck, _bpResDATA, _piDataLength)
	End Sub

	<DllImport("PCardRW32.dll")> _
	Private Shared Function crwReceiveDataBCC(ByVal iPortNo As Short, ByVal iACKResponse As Short, ByVal lTimeOut As Integer, ByVal iDSRCheck As Short, ByRef bpResDATA As IntPtr, ByRef piDataLength As Short) As Short
	End Function
End Class

Public Class CrwReceiveDataBCCHFFunction
    Inherits CrwFunction
	Public _ret As Short = 0
	Public _iPortNo As Short
	Public _iACKJudge As Short
	Public _lTimeOut As Integer
	Public _iDSRCheck As Short
	''' <summary>
	''' The six F/S address fields and _bpResDATA are all passed ByRef below, so each can be
	''' replaced by the native call, just like _piDataLength.
	''' </summary>
	Public _bpResReserveF As IntPtr
	Public _bpResRespF As IntPtr
	Public _bpResStatF As IntPtr
	Public _bpResReserveS As IntPtr
	Public _bpResRespS As IntPtr
	Public _bpResStatS As IntPtr
	Public _bpResDATA As IntPtr
    Public _piDataLength As Short

	Public Sub New(ByVal iPortNo As Short, ByVal iACKJudge As Short, ByVal lTimeOut As Integer, ByVal iDSRCheck As Short, ByVal bpResReserveF As IntPtr, ByVal bpResRespF As IntPtr, ByVal bpResStatF As IntPtr, ByVal bpResReserveS As IntPtr, ByVal bpResRespS As IntPtr, ByVal bpResStatS As IntPtr, ByVal bpResDATA As IntPtr, ByVal piDataLength As Short, ByRef crwFunctionResultHandler As CrwFunction.CrwFunctionResultHandler)
		MyBase.New(crwFunctionResultHandler)

		_iPortNo = iPortNo
		_iACKJudge = iACKJudge
		_lTimeOut = lTimeOut
		_iDSRCheck = iDSRCheck
		_bpResReserveF = bpResReserveF
		_bpResRespF = bpResRespF
		_bpResStatF = bpResStatF
		_bpResReserveS = bpResReserveS
		_bpResRespS = bpResRespS
		_bpResStatS = bpResStatS
		_bpResDATA = bpResDATA
		_piDataLength = piDataLength
	End Sub

    Public Overrides Sub DoCall()
		' Argument order here must follow the import exactly, because every pointer has the same
		' IntPtr type and a swapped pair would still compile.
		_ret = crwReceiveDataBCC(_iPortNo, _iACKJudge, _lTimeOut, _iDSRCheck, _bpResReserveF, _bpResRespF, _bpResStatF, _bpResReserveS, _bpResRespS, _bpResStatS, _bpResDATA, _piDataLength)
	End Sub

	''' <summary>
	''' EntryPoint binds this private name to the export crwReceiveDataBCCHF; the name matches the
	''' one in CrwReceiveDataBCCFunction, but each is private to its own class, so they do not
	''' clash.
	''' </summary>
	<DllImport("PCardRW32.dll", EntryPoint:="crwReceiveDataBCCHF")> _
	Private Shared Function crwReceiveDataBCC(ByVal iPortNo As Short, ByVal iACKJudge As Short, ByVal lTimeOut As Integer, ByVal iDSRCheck As Short, ByRef bpResReserveF As IntPtr, ByRef bpResRespF As IntPtr, ByRef bpResStatF As IntPtr, ByRef bpResReserveS As IntPtr, ByRef bpResRespS As IntPtr, ByRef bpResStatS As IntPtr, ByRef bpResDATA As IntPtr, ByRef piDataLength As Short) As Short
	End Function
End Class

Public Class CrwComRXBufferClearFunction
    Inherits CrwFunction
	Public _ret As Short = 0
	Public _iPortNo As Short

	Public Sub New(ByVal iPortNo As Short, ByRef crwFunctionResultHandler As CrwFunction.CrwFunctionResultHandler)
		MyBase.New(crwFunctionResultHandler)

		_iPortNo = iPortNo
	End Sub

	Public Overrides Sub DoCall()
		' Takes only a port number and has no output fields, so _ret is the whole result.
		_ret = crwComRXBufferClear(_iPortNo)
	End Sub

	<DllImport("PCardRW32.dll")> _
	Private Shared Function crwComRXBufferClear(ByVal iPortNo As Short) As Short
	End Function
End Class

Public Class CrwSendBinaryCommandRRFunction
    Inherits CrwFunction
	Public _ret As Short = 0
	Public _iPortNo As Short
	Public _lTimeOut As Integer
	Public _iRetryCount As Short
	Public _iDSRCheck As Short
	Public _iCTSCheck As Short
	''' <summary>
	''' Only the array reference is kept, so changes the caller makes to its array before DoCall
	''' change the bytes sent; the array is marshalled as a pointer to its first element.
	''' </summary>
	Public _lpSendData() As Byte
	Public _iSendDataLength As Short
	Public _pTimeOut As Integer
	Public _lpReceiveData As IntPtr
	Public _iReceiveDataLength As Short
	''' <summary>
	''' The native side writes the received count here; the ByRef constructor argument is only
	''' copied in, so the count is read from this field after DoCall.
	''' </summary>
	Public _piDataLengthReceived As Short

	Public Sub New(ByVal iPortNo As Short, ByVal lTimeOut As Integer, ByVal iRetryCount As Short, ByVal iDSRCheck As Short, ByVal iCTSCheck As Short, ByVal lpSendData() As Byte, ByVal iSendDataLength As Short, ByVal pTimeOut As Integer, ByVal lpReceiveData As IntPtr, ByVal iReceiveDataLength As Short, ByRef piDataLengthReceived As Short, ByRef crwFunctionResultHandler As CrwFunction.CrwFunctionResultHandler)
		MyBase.New(crwFunctionResultHandler)

		_iPortNo = iPortNo
		_lTimeOut = lTimeOut
		_iRetryCount = iRetryCount
		_iDSRCheck = iDSRCheck
		_iCTSCheck = iCTSCheck
		_lpSendData = lpSendData
		_iSendDataLength = iSendDataLength
		_pTimeOut = pTimeOut
		_lpReceiveData = lpReceiveData
		_iReceiveDataLength = iReceiveDataLength
		_piDataLengthReceived = piDataLengthReceived
	End Sub

	Public Overrides Sub DoCall()
		' _lpReceiveData is a caller-owned unmanaged buffer passed ByVal, and _iReceiveDataLength
		' is the only size the native side is told about it.
		_ret = crwSendBinaryCommandRR(_iPortNo, _lTimeOut, _iRetryCount, _iDSRCheck, _iCTSCheck, _lpSendData, _iSendDataLength, _pTimeOut, _lpReceiveData, _iReceiveDataLength, _piDataLengthReceived)
	End Sub

	<DllImport("PCardRW32.dll")> _
    Private Shared Function crwSendBinaryCommandRR(ByVal iPortNo As Short, ByVal lTimeOut As Integer, ByVal iRetryCount As Short, ByVal iDSRCheck As Short, ByVal iCTSCheck As Short, ByVal lpSendData() As Byte, ByVal iSendDataLength As Short, ByVal pTimeOut As Integer, ByVal lpReceiveData As IntPtr, ByVal iReceiveDataLength As Short, ByRef piDataLengthReceived As Short) As Short
	End Function
End Class

Public Class CrwSendBinaryDataFunction
    Inherits CrwFunction
	Public _ret As Short = 0
	Public _iPortNo As Short
	Public _lTimeOut As Integer
	Public _iRetryCount As Short
	Public _iDSRCheck As Short
	Public _iCTSCheck As Short
	''' <summary>
	''' Passed as a pointer to the first element together with _iDataLength; the array's own Length
	''' is not sent, so the two must be kept consistent by the caller.
	''' </summary>
	Public _lpData() As Byte
    Public _iDataLength As Short

    Public Sub New(ByVal iPortNo As Short, ByVal lTimeOut As Integer, ByVal iRetryCount As Short, ByVal iDSRCheck As Short, ByVal iCTSCheck As Short, ByVal lpData() As Byte, ByVal iDataLength As Short, ByRef crwFunctionResultHandler As CrwFunction.CrwFunctionResultHandler)
		MyBase.New(crwFunctionResultHandler)

		_iPortNo = iPortNo
		_lTimeOut = lTimeOut
		_iRetryCount = iRetryCount
		_iDSRCheck = iDSRCheck
		_iCTSCheck = iCTSCheck
		_lpData = lpData
		_iDataLength = iDataLength
	End Sub

	Public Overrides Sub DoCall()
		' Same argument order as the import, which adds retry and CTS settings compared with the
		' BCC send.
		_ret = crwSendBinaryData(_iPortNo, _lTimeOut, _iRetryCount, _iDSRCheck, _iCTSCheck, _lpData, _iDataLength)
	End Sub

	<DllImport("PCardRW32.dll")> _
	Private Shared Function crwSendBinaryData(ByVal iPortNo As Short, ByVal lTimeOut As Integer, ByVal iRetryCount As Short, ByVal iDSRCheck As Short, ByVal iCTSCheck As Short, ByVal lpData() As Byte, ByVal iDataLength As Short) As Short
	End Function
End Class

Public Class CrwReceiveBinaryReportFunction
    Inherits CrwFunction
	Public _ret As Short = 0
	Public _iPortNo As Short
	Public _lTimeOut As Integer
	Public _iRetryCount As Short
	Public _iDSRCheck As Short
	Public _iCTSCheck As Short
	''' <summary>
	''' The buffer address is passed ByVal, so the native call writes into memory at this address,
	''' which the caller must keep allocated until DoCall returns.
	''' </summary>
	Public _lpData As IntPtr
	Public _iDataLength As Short
	''' <summary>
	''' The import takes this parameter ByRef, so after DoCall it holds the length reported by the
	''' native function; _iDataLength is passed separately and is not updated.
	''' </summary>
	Public _piDataLength As Short

    Public Sub New(ByVal iPortNo As Short, ByVal lTimeOut As Integer, ByVal iRetryCount As Short, ByVal iDSRCheck As Short, ByVal iCTSCheck As Short, ByVal lpData As IntPtr, ByVal iDataLength As Short, ByVal piDataLength As Short, ByRef crwFunctionResultHandler As CrwFunction.CrwFunctionResultHandler)
		MyBase.New(crwFunctionResultHandler)

		_iPortNo = iPortNo
		_lTimeOut = lTimeOut
		_iRetryCount = iRetryCount
		_iDSRCheck = iDSRCheck
		_iCTSCheck = iCTSCheck
		_lpData = lpData
		_iDataLength = iDataLength
		_piDataLength = piDataLength

	End Sub

	Public Overrides Sub DoCall()
		_ret = crwReceiveBinaryReport(_iPortNo, _lTimeOut, _iRetryCount, _iDSRCheck, _iCTSCheck, _lpData, _iDataLength, _piDataLength)
	End Sub

	<DllImport("PCardRW32.dll")> _
	Private Shared Function crwReceiveBinaryReport(ByVal iPortNo As Short, ByVal lTimeOut As Integer, ByVal iRetryCount As Short, ByVal iDSRCheck As Short, ByVal iCTSCheck As Short, ByVal lpData As IntPtr, ByVal iDataLength As Short, ByRef piDataLength As Short) As Short
	End Function
End Class

''' <summary>
''' The import takes no retry count, unlike CrwSendBinaryDataFunction, so the constructor has one
''' parameter fewer and the order of the remaining Short arguments differs.
''' </summary>
Public Class CrwSendBinaryDataQRFunction
    Inherits CrwFunction
	Public _ret As Short = 0
	Public _iPortNo As Short
	Public _lTimeOut As Integer
	Public _iDSRCheck As Short
	Public _iCTSCheck As Short
	Public _lpData() As Byte
	Public _iDataLength As Short
    Public Sub New(ByVal iPortNo As Short, ByVal lTimeOut As Integer, ByVal iDSRCheck As Short, ByVal iCTSCheck As Short, ByVal lpData() As Byte, ByVal iDataLength As Short, ByRef crwFunctionResultHandler As CrwFunction.CrwFunctionResultHandler)
		MyBase.New(crwFunctionResultHandler)

		_iPortNo = iPortNo
		_lTimeOut = lTimeOut
		_iDSRCheck = iDSRCheck
		_iCTSCheck = iCTSCheck
		_lpData = lpData
		_iDataLength = iDataLength
	End Sub
	Public Overrides Sub DoCall()
		' The array is passed as in the other binary sends; an empty or Nothing array gives the
		' native side no bytes behind the pointer, whatever _iDataLength says.
		_ret = crwSendBinaryDataQR(_iPortNo, _lTimeOut, _iDSRCheck, _iCTSCheck, _lpData, _iDataLength)
	End Sub

	<DllImport("PCardRW32.dll")> _
	Private Shared Function crwSendBinaryDataQR(ByVal iPortNo As Short, ByVal lTimeOut As Integer, ByVal iDSRCheck As Short, ByVal iCTSCheck As Short, ByVal lpData() As Byte, ByVal iDataLength As Short) As Short
	End Function
End Class

Public Class CrwReceiveBinaryDataFunction
    Inherits CrwFunction
	Public _ret As Short = 0
	Public _iPortNo As Short
	Public _lTimeOut As Integer
	Public _iDSRCheck As Short
	''' <summary>
	''' A caller-owned unmanaged buffer whose address is passed ByVal; received bytes are found
	''' there, not in any field, after DoCall.
	''' </summary>
	Public _lpData As IntPtr
	Public _iDataLength As Short
	Public _piDataLength As Short

    Public Sub New(ByVal iPortNo As Short, ByVal lTimeOut As Integer, ByVal iDSRCheck As Short, ByVal lpData As IntPtr, ByVal iDataLength As Short, ByVal piDataLength As Short, ByRef crwFunctionResultHandler As CrwFunction.CrwFunctionResultHandler)
		MyBase.New(crwFunctionResultHandler)

		_iPortNo = iPortNo
		_lTimeOut = lTimeOut
		_iDSRCheck = iDSRCheck
		_lpData = lpData
		_iDataLength = iDataLength
        _piDataLength = piDataLength
	End Sub

	Public Overrides Sub DoCall()
		' Only _piDataLength is ByRef in the import, so it is the one field this call can change
		' besides _ret.
		_ret = crwReceiveBinaryData(_iPortNo, _lTimeOut, _iDSRCheck, _lpData, _iDataLength, _piDataLength)
	End Sub

	<DllImport("PCardRW32.dll")> _
	Private Shared Function crwReceiveBinaryData(ByVal iPortNo As Short, ByVal lTimeOut As Integer, ByVal iDSRCheck As Short, ByVal lpData As IntPtr, ByVal iDataLength As Short, ByRef piDataLength As Short) As Short
	End Function
End Class

Public Class CrwComDSRCTSswFunction
    Inherits CrwFunction
	Public _ret As Short = 0
	Public _iPortNo As Short
	Public _iDSRCheck As Short
	Public _iCTSCheck As Short

	Public Sub New(ByVal iPortNo As Short, ByVal iDSRCheck As Short, ByVal iCTSCheck As Short, ByRef crwFunctionResultHandler As CrwFunction.CrwFunctionResultHandler)
		MyBase.New(crwFunctionResultHandler)

		_iPortNo = iPortNo
		_iDSRCheck = iDSRCheck
		_iCTSCheck = iCTSCheck
	End Sub

	Public Overrides Sub DoCall()
		' Both switch values are passed through unchanged; their meaning is decided by the native
		' library.
		_ret = crwComDSRCTSsw(_iPortNo, _iDSRCheck, _iCTSCheck)
	End Sub

	<DllImport("PCardRW32.dll")> _
	Private Shared Function crwComDSRCTSsw(ByVal iPortNo As Short, ByVal iDSRCheck As Short, ByVal iCTSCheck As Short) As Short
	End Function
End Class

Public Class CrwSetResponseEventProcFunction
    Inherits CrwFunction
	Public _ret As Short = 0
	Public _iRecMode As Short
	Public _iPortNo As Short
	Public _lTimeOut As Integer
        ''' <summary>
        ''' Native code receives only a pointer made from this callback; keeping it in a field keeps
        ''' it reachable while this wrapper is, so dropping the wrapper while the library may still
        ''' call back risks the target being collected.
        ''' </summary>
        Public _pResponseEventProc As CallBack
        Public _lParam As Integer
        Public _lEvent As Short

        Public Sub New(ByVal iPortNo As Short, ByVal iRecMode As Short, ByVal lTimeOut As Integer, ByVal pResponseEventProc As CallBack, ByVal lParam As Integer, ByVal lEvent As Short, ByRef crwFunctionResultHandler As CrwFunction.CrwFunctionResultHandler)
            MyBase.New(crwFunctionResultHandler)

            _iPortNo = iPortNo
            _iRecMode = iRecMode
            _lTimeOut = lTimeOut
            ' _lParam is stored as a 32-bit Integer and _lEvent as a 16-bit Short, matching the
            ' import's widths.
            _pResponseEventProc = pResponseEventProc
            _lParam = lParam
            _lEvent = lEvent
        End Sub

	Public Overrides Sub DoCall()
		' The argument order differs from the constructor's: the port comes before the receive
		' mode here too, but any new caller should check it against the import.
		_ret = crwSetResponseEventProc(_iPortNo, _iRecMode, _lTimeOut, _pResponseEventProc, _lParam, _lEvent)
	End Sub

	<DllImport("PCardRW32.dll")> _
	Private Shared Function crwSetResponseEventProc(ByVal iPortNo As Short, ByVal iRecMode As Short, ByVal lTimeOut As Integer, ByVal pResponseEventProc As CallBack, ByVal lParam As Integer, ByVal lEvent As Short) As Short
	End Function
End Class

Public Class CrwSetReceiveBinaryEventProcFunction
    Inherits CrwFunction
	Public _ret As Short = 0
	Public _iPortNo As Short
	Public _lTimeOut As Integer
	''' <summary>
	''' Kept in a field for the same reason as the response callback: it stays reachable only while
	''' this wrapper does.
	''' </summary>
	Public _pReceiveBinaryEventProc As CallBack2
    Public _pParam As Integer
    Public _lEvent As Short

    Public Sub New(ByVal iPortNo As Short, ByVal lTimeOut As Integer, ByVal pReceiveBinaryEventProc As CallBack2, ByVal pParam As Integer, ByVal lEvent As Short, ByRef crwFunctionResultHandler As CrwFunction.CrwFunctionResultHandler)
        MyBase.New(crwFunctionResultHandler)

        _iPortNo = iPortNo
        _lTimeOut = lTimeOut
        _pReceiveBinaryEventProc = pReceiveBinaryEventProc
        _pParam = pParam
        _lEvent = lEvent
    End Sub

	Public Overrides Sub DoCall()
		' Registers the callback; whether and when it fires is decided by the native library after
		' this call returns.
		_ret = crwSetReceiveBinaryEventProc(_iPortNo, _lTimeOut, _pReceiveBinaryEventProc, _pParam, _lEvent)
	End Sub

	<DllImport("PCardRW32.dll")> _
	Private Shared Function crwSetReceiveBinaryEventProc(ByVal iPortNo As Short, ByVal lTimeOut As Integer, ByVal pReceiveBinaryEventProc As CallBack2, ByVal pParam As Integer, ByVal lEvent As Short) As Short
	End Function
End Class
Public Class CrwSetCommEventProcFunction
    Inherits CrwFunction
    Public _ret As Short = 0
    Public _iPortNo As Short
    Public _pCommEventProc As CallBack3
    Public _pParam As Integer
    ''' <summary>
    ''' Declared Integer here, while the event fields of the other two registration wrappers are
    ''' Short; the width has to follow each import's own signature.
    ''' </summary>
    Public _lEvent As Integer
    Public Sub New(ByVal iPortNo As Short, ByVal pCommEventProc As CallBack3, ByVal pParam As Integer, ByVal lEvent As Integer, ByRef crwFunctionResultHandler As CrwFunction.CrwFunctionResultHandler)
        MyBase.New(crwFunctionResultHandler)
        _iPortNo = iPortNo
        _pCommEventProc = pCommEventProc
        _pParam = pParam
        _lEvent = lEvent
    End Sub

    Public Overrides Sub DoCall()
        ' No timeout is passed to this registration, unlike the other two callback setters.
        _ret = crwSetCommEventProc(_iPortNo, _pCommEventProc, _pParam, _lEvent)
    End Sub

    <DllImport("PCardRW32.dll")> _
    Private Shared Function crwSetCommEventProc(ByVal iPortNo As Short, ByVal pCommEventProc As CallBack3, ByVal pParam As Integer, ByVal lEvent As Integer) As Short
    End Function
End Class


'SetHandshake
Public Class CrwSetHandshakeFunction
    Inherits CrwFunction
    Public _ret As Short = 0
    Public _iPortNo As Short
    Public _iHandshake As Short

    Public Sub New(ByVal iPortNo As Short, ByVal iHandshake As Short, ByRef crwFunctionResultHandler As CrwFunction.CrwFunctionResultHandler)
        MyBase.New(crwFunctionResultHandler)

        _iPortNo = iPortNo
        _iHandshake = iHandshake
    End Sub

    Public Overrides Sub DoCall()
        ' A single in-only setting; _ret is the only result.
        _ret = crwSetHandshake(_iPortNo, _iHandshake)
    End Sub

    <DllImport("PCardRW32.dll")> _
    Private Shared Function crwSetHandshake(ByVal iPortNo As Short, ByVal iHandshake As Short) As Short
    End Function
End Class
'Finish SetHandshake

'GetHandshakeStatus
Public Class CrwGetHandshakeStatusFunction
    Inherits CrwFunction
    Public _ret As Short = 0
    Public _iPortNo As Short
    ''' <summary>
    ''' Filled by the native call through the ByRef import; the constructor's ByRef argument is only
    ''' copied in, so the status is read from this field.
    ''' </summary>
    Public _piAutoHandshake As Short

    Public Sub New(ByVal iPortNo As Short, ByRef piAutoHandshake As Short, ByRef crwFunctionResultHandler As CrwFunction.CrwFunctionResultHandler)
        MyBase.New(crwFunctionResultHandler)

        _iPortNo = iPortNo
        _piAutoHandshake = piAutoHandshake
    End Sub

    Public Overrides Sub DoCall()
        ' Passing the field to the ByRef parameter lets the native code write the status straight
        ' into _piAutoHandshake.
        _ret = crwGetHandshakeStatus(_iPortNo, _piAutoHandshake)
    End Sub

    <DllImport("PCardRW32.dll")> _
    Private Shared Function crwGetHandshakeStatus(ByVal iPortNo As Short, ByRef piAutoHandshake As Short) As Short
    End Function
End Class
'Finish GetHandshakeStatus

'GetLineStatus
Public Class CrwGetLineStatusFunction
    Inherits CrwFunction
    Public _ret As Short = 0
    Public _iPortNo As Short
    ''' <summary>
    ''' All three line fields are outputs: each is passed ByRef and overwritten by DoCall, so the
    ''' values given to the constructor are only their starting contents.
    ''' </summary>
    Public _piCTSLine As Short
    Public _piDSRLine As Short
    Public _piRLSDLine As Short

    Public Sub New(ByVal iPortNo As Short, ByRef piCTSLine As Short, ByRef piDSRLine As Short, ByRef piRLSDLine As Short, ByRef crwFunctionResultHandler As CrwFunction.CrwFunctionResultHandler)
        MyBase.New(crwFunctionResultHandler)

        _iPortNo = iPortNo
        _piCTSLine = piCTSLine
        _piDSRLine = piDSRLine
        _piRLSDLine = piRLSDLine

    End Sub

    Public Overrides Sub DoCall()
        ' Results land in _piCTSLine, _piDSRLine and _piRLSDLine; the caller's variables from the
        ' constructor are not updated.
        _ret = crwGetLineStatus(_iPortNo, _piCTSLine, _piDSRLine, _piRLSDLine)
    End Sub

    <DllImport("PCardRW32.dll")> _
    Private Shared Function crwGetLineStatus(ByVal iPortNo As Short, ByRef piCTSLine As Short, ByRef piDSRLine As Short, ByRef piRLSDLine As Short) As Short
    End Function
End Class
'Finish GetLineStatus

'SetLineControl
Public Class CrwSetLineControlFunction
    Inherits CrwFunction
    Public _ret As Short = 0
    Public _iPortNo As Short
    Public _iDTRLine As Short
    Public _iRTSLine As Short
    Public _iBreakLine As Short

    Public Sub New(ByVal iPortNo As Short, ByVal iDTRLine As Short, ByVal iRTSLine As Short, ByVal iBreakLine As Short, ByRef crwFunctionResultHandler As CrwFunction.CrwFunctionResultHandler)
        MyBase.New(crwFunctionResultHandler)

        _iPortNo = iPortNo
        _iDTRLine = iDTRLine
        _iRTSLine = iRTSLine
        _iBreakLine = iBreakLine

    End Sub

    Public Overrides Sub DoCall()
        ' All three line values are passed ByVal, so this call only sets line states and returns
        ' nothing beyond _ret.
        _ret = crwSetLineControl(_iPortNo, _iDTRLine, _iRTSLine, _iBreakLine)
    End Sub

    <DllImport("PCardRW32.dll")> _
    Private Shared Function crwSetLineControl(ByVal iPortNo As Short, ByVal iDTRLine As Short, ByVal iRTSLine As Short, ByVal iBreakLine As Short) As Short
    End Function

End Class
'Finish SetLineControl
