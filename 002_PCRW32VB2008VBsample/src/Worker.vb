Option Explicit On
Imports System.Threading
''' <summary>
''' One thread that runs the CrwFunction handed to CallCrwFunction, so the driver call does not
''' hold the UI thread. Form1 keeps three of these and ends them in Form1_FormClosing.
''' </summary>
Friend Class Worker
#Region "Local variables"

	Dim _crwFunctionEvent As EventWaitHandle
	Dim _exitThreadEvent As EventWaitHandle
	Dim _Thread As Thread
	Dim _crwFunction As CrwFunction
	Public _ThreadName As String

#End Region

#Region "Constructor"

	Public Sub New(ByVal ThreadName As String)
		_crwFunctionEvent = New AutoResetEvent(False)
		_exitThreadEvent = New AutoResetEvent(False)

		' The thread starts at once and blocks until a function or exit is signalled.
		_Thread = New Thread(New ThreadStart(AddressOf ThreadRun))
		_Thread.Start()

		_ThreadName = ThreadName
	End Sub

#End Region

#Region "Call crw function processing"

	Public Sub CallCrwFunction(ByVal crwFunction As CrwFunction)
		' A second call before the worker wakes replaces the first, which then never runs,
		' because the auto-reset event holds one signal.
		_crwFunction = crwFunction
		_crwFunctionEvent.Set()
	End Sub

#End Region

#Region "Terminate thread processing"

	Public Sub TerminateThread()
		_exitThreadEvent.Set()
		_Thread.Join()
		_crwFunctionEvent.Close()
		_exitThreadEvent.Close()
	End Sub

#End Region

#Region "Thread processing"

	Private Sub ThreadRun()
		Dim waitHandles() As WaitHandle

		waitHandles = New WaitHandle() {_crwFunctionEvent, _exitThreadEvent}
		' WaitAny returns 1 only for the exit event, so any signal on the call event runs the
		' pending function and waits again.
		Do While 1 <> WaitHandle.WaitAny(waitHandles)
			_crwFunction.Call()
		Loop
	End Sub

#End Region

#Region "Get thread name"

	Public Function GetName() As String
		Return _ThreadName
	End Function

#End Region
End Class
