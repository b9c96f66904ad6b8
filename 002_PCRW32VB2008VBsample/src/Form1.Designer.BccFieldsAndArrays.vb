' Declares, as WithEvents fields of the Form1 partial class, the controls for two receive-with-BCC
' panels, the tab control and page holding them, a return-value label, and VB6-compatibility
' arrays that group radio buttons and check boxes. WithEvents lets handlers elsewhere in the class
' attach through Handles clauses. Each field is only a reference and stays Nothing until it is
' assigned. Option Strict Off applies to this file and allows late binding and implicit narrowing
' conversions.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class Form1
    Inherits System.Windows.Forms.Form
#Region "Windows Form デザイナで生成されたコード "
	
	''' <summary>
	''' Fields prefixed rdbcc sit with this button, while the rdbcchf fields go with
	''' ReceiveDataBCCHF, so the prefix shows which group a text box belongs to.
	''' </summary>
	Public WithEvents ReceiveDataBCC As System.Windows.Forms.Button
	Public WithEvents rdbccResDataLen As System.Windows.Forms.TextBox
	Public WithEvents rdbccResData As System.Windows.Forms.TextBox
	Public WithEvents rdbccDSRCheck As System.Windows.Forms.TextBox
	Public WithEvents rdbccTimeOut As System.Windows.Forms.TextBox
	Public WithEvents Label25 As System.Windows.Forms.Label
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Frame22 As System.Windows.Forms.GroupBox
	Public WithEvents rdbcchfPortNo As System.Windows.Forms.ComboBox
	Public WithEvents rdbcchfiACKJudge As System.Windows.Forms.TextBox
	Public WithEvents rdbcchfResReserveS As System.Windows.Forms.TextBox
	Public WithEvents rdbcchfResStatS As System.Windows.Forms.TextBox
	Public WithEvents rdbcchfResRespS As System.Windows.Forms.TextBox
	Public WithEvents rdbcchfResRespF As System.Windows.Forms.TextBox
	Public WithEvents rdbcchfResStatF As System.Windows.Forms.TextBox
	Public WithEvents rdbcchfDSRCheck As System.Windows.Forms.TextBox
	Public WithEvents rdbcchfResReserveF As System.Windows.Forms.TextBox
	Public WithEvents rdbcchfResData As System.Windows.Forms.TextBox
	Public WithEvents rdbcchfResDataLen As System.Windows.Forms.TextBox
	Public WithEvents ReceiveDataBCCHF As System.Windows.Forms.Button
	Public WithEvents rdbcchfTimeOut As System.Windows.Forms.TextBox
	''' <summary>
	''' Line4 and Line2 are Label fields despite their names.
	''' </summary>
	Public WithEvents Line4 As System.Windows.Forms.Label
	Public WithEvents Line2 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents rdbcchfResReservelbS As System.Windows.Forms.Label
	Public WithEvents rdbcchfResReservelbF As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Frame23 As System.Windows.Forms.GroupBox
	''' <summary>
	''' A TabPage shows only once it is added to SSTab1's TabPages collection, and this field alone
	''' does not do that.
	''' </summary>
	Public WithEvents _SSTab1_TabPage5 As System.Windows.Forms.TabPage
	Public WithEvents SSTab1 As System.Windows.Forms.TabControl
	Public WithEvents LbRetValue As System.Windows.Forms.Label
	''' <summary>
	''' RadioButtonArray gathers several RadioButtons under one indexed field, so one handler can
	''' serve the whole group and use GetIndex to find which button raised the event.
	''' </summary>
	Public WithEvents OpEVT_RXCHAR_Return As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	Public WithEvents OpSendBinaryData As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	Public WithEvents OpSendBinaryDataQR As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	Public WithEvents OpSendCommand As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	Public WithEvents OpSendData As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	Public WithEvents OpSendDataBCC As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	''' <summary>
	''' The three CheckBoxArray fields group check boxes the same indexed way.
	''' </summary>
	Public WithEvents cepCheck As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
	Public WithEvents rbepCheck As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
	Public WithEvents repCheck As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
#End Region 
End Class
