Option Explicit On
Imports System.Runtime.InteropServices
' The procedures the driver calls back from its own thread. CallBack, CallBack2 and CallBack3 are
' what the Crw...EventProcFunction classes pass; the ...EventDelegate types are the ones Form1.vb
' keeps in its fields and declares in its own imports, of the same shapes.

''' <summary>
''' Response event: the data arrives as a BSTR string.
''' </summary>
Public Delegate Function CallBack(ByVal iPortNo As Short, ByVal lEvent As Integer, <MarshalAs(UnmanagedType.BStr)> ByVal lpData As String, ByVal iDataLength As Short, ByVal pParam As Integer) As Integer

''' <summary>
''' Binary event: the data arrives as a pointer to iDataLength bytes, valid only during the call.
''' </summary>
Public Delegate Function CallBack2(ByVal iPortNo As Short, ByVal lEvent As Integer, ByVal lpData As IntPtr, ByVal iDataLength As Short, ByVal pParam As Integer) As Integer

''' <summary>
''' Comm event: lBufferLength is the number of bytes in the receive buffer.
''' </summary>
Public Delegate Function CallBack3(ByVal iPortNo As Short, ByVal lBufferLength As Integer, ByVal lEvent As Integer, ByVal pParam As Integer) As Integer

Public Delegate Function ResponseEventDelegate(ByVal iPortNo As Short, ByVal lEvent As Integer, <MarshalAs(UnmanagedType.BStr)> ByVal lpData As String, ByVal iDataLength As Short, ByVal pParam As Integer) As Short

Public Delegate Function BinaryEventDelegate(ByVal iPortNo As Short, ByVal lEvent As Integer, ByVal lpData As IntPtr, ByVal iDataLength As Short, ByVal pParam As Integer) As Short

Public Delegate Function CommEventDelegate(ByVal iPortNo As Short, ByVal lBufferLength As Integer, ByVal lEvent As Integer, ByVal pParam As Integer) As Integer
