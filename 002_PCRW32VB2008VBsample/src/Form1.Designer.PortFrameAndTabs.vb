Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class Form1
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Lays out the port-handling area of the form: the crwOpenPort frame with its port, baud rate,
	''' data bit and parity pickers, the thread radio group, the DSR/CTS and log switches, the
	''' close-port and port-name sub-frames, the receive-buffer-clear frame, the RetVal/RetMsg
	''' result boxes, and the start of the SSTab1 tab strip. It only sets properties on controls the
	''' form already holds and parents them with Controls.Add, so each referenced control must exist
	''' before this runs, or the first property set on it throws a NullReferenceException. Every
	''' port-number list holds the strings "1" through "256", so a list index is the port number
	''' minus one. The blocks stack top to bottom: Frame15 ends at y 125, SSTab1 covers 131 to 536,
	''' and the bottom row sits at 542 and 562. DebuggerStepThrough makes the debugger step over
	''' this setup code.
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializePortFrameAndTabs()
		Me.GetPortNames.Cursor = System.Windows.Forms.Cursors.Default
		' The 9! literal is a Single point size, and CType(0, Byte) passes GDI character set 0.
		' This gives the button the same Arial 9 face as the Frame7 group it is placed in.
		Me.GetPortNames.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GetPortNames.ForeColor = System.Drawing.SystemColors.ControlText
		' Location is relative to Frame7, which adds this button below. A width of 117 makes the
		' button end at x 120, exactly where the PortNames box begins, so the button and the
		' result box form one row.
		Me.GetPortNames.Location = New System.Drawing.Point(3, 18)
		Me.GetPortNames.Name = "GetPortNames"
		Me.GetPortNames.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GetPortNames.Size = New System.Drawing.Size(117, 23)
		' TabIndex only orders focus among controls in the same container, so 223 places the
		' button before PortNames (224) and NumOfPort (225) in Frame7.
		Me.GetPortNames.TabIndex = 223
		Me.GetPortNames.Text = "crwGetPortNames"
		' The tooltip tells the user that the button reads the available serial port names from
		' the registry and returns them as CSV. The PortNames and NumOfPort boxes in the same
		' frame are the read-only places sized to show such a list and its count.
		Me.ToolTip1.SetToolTip(Me.GetPortNames, "利用可能なシリアルポート名をレジストリから取得し、CSV形式で返します。")
		' With UseVisualStyleBackColor off, the button keeps a plain background instead of the
		' themed one.
		Me.GetPortNames.UseVisualStyleBackColor = False
		Me.shPortNo.BackColor = System.Drawing.SystemColors.Window
		Me.shPortNo.Cursor = System.Windows.Forms.Cursors.Default
		Me.shPortNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.shPortNo.ForeColor = System.Drawing.SystemColors.WindowText
		' Items go in as strings, not integers, so SelectedItem and Text yield "1" to "256". The
		' index is the port number minus one; for example, port 5 is index 4. This ComboBox keeps
		' the default DropDown style, so a user can also type a value that is not in the list, and
		' code that reads Text cannot rely on getting one of these entries.
		Me.shPortNo.Items.AddRange(New Object(){"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255", "256"})
		Me.shPortNo.Location = New System.Drawing.Point(207, 31)
		Me.shPortNo.Name = "shPortNo"
		Me.shPortNo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.shPortNo.Size = New System.Drawing.Size(68, 22)
		Me.shPortNo.TabIndex = 251
		Me.glsPortNo.BackColor = System.Drawing.SystemColors.Window
		Me.glsPortNo.Cursor = System.Windows.Forms.Cursors.Default
		Me.glsPortNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.glsPortNo.ForeColor = System.Drawing.SystemColors.WindowText
		' Same 256-entry string list as shPortNo, so the same index-equals-port-minus-one rule
		' holds. Each ComboBox needs its own copy because an item collection belongs to one
		' control.
		Me.glsPortNo.Items.AddRange(New Object(){"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255", "256"})
		Me.glsPortNo.Location = New System.Drawing.Point(209, 43)
		Me.glsPortNo.Name = "glsPortNo"
		Me.glsPortNo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.glsPortNo.Size = New System.Drawing.Size(68, 22)
		' This reuses 251, the same value as shPortNo. Tab order only compares values among
		' siblings of the same parent.
		Me.glsPortNo.TabIndex = 251
		Me.FramecrwComRXBufferClear.BackColor = System.Drawing.SystemColors.Control
		' The port picker and the action button are parented to this frame, so their Location
		' values are relative to its top-left corner and they move with it.
		Me.FramecrwComRXBufferClear.Controls.Add(Me.crxbcPortNo)
		Me.FramecrwComRXBufferClear.Controls.Add(Me.ComRXBufferClear)
		Me.FramecrwComRXBufferClear.ForeColor = System.Drawing.SystemColors.ControlText
		' At y 542 the frame sits just below SSTab1, which ends at 131 + 405 = 536. It spans x 20
		' to 231, which leaves room for RetVal starting at x 235 on the same row.
		Me.FramecrwComRXBufferClear.Location = New System.Drawing.Point(20, 542)
		Me.FramecrwComRXBufferClear.Name = "FramecrwComRXBufferClear"
		Me.FramecrwComRXBufferClear.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FramecrwComRXBufferClear.Size = New System.Drawing.Size(211, 48)
		Me.FramecrwComRXBufferClear.TabIndex = 243
		' A GroupBox takes no focus itself, so TabStop is off and Tab moves straight to its
		' children.
		Me.FramecrwComRXBufferClear.TabStop = False
		Me.FramecrwComRXBufferClear.Text = "crwComRXBufferClear"
		Me.crxbcPortNo.BackColor = System.Drawing.SystemColors.Window
		Me.crxbcPortNo.Cursor = System.Windows.Forms.Cursors.Default
		' DropDownList is the only port picker in this method that forbids free typing. Its Text
		' is therefore always one of "1" to "256", or empty when nothing has been chosen yet.
		Me.crxbcPortNo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.crxbcPortNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.crxbcPortNo.ForeColor = System.Drawing.SystemColors.WindowText
		' The same 1-to-256 list, so the chosen port number is SelectedIndex + 1.
		Me.crxbcPortNo.Items.AddRange(New Object(){"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255", "256"})
		Me.crxbcPortNo.Location = New System.Drawing.Point(8, 18)
		Me.crxbcPortNo.Name = "crxbcPortNo"
		Me.crxbcPortNo.RightToLeft = System.Windows.Forms.RightToLeft.No
		' At width 50 the combo ends at x 58 inside the 211-wide frame, which leaves the rest of
		' the row for the clear button added above.
		Me.crxbcPortNo.Size = New System.Drawing.Size(50, 22)
		Me.crxbcPortNo.TabIndex = 263
		' AcceptsReturn has no effect on a single-line box like this one. The box is read-only and
		' shows a message next to the numeric result in RetVal.
		Me.RetMsg.AcceptsReturn = True
		Me.RetMsg.BackColor = System.Drawing.Color.White
		Me.RetMsg.Cursor = System.Windows.Forms.Cursors.IBeam
		' MS P Gothic is a Japanese proportional face. GDI character set 128 is the Shift-JIS set,
		' so Japanese message text renders with the right glyphs.
		Me.RetMsg.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.RetMsg.ForeColor = System.Drawing.SystemColors.WindowText
		' RetMsg begins at x 316, three pixels after RetVal ends (235 + 78 = 313). Both boxes
		' share y 562, so they read as one value-and-message pair under the tab strip.
		Me.RetMsg.Location = New System.Drawing.Point(316, 562)
		' A MaxLength of 0 removes the control's own character limit, so a long message assigned
		' from code is not cut short.
		Me.RetMsg.MaxLength = 0
		Me.RetMsg.Name = "RetMsg"
		' ReadOnly stops the user from editing, but code can still assign Text. That is how these
		' boxes are meant to receive results.
		Me.RetMsg.ReadOnly = True
		Me.RetMsg.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.RetMsg.Size = New System.Drawing.Size(257, 23)
		Me.RetMsg.TabIndex = 128
		' RetVal is the narrow numeric partner of RetMsg. It uses the same Japanese font and
		' read-only setup, so both boxes line up at the same height of 23.
		Me.RetVal.AcceptsReturn = True
		Me.RetVal.BackColor = System.Drawing.SystemColors.Window
		Me.RetVal.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.RetVal.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.RetVal.ForeColor = System.Drawing.SystemColors.WindowText
		Me.RetVal.Location = New System.Drawing.Point(235, 562)
		' As with RetMsg, 0 leaves the length unrestricted for values written from code.
		Me.RetVal.MaxLength = 0
		Me.RetVal.Name = "RetVal"
		Me.RetVal.ReadOnly = True
		Me.RetVal.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.RetVal.Size = New System.Drawing.Size(78, 23)
		Me.RetVal.TabIndex = 127
		Me.Frame15.BackColor = System.Drawing.SystemColors.Control
		' The four thread radio buttons share Frame15 as their parent. WinForms treats
		' RadioButtons with the same parent as one exclusive group, so checking one clears the
		' others. Moving any of them to another container would split the group.
		Me.Frame15.Controls.Add(Me.opThreadWorker3)
		Me.Frame15.Controls.Add(Me.opThreadWorker2)
		Me.Frame15.Controls.Add(Me.opThreadWorker1)
		Me.Frame15.Controls.Add(Me.opThreadMain)
		Me.Frame15.Controls.Add(Me.Frame7)
		Me.Frame15.Controls.Add(Me.Frame16)
		Me.Frame15.Controls.Add(Me.GroupBox2)
		Me.Frame15.Controls.Add(Me.ChkGetLOG)
		Me.Frame15.Controls.Add(Me.GroupBox1)
		Me.Frame15.Controls.Add(Me.opParity)
		Me.Frame15.Controls.Add(Me.opDataBit)
		Me.Frame15.Controls.Add(Me.opBaudRate)
		Me.Frame15.Controls.Add(Me.opPortNo)
		Me.Frame15.Controls.Add(Me.OpenPort)
		Me.Frame15.Controls.Add(Me.Label81)
		' Child controls that do not set their own Font inherit this Arial 9, which is why the
		' radio buttons and ChkGetLOG below set no font.
		Me.Frame15.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame15.ForeColor = System.Drawing.SystemColors.ControlText
		' At y 0 with a height of 125, this frame is the top block of the form. SSTab1 starts six
		' pixels below it at y 131.
		Me.Frame15.Location = New System.Drawing.Point(20, 0)
		Me.Frame15.Name = "Frame15"
		Me.Frame15.RightToLeft = System.Windows.Forms.RightToLeft.No
		' A width of 637 fits Frame7, whose right edge is at 228 + 408 = 636, and Frame16, whose
		' right edge is at 480 + 156 = 636.
		Me.Frame15.Size = New System.Drawing.Size(637, 125)
		Me.Frame15.TabIndex = 120
		Me.Frame15.TabStop = False
		Me.Frame15.Text = "crwOpenPort"
		Me.opThreadWorker3.AutoSize = True
		' The four radio buttons are stacked at x 187, with y values 48, 67, 86 and 105. Each step
		' of 19 equals the button height of 19, so the buttons touch without overlapping. The last
		' one ends at y 124, inside the frame height of 125.
		Me.opThreadWorker3.Location = New System.Drawing.Point(187, 105)
		Me.opThreadWorker3.Name = "opThreadWorker3"
		' AutoSize is on, so this Size is only the designer's starting value. The control resizes
		' itself to fit its text "w3".
		Me.opThreadWorker3.Size = New System.Drawing.Size(41, 19)
		Me.opThreadWorker3.TabIndex = 251
		' Setting TabStop on every option lets each one be reached with Tab. Arrow keys still move
		' the selection within the group.
		Me.opThreadWorker3.TabStop = True
		Me.opThreadWorker3.Text = "w3"
		Me.opThreadWorker3.UseVisualStyleBackColor = True
		Me.opThreadWorker2.AutoSize = True
		Me.opThreadWorker2.Location = New System.Drawing.Point(187, 86)
		Me.opThreadWorker2.Name = "opThreadWorker2"
		Me.opThreadWorker2.Size = New System.Drawing.Size(41, 19)
		Me.opThreadWorker2.TabIndex = 250
		Me.opThreadWorker2.TabStop = True
		Me.opThreadWorker2.Text = "w2"
		Me.opThreadWorker2.UseVisualStyleBackColor = True
		Me.opThreadWorker1.AutoSize = True
		Me.opThreadWorker1.Location = New System.Drawing.Point(187, 67)
		Me.opThreadWorker1.Name = "opThreadWorker1"
		Me.opThreadWorker1.Size = New System.Drawing.Size(41, 19)
		Me.opThreadWorker1.TabIndex = 249
		Me.opThreadWorker1.TabStop = True
		Me.opThreadWorker1.Text = "w1"
		Me.opThreadWorker1.UseVisualStyleBackColor = True
		Me.opThreadMain.AutoSize = True
		' opThreadMain starts checked, so "main" is the selection in effect until the user picks a
		' worker. Because the group is exclusive, this is the only radio button here with Checked
		' set.
		Me.opThreadMain.Checked = True
		Me.opThreadMain.Location = New System.Drawing.Point(187, 48)
		Me.opThreadMain.Name = "opThreadMain"
		Me.opThreadMain.Size = New System.Drawing.Size(53, 19)
		Me.opThreadMain.TabIndex = 248
		Me.opThreadMain.TabStop = True
		Me.opThreadMain.Text = "main"
		Me.opThreadMain.UseVisualStyleBackColor = True
		Me.Frame7.BackColor = System.Drawing.SystemColors.Control
		Me.Frame7.Controls.Add(Me.NumOfPort)
		Me.Frame7.Controls.Add(Me.PortNames)
		Me.Frame7.Controls.Add(Me.GetPortNames)
		Me.Frame7.Controls.Add(Me.Label45)
		Me.Frame7.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
		' Frame7 sits in the lower right of Frame15, from x 228 to 636 and from y 81 to 124. It is
		' placed to the right of the radio column at x 187.
		Me.Frame7.Location = New System.Drawing.Point(228, 81)
		Me.Frame7.Name = "Frame7"
		Me.Frame7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame7.Size = New System.Drawing.Size(408, 43)
		Me.Frame7.TabIndex = 247
		Me.Frame7.TabStop = False
		Me.Frame7.Text = "crwGetPortNames"
		Me.NumOfPort.AcceptsReturn = True
		' The light grey of 224,224,224 marks NumOfPort, like PortNames, as an output-only field.
		' Together with ReadOnly this separates it from the white input combos.
		Me.NumOfPort.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.NumOfPort.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.NumOfPort.ForeColor = System.Drawing.SystemColors.WindowText
		' NumOfPort at x 370 follows PortNames, which ends at 120 + 249 = 369. The 34-pixel width
		' suits a short count.
		Me.NumOfPort.Location = New System.Drawing.Point(370, 20)
		Me.NumOfPort.MaxLength = 0
		Me.NumOfPort.Name = "NumOfPort"
		Me.NumOfPort.ReadOnly = True
		Me.NumOfPort.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NumOfPort.Size = New System.Drawing.Size(34, 21)
		Me.NumOfPort.TabIndex = 225
		Me.PortNames.AcceptsReturn = True
		Me.PortNames.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.PortNames.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.PortNames.ForeColor = System.Drawing.SystemColors.WindowText
		' PortNames starts where the GetPortNames button ends (3 + 117 = 120), so the list of
		' names appears directly to the right of the button that fills it.
		Me.PortNames.Location = New System.Drawing.Point(120, 20)
		' No length cap, so a long comma-separated list of names can be stored whole, even if only
		' part of it is visible in the 249-pixel width.
		Me.PortNames.MaxLength = 0
		Me.PortNames.Name = "PortNames"
		Me.PortNames.ReadOnly = True
		Me.PortNames.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.PortNames.Size = New System.Drawing.Size(249, 21)
		Me.PortNames.TabIndex = 224
		Me.Label45.AutoSize = True
		Me.Label45.BackColor = System.Drawing.SystemColors.Control
		Me.Label45.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label45.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label45.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label45.Location = New System.Drawing.Point(119, 8)
		Me.Label45.Name = "Label45"
		Me.Label45.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label45.Size = New System.Drawing.Size(281, 14)
		Me.Label45.TabIndex = 226
		' The run of spaces pushes "Number of Port" right. That puts it over NumOfPort at x 370,
		' while "PortNames" starts at x 119, over the PortNames box at 120. Changing the font or
		' the box positions means re-spacing this text.
		Me.Label45.Text = "PortNames                                                  Number of Port"
		Me.Frame16.BackColor = System.Drawing.SystemColors.Control
		Me.Frame16.Controls.Add(Me.cpPortNo)
		Me.Frame16.Controls.Add(Me.ClosePort)
		Me.Frame16.Controls.Add(Me.Label90)
		Me.Frame16.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame16.ForeColor = System.Drawing.SystemColors.ControlText
		' Frame16 occupies the top right of Frame15, from x 480 to 636. It starts exactly where
		' GroupBox1 ends (340 + 140 = 480).
		Me.Frame16.Location = New System.Drawing.Point(480, 8)
		Me.Frame16.Name = "Frame16"
		Me.Frame16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame16.Size = New System.Drawing.Size(156, 71)
		Me.Frame16.TabIndex = 246
		Me.Frame16.TabStop = False
		Me.Frame16.Text = "crwClosePort"
		Me.cpPortNo.BackColor = System.Drawing.SystemColors.Window
		Me.cpPortNo.Cursor = System.Windows.Forms.Cursors.Default
		Me.cpPortNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cpPortNo.ForeColor = System.Drawing.SystemColors.WindowText
		' The same 256-entry list as opPortNo. A port number taken from here with SelectedIndex +
		' 1 matches the number used to open it in the crwOpenPort row. The default DropDown style
		' still allows typed values.
		Me.cpPortNo.Items.AddRange(New Object(){"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255", "256"})
		Me.cpPortNo.Location = New System.Drawing.Point(97, 21)
		Me.cpPortNo.Name = "cpPortNo"
		Me.cpPortNo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cpPortNo.Size = New System.Drawing.Size(54, 22)
		Me.cpPortNo.TabIndex = 245
		Me.Label90.AutoSize = True
		Me.Label90.BackColor = System.Drawing.SystemColors.Control
		Me.Label90.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label90.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label90.ForeColor = System.Drawing.SystemColors.ControlText
		' The label at (99, 9) sits two pixels right of cpPortNo at (97, 21) and above it, acting
		' as the combo's column header.
		Me.Label90.Location = New System.Drawing.Point(99, 9)
		Me.Label90.Name = "Label90"
		Me.Label90.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label90.Size = New System.Drawing.Size(39, 14)
		Me.Label90.TabIndex = 125
		Me.Label90.Text = "PortNo"
		Me.GroupBox2.Controls.Add(Me.LbComDevInfo_3)
		Me.GroupBox2.Controls.Add(Me.LbComDevInfo_2)
		Me.GroupBox2.Controls.Add(Me.LbComDevInfo_1)
		Me.GroupBox2.Controls.Add(Me.LbComDevInfo_0)
		Me.GroupBox2.Controls.Add(Me.GetComDevInfo)
		' GroupBox2 spans x 1 to 182 and y 45 to 124 inside Frame15. It stops five pixels short of
		' the radio column at x 187.
		Me.GroupBox2.Location = New System.Drawing.Point(1, 45)
		Me.GroupBox2.Name = "GroupBox2"
		Me.GroupBox2.Size = New System.Drawing.Size(181, 79)
		Me.GroupBox2.TabIndex = 245
		Me.GroupBox2.TabStop = False
		' The three info labels stack at y 40, 53 and 65, which is spaced by their 11-pixel height
		' plus a small gap.
		Me.LbComDevInfo_3.AutoSize = True
		' MS Gothic is a fixed-pitch Japanese face with character set 128. Because each character
		' is the same width, the padded captions line up their colons.
		Me.LbComDevInfo_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.LbComDevInfo_3.Location = New System.Drawing.Point(6, 65)
		Me.LbComDevInfo_3.Name = "LbComDevInfo_3"
		Me.LbComDevInfo_3.Size = New System.Drawing.Size(59, 11)
		Me.LbComDevInfo_3.TabIndex = 4
		' "Version :", "Date    :" and "Provider:" are each nine characters long, so in the
		' fixed-pitch font the colons line up. Any text appended after them starts in the same
		' column.
		Me.LbComDevInfo_3.Text = "Version :"
		Me.LbComDevInfo_2.AutoSize = True
		Me.LbComDevInfo_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.LbComDevInfo_2.Location = New System.Drawing.Point(6, 53)
		Me.LbComDevInfo_2.Name = "LbComDevInfo_2"
		Me.LbComDevInfo_2.Size = New System.Drawing.Size(59, 11)
		Me.LbComDevInfo_2.TabIndex = 3
		' The spaces in "Date    :" pad it to the nine-character width of the other captions.
		Me.LbComDevInfo_2.Text = "Date    :"
		Me.LbComDevInfo_1.AutoSize = True
		Me.LbComDevInfo_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.LbComDevInfo_1.Location = New System.Drawing.Point(6, 40)
		Me.LbComDevInfo_1.Name = "LbComDevInfo_1"
		Me.LbComDevInfo_1.Size = New System.Drawing.Size(59, 11)
		Me.LbComDevInfo_1.TabIndex = 2
		Me.LbComDevInfo_1.Text = "Provider:"
		Me.ChkGetLOG.AutoSize = True
		' ChkGetLOG sits at x 251 to 324, clear of GroupBox1, which starts at x 340. It inherits
		' Frame15's Arial 9 font because it sets none.
		Me.ChkGetLOG.Location = New System.Drawing.Point(251, 56)
		Me.ChkGetLOG.Name = "ChkGetLOG"
		Me.ChkGetLOG.Size = New System.Drawing.Size(73, 19)
		Me.ChkGetLOG.TabIndex = 243
		Me.ChkGetLOG.Text = "Get LOG"
		Me.ChkGetLOG.UseVisualStyleBackColor = True
		Me.GroupBox1.Controls.Add(Me.ChCTSsw)
		Me.GroupBox1.Controls.Add(Me.ChDSRsw)
		Me.GroupBox1.Controls.Add(Me.ComDSRCTSsw)
		' This font is inherited by the DSR/CTS children unless they override it. The two
		' checkboxes do override it with a 7-point size to fit their 66-pixel width.
		Me.GroupBox1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox1.ForeColor = System.Drawing.Color.Black
		' GroupBox1 spans x 340 to 480 and y 9 to 79, which places it between the parity combo,
		' ending at 338, and Frame16.
		Me.GroupBox1.Location = New System.Drawing.Point(340, 9)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(140, 70)
		Me.GroupBox1.TabIndex = 242
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Text = "DSR/CTS"
		' Checked and CheckState are both set so that the two-state and three-state views agree.
		' The CTS switch starts in the on state.
		Me.ChCTSsw.Checked = True
		Me.ChCTSsw.CheckState = System.Windows.Forms.CheckState.Checked
		Me.ChCTSsw.Font = New System.Drawing.Font("Arial", 7!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		' The CTS checkbox at x 68 begins right after the DSR checkbox, which spans 3 to 69, so
		' the two fit side by side in the 140-wide group.
		Me.ChCTSsw.Location = New System.Drawing.Point(68, 49)
		Me.ChCTSsw.Name = "ChCTSsw"
		Me.ChCTSsw.Size = New System.Drawing.Size(66, 16)
		Me.ChCTSsw.TabIndex = 228
		Me.ChCTSsw.Text = "CTS ON"
		Me.ChCTSsw.UseVisualStyleBackColor = True
		' DSR also starts on, so both line switches are on before the user changes anything.
		Me.ChDSRsw.Checked = True
		Me.ChDSRsw.CheckState = System.Windows.Forms.CheckState.Checked
		Me.ChDSRsw.Font = New System.Drawing.Font("Arial", 7!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ChDSRsw.Location = New System.Drawing.Point(3, 49)
		Me.ChDSRsw.Name = "ChDSRsw"
		Me.ChDSRsw.Size = New System.Drawing.Size(66, 16)
		Me.ChDSRsw.TabIndex = 227
		Me.ChDSRsw.Text = "DSR ON"
		Me.ChDSRsw.UseVisualStyleBackColor = True
		Me.opParity.BackColor = System.Drawing.SystemColors.Window
		Me.opParity.Cursor = System.Windows.Forms.Cursors.Default
		Me.opParity.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opParity.ForeColor = System.Drawing.SystemColors.WindowText
		' The index order is 0 = N (no parity), 1 = E (even) and 2 = O (odd). The leading letter
		' of the selected text gives the single-character parity code; for example, index 1 gives
		' "E".
		Me.opParity.Items.AddRange(New Object(){"N：ﾊﾟﾘﾃｨなし", "E：偶数", "O：奇数"})
		Me.opParity.Location = New System.Drawing.Point(258, 22)
		Me.opParity.Name = "opParity"
		Me.opParity.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.opParity.Size = New System.Drawing.Size(80, 22)
		Me.opParity.TabIndex = 241
		Me.opDataBit.BackColor = System.Drawing.SystemColors.Window
		Me.opDataBit.Cursor = System.Windows.Forms.Cursors.Default
		Me.opDataBit.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opDataBit.ForeColor = System.Drawing.SystemColors.WindowText
		' Only 7 and 8 are offered, as strings. Index 0 means 7 data bits and index 1 means 8.
		Me.opDataBit.Items.AddRange(New Object(){"7", "8"})
		Me.opDataBit.Location = New System.Drawing.Point(224, 22)
		Me.opDataBit.Name = "opDataBit"
		Me.opDataBit.RightToLeft = System.Windows.Forms.RightToLeft.No
		' The 32-pixel width only has room for the single digit 7 or 8.
		Me.opDataBit.Size = New System.Drawing.Size(32, 22)
		Me.opDataBit.TabIndex = 240
		Me.opBaudRate.BackColor = System.Drawing.SystemColors.Window
		Me.opBaudRate.Cursor = System.Windows.Forms.Cursors.Default
		Me.opBaudRate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opBaudRate.ForeColor = System.Drawing.SystemColors.WindowText
		' The rates run in ascending order from index 0 (2400) to index 6 (115200). Each entry
		' from 2400 to 57600 doubles the one before it, and 115200 is twice 57600, so every step
		' from one index to the next doubles the rate.
		Me.opBaudRate.Items.AddRange(New Object(){"2400", "4800", "9600", "19200", "38400", "57600", "115200"})
		Me.opBaudRate.Location = New System.Drawing.Point(160, 22)
		Me.opBaudRate.Name = "opBaudRate"
		Me.opBaudRate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.opBaudRate.Size = New System.Drawing.Size(62, 22)
		Me.opBaudRate.TabIndex = 239
		Me.opPortNo.BackColor = System.Drawing.SystemColors.Window
		Me.opPortNo.Cursor = System.Windows.Forms.Cursors.Default
		Me.opPortNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opPortNo.ForeColor = System.Drawing.SystemColors.WindowText
		' The same 1-to-256 string list as the other port pickers. For example, choosing "3" gives
		' SelectedIndex 2.
		Me.opPortNo.Items.AddRange(New Object(){"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255", "256"})
		' The combos in this row are placed left to right: port at x 104, baud rate at 160, data
		' bit at 224 and parity at 258, each a couple of pixels after the previous one ends.
		' Label81 above them depends on these x positions.
		Me.opPortNo.Location = New System.Drawing.Point(104, 22)
		Me.opPortNo.Name = "opPortNo"
		Me.opPortNo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.opPortNo.Size = New System.Drawing.Size(54, 22)
		Me.opPortNo.TabIndex = 238
		Me.Label81.AutoSize = True
		Me.Label81.BackColor = System.Drawing.SystemColors.Control
		Me.Label81.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label81.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label81.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label81.Location = New System.Drawing.Point(106, 10)
		Me.Label81.Name = "Label81"
		Me.Label81.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label81.Size = New System.Drawing.Size(192, 14)
		Me.Label81.TabIndex = 121
		' The spaces place each heading over its combo: "PortNo" starts at x 106, above opPortNo
		' at 104, and the later words fall over baud rate, data bit and parity. Moving a combo or
		' changing the font means re-spacing this text.
		Me.Label81.Text = "PortNo       BaudRate     DataBit   Parity"
		' FlatButtons draws the tabs as flat buttons rather than folder tabs. ItemSize and Padding
		' below set the size of those buttons.
		Me.SSTab1.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
		' Tab pages appear in the order they are added, so TabPage0 through TabPage6 read left to
		' right. Their index in this collection is the value SelectedIndex refers to.
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage2)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage3)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage4)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage5)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage6)
		Me.SSTab1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
		' SSTab1 starts at y 131, six pixels below Frame15. With a height of 405 it ends at 536,
		' just above the receive-buffer-clear frame at 542.
		Me.SSTab1.Location = New System.Drawing.Point(20, 131)
		Me.SSTab1.Name = "SSTab1"
		Me.SSTab1.Padding = New System.Drawing.Point(5, 3)
		' Index 0 makes "Polling Func(1)" the page shown when the form opens.
		Me.SSTab1.SelectedIndex = 0
		Me.SSTab1.Size = New System.Drawing.Size(640, 405)
		Me.SSTab1.TabIndex = 0
		Me._SSTab1_TabPage0.Controls.Add(Me.Frame1)
		Me._SSTab1_TabPage0.Controls.Add(Me.Frame2)
		Me._SSTab1_TabPage0.Controls.Add(Me.Frame3)
		' The page rectangle leaves a 4-pixel border on the left and right and 22 pixels at the
		' top for the tab buttons. For example, 4 + 632 + 4 = 640 fills SSTab1's width, and 22 +
		' 379 + 4 = 405 fills its height.
		Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
		Me._SSTab1_TabPage0.Size = New System.Drawing.Size(632, 379)
		Me._SSTab1_TabPage0.TabIndex = 0
		Me._SSTab1_TabPage0.Text = "Polling Func(1)"
		Me._SSTab1_TabPage0.UseVisualStyleBackColor = True
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		' Frame1 holds the inputs and outputs for the first polling call on this page. In the
		' Controls collection, index 0 is the top of the z-order, so this add order only affects
		' how the controls draw where they overlap.
		Me.Frame1.Controls.Add(Me.scrPortNo)
		Me.Frame1.Controls.Add(Me.scrCmdCode)
		Me.Frame1.Controls.Add(Me.SendCommandRR)
		Me.Frame1.Controls.Add(Me.scrResDATA)
		Me.Frame1.Controls.Add(Me.scrERRSEN)
		Me.Frame1.Controls.Add(Me.scrCOMSTS)
		Me.Frame1.Controls.Add(Me.scrParamLen)
		Me.Frame1.Controls.Add(Me.scrCmdParam)
		Me.Frame1.Controls.Add(Me.scrDSRCheck)
		Me.Frame1.Controls.Add(Me.scrBusyTimeOut)
		Me.Frame1.Controls.Add(Me.scrTimeOut)
		Me.Frame1.Controls.Add(Me.scrRecMode)
		' Label9 is added last, so it sits lowest in Frame1's z-order. Any child that overlaps it
		' is drawn on top of it.
		Me.Frame1.Controls.Add(Me.Label9)
	End Sub
End Class
