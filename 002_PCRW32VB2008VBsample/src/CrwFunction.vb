Option Explicit On
''' <summary>
''' The base of every Crw...Function class. The constructor keeps the result handler, DoCall makes
''' the driver call, and Call runs DoCall and then hands this object to the handler, all on the
''' thread that runs Call (the UI thread or a Worker).
''' </summary>
Public MustInherit Class CrwFunction
	''' <summary>
	''' The invoker that takes the finished call; it reads the fields of the derived class.
	''' </summary>
	Public Delegate Sub CrwFunctionResultHandler(ByVal crwFunction As CrwFunction)

	Private _crwFunctionResultHandler As CrwFunctionResultHandler

	''' <summary>
	''' ByRef as the derived classes pass it on; only the delegate is copied.
	''' </summary>
	Public Sub New(ByRef crwFunctionResultHandler As CrwFunctionResultHandler)
		_crwFunctionResultHandler = crwFunctionResultHandler
	End Sub

	Public Sub [Call]()
		DoCall()
		_crwFunctionResultHandler(Me)
	End Sub

	Public MustOverride Sub DoCall()
End Class
