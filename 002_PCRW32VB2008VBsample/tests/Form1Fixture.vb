Imports System.IO
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading
Imports PCRW32_VB2008.VB_sample

''' <summary>
''' One Form1 for all tests, on a UI thread of its own as the program runs it, started from the
''' test assembly's folder (the driver's INI and DLL live there). Ui runs a test body on that
''' thread. A timer there closes every message box, on whichever thread it was shown, and keeps
''' its text in Boxes, so callbacks and warnings can be checked and never block.
''' </summary>
Public Class Form1Fixture
	Implements IDisposable

	Friend F As Form1
	Friend ReadOnly Boxes As New List(Of String)
	Private ReadOnly UiThread As Thread

	Public Sub New()
		Directory.SetCurrentDirectory(Path.GetDirectoryName(GetType(Form1Fixture).Assembly.Location))
		Dim ready As New ManualResetEvent(False)
		UiThread = New Thread(Sub()
			F = NewForm()
			Dim closer As New System.Windows.Forms.Timer With {.Interval = 50}
			AddHandler closer.Tick, AddressOf CloseBoxes
			closer.Start()
			ready.Set()
			Application.Run()
		End Sub)
		UiThread.SetApartmentState(ApartmentState.STA)
		UiThread.Start()
		ready.WaitOne()
	End Sub

	''' <summary>
	''' A new Form1, shown. DLLMajor is shared and Form1_Load appends to it, so it is emptied first
	''' as in a new process.
	''' </summary>
	Friend Shared Function NewForm() As Form1
		GetType(Form1).GetField("DLLMajor", BindingFlags.NonPublic Or BindingFlags.Static).SetValue(Nothing, "")
		Dim form As New Form1()
		form.Show()
		Return form
	End Function

	Private Sub CloseBoxes(ByVal sender As Object, ByVal e As EventArgs)
		For Each box As Form In Application.OpenForms.Cast(Of Form)().ToArray()
			If TypeOf box Is Form1 Then Continue For
			Dim text = TryCast(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(box), String)
			SyncLock Boxes
				Boxes.Add(box.Text & ": " & text)
			End SyncLock
			box.BeginInvoke(New MethodInvoker(AddressOf box.Close))
		Next
	End Sub

	''' <summary>
	''' Runs body on the UI thread and throws what it threw.
	''' </summary>
	Friend Sub Ui(ByVal body As Action)
		Dim err As Exception = Nothing
		F.Invoke(New MethodInvoker(Sub()
			Try
				body()
			Catch ex As Exception
				err = ex
			End Try
		End Sub))
		If err IsNot Nothing Then ExceptionDispatchInfo.Capture(err).Throw()
	End Sub

	Public Sub Dispose() Implements IDisposable.Dispose
		Ui(Sub()
			F.Close()
			Application.ExitThread()
		End Sub)
		UiThread.Join()
	End Sub
End Class
