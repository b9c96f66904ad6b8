Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class Form1
	Inherits System.Windows.Forms.Form
	
#Region "Windows Form Designer generated code "
	''' <summary>
	''' Lays out the rest of the sbc group of fields and builds two tab pages. "Binary Func(2)"
	''' holds the crwSendBinaryDataQR and crwReceiveBinaryData frames, and "Callback Func" holds the
	''' crwSetReceiveBinaryEventProc and crwSetCommEventProc frames. The method only sets properties
	''' and nests controls with Controls.Add; it wires no events. Every default it gives a field is
	''' a string, so any code that reads a field must convert it. The DebuggerStepThrough attribute
	''' makes the debugger step over this long run of assignments.
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeBinaryAndCallbackTabs()
        ' The 37-pixel width is narrower than the 67-pixel parameter boxes beside it, so this box
        ' fits under the "pTimeOut" heading at the end of Label37's row.
        Me.sbcpTimeOut.Size = New System.Drawing.Size(37, 21)
        Me.sbcpTimeOut.TabIndex = 65
        ' Like every default in this method, the timeout is stored as text ("3000"), not as a
        ' number, so whatever reads it gets a string.
        Me.sbcpTimeOut.Text = "3000"
        ' sbcRetryCount starts at "3" and sits at x=352, which puts it under the "RetryCount"
        ' heading of Label44.
        Me.sbcRetryCount.AcceptsReturn = True
        Me.sbcRetryCount.BackColor = System.Drawing.SystemColors.Window
        Me.sbcRetryCount.Cursor = System.Windows.Forms.Cursors.IBeam
        ' The last Font argument, CType(0, Byte), is the GDI character set 0 (ANSI). The same
        ' Arial 9 font is repeated on each input box instead of being inherited.
        Me.sbcRetryCount.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbcRetryCount.ForeColor = System.Drawing.SystemColors.WindowText
        Me.sbcRetryCount.Location = New System.Drawing.Point(352, 33)
        ' In a WinForms TextBox, a MaxLength of 0 sets no fixed character limit, so long values
        ' can be typed or pasted.
        Me.sbcRetryCount.MaxLength = 0
        Me.sbcRetryCount.Name = "sbcRetryCount"
        Me.sbcRetryCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sbcRetryCount.Size = New System.Drawing.Size(67, 21)
        Me.sbcRetryCount.TabIndex = 61
        Me.sbcRetryCount.Text = "3"
        ' sbclTimeOut sits at x=275 under the "lTimeOut" heading. It is a different field from
        ' sbcpTimeOut, which sits in the SendData row.
        Me.sbclTimeOut.AcceptsReturn = True
        Me.sbclTimeOut.BackColor = System.Drawing.SystemColors.Window
        Me.sbclTimeOut.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sbclTimeOut.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbclTimeOut.ForeColor = System.Drawing.SystemColors.WindowText
        Me.sbclTimeOut.Location = New System.Drawing.Point(275, 33)
        Me.sbclTimeOut.MaxLength = 0
        Me.sbclTimeOut.Name = "sbclTimeOut"
        Me.sbclTimeOut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sbclTimeOut.Size = New System.Drawing.Size(67, 21)
        ' Tab order follows TabIndex, not screen position. With 58 to 61, Tab moves from DSRCheck
        ' to CTSCheck, then to lTimeOut and RetryCount, which runs right-to-left and then jumps.
        ' Renumber these values if the order must match the layout.
        Me.sbclTimeOut.TabIndex = 60
        Me.sbclTimeOut.Text = "3000"
        ' At x=506 this box lies under the "CTSCheck" heading. Both check fields default to "1".
        Me.sbcCTSCheck.AcceptsReturn = True
        Me.sbcCTSCheck.BackColor = System.Drawing.SystemColors.Window
        Me.sbcCTSCheck.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sbcCTSCheck.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbcCTSCheck.ForeColor = System.Drawing.SystemColors.WindowText
        Me.sbcCTSCheck.Location = New System.Drawing.Point(506, 33)
        Me.sbcCTSCheck.MaxLength = 0
        Me.sbcCTSCheck.Name = "sbcCTSCheck"
        Me.sbcCTSCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sbcCTSCheck.Size = New System.Drawing.Size(67, 21)
        Me.sbcCTSCheck.TabIndex = 59
        Me.sbcCTSCheck.Text = "1"
        ' sbcDSRCheck at x=429 fills the column between RetryCount (352) and CTSCheck (506). Each
        ' box is 67 wide with a 10-pixel gap: 352+67+10=429 and 429+67+10=506.
        Me.sbcDSRCheck.AcceptsReturn = True
        Me.sbcDSRCheck.BackColor = System.Drawing.SystemColors.Window
        Me.sbcDSRCheck.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sbcDSRCheck.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbcDSRCheck.ForeColor = System.Drawing.SystemColors.WindowText
        Me.sbcDSRCheck.Location = New System.Drawing.Point(429, 33)
        Me.sbcDSRCheck.MaxLength = 0
        Me.sbcDSRCheck.Name = "sbcDSRCheck"
        Me.sbcDSRCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sbcDSRCheck.Size = New System.Drawing.Size(67, 21)
        Me.sbcDSRCheck.TabIndex = 58
        Me.sbcDSRCheck.Text = "1"
        ' The send-data box starts at x=198 and is 298 wide, so it ends at x=496. That leaves room
        ' on the same row for the columns named in Label37.
        Me.sbcSendData.AcceptsReturn = True
        Me.sbcSendData.BackColor = System.Drawing.SystemColors.Window
        Me.sbcSendData.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sbcSendData.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbcSendData.ForeColor = System.Drawing.SystemColors.WindowText
        Me.sbcSendData.Location = New System.Drawing.Point(198, 66)
        Me.sbcSendData.MaxLength = 0
        Me.sbcSendData.Name = "sbcSendData"
        Me.sbcSendData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sbcSendData.Size = New System.Drawing.Size(298, 21)
        Me.sbcSendData.TabIndex = 57
        ' This startup value is only a default. The box is editable, so the user's text replaces
        ' it, and whatever reads the box gets exactly what is typed, with no check on format or
        ' length.
        Me.sbcSendData.Text = "AAAA55555A00532048543030000000000300000000000000000000000000010032000000020001020000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000800"
        Me.sbcResData.AcceptsReturn = True
        ' RGB 224,224,224 gives the result boxes a fixed light gray. Together with ReadOnly, this
        ' sets them apart from the white input boxes.
        Me.sbcResData.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sbcResData.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sbcResData.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbcResData.ForeColor = System.Drawing.SystemColors.WindowText
        Me.sbcResData.Location = New System.Drawing.Point(198, 99)
        Me.sbcResData.MaxLength = 0
        Me.sbcResData.Name = "sbcResData"
        ' ReadOnly blocks typing but still lets code assign Text, so results can be written here
        ' while the user can only select and copy them.
        Me.sbcResData.ReadOnly = True
        Me.sbcResData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sbcResData.Size = New System.Drawing.Size(298, 21)
        Me.sbcResData.TabIndex = 55
        ' The result-length box starts at x=498, just after sbcResData ends at 196+... that is, at
        ' 198+298=496. It is 33 wide and ends at 531, leaving a 5-pixel gap before sbcDataLenRes
        ' at 536.
        Me.sbcResDataLen.AcceptsReturn = True
        Me.sbcResDataLen.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sbcResDataLen.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sbcResDataLen.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbcResDataLen.ForeColor = System.Drawing.SystemColors.WindowText
        Me.sbcResDataLen.Location = New System.Drawing.Point(498, 99)
        Me.sbcResDataLen.MaxLength = 0
        Me.sbcResDataLen.Name = "sbcResDataLen"
        Me.sbcResDataLen.ReadOnly = True
        Me.sbcResDataLen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sbcResDataLen.Size = New System.Drawing.Size(33, 21)
        Me.sbcResDataLen.TabIndex = 54
        ' The box is read-only, so the user cannot change "1024". It stays until code overwrites
        ' the text.
        Me.sbcResDataLen.Text = "1024"
        ' At x=536 with width 37, this third result box ends at x=573, which lines up with the
        ' right edge of the CTSCheck box (506+67=573).
        Me.sbcDataLenRes.AcceptsReturn = True
        Me.sbcDataLenRes.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sbcDataLenRes.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sbcDataLenRes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbcDataLenRes.ForeColor = System.Drawing.SystemColors.WindowText
        Me.sbcDataLenRes.Location = New System.Drawing.Point(536, 99)
        Me.sbcDataLenRes.MaxLength = 0
        Me.sbcDataLenRes.Name = "sbcDataLenRes"
        Me.sbcDataLenRes.ReadOnly = True
        Me.sbcDataLenRes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sbcDataLenRes.Size = New System.Drawing.Size(37, 21)
        Me.sbcDataLenRes.TabIndex = 53
        ' The group has one label per row of fields. Label44 is a single AutoSize label whose
        ' headings are spread out with runs of spaces.
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.SystemColors.Control
        Me.Label44.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label44.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label44.Location = New System.Drawing.Point(198, 20)
        Me.Label44.Name = "Label44"
        Me.Label44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label44.Size = New System.Drawing.Size(367, 14)
        Me.Label44.TabIndex = 64
        ' The spaces in this text place each word over its box (lTimeOut at 275, RetryCount at
        ' 352, DSRCheck at 429, CTSCheck at 506). Moving or resizing a box means re-spacing this
        ' string, and the result depends on the Arial 8.25 font.
        Me.Label44.Text = "PortNo               lTimeOut             RetryCount        DSRCheck        CTSCheck"
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.SystemColors.Control
        Me.Label37.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label37.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(198, 53)
        Me.Label37.Name = "Label37"
        Me.Label37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label37.Size = New System.Drawing.Size(386, 14)
        Me.Label37.TabIndex = 63
        ' The heading row sits at y=53, just above the SendData boxes at y=66. The wide gap after
        ' "SendData" spans the 298-pixel send box.
        Me.Label37.Text = "SendData                                                                       SendDataLen   pTimeOut"
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.SystemColors.Control
        Me.Label32.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label32.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Location = New System.Drawing.Point(191, 85)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label32.Size = New System.Drawing.Size(394, 14)
        Me.Label32.TabIndex = 62
        ' This label starts at x=191 rather than 198 like the rows above it, so its spacing is
        ' tuned separately to put ResDataLen over x=498 and DataLenRes over x=536.
        Me.Label32.Text = "ResData                                                                           ResDataLen DataLenRes"
        ' Tab page 3 holds only two frames. Frame10 spans y=33 to 133 and Frame11 spans y=154 to
        ' 256, so they do not overlap.
        Me._SSTab1_TabPage3.Controls.Add(Me.Frame11)
        Me._SSTab1_TabPage3.Controls.Add(Me.Frame10)
        Me._SSTab1_TabPage3.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage3.Name = "_SSTab1_TabPage3"
        Me._SSTab1_TabPage3.Size = New System.Drawing.Size(632, 379)
        Me._SSTab1_TabPage3.TabIndex = 3
        ' TabIndex 3 and the "(2)" in the caption set this page apart from the other
        ' binary-function page.
        Me._SSTab1_TabPage3.Text = "Binary Func(2)"
        Me._SSTab1_TabPage3.UseVisualStyleBackColor = True
        ' Frame11 is 625 wide on a 632-wide page placed at x=4, so it almost fills the page width.
        Me.Frame11.BackColor = System.Drawing.SystemColors.Control
        Me.Frame11.Controls.Add(Me.rbdPortNo)
        Me.Frame11.Controls.Add(Me.rbdTimeOut)
        Me.Frame11.Controls.Add(Me.rbdDSRCheck)
        Me.Frame11.Controls.Add(Me.rbdResData)
        Me.Frame11.Controls.Add(Me.rbdResDataLen)
        Me.Frame11.Controls.Add(Me.rbdDataLenRes)
        ' The ReceiveBinaryData control is added here, so it moves and hides with Frame11.
        Me.Frame11.Controls.Add(Me.ReceiveBinaryData)
        Me.Frame11.Controls.Add(Me.Label75)
        Me.Frame11.Controls.Add(Me.Label70)
        Me.Frame11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame11.Location = New System.Drawing.Point(4, 154)
        Me.Frame11.Name = "Frame11"
        Me.Frame11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame11.Size = New System.Drawing.Size(625, 102)
        Me.Frame11.TabIndex = 96
        Me.Frame11.TabStop = False
        Me.Frame11.Text = "crwReceiveBinaryData"
        Me.rbdPortNo.BackColor = System.Drawing.SystemColors.Window
        Me.rbdPortNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbdPortNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbdPortNo.ForeColor = System.Drawing.SystemColors.WindowText
        ' The items are the strings "1" through "256", 256 entries in all. Nothing here selects
        ' one, and whatever reads the port number gets the item text as a string.
        Me.rbdPortNo.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255", "256"})
        Me.rbdPortNo.Location = New System.Drawing.Point(205, 37)
        Me.rbdPortNo.Name = "rbdPortNo"
        Me.rbdPortNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbdPortNo.Size = New System.Drawing.Size(68, 22)
        ' TabIndex 256 is far above the 98 to 104 of its sibling fields, so Tab reaches this
        ' leftmost combo last inside Frame11.
        Me.rbdPortNo.TabIndex = 256
        ' Frame11 has a single TimeOut field at x=282, defaulting to "3000" like the other timeout
        ' boxes.
        Me.rbdTimeOut.AcceptsReturn = True
        Me.rbdTimeOut.BackColor = System.Drawing.SystemColors.Window
        Me.rbdTimeOut.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.rbdTimeOut.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbdTimeOut.ForeColor = System.Drawing.SystemColors.WindowText
        Me.rbdTimeOut.Location = New System.Drawing.Point(282, 38)
        Me.rbdTimeOut.MaxLength = 0
        Me.rbdTimeOut.Name = "rbdTimeOut"
        Me.rbdTimeOut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbdTimeOut.Size = New System.Drawing.Size(67, 21)
        Me.rbdTimeOut.TabIndex = 102
        Me.rbdTimeOut.Text = "3000"
        ' Frame11 has a DSRCheck field (default "1") but no CTSCheck field, matching the headings
        ' in Label75.
        Me.rbdDSRCheck.AcceptsReturn = True
        Me.rbdDSRCheck.BackColor = System.Drawing.SystemColors.Window
        Me.rbdDSRCheck.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.rbdDSRCheck.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbdDSRCheck.ForeColor = System.Drawing.SystemColors.WindowText
        Me.rbdDSRCheck.Location = New System.Drawing.Point(359, 38)
        Me.rbdDSRCheck.MaxLength = 0
        Me.rbdDSRCheck.Name = "rbdDSRCheck"
        Me.rbdDSRCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbdDSRCheck.Size = New System.Drawing.Size(67, 21)
        Me.rbdDSRCheck.TabIndex = 101
        Me.rbdDSRCheck.Text = "1"
        ' No Font is set for rbdResData. It therefore takes Frame11's Arial 9 through WinForms
        ' font inheritance, so changing the frame font also changes this box.
        Me.rbdResData.AcceptsReturn = True
        Me.rbdResData.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.rbdResData.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.rbdResData.ForeColor = System.Drawing.SystemColors.WindowText
        Me.rbdResData.Location = New System.Drawing.Point(204, 75)
        Me.rbdResData.MaxLength = 0
        Me.rbdResData.Name = "rbdResData"
        Me.rbdResData.ReadOnly = True
        Me.rbdResData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbdResData.Size = New System.Drawing.Size(349, 21)
        Me.rbdResData.TabIndex = 100
        ' rbdDataLenRes has no ReadOnly setting and a Window background, and it sits in the y=36
        ' row under the "DataLenRes" heading of Label75. It is laid out as an entry field, not as
        ' one of the gray result boxes.
        Me.rbdDataLenRes.AcceptsReturn = True
        Me.rbdDataLenRes.BackColor = System.Drawing.SystemColors.Window
        Me.rbdDataLenRes.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.rbdDataLenRes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbdDataLenRes.ForeColor = System.Drawing.SystemColors.WindowText
        Me.rbdDataLenRes.Location = New System.Drawing.Point(556, 36)
        Me.rbdDataLenRes.MaxLength = 0
        Me.rbdDataLenRes.Name = "rbdDataLenRes"
        Me.rbdDataLenRes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbdDataLenRes.Size = New System.Drawing.Size(34, 21)
        Me.rbdDataLenRes.TabIndex = 98
        Me.Label75.AutoSize = True
        Me.Label75.BackColor = System.Drawing.SystemColors.Control
        Me.Label75.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label75.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label75.Location = New System.Drawing.Point(205, 24)
        Me.Label75.Name = "Label75"
        Me.Label75.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label75.Size = New System.Drawing.Size(383, 14)
        Me.Label75.TabIndex = 104
        ' The long run of spaces after "DSRCheck" skips the empty stretch of the row and places
        ' "DataLenRes" over x=556.
        Me.Label75.Text = "PortNo               TimeOut             DSRCheck                                     DataLenRes"
        Me.Label70.AutoSize = True
        Me.Label70.BackColor = System.Drawing.SystemColors.Control
        Me.Label70.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label70.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label70.Location = New System.Drawing.Point(204, 60)
        Me.Label70.Name = "Label70"
        Me.Label70.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label70.Size = New System.Drawing.Size(386, 14)
        Me.Label70.TabIndex = 103
        ' This heading row at y=60 sits just above rbdResData at y=75.
        Me.Label70.Text = "ResData                                                                                             ResDataLen"
        ' Frame10 starts at y=33 and is 100 tall. Its controls hold the crwSendBinaryDataQR inputs
        ' and the options chosen with the _OpSendBinaryDataQR buttons.
        Me.Frame10.BackColor = System.Drawing.SystemColors.Control
        Me.Frame10.Controls.Add(Me._OpSendBinaryDataQR_2)
        Me.Frame10.Controls.Add(Me.TxtTimeSendBinaryDataQR)
        Me.Frame10.Controls.Add(Me._OpSendBinaryDataQR_1)
        Me.Frame10.Controls.Add(Me._OpSendBinaryDataQR_0)
        Me.Frame10.Controls.Add(Me.sbdqPortNo)
        Me.Frame10.Controls.Add(Me.CheckUHF)
        Me.Frame10.Controls.Add(Me.SendBinaryDataQR)
        Me.Frame10.Controls.Add(Me.sbdqSendDataLen)
        Me.Frame10.Controls.Add(Me.sbdqSendData)
        Me.Frame10.Controls.Add(Me.sbdqDSRCheck)
        Me.Frame10.Controls.Add(Me.sbdqCTSCheck)
        Me.Frame10.Controls.Add(Me.sbdqTimeOut)
        Me.Frame10.Controls.Add(Me.Label68)
        Me.Frame10.Controls.Add(Me.Label60)
        Me.Frame10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame10.Location = New System.Drawing.Point(4, 33)
        Me.Frame10.Name = "Frame10"
        Me.Frame10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame10.Size = New System.Drawing.Size(625, 100)
        Me.Frame10.TabIndex = 87
        Me.Frame10.TabStop = False
        Me.Frame10.Text = "crwSendBinaryDataQR"
        Me._OpSendBinaryDataQR_1.BackColor = System.Drawing.SystemColors.Control
        Me._OpSendBinaryDataQR_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._OpSendBinaryDataQR_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._OpSendBinaryDataQR_1.ForeColor = System.Drawing.SystemColors.ControlText
        ' SetIndex gives this button index 1 in the OpSendBinaryDataQR array. A handler shared
        ' across the array can then learn which button fired by calling GetIndex.
        Me.OpSendBinaryDataQR.SetIndex(Me._OpSendBinaryDataQR_1, CType(1, Short))
        Me._OpSendBinaryDataQR_1.Location = New System.Drawing.Point(54, 60)
        Me._OpSendBinaryDataQR_1.Name = "_OpSendBinaryDataQR_1"
        Me._OpSendBinaryDataQR_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OpSendBinaryDataQR_1.Size = New System.Drawing.Size(133, 15)
        Me._OpSendBinaryDataQR_1.TabIndex = 276
        Me._OpSendBinaryDataQR_1.TabStop = True
        Me._OpSendBinaryDataQR_1.Text = "crwReceiveBinaryData"
        Me._OpSendBinaryDataQR_1.UseVisualStyleBackColor = False
        Me._OpSendBinaryDataQR_0.BackColor = System.Drawing.SystemColors.Control
        ' Index 0 ("Non") starts checked. WinForms radio buttons are exclusive within their
        ' parent, so choosing another _OpSendBinaryDataQR button in Frame10 unchecks this one.
        Me._OpSendBinaryDataQR_0.Checked = True
        Me._OpSendBinaryDataQR_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._OpSendBinaryDataQR_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._OpSendBinaryDataQR_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OpSendBinaryDataQR.SetIndex(Me._OpSendBinaryDataQR_0, CType(0, Short))
        Me._OpSendBinaryDataQR_0.Location = New System.Drawing.Point(14, 52)
        Me._OpSendBinaryDataQR_0.Name = "_OpSendBinaryDataQR_0"
        Me._OpSendBinaryDataQR_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OpSendBinaryDataQR_0.Size = New System.Drawing.Size(43, 15)
        Me._OpSendBinaryDataQR_0.TabIndex = 275
        Me._OpSendBinaryDataQR_0.TabStop = True
        Me._OpSendBinaryDataQR_0.Text = "Non"
        Me._OpSendBinaryDataQR_0.UseVisualStyleBackColor = False
        Me.sbdqPortNo.BackColor = System.Drawing.SystemColors.Window
        Me.sbdqPortNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.sbdqPortNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbdqPortNo.ForeColor = System.Drawing.SystemColors.WindowText
        ' This list is the same 1 to 256 port list as rbdPortNo, so the two combos must be kept in
        ' step by hand if the range ever changes.
        Me.sbdqPortNo.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255", "256"})
        Me.sbdqPortNo.Location = New System.Drawing.Point(204, 33)
        Me.sbdqPortNo.Name = "sbdqPortNo"
        Me.sbdqPortNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sbdqPortNo.Size = New System.Drawing.Size(68, 22)
        Me.sbdqPortNo.TabIndex = 255
        ' The checkbox starts checked. Checked and CheckState are both set to the same state; if
        ' only one were edited later, the last value assigned would win.
        Me.CheckUHF.BackColor = System.Drawing.SystemColors.Control
        Me.CheckUHF.Checked = True
        Me.CheckUHF.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckUHF.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckUHF.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckUHF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckUHF.Location = New System.Drawing.Point(512, 25)
        Me.CheckUHF.Name = "CheckUHF"
        Me.CheckUHF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckUHF.Size = New System.Drawing.Size(73, 27)
        Me.CheckUHF.TabIndex = 135
        Me.CheckUHF.Text = "UHF Command"
        Me.CheckUHF.UseVisualStyleBackColor = False
        ' The box is 347 wide and uses the smaller Arial 8.25, unlike the Arial 9 sbcSendData. Its
        ' default text is also longer.
        Me.sbdqSendData.AcceptsReturn = True
        Me.sbdqSendData.BackColor = System.Drawing.SystemColors.Window
        Me.sbdqSendData.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sbdqSendData.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbdqSendData.ForeColor = System.Drawing.SystemColors.WindowText
        Me.sbdqSendData.Location = New System.Drawing.Point(204, 67)
        Me.sbdqSendData.MaxLength = 0
        Me.sbdqSendData.Name = "sbdqSendData"
        Me.sbdqSendData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sbdqSendData.Size = New System.Drawing.Size(347, 20)
        Me.sbdqSendData.TabIndex = 91
        ' The default here differs from sbcSendData's. Each send box keeps its own startup text,
        ' so editing one default does not change the other.
        Me.sbdqSendData.Text = "1602AAAA55555A0053204854303000000000030000000000000000000000000001003200000002000102000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000080016030F"
        Me.sbdqDSRCheck.AcceptsReturn = True
        Me.sbdqDSRCheck.BackColor = System.Drawing.SystemColors.Window
        Me.sbdqDSRCheck.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sbdqDSRCheck.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbdqDSRCheck.ForeColor = System.Drawing.SystemColors.WindowText
        Me.sbdqDSRCheck.Location = New System.Drawing.Point(358, 34)
        Me.sbdqDSRCheck.MaxLength = 0
        Me.sbdqDSRCheck.Name = "sbdqDSRCheck"
        Me.sbdqDSRCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sbdqDSRCheck.Size = New System.Drawing.Size(67, 21)
        Me.sbdqDSRCheck.TabIndex = 90
        Me.sbdqDSRCheck.Text = "1"
        ' sbdqCTSCheck at x=435 comes after sbdqDSRCheck at 358, each 67 wide with a 10-pixel gap
        ' (358+67+10=435).
        Me.sbdqCTSCheck.AcceptsReturn = True
        Me.sbdqCTSCheck.BackColor = System.Drawing.SystemColors.Window
        Me.sbdqCTSCheck.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sbdqCTSCheck.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbdqCTSCheck.ForeColor = System.Drawing.SystemColors.WindowText
        Me.sbdqCTSCheck.Location = New System.Drawing.Point(435, 34)
        Me.sbdqCTSCheck.MaxLength = 0
        Me.sbdqCTSCheck.Name = "sbdqCTSCheck"
        Me.sbdqCTSCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sbdqCTSCheck.Size = New System.Drawing.Size(67, 21)
        Me.sbdqCTSCheck.TabIndex = 89
        Me.sbdqCTSCheck.Text = "1"
        ' sbdqTimeOut at x=281 is the first box after sbdqPortNo, which spans 204 to 272, and it
        ' defaults to "3000".
        Me.sbdqTimeOut.AcceptsReturn = True
        Me.sbdqTimeOut.BackColor = System.Drawing.SystemColors.Window
        Me.sbdqTimeOut.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sbdqTimeOut.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbdqTimeOut.ForeColor = System.Drawing.SystemColors.WindowText
        Me.sbdqTimeOut.Location = New System.Drawing.Point(281, 34)
        Me.sbdqTimeOut.MaxLength = 0
        Me.sbdqTimeOut.Name = "sbdqTimeOut"
        Me.sbdqTimeOut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sbdqTimeOut.Size = New System.Drawing.Size(67, 21)
        Me.sbdqTimeOut.TabIndex = 88
        Me.sbdqTimeOut.Text = "3000"
        Me.Label68.AutoSize = True
        Me.Label68.BackColor = System.Drawing.SystemColors.Control
        Me.Label68.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label68.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label68.Location = New System.Drawing.Point(204, 53)
        Me.Label68.Name = "Label68"
        Me.Label68.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label68.Size = New System.Drawing.Size(383, 14)
        Me.Label68.TabIndex = 95
        Me.Label68.Text = "SendData                                                                                        SendDataLen"
        Me.Label60.AutoSize = True
        Me.Label60.BackColor = System.Drawing.SystemColors.Control
        Me.Label60.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label60.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label60.Location = New System.Drawing.Point(206, 21)
        Me.Label60.Name = "Label60"
        Me.Label60.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label60.Size = New System.Drawing.Size(290, 14)
        Me.Label60.TabIndex = 94
        ' Label60 starts at x=206 and spaces its four headings over the boxes at 204, 281, 358 and
        ' 435.
        Me.Label60.Text = "PortNo              TimeOut              DSRCheck         CTSCheck"
        ' Tab page 4 holds three frames stacked down the page. Frame13 spans y=121 to 223 and
        ' Frame14 spans y=229 to 386.
        Me._SSTab1_TabPage4.Controls.Add(Me.Frame14)
        Me._SSTab1_TabPage4.Controls.Add(Me.Frame13)
        Me._SSTab1_TabPage4.Controls.Add(Me.Frame12)
        Me._SSTab1_TabPage4.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage4.Name = "_SSTab1_TabPage4"
        Me._SSTab1_TabPage4.Size = New System.Drawing.Size(632, 379)
        Me._SSTab1_TabPage4.TabIndex = 4
        Me._SSTab1_TabPage4.Text = "Callback Func"
        Me._SSTab1_TabPage4.UseVisualStyleBackColor = True
        ' Frame14 is the tallest frame (157) because it nests two sub-frames (FrmEVT_RXCHAR_Return
        ' and Frame19) as well as its own fields.
        Me.Frame14.BackColor = System.Drawing.SystemColors.Control
        Me.Frame14.Controls.Add(Me.cepPortNo)
        Me.Frame14.Controls.Add(Me.FrmEVT_RXCHAR_Return)
        Me.Frame14.Controls.Add(Me.cepCheckAll)
        Me.Frame14.Controls.Add(Me.Frame19)
        Me.Frame14.Controls.Add(Me.cepCancel)
        Me.Frame14.Controls.Add(Me.cepEntry)
        Me.Frame14.Controls.Add(Me.SetCommEventProc)
        Me.Frame14.Controls.Add(Me.Label82)
        Me.Frame14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame14.Location = New System.Drawing.Point(10, 229)
        Me.Frame14.Name = "Frame14"
        Me.Frame14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame14.Size = New System.Drawing.Size(608, 157)
        Me.Frame14.TabIndex = 115
        Me.Frame14.TabStop = False
        Me.Frame14.Text = "crwSetCommEventProc"
        Me.cepPortNo.BackColor = System.Drawing.SystemColors.Window
        Me.cepPortNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.cepPortNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cepPortNo.ForeColor = System.Drawing.SystemColors.WindowText
        ' cepPortNo is 58 wide, narrower than the 68-pixel port combos on the binary page, but it
        ' has the same 1 to 256 list.
        Me.cepPortNo.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255", "256"})
        Me.cepPortNo.Location = New System.Drawing.Point(196, 24)
        Me.cepPortNo.Name = "cepPortNo"
        Me.cepPortNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cepPortNo.Size = New System.Drawing.Size(58, 22)
        Me.cepPortNo.TabIndex = 259
        ' The six indexed _OpEVT_RXCHAR_Return buttons get their own frame, so they form an
        ' exclusive group apart from cepEntry and cepCancel, which sit directly in Frame14.
        Me.FrmEVT_RXCHAR_Return.BackColor = System.Drawing.SystemColors.Control
        Me.FrmEVT_RXCHAR_Return.Controls.Add(Me._OpEVT_RXCHAR_Return_5)
        Me.FrmEVT_RXCHAR_Return.Controls.Add(Me._OpEVT_RXCHAR_Return_4)
        Me.FrmEVT_RXCHAR_Return.Controls.Add(Me._OpEVT_RXCHAR_Return_3)
        Me.FrmEVT_RXCHAR_Return.Controls.Add(Me._OpEVT_RXCHAR_Return_2)
        Me.FrmEVT_RXCHAR_Return.Controls.Add(Me._OpEVT_RXCHAR_Return_1)
        Me.FrmEVT_RXCHAR_Return.Controls.Add(Me._OpEVT_RXCHAR_Return_0)
        Me.FrmEVT_RXCHAR_Return.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrmEVT_RXCHAR_Return.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrmEVT_RXCHAR_Return.Location = New System.Drawing.Point(6, 50)
        Me.FrmEVT_RXCHAR_Return.Name = "FrmEVT_RXCHAR_Return"
        Me.FrmEVT_RXCHAR_Return.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrmEVT_RXCHAR_Return.Size = New System.Drawing.Size(247, 104)
        Me.FrmEVT_RXCHAR_Return.TabIndex = 231
        Me.FrmEVT_RXCHAR_Return.TabStop = False
        ' The caption, in Japanese, names the call function used when EVT_CRW_RXCHAR is received.
        ' Only the frame shows it; no code here reads it.
        Me.FrmEVT_RXCHAR_Return.Text = "EVT_CRW_RXCHAR受信時のCall関数"
        Me._OpEVT_RXCHAR_Return_0.BackColor = System.Drawing.SystemColors.Control
        Me._OpEVT_RXCHAR_Return_0.Checked = True
        Me._OpEVT_RXCHAR_Return_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._OpEVT_RXCHAR_Return_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._OpEVT_RXCHAR_Return_0.ForeColor = System.Drawing.SystemColors.ControlText
        ' Index 0 of OpEVT_RXCHAR_Return is "Non" and starts checked, so the default choice is the
        ' first entry in this frame.
        Me.OpEVT_RXCHAR_Return.SetIndex(Me._OpEVT_RXCHAR_Return_0, CType(0, Short))
        Me._OpEVT_RXCHAR_Return_0.Location = New System.Drawing.Point(8, 46)
        Me._OpEVT_RXCHAR_Return_0.Name = "_OpEVT_RXCHAR_Return_0"
        Me._OpEVT_RXCHAR_Return_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OpEVT_RXCHAR_Return_0.Size = New System.Drawing.Size(45, 16)
        Me._OpEVT_RXCHAR_Return_0.TabIndex = 232
        Me._OpEVT_RXCHAR_Return_0.TabStop = True
        Me._OpEVT_RXCHAR_Return_0.Text = "Non"
        Me._OpEVT_RXCHAR_Return_0.UseVisualStyleBackColor = False
        ' Frame19 holds ten _cepCheck controls, indices 0 to 9 by name. The Controls.Add order (8,
        ' 7, then 0 to 6, then 9) sets z-order only, not the array index.
        Me.Frame19.BackColor = System.Drawing.SystemColors.Control
        Me.Frame19.Controls.Add(Me._cepCheck_8)
        Me.Frame19.Controls.Add(Me._cepCheck_7)
        Me.Frame19.Controls.Add(Me._cepCheck_0)
        Me.Frame19.Controls.Add(Me._cepCheck_1)
        Me.Frame19.Controls.Add(Me._cepCheck_2)
        Me.Frame19.Controls.Add(Me._cepCheck_3)
        Me.Frame19.Controls.Add(Me._cepCheck_4)
        Me.Frame19.Controls.Add(Me._cepCheck_5)
        Me.Frame19.Controls.Add(Me._cepCheck_6)
        Me.Frame19.Controls.Add(Me._cepCheck_9)
        Me.Frame19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame19.Location = New System.Drawing.Point(268, 10)
        Me.Frame19.Name = "Frame19"
        Me.Frame19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame19.Size = New System.Drawing.Size(333, 109)
        Me.Frame19.TabIndex = 158
        Me.Frame19.TabStop = False
        Me.Frame19.Text = "Event"
        ' cepCancel's caption means "cancel registration", and cepEntry's means "register
        ' function". Both sit at y=127 side by side, with cepEntry on the left.
        Me.cepCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cepCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cepCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cepCancel.Location = New System.Drawing.Point(357, 127)
        Me.cepCancel.Name = "cepCancel"
        Me.cepCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cepCancel.Size = New System.Drawing.Size(78, 21)
        Me.cepCancel.TabIndex = 134
        Me.cepCancel.TabStop = True
        Me.cepCancel.Text = "登録解除"
        Me.cepCancel.UseVisualStyleBackColor = False
        Me.cepEntry.BackColor = System.Drawing.SystemColors.Control
        ' cepEntry starts checked and cepCancel does not, so the registration option is chosen
        ' until the user changes it.
        Me.cepEntry.Checked = True
        Me.cepEntry.Cursor = System.Windows.Forms.Cursors.Default
        Me.cepEntry.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cepEntry.Location = New System.Drawing.Point(276, 127)
        Me.cepEntry.Name = "cepEntry"
        Me.cepEntry.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cepEntry.Size = New System.Drawing.Size(78, 21)
        Me.cepEntry.TabIndex = 133
        Me.cepEntry.TabStop = True
        Me.cepEntry.Text = "関数登録"
        Me.cepEntry.UseVisualStyleBackColor = False
        Me.Label82.AutoSize = True
        Me.Label82.BackColor = System.Drawing.SystemColors.Control
        Me.Label82.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label82.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label82.Location = New System.Drawing.Point(198, 12)
        Me.Label82.Name = "Label82"
        Me.Label82.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label82.Size = New System.Drawing.Size(39, 14)
        Me.Label82.TabIndex = 117
        Me.Label82.Text = "PortNo"
        ' Frame13 holds its own Entry/Cancel pair (rbepEntry, rbepCancel). Being in a separate
        ' frame keeps that pair's checked state apart from cepEntry/cepCancel in Frame14.
        Me.Frame13.BackColor = System.Drawing.SystemColors.Control
        Me.Frame13.Controls.Add(Me.rbepPortNo)
        Me.Frame13.Controls.Add(Me.rbepCheckALL)
        Me.Frame13.Controls.Add(Me.Frame17)
        Me.Frame13.Controls.Add(Me.rbepCancel)
        Me.Frame13.Controls.Add(Me.rbepEntry)
        ' The SetReceiveBinaryEventProc control lives inside Frame13 with rbepTimeOut and the
        ' Frame17 group, so the frame shows or hides them together.
        Me.Frame13.Controls.Add(Me.SetReceiveBinaryEventProc)
        Me.Frame13.Controls.Add(Me.rbepTimeOut)
        Me.Frame13.Controls.Add(Me.Label78)
        Me.Frame13.Controls.Add(Me.Label79)
        Me.Frame13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame13.Location = New System.Drawing.Point(10, 121)
        Me.Frame13.Name = "Frame13"
        Me.Frame13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame13.Size = New System.Drawing.Size(608, 102)
        Me.Frame13.TabIndex = 110
        Me.Frame13.TabStop = False
        Me.Frame13.Text = "crwSetReceiveBinaryEventProc"
        ' rbepPortNo gets the same Window background, default cursor and Arial 8.25 font as the
        ' other port-number combos.
        Me.rbepPortNo.BackColor = System.Drawing.SystemColors.Window
        Me.rbepPortNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbepPortNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbepPortNo.ForeColor = System.Drawing.SystemColors.WindowText
    End Sub
#End Region 
End Class
