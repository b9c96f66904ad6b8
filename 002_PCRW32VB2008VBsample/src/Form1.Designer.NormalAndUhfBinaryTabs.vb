Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Friend Class Form1
	Inherits System.Windows.Forms.Form
	'
	' PCRW32 Test Program
	'
#Region " Designer generated code "
	
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeNormalAndUhfBinaryTabs()
        ' Label40 starts this method with its tab index and caption.
        Me.Label40.TabIndex = 47
        ' The caption spaces its two words apart so each lands over its own input column. A change
        ' of font or of a column's x position means re-spacing this text.
        Me.Label40.Text = "PortNo                DSRCheck"
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        ' Frame4 holds two send buttons, SendDataQR and SendDataWR, next to a single set of
        ' inputs: sdPortNo, sdTimeOut, sdDSRCheck, sdData and sdDatalen. The two buttons share one
        ' set of parameter fields on screen.
        Me.Frame4.Controls.Add(Me.TxtSdDataBin)
        Me.Frame4.Controls.Add(Me.ChksdDataBin)
        Me.Frame4.Controls.Add(Me.TxtTimeSendData)
        ' The three _OpSendData radio buttons share Frame4 as their container. WinForms radio
        ' buttons that share a parent are mutually exclusive, so checking one unchecks the others.
        Me.Frame4.Controls.Add(Me._OpSendData_2)
        Me.Frame4.Controls.Add(Me._OpSendData_1)
        Me.Frame4.Controls.Add(Me._OpSendData_0)
        Me.Frame4.Controls.Add(Me.sdPortNo)
        Me.Frame4.Controls.Add(Me.SendDataQR)
        Me.Frame4.Controls.Add(Me.sdTimeOut)
        Me.Frame4.Controls.Add(Me.sdDSRCheck)
        Me.Frame4.Controls.Add(Me.sdData)
        Me.Frame4.Controls.Add(Me.sdDatalen)
        Me.Frame4.Controls.Add(Me.SendDataWR)
        Me.Frame4.Controls.Add(Me.Label35)
        Me.Frame4.Controls.Add(Me.Label29)
        Me.Frame4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        ' Frame4 starts at y=33 on its tab page and measures 627x179.
        Me.Frame4.Location = New System.Drawing.Point(2, 33)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(627, 179)
        Me.Frame4.TabIndex = 35
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "crwSendDataWR / crwSendDataQR"
        '
        'TxtSdDataBin
        '
        Me.TxtSdDataBin.Enabled = False
        Me.TxtSdDataBin.Location = New System.Drawing.Point(209, 114)
        Me.TxtSdDataBin.Name = "TxtSdDataBin"
        Me.TxtSdDataBin.Size = New System.Drawing.Size(388, 21)
        Me.TxtSdDataBin.TabIndex = 272
        '
        'ChksdDataBin
        '
        Me.ChksdDataBin.AutoSize = True
        ' ChksdDataBin sits at (209,94), directly above TxtSdDataBin at (209,114) and on the same
        ' x. That places the check box as the visual switch for the box beneath it.
        Me.ChksdDataBin.Location = New System.Drawing.Point(209, 94)
        Me.ChksdDataBin.Name = "ChksdDataBin"
        Me.ChksdDataBin.Size = New System.Drawing.Size(119, 19)
        Me.ChksdDataBin.TabIndex = 271
        ' With AutoSize on, the check box's size is recomputed from its text and font. The
        ' recorded 119x19 is only the design-time result of that calculation.
        Me.ChksdDataBin.Text = "Input Binary Data"
        Me.ChksdDataBin.UseVisualStyleBackColor = True
        '
        'sdPortNo
        '
        Me.sdPortNo.BackColor = System.Drawing.SystemColors.Window
        Me.sdPortNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.sdPortNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sdPortNo.ForeColor = System.Drawing.SystemColors.WindowText
        ' The list holds the strings "1" to "256", so an item's index is its port number minus
        ' one; for example, index 0 is "1" and index 2 is "3". The selection is a String, so a
        ' numeric port needs a conversion. The same list is repeated for rbrPortNo, sbdPortNo and
        ' sbcPortNo, so changing the range means editing each copy.
        Me.sdPortNo.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255", "256"})
        Me.sdPortNo.Location = New System.Drawing.Point(209, 32)
        Me.sdPortNo.Name = "sdPortNo"
        Me.sdPortNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sdPortNo.Size = New System.Drawing.Size(68, 22)
        ' This method sets no selection on the combo box.
        Me.sdPortNo.TabIndex = 250
        '
        'sdTimeOut
        '
        Me.sdTimeOut.AcceptsReturn = True
        Me.sdTimeOut.BackColor = System.Drawing.SystemColors.Window
        Me.sdTimeOut.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sdTimeOut.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sdTimeOut.ForeColor = System.Drawing.SystemColors.WindowText
        ' sdTimeOut at x=288 sits under "TimeOut" in Label35. sdPortNo is at 209 and sdDSRCheck at
        ' 365, so the columns are 77 to 79 px apart.
        Me.sdTimeOut.Location = New System.Drawing.Point(288, 33)
        Me.sdTimeOut.MaxLength = 0
        Me.sdTimeOut.Name = "sdTimeOut"
        Me.sdTimeOut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sdTimeOut.Size = New System.Drawing.Size(67, 21)
        Me.sdTimeOut.TabIndex = 40
        ' The timeout starts at "3000". The same default is used by rbrTimeOut and sbdTimeOut on
        ' the binary tab.
        Me.sdTimeOut.Text = "3000"
        '
        'sdDSRCheck
        '
        Me.sdDSRCheck.AcceptsReturn = True
        Me.sdDSRCheck.BackColor = System.Drawing.SystemColors.Window
        Me.sdDSRCheck.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sdDSRCheck.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sdDSRCheck.ForeColor = System.Drawing.SystemColors.WindowText
        Me.sdDSRCheck.Location = New System.Drawing.Point(365, 33)
        Me.sdDSRCheck.MaxLength = 0
        Me.sdDSRCheck.Name = "sdDSRCheck"
        Me.sdDSRCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sdDSRCheck.Size = New System.Drawing.Size(67, 21)
        Me.sdDSRCheck.TabIndex = 39
        ' The DSR check starts at "1", as do the DSR and CTS boxes on the binary tab.
        Me.sdDSRCheck.Text = "1"
        '
        'sdData
        '
        Me.sdData.AcceptsReturn = True
        Me.sdData.BackColor = System.Drawing.SystemColors.Window
        Me.sdData.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sdData.ForeColor = System.Drawing.SystemColors.WindowText
        ' sdData starts at x=209 and is 349 px wide, so it ends at x=558. That leaves room on the
        ' right for the length box that the Label29 heading names.
        Me.sdData.Location = New System.Drawing.Point(209, 66)
        Me.sdData.MaxLength = 0
        Me.sdData.Name = "sdData"
        Me.sdData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sdData.Size = New System.Drawing.Size(349, 21)
        ' No default text is set here, unlike the preset send data in Frame8, so the box starts
        ' empty.
        Me.sdData.TabIndex = 38
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.SystemColors.Control
        Me.Label35.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label35.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label35.Location = New System.Drawing.Point(211, 20)
        Me.Label35.Name = "Label35"
        Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label35.Size = New System.Drawing.Size(213, 14)
        Me.Label35.TabIndex = 42
        ' The runs of spaces push each word over its box: PortNo over x=209, TimeOut over x=288,
        ' DSRCheck over x=365. Moving a box means re-spacing this string.
        Me.Label35.Text = "PortNo               TimeOut             DSRCheck"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.SystemColors.Control
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(211, 53)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(384, 14)
        Me.Label29.TabIndex = 41
        ' The label spans from x=211 to x=595. Its trailing "DataLen" lands past sdData's right
        ' edge at 558, over the length field.
        Me.Label29.Text = "Data                                                                                                         DataLen"
        '
        '_SSTab1_TabPage2
        '
        Me._SSTab1_TabPage2.Controls.Add(Me.Frame9)
        Me._SSTab1_TabPage2.Controls.Add(Me.Frame8)
        Me._SSTab1_TabPage2.Controls.Add(Me.Frame6)
        ' The tab control sets a page's bounds itself, so this location and the 632x379 size
        ' record the design-time display area rather than steering it.
        Me._SSTab1_TabPage2.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage2.Name = "_SSTab1_TabPage2"
        Me._SSTab1_TabPage2.Size = New System.Drawing.Size(632, 379)
        Me._SSTab1_TabPage2.TabIndex = 2
        ' The tab strip's order comes from the order of the TabPages collection. TabIndex 2 is the
        ' keyboard tab order among the tab control's children.
        Me._SSTab1_TabPage2.Text = "UHF Binary Func(1)"
        Me._SSTab1_TabPage2.UseVisualStyleBackColor = True
        '
        'Frame9
        '
        Me.Frame9.BackColor = System.Drawing.SystemColors.Control
        Me.Frame9.Controls.Add(Me.rbrPortNo)
        Me.Frame9.Controls.Add(Me.ReceiveBinaryReport)
        Me.Frame9.Controls.Add(Me.rbrDataLenRes)
        Me.Frame9.Controls.Add(Me.rbrResDataLen)
        Me.Frame9.Controls.Add(Me.rbrResData)
        Me.Frame9.Controls.Add(Me.rbrDSRCheck)
        Me.Frame9.Controls.Add(Me.rbrCTSCheck)
        Me.Frame9.Controls.Add(Me.rbrTimeOut)
        Me.Frame9.Controls.Add(Me.rbrRetryCount)
        Me.Frame9.Controls.Add(Me.Label12)
        Me.Frame9.Controls.Add(Me.Label62)
        Me.Frame9.Controls.Add(Me.Label55)
        Me.Frame9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame9.ForeColor = System.Drawing.SystemColors.ControlText
        ' y=269 places Frame9 directly under Frame8, whose top is 142 and height 126, giving a
        ' bottom of 268. Growing Frame8 means moving Frame9 down by the same amount.
        Me.Frame9.Location = New System.Drawing.Point(4, 269)
        Me.Frame9.Name = "Frame9"
        Me.Frame9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame9.Size = New System.Drawing.Size(625, 116)
        Me.Frame9.TabIndex = 76
        Me.Frame9.TabStop = False
        ' This caption is exactly the Text of _OpSendBinaryData_1 in Frame8, so the radio option
        ' and this frame carry the same name.
        Me.Frame9.Text = "crwReceiveBinaryReprot"
        '
        'rbrPortNo
        '
        Me.rbrPortNo.BackColor = System.Drawing.SystemColors.Window
        Me.rbrPortNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbrPortNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbrPortNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.rbrPortNo.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255", "256"})
        ' rbrPortNo at x=200 starts the parameter row under the PortNo heading. The four boxes
        ' after it are spaced 77 px apart.
        Me.rbrPortNo.Location = New System.Drawing.Point(200, 22)
        Me.rbrPortNo.Name = "rbrPortNo"
        Me.rbrPortNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbrPortNo.Size = New System.Drawing.Size(68, 22)
        Me.rbrPortNo.TabIndex = 254
        '
        'rbrDataLenRes
        '
        Me.rbrDataLenRes.AcceptsReturn = True
        ' Grey with ReadOnly marks rbrDataLenRes and rbrResData as result fields. rbrTimeOut,
        ' rbrRetryCount, rbrDSRCheck and rbrCTSCheck use the white Window colour and accept input.
        Me.rbrDataLenRes.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.rbrDataLenRes.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.rbrDataLenRes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbrDataLenRes.ForeColor = System.Drawing.SystemColors.WindowText
        ' rbrDataLenRes at (552,92) sits under Label12's "DataLenRes" at (521,80), at the right
        ' edge of the frame.
        Me.rbrDataLenRes.Location = New System.Drawing.Point(552, 92)
        Me.rbrDataLenRes.MaxLength = 0
        Me.rbrDataLenRes.Name = "rbrDataLenRes"
        Me.rbrDataLenRes.ReadOnly = True
        Me.rbrDataLenRes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbrDataLenRes.Size = New System.Drawing.Size(34, 21)
        Me.rbrDataLenRes.TabIndex = 83
        '
        'rbrResData
        '
        Me.rbrResData.AcceptsReturn = True
        Me.rbrResData.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.rbrResData.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.rbrResData.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbrResData.ForeColor = System.Drawing.SystemColors.WindowText
        ' rbrResData at (200,56) sits under Label62 at y=43. Its height is 20 rather than 21
        ' because a single-line text box sizes its height to its font, here 8.25 pt instead of 9
        ' pt.
        Me.rbrResData.Location = New System.Drawing.Point(200, 56)
        Me.rbrResData.MaxLength = 0
        Me.rbrResData.Name = "rbrResData"
        Me.rbrResData.ReadOnly = True
        Me.rbrResData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbrResData.Size = New System.Drawing.Size(353, 20)
        Me.rbrResData.TabIndex = 81
        '
        'rbrDSRCheck
        '
        Me.rbrDSRCheck.AcceptsReturn = True
        Me.rbrDSRCheck.BackColor = System.Drawing.SystemColors.Window
        Me.rbrDSRCheck.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.rbrDSRCheck.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbrDSRCheck.ForeColor = System.Drawing.SystemColors.WindowText
        ' The parameter boxes sit at x=275, 352, 429 and 506. That 77 px step matches the spacing
        ' of the Label55 headings.
        Me.rbrDSRCheck.Location = New System.Drawing.Point(429, 23)
        Me.rbrDSRCheck.MaxLength = 0
        Me.rbrDSRCheck.Name = "rbrDSRCheck"
        Me.rbrDSRCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbrDSRCheck.Size = New System.Drawing.Size(67, 21)
        Me.rbrDSRCheck.TabIndex = 80
        Me.rbrDSRCheck.Text = "1"
        '
        'rbrCTSCheck
        '
        Me.rbrCTSCheck.AcceptsReturn = True
        Me.rbrCTSCheck.BackColor = System.Drawing.SystemColors.Window
        Me.rbrCTSCheck.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.rbrCTSCheck.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbrCTSCheck.ForeColor = System.Drawing.SystemColors.WindowText
        Me.rbrCTSCheck.Location = New System.Drawing.Point(506, 23)
        Me.rbrCTSCheck.MaxLength = 0
        Me.rbrCTSCheck.Name = "rbrCTSCheck"
        Me.rbrCTSCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbrCTSCheck.Size = New System.Drawing.Size(67, 21)
        Me.rbrCTSCheck.TabIndex = 79
        ' The CTS check starts at "1", matching the DSR check beside it.
        Me.rbrCTSCheck.Text = "1"
        '
        'rbrTimeOut
        '
        Me.rbrTimeOut.AcceptsReturn = True
        Me.rbrTimeOut.BackColor = System.Drawing.SystemColors.Window
        Me.rbrTimeOut.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.rbrTimeOut.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbrTimeOut.ForeColor = System.Drawing.SystemColors.WindowText
        Me.rbrTimeOut.Location = New System.Drawing.Point(275, 23)
        Me.rbrTimeOut.MaxLength = 0
        Me.rbrTimeOut.Name = "rbrTimeOut"
        Me.rbrTimeOut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbrTimeOut.Size = New System.Drawing.Size(67, 21)
        Me.rbrTimeOut.TabIndex = 78
        ' The timeout starts at "3000", the same as the other timeout boxes in this method.
        Me.rbrTimeOut.Text = "3000"
        '
        'rbrRetryCount
        '
        Me.rbrRetryCount.AcceptsReturn = True
        Me.rbrRetryCount.BackColor = System.Drawing.SystemColors.Window
        Me.rbrRetryCount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.rbrRetryCount.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbrRetryCount.ForeColor = System.Drawing.SystemColors.WindowText
        Me.rbrRetryCount.Location = New System.Drawing.Point(352, 23)
        Me.rbrRetryCount.MaxLength = 0
        Me.rbrRetryCount.Name = "rbrRetryCount"
        Me.rbrRetryCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbrRetryCount.Size = New System.Drawing.Size(67, 21)
        Me.rbrRetryCount.TabIndex = 77
        ' The retry count starts at "3", as does sbdRetryCount in Frame8.
        Me.rbrRetryCount.Text = "3"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(521, 80)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(66, 14)
        Me.Label12.TabIndex = 221
        ' This label heads rbrDataLenRes, which sits just below it.
        Me.Label12.Text = "DataLenRes"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.BackColor = System.Drawing.SystemColors.Control
        Me.Label62.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label62.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label62.Location = New System.Drawing.Point(200, 43)
        Me.Label62.Name = "Label62"
        Me.Label62.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label62.Size = New System.Drawing.Size(386, 14)
        Me.Label62.TabIndex = 86
        ' The long gap of spaces puts "ResDataLen" at the far right, past rbrResData's right edge
        ' at x=553.
        Me.Label62.Text = "ResData                                                                                             ResDataLen"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.BackColor = System.Drawing.SystemColors.Control
        Me.Label55.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label55.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label55.Location = New System.Drawing.Point(200, 10)
        Me.Label55.Name = "Label55"
        Me.Label55.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label55.Size = New System.Drawing.Size(364, 14)
        Me.Label55.TabIndex = 85
        ' The headings read left to right as PortNo (200), lTimeOut (275), RetryCount (352),
        ' DSRCheck (429) and CTSCheck (506). The timeout box is named rbrTimeOut, while its
        ' heading shows lTimeOut.
        Me.Label55.Text = "PortNo               lTimeOut            RetryCount       DSRCheck         CTSCheck"
        '
        'Frame8
        '
        Me.Frame8.BackColor = System.Drawing.SystemColors.Control
        ' The radio buttons are added in the order 1, 3, 2, 0. Their position in OpSendBinaryData
        ' comes from the SetIndex calls, not from this order. All four share Frame8, so only one
        ' can be checked at a time.
        Me.Frame8.Controls.Add(Me._OpSendBinaryData_1)
        Me.Frame8.Controls.Add(Me._OpSendBinaryData_3)
        Me.Frame8.Controls.Add(Me.TxtTimeSendBinaryData)
        Me.Frame8.Controls.Add(Me._OpSendBinaryData_2)
        Me.Frame8.Controls.Add(Me._OpSendBinaryData_0)
        Me.Frame8.Controls.Add(Me.sbdPortNo)
        Me.Frame8.Controls.Add(Me.sbdRetryCount)
        Me.Frame8.Controls.Add(Me.sbdTimeOut)
        Me.Frame8.Controls.Add(Me.sbdCTSCheck)
        Me.Frame8.Controls.Add(Me.sbdDSRCheck)
        Me.Frame8.Controls.Add(Me.sbdSendData)
        Me.Frame8.Controls.Add(Me.sbdSendDataLen)
        Me.Frame8.Controls.Add(Me.SendBinaryData)
        Me.Frame8.Controls.Add(Me.Label48)
        Me.Frame8.Controls.Add(Me.Label53)
        Me.Frame8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame8.ForeColor = System.Drawing.SystemColors.ControlText
        ' y=142 leaves a 6 px gap below Frame6, whose top is 3 and height 133, giving a bottom of
        ' 136.
        Me.Frame8.Location = New System.Drawing.Point(4, 142)
        Me.Frame8.Name = "Frame8"
        Me.Frame8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame8.Size = New System.Drawing.Size(625, 126)
        Me.Frame8.TabIndex = 66
        Me.Frame8.TabStop = False
        ' Frame8 sits between Frame6 and Frame9 and carries the binary send button,
        ' SendBinaryData.
        Me.Frame8.Text = "crwSendBinaryData"
        '
        '_OpSendBinaryData_1
        '
        Me._OpSendBinaryData_1.BackColor = System.Drawing.SystemColors.Control
        Me._OpSendBinaryData_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._OpSendBinaryData_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._OpSendBinaryData_1.ForeColor = System.Drawing.SystemColors.ControlText
        ' SetIndex registers this button as element 1 of OpSendBinaryData, so looking up index 1
        ' in that array returns it whatever its name or position. The index is passed as a Short.
        Me.OpSendBinaryData.SetIndex(Me._OpSendBinaryData_1, CType(1, Short))
        ' The y positions 49, 67, 82 and 102 belong to indices 0, 1, 2 and 3. The top-to-bottom
        ' order on screen therefore matches the index order.
        Me._OpSendBinaryData_1.Location = New System.Drawing.Point(14, 67)
        Me._OpSendBinaryData_1.Name = "_OpSendBinaryData_1"
        Me._OpSendBinaryData_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OpSendBinaryData_1.Size = New System.Drawing.Size(145, 17)
        ' The tab indices 271, 272, 273 and 279 give indices 0 to 3 in turn, so keyboard order
        ' also follows the array index order.
        Me._OpSendBinaryData_1.TabIndex = 272
        Me._OpSendBinaryData_1.TabStop = True
        Me._OpSendBinaryData_1.Text = "crwReceiveBinaryReprot"
        ' With UseVisualStyleBackColor off, the BackColor set above is painted instead of the
        ' visual-style background.
        Me._OpSendBinaryData_1.UseVisualStyleBackColor = False
        '
        '_OpSendBinaryData_3
        '
        Me._OpSendBinaryData_3.BackColor = System.Drawing.SystemColors.Control
        Me._OpSendBinaryData_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._OpSendBinaryData_3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._OpSendBinaryData_3.ForeColor = System.Drawing.SystemColors.ControlText
        ' This registers element 3, the lowest button in the frame.
        Me.OpSendBinaryData.SetIndex(Me._OpSendBinaryData_3, CType(3, Short))
        Me._OpSendBinaryData_3.Location = New System.Drawing.Point(14, 102)
        Me._OpSendBinaryData_3.Name = "_OpSendBinaryData_3"
        Me._OpSendBinaryData_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OpSendBinaryData_3.Size = New System.Drawing.Size(177, 18)
        Me._OpSendBinaryData_3.TabIndex = 279
        Me._OpSendBinaryData_3.TabStop = True
        Me._OpSendBinaryData_3.Text = "crwSetCommEventProc"
        Me._OpSendBinaryData_3.UseVisualStyleBackColor = False
        '
        '_OpSendBinaryData_2
        '
        Me._OpSendBinaryData_2.BackColor = System.Drawing.SystemColors.Control
        Me._OpSendBinaryData_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._OpSendBinaryData_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._OpSendBinaryData_2.ForeColor = System.Drawing.SystemColors.ControlText
        ' This registers element 2, placed between elements 1 and 3 at y=82.
        Me.OpSendBinaryData.SetIndex(Me._OpSendBinaryData_2, CType(2, Short))
        Me._OpSendBinaryData_2.Location = New System.Drawing.Point(14, 82)
        Me._OpSendBinaryData_2.Name = "_OpSendBinaryData_2"
        Me._OpSendBinaryData_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OpSendBinaryData_2.Size = New System.Drawing.Size(184, 22)
        Me._OpSendBinaryData_2.TabIndex = 273
        Me._OpSendBinaryData_2.TabStop = True
        Me._OpSendBinaryData_2.Text = "crwSetReceiveBinaryEventProc"
        Me._OpSendBinaryData_2.UseVisualStyleBackColor = False
        '
        '_OpSendBinaryData_0
        '
        Me._OpSendBinaryData_0.BackColor = System.Drawing.SystemColors.Control
        ' "Non" is the only option checked here, so index 0 is the starting choice for this radio
        ' group.
        Me._OpSendBinaryData_0.Checked = True
        Me._OpSendBinaryData_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._OpSendBinaryData_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._OpSendBinaryData_0.ForeColor = System.Drawing.SystemColors.ControlText
        ' This registers element 0, the checked default.
        Me.OpSendBinaryData.SetIndex(Me._OpSendBinaryData_0, CType(0, Short))
        Me._OpSendBinaryData_0.Location = New System.Drawing.Point(14, 49)
        Me._OpSendBinaryData_0.Name = "_OpSendBinaryData_0"
        Me._OpSendBinaryData_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OpSendBinaryData_0.Size = New System.Drawing.Size(41, 19)
        Me._OpSendBinaryData_0.TabIndex = 271
        Me._OpSendBinaryData_0.TabStop = True
        Me._OpSendBinaryData_0.Text = "Non"
        Me._OpSendBinaryData_0.UseVisualStyleBackColor = False
        '
        'sbdPortNo
        '
        Me.sbdPortNo.BackColor = System.Drawing.SystemColors.Window
        Me.sbdPortNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.sbdPortNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbdPortNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.sbdPortNo.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255", "256"})
        ' sbdPortNo sits at x=198, two pixels left of rbrPortNo in the frame below.
        Me.sbdPortNo.Location = New System.Drawing.Point(198, 32)
        Me.sbdPortNo.Name = "sbdPortNo"
        Me.sbdPortNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sbdPortNo.Size = New System.Drawing.Size(68, 22)
        Me.sbdPortNo.TabIndex = 253
        '
        'sbdRetryCount
        '
        Me.sbdRetryCount.AcceptsReturn = True
        Me.sbdRetryCount.BackColor = System.Drawing.SystemColors.Window
        Me.sbdRetryCount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sbdRetryCount.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbdRetryCount.ForeColor = System.Drawing.SystemColors.WindowText
        ' sbdRetryCount reuses Frame9's column positions, 275, 352, 429 and 506, for timeout,
        ' retry, DSR and CTS. That keeps the two frames' rows lined up.
        Me.sbdRetryCount.Location = New System.Drawing.Point(352, 33)
        Me.sbdRetryCount.MaxLength = 0
        Me.sbdRetryCount.Name = "sbdRetryCount"
        Me.sbdRetryCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sbdRetryCount.Size = New System.Drawing.Size(67, 21)
        Me.sbdRetryCount.TabIndex = 73
        ' The retry count starts at "3".
        Me.sbdRetryCount.Text = "3"
        '
        'sbdTimeOut
        '
        Me.sbdTimeOut.AcceptsReturn = True
        Me.sbdTimeOut.BackColor = System.Drawing.SystemColors.Window
        Me.sbdTimeOut.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sbdTimeOut.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbdTimeOut.ForeColor = System.Drawing.SystemColors.WindowText
        Me.sbdTimeOut.Location = New System.Drawing.Point(275, 33)
        Me.sbdTimeOut.MaxLength = 0
        Me.sbdTimeOut.Name = "sbdTimeOut"
        Me.sbdTimeOut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sbdTimeOut.Size = New System.Drawing.Size(67, 21)
        Me.sbdTimeOut.TabIndex = 72
        ' The timeout starts at "3000".
        Me.sbdTimeOut.Text = "3000"
        '
        'sbdCTSCheck
        '
        Me.sbdCTSCheck.AcceptsReturn = True
        Me.sbdCTSCheck.BackColor = System.Drawing.SystemColors.Window
        Me.sbdCTSCheck.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sbdCTSCheck.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbdCTSCheck.ForeColor = System.Drawing.SystemColors.WindowText
        Me.sbdCTSCheck.Location = New System.Drawing.Point(506, 33)
        Me.sbdCTSCheck.MaxLength = 0
        Me.sbdCTSCheck.Name = "sbdCTSCheck"
        Me.sbdCTSCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sbdCTSCheck.Size = New System.Drawing.Size(67, 21)
        Me.sbdCTSCheck.TabIndex = 71
        ' The CTS check starts at "1".
        Me.sbdCTSCheck.Text = "1"
        '
        'sbdDSRCheck
        '
        Me.sbdDSRCheck.AcceptsReturn = True
        Me.sbdDSRCheck.BackColor = System.Drawing.SystemColors.Window
        Me.sbdDSRCheck.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sbdDSRCheck.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbdDSRCheck.ForeColor = System.Drawing.SystemColors.WindowText
        Me.sbdDSRCheck.Location = New System.Drawing.Point(429, 33)
        Me.sbdDSRCheck.MaxLength = 0
        Me.sbdDSRCheck.Name = "sbdDSRCheck"
        Me.sbdDSRCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sbdDSRCheck.Size = New System.Drawing.Size(67, 21)
        Me.sbdDSRCheck.TabIndex = 70
        ' The DSR check starts at "1".
        Me.sbdDSRCheck.Text = "1"
        '
        'sbdSendData
        '
        Me.sbdSendData.AcceptsReturn = True
        Me.sbdSendData.BackColor = System.Drawing.SystemColors.Window
        Me.sbdSendData.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sbdSendData.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbdSendData.ForeColor = System.Drawing.SystemColors.WindowText
        ' sbdSendData is 355 px wide from x=198, ending at x=553. Label53 places "SendDataLen" to
        ' the right of that edge.
        Me.sbdSendData.Location = New System.Drawing.Point(198, 66)
        Me.sbdSendData.MaxLength = 0
        Me.sbdSendData.Name = "sbdSendData"
        Me.sbdSendData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sbdSendData.Size = New System.Drawing.Size(355, 21)
        Me.sbdSendData.TabIndex = 69
        ' The box is preset with a long string of hex digits, so the send has data without typing.
        ' Here it is only text; how it becomes bytes is up to the code that reads the box.
        ' MaxLength 0 lets a string this long fit.
        Me.sbdSendData.Text = "AAAA55555A00532048543030000000000300000000000000000000000000010032000000020001020000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000800"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.BackColor = System.Drawing.SystemColors.Control
        Me.Label48.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label48.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label48.Location = New System.Drawing.Point(198, 20)
        Me.Label48.Name = "Label48"
        Me.Label48.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label48.Size = New System.Drawing.Size(364, 14)
        Me.Label48.TabIndex = 75
        ' The heading columns match the parameter boxes at x=198, 275, 352, 429 and 506.
        Me.Label48.Text = "PortNo                lTimeOut           RetryCount        DSRCheck        CTSCheck"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.BackColor = System.Drawing.SystemColors.Control
        Me.Label53.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label53.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label53.Location = New System.Drawing.Point(198, 53)
        Me.Label53.Name = "Label53"
        Me.Label53.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label53.Size = New System.Drawing.Size(389, 14)
        Me.Label53.TabIndex = 74
        ' As in Frame9, the space padding pushes the length heading past the data box's right
        ' edge.
        Me.Label53.Text = "SendData                                                                                          SendDataLen"
        '
        'Frame6
        '
        Me.Frame6.BackColor = System.Drawing.SystemColors.Control
        ' Frame6 takes the full set of send and response fields: port, two timeouts, retry, DSR
        ' and CTS checks, send data and length, response data and length, and DataLenRes. It also
        ' holds the SendBinaryCommandRR button.
        Me.Frame6.Controls.Add(Me.sbcPortNo)
        Me.Frame6.Controls.Add(Me.sbcpTimeOut)
        Me.Frame6.Controls.Add(Me.sbcRetryCount)
        Me.Frame6.Controls.Add(Me.sbclTimeOut)
        Me.Frame6.Controls.Add(Me.sbcCTSCheck)
        Me.Frame6.Controls.Add(Me.sbcDSRCheck)
        Me.Frame6.Controls.Add(Me.sbcSendData)
        Me.Frame6.Controls.Add(Me.sbcSendDataLen)
        Me.Frame6.Controls.Add(Me.sbcResData)
        Me.Frame6.Controls.Add(Me.sbcResDataLen)
        Me.Frame6.Controls.Add(Me.sbcDataLenRes)
        Me.Frame6.Controls.Add(Me.SendBinaryCommandRR)
        Me.Frame6.Controls.Add(Me.Label44)
        Me.Frame6.Controls.Add(Me.Label37)
        Me.Frame6.Controls.Add(Me.Label32)
        Me.Frame6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
        ' Frame6 is the top of the stack at (3,3) and measures 626x133. Frames below it are
        ' positioned from its bottom edge.
        Me.Frame6.Location = New System.Drawing.Point(3, 3)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame6.Size = New System.Drawing.Size(626, 133)
        Me.Frame6.TabIndex = 51
        Me.Frame6.TabStop = False
        Me.Frame6.Text = "crwSendBinaryCommandRR"
        '
        'sbcPortNo
        '
        Me.sbcPortNo.BackColor = System.Drawing.SystemColors.Window
        Me.sbcPortNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.sbcPortNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbcPortNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.sbcPortNo.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255", "256"})
        ' sbcPortNo is 70 px wide, two pixels wider than the other port combo boxes in this
        ' method.
        Me.sbcPortNo.Location = New System.Drawing.Point(198, 32)
        Me.sbcPortNo.Name = "sbcPortNo"
        Me.sbcPortNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sbcPortNo.Size = New System.Drawing.Size(70, 22)
        Me.sbcPortNo.TabIndex = 252
        '
        'sbcpTimeOut
        '
        Me.sbcpTimeOut.AcceptsReturn = True
        ' sbcpTimeOut is a separate box from sbclTimeOut; both are children of Frame6. This one
        ' sits at (536,66), on the second row beside the send-data area.
        Me.sbcpTimeOut.BackColor = System.Drawing.SystemColors.Window
        Me.sbcpTimeOut.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sbcpTimeOut.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbcpTimeOut.ForeColor = System.Drawing.SystemColors.WindowText
        Me.sbcpTimeOut.Location = New System.Drawing.Point(536, 66)
        Me.sbcpTimeOut.MaxLength = 0
        Me.sbcpTimeOut.Name = "sbcpTimeOut"
        ' The right-to-left setting stays at the default No, as on every other control in this
        ' method.
        Me.sbcpTimeOut.RightToLeft = System.Windows.Forms.RightToLeft.No
    End Sub
	
#End Region 
End Class
