Partial Class Form1
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lays out the controls of Frame1, Frame2 and Frame3, and of the tab page _SSTab1_TabPage1
    ''' with its Frame5, by adding existing controls to their containers and assigning their
    ''' properties. It creates no controls itself. Every field it touches must already hold an
    ''' instance when this runs, because accessing a member of a field that is still Nothing throws
    ''' NullReferenceException. The DebuggerStepThrough attribute makes the debugger step over this
    ''' body rather than into it, so a breakpoint is needed to stop inside.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializePollingAndNormalTabs()
        ' Children are added to Frame1 before their own properties are set further down. This
        ' works because Controls.Add keeps a reference to the same object, so the later
        ' assignments still show. In WinForms the first child added sits at the front of the
        ' z-order, so Label6 draws above Label1 wherever they overlap.
        Me.Frame1.Controls.Add(Label6)
        Me.Frame1.Controls.Add(Label1)
        ' The 9.0! literal is a Single giving the size in points, because of GraphicsUnit.Point.
        ' The last argument, CType(0, Byte), is the GDI character set, where 0 is the ANSI set.
        ' Children of Frame1 that set no Font of their own take this one as an ambient value.
        Me.Frame1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        ' Location is in pixels relative to the containing control. Frame1 spans y 13 to 141 (13 +
        ' 128). Frame2 starts at 139 and Frame3 at 258 (Frame2 ends at 139 + 116 = 255, then a 3
        ' pixel gap), so the three groups stack from top to bottom.
        Me.Frame1.Location = New System.Drawing.Point(2, 13)
        Me.Frame1.Name = "Frame1"
        ' RightToLeft.No fixes left-to-right layout for this control instead of inheriting the
        ' setting from its parent. Switching the parent to right-to-left therefore does not flip
        ' it.
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(630, 128)
        Me.Frame1.TabIndex = 1
        ' TabStop False keeps the group box itself out of Tab navigation, so focus moves directly
        ' to its children.
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "crwSendCommandRR"
        Me.scrPortNo.BackColor = System.Drawing.SystemColors.Window
        Me.scrPortNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.scrPortNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.scrPortNo.ForeColor = System.Drawing.SystemColors.WindowText
        ' The list holds the strings "1" through "256", 256 entries in ascending order. An item's
        ' SelectedIndex is therefore one less than the number it shows: index 0 is "1" and index
        ' 255 is "256". The entries are strings, so code reading the choice has to convert the
        ' text to a number. The same 256-entry list is repeated for scPortNo, rrPortNo and
        ' rdPortNo, so changing the range means editing all four.
        Me.scrPortNo.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255", "256"})
        Me.scrPortNo.Location = New System.Drawing.Point(197, 23)
        Me.scrPortNo.Name = "scrPortNo"
        Me.scrPortNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.scrPortNo.Size = New System.Drawing.Size(68, 22)
        ' TabIndex orders focus only among siblings in the same parent. A value of 247 puts this
        ' combo after any sibling with a lower index when the user tabs through the group.
        Me.scrPortNo.TabIndex = 247
        Me.scrCmdCode.BackColor = System.Drawing.SystemColors.Window
        Me.scrCmdCode.Cursor = System.Windows.Forms.Cursors.Default
        Me.scrCmdCode.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.scrCmdCode.ForeColor = System.Drawing.SystemColors.WindowText
        ' The command-code list holds 18 two-letter strings in a fixed order. Any code that maps
        ' SelectedIndex to a command depends on that order, so inserting an entry shifts every
        ' index after it. scCmdCode is given an identical list, and the two must be edited
        ' together to stay alike.
        Me.scrCmdCode.Items.AddRange(New Object() {"PA", "RS", "VS", "CI", "CO", "CL", "ST", "MS", "MR", "CT", "BZ", "LD", "HC", "PR", "EP", "PC", "IF", "RM"})
        Me.scrCmdCode.Location = New System.Drawing.Point(16, 61)
        Me.scrCmdCode.Name = "scrCmdCode"
        Me.scrCmdCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.scrCmdCode.Size = New System.Drawing.Size(67, 22)
        Me.scrCmdCode.TabIndex = 15
        ' Setting Text makes the box open showing "PA", the same text as its first list entry.
        Me.scrCmdCode.Text = "PA"
        ' No Font is assigned to scrResDATA, so it takes its parent's font as an ambient value,
        ' while its neighbours fix Arial 9. AcceptsReturn only changes behaviour when a box is
        ' multiline: it lets Enter insert a new line instead of activating the form's
        ' AcceptButton.
        Me.scrResDATA.AcceptsReturn = True
        ' FromArgb(224, 224, 224) is a light gray. The inner CType to Byte and the outer CType to
        ' Integer leave each of red, green and blue at 224. This gray, together with ReadOnly
        ' True, marks the result boxes (scrResDATA, scrERRSEN, scrCOMSTS and their rr
        ' counterparts) apart from the white, Window-colored input boxes.
        Me.scrResDATA.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.scrResDATA.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.scrResDATA.ForeColor = System.Drawing.SystemColors.WindowText
        Me.scrResDATA.Location = New System.Drawing.Point(159, 96)
        ' MaxLength 0 lifts the limit on how much the user can type into the box. Text assigned
        ' from code is not limited by MaxLength in either case.
        Me.scrResDATA.MaxLength = 0
        Me.scrResDATA.Name = "scrResDATA"
        ' ReadOnly still lets the user select and copy the shown result, but not edit it. Code can
        ' still assign Text.
        Me.scrResDATA.ReadOnly = True
        Me.scrResDATA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.scrResDATA.Size = New System.Drawing.Size(426, 21)
        Me.scrResDATA.TabIndex = 13
        Me.scrERRSEN.AcceptsReturn = True
        Me.scrERRSEN.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.scrERRSEN.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.scrERRSEN.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.scrERRSEN.ForeColor = System.Drawing.SystemColors.WindowText
        ' scrERRSEN sits at x 85 with width 68, ending at 153. scrCOMSTS starts at x 16 with width
        ' 67, ending at 83. scrResDATA starts at x 159. All three share y 96, leaving gaps of 2
        ' and 6 pixels between them.
        Me.scrERRSEN.Location = New System.Drawing.Point(85, 96)
        Me.scrERRSEN.MaxLength = 0
        Me.scrERRSEN.Name = "scrERRSEN"
        Me.scrERRSEN.ReadOnly = True
        Me.scrERRSEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.scrERRSEN.Size = New System.Drawing.Size(68, 21)
        Me.scrERRSEN.TabIndex = 12
        Me.scrCOMSTS.AcceptsReturn = True
        Me.scrCOMSTS.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.scrCOMSTS.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.scrCOMSTS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.scrCOMSTS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.scrCOMSTS.Location = New System.Drawing.Point(16, 96)
        Me.scrCOMSTS.MaxLength = 0
        Me.scrCOMSTS.Name = "scrCOMSTS"
        Me.scrCOMSTS.ReadOnly = True
        Me.scrCOMSTS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.scrCOMSTS.Size = New System.Drawing.Size(67, 21)
        Me.scrCOMSTS.TabIndex = 11
        ' scrCmdParam is an editable input: it has the Window background and no ReadOnly. It
        ' starts at x 85 with width 462, so it reaches x 547, level with scrCmdCode, which starts
        ' at x 16.
        Me.scrCmdParam.AcceptsReturn = True
        Me.scrCmdParam.BackColor = System.Drawing.SystemColors.Window
        Me.scrCmdParam.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.scrCmdParam.ForeColor = System.Drawing.SystemColors.WindowText
        Me.scrCmdParam.Location = New System.Drawing.Point(85, 62)
        Me.scrCmdParam.MaxLength = 0
        Me.scrCmdParam.Name = "scrCmdParam"
        Me.scrCmdParam.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.scrCmdParam.Size = New System.Drawing.Size(462, 21)
        Me.scrCmdParam.TabIndex = 9
        ' The parameter row runs right to left in this code. scrDSRCheck is at x 505,
        ' scrBusyTimeOut at 429, scrTimeOut at 352, scrRecMode at 275 and scrPortNo at 197, all
        ' near y 23. Each box is 67 or 68 wide, with steps of 76 to 78 pixels, so 275 + 67 = 342
        ' leaves a 10 pixel gap before 352. Moving one box means re-spacing Label1's caption as
        ' well.
        Me.scrDSRCheck.AcceptsReturn = True
        Me.scrDSRCheck.BackColor = System.Drawing.SystemColors.Window
        Me.scrDSRCheck.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.scrDSRCheck.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.scrDSRCheck.ForeColor = System.Drawing.SystemColors.WindowText
        Me.scrDSRCheck.Location = New System.Drawing.Point(505, 23)
        Me.scrDSRCheck.MaxLength = 0
        Me.scrDSRCheck.Name = "scrDSRCheck"
        Me.scrDSRCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.scrDSRCheck.Size = New System.Drawing.Size(67, 21)
        Me.scrDSRCheck.TabIndex = 8
        ' The default "1" is only text in the box. Whatever the user types comes back to callers
        ' as a string, so a non-numeric entry shows up only when some code converts it.
        Me.scrDSRCheck.Text = "1"
        Me.scrBusyTimeOut.AcceptsReturn = True
        Me.scrBusyTimeOut.BackColor = System.Drawing.SystemColors.Window
        Me.scrBusyTimeOut.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.scrBusyTimeOut.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.scrBusyTimeOut.ForeColor = System.Drawing.SystemColors.WindowText
        Me.scrBusyTimeOut.Location = New System.Drawing.Point(429, 23)
        Me.scrBusyTimeOut.MaxLength = 0
        Me.scrBusyTimeOut.Name = "scrBusyTimeOut"
        Me.scrBusyTimeOut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.scrBusyTimeOut.Size = New System.Drawing.Size(67, 21)
        Me.scrBusyTimeOut.TabIndex = 7
        ' The busy timeout and the timeout both start at "3000". Nothing in this method fixes a
        ' unit for the number or checks it.
        Me.scrBusyTimeOut.Text = "3000"
        Me.scrTimeOut.AcceptsReturn = True
        Me.scrTimeOut.BackColor = System.Drawing.SystemColors.Window
        Me.scrTimeOut.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.scrTimeOut.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.scrTimeOut.ForeColor = System.Drawing.SystemColors.WindowText
        Me.scrTimeOut.Location = New System.Drawing.Point(352, 23)
        Me.scrTimeOut.MaxLength = 0
        Me.scrTimeOut.Name = "scrTimeOut"
        Me.scrTimeOut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.scrTimeOut.Size = New System.Drawing.Size(67, 21)
        Me.scrTimeOut.TabIndex = 6
        ' scrTimeOut's default text matches scrBusyTimeOut, scTimeOut and rrTimeOut, so changing
        ' one default without the others makes the groups start out of step.
        Me.scrTimeOut.Text = "3000"
        Me.scrRecMode.AcceptsReturn = True
        Me.scrRecMode.BackColor = System.Drawing.SystemColors.Window
        Me.scrRecMode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.scrRecMode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.scrRecMode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.scrRecMode.Location = New System.Drawing.Point(275, 23)
        Me.scrRecMode.MaxLength = 0
        Me.scrRecMode.Name = "scrRecMode"
        Me.scrRecMode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.scrRecMode.Size = New System.Drawing.Size(67, 21)
        Me.scrRecMode.TabIndex = 5
        ' scrRecMode starts at "1", the same as rrRecMode in Frame3.
        Me.scrRecMode.Text = "1"
        ' AutoSize True makes a label resize to fit its text and font at layout time. The Size
        ' assigned a few lines below is therefore replaced by the measured size, and the width
        ' comes from the caption's characters, including its runs of spaces.
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(20, 84)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(193, 14)
        Me.Label9.TabIndex = 4
        ' Label9 at y 84 spaces its three words so that each sits over one of the output boxes at
        ' y 96 (COMSTS over x 16, ERR/SEN over 85, ResDATA over 159). The spacing depends on the
        ' Arial 8.25 font.
        Me.Label9.Text = "COM/STS        ERR/SEN         ResDATA"
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(18, 47)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(569, 14)
        Me.Label6.TabIndex = 3
        ' The long run of spaces pushes "CmdParamLen" far to the right, past the end of
        ' scrCmdParam at x 547. The alignment holds only for this font and text, so changing
        ' either moves the words off the controls below.
        Me.Label6.Text = "CmdCode        CmdParam                                                                                                                            CmdParamLen"
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(198, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(366, 14)
        Me.Label1.TabIndex = 2
        ' "PortNo" starts at x 198, over scrPortNo at 197. The following words are spaced to fall
        ' over the boxes at 275, 352, 429 and 505, in the same order as the parameter row.
        Me.Label1.Text = "PortNo                iRecMode         TimeOut             BusyTimeOut    DSRCheck"
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        ' Frame2's children are added before their properties are set. _OpSendCommand_2 is added
        ' first, so it is front-most in the z-order, and the labels are added last, so they sit
        ' behind the inputs.
        Me.Frame2.Controls.Add(_OpSendCommand_2)
        Me.Frame2.Controls.Add(_OpSendCommand_1)
        Me.Frame2.Controls.Add(_OpSendCommand_0)
        Me.Frame2.Controls.Add(scPortNo)
        Me.Frame2.Controls.Add(scTimeOut)
        Me.Frame2.Controls.Add(scDSRCheck)
        Me.Frame2.Controls.Add(scCmdParam)
        Me.Frame2.Controls.Add(scParamLen)
        ' SendCommand is added to Frame2 alongside the input controls it sits with in this group.
        Me.Frame2.Controls.Add(SendCommand)
        Me.Frame2.Controls.Add(scCmdCode)
        Me.Frame2.Controls.Add(Label22)
        Me.Frame2.Controls.Add(Label17)
        Me.Frame2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        ' Frame2 starts at y 139 and is 116 high, so it ends at 255, just above Frame3 at 258.
        Me.Frame2.Location = New System.Drawing.Point(2, 139)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(630, 116)
        Me.Frame2.TabIndex = 16
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "crwSendCommand"
        Me.scPortNo.BackColor = System.Drawing.SystemColors.Window
        Me.scPortNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.scPortNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.scPortNo.ForeColor = System.Drawing.SystemColors.WindowText
        ' scPortNo gets the same "1" to "256" list as scrPortNo, so index 0 again means "1".
        Me.scPortNo.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255", "256"})
        Me.scPortNo.Location = New System.Drawing.Point(196, 21)
        Me.scPortNo.Name = "scPortNo"
        Me.scPortNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.scPortNo.Size = New System.Drawing.Size(68, 22)
        ' scPortNo's TabIndex 248 sorts it after the lower-numbered Frame2 siblings, such as
        ' scCmdCode at 17 and scTimeOut at 22.
        Me.scPortNo.TabIndex = 248
        Me.scTimeOut.AcceptsReturn = True
        Me.scTimeOut.BackColor = System.Drawing.SystemColors.Window
        Me.scTimeOut.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.scTimeOut.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.scTimeOut.ForeColor = System.Drawing.SystemColors.WindowText
        ' Frame2's parameter row has three columns, PortNo at x 196, TimeOut at 275 and DSRCheck
        ' at 352, one fewer step than Frame1's row. That is why scTimeOut sits where Frame1 has
        ' scrRecMode.
        Me.scTimeOut.Location = New System.Drawing.Point(275, 22)
        Me.scTimeOut.MaxLength = 0
        Me.scTimeOut.Name = "scTimeOut"
        Me.scTimeOut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.scTimeOut.Size = New System.Drawing.Size(67, 21)
        Me.scTimeOut.TabIndex = 22
        ' scTimeOut starts with the same "3000" as the Frame1 timeout boxes.
        Me.scTimeOut.Text = "3000"
        Me.scDSRCheck.AcceptsReturn = True
        Me.scDSRCheck.BackColor = System.Drawing.SystemColors.Window
        Me.scDSRCheck.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.scDSRCheck.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.scDSRCheck.ForeColor = System.Drawing.SystemColors.WindowText
        Me.scDSRCheck.Location = New System.Drawing.Point(352, 22)
        Me.scDSRCheck.MaxLength = 0
        Me.scDSRCheck.Name = "scDSRCheck"
        Me.scDSRCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.scDSRCheck.Size = New System.Drawing.Size(67, 21)
        Me.scDSRCheck.TabIndex = 21
        Me.scDSRCheck.Text = "1"
        ' scCmdParam sets no Font, and since it is added to Frame2 above, it takes Frame2's Arial
        ' 9 as an ambient value.
        Me.scCmdParam.AcceptsReturn = True
        Me.scCmdParam.BackColor = System.Drawing.SystemColors.Window
        Me.scCmdParam.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.scCmdParam.ForeColor = System.Drawing.SystemColors.WindowText
        ' scCmdParam spans x 85 to 547 at y 60, two pixels higher than scrCmdParam in Frame1,
        ' matching scCmdCode at y 60.
        Me.scCmdParam.Location = New System.Drawing.Point(85, 60)
        Me.scCmdParam.MaxLength = 0
        Me.scCmdParam.Name = "scCmdParam"
        Me.scCmdParam.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.scCmdParam.Size = New System.Drawing.Size(462, 21)
        Me.scCmdParam.TabIndex = 20
        Me.scCmdCode.BackColor = System.Drawing.SystemColors.Window
        Me.scCmdCode.Cursor = System.Windows.Forms.Cursors.Default
        Me.scCmdCode.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.scCmdCode.ForeColor = System.Drawing.SystemColors.WindowText
        ' This list must stay identical to scrCmdCode's 18 entries if both groups are to offer the
        ' same commands at the same indexes.
        Me.scCmdCode.Items.AddRange(New Object() {"PA", "RS", "VS", "CI", "CO", "CL", "ST", "MS", "MR", "CT", "BZ", "LD", "HC", "PR", "EP", "PC", "IF", "RM"})
        Me.scCmdCode.Location = New System.Drawing.Point(16, 60)
        Me.scCmdCode.Name = "scCmdCode"
        Me.scCmdCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.scCmdCode.Size = New System.Drawing.Size(67, 22)
        Me.scCmdCode.TabIndex = 17
        ' The default "PA" matches scrCmdCode's default, so both groups open on the same command.
        Me.scCmdCode.Text = "PA"
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.SystemColors.Control
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(198, 8)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(213, 14)
        Me.Label22.TabIndex = 24
        ' Label22's caption lists three names spaced to fall over the boxes at x 196, 275 and 352.
        Me.Label22.Text = "PortNo               TimeOut             DSRCheck"
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(18, 47)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(566, 14)
        Me.Label17.TabIndex = 23
        ' Label17 repeats Label6's caption with one space fewer in the run. That gives a measured
        ' width near 566 against 569 and keeps "CmdParamLen" over the same spot in this group.
        Me.Label17.Text = "CmdCode        CmdParam                                                                                                                           CmdParamLen"
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        ' Frame3 holds rrPortNo, a RecMode, TimeOut and DSRCheck input row, and the three
        ' read-only result boxes, but no command code or parameter inputs. rrPortNo is added
        ' first, so it is front-most in the z-order.
        Me.Frame3.Controls.Add(rrPortNo)
        Me.Frame3.Controls.Add(ReceiveResponse)
        Me.Frame3.Controls.Add(rrResDATA)
        Me.Frame3.Controls.Add(rrERRSEN)
        Me.Frame3.Controls.Add(rrCOMSTS)
        Me.Frame3.Controls.Add(rrTimeOut)
        Me.Frame3.Controls.Add(rrRecMode)
        Me.Frame3.Controls.Add(rrDSRCheck)
        Me.Frame3.Controls.Add(Label14)
        Me.Frame3.Controls.Add(Label28)
        Me.Frame3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        ' Frame3 starts at y 258 and is 104 high, so it ends at 362.
        Me.Frame3.Location = New System.Drawing.Point(2, 258)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(630, 104)
        Me.Frame3.TabIndex = 25
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "crwReceiveResponse"
        Me.rrPortNo.BackColor = System.Drawing.SystemColors.Window
        Me.rrPortNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.rrPortNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rrPortNo.ForeColor = System.Drawing.SystemColors.WindowText
        ' rrPortNo repeats the "1" to "256" list, so index 0 again means "1".
        Me.rrPortNo.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255", "256"})
        Me.rrPortNo.Location = New System.Drawing.Point(198, 24)
        Me.rrPortNo.Name = "rrPortNo"
        Me.rrPortNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rrPortNo.Size = New System.Drawing.Size(68, 22)
        Me.rrPortNo.TabIndex = 249
        ' Frame3's result row sits at y 66: rrCOMSTS at x 18 ending at 85, rrERRSEN at 87 ending
        ' at 154, and rrResDATA at 156 with width 424. Label14 at y 55 captions them.
        Me.rrResDATA.AcceptsReturn = True
        ' The same 224 gray marks rrResDATA as an output, and ReadOnly below stops the user
        ' editing it.
        Me.rrResDATA.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.rrResDATA.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.rrResDATA.ForeColor = System.Drawing.SystemColors.WindowText
        Me.rrResDATA.Location = New System.Drawing.Point(156, 66)
        Me.rrResDATA.MaxLength = 0
        Me.rrResDATA.Name = "rrResDATA"
        Me.rrResDATA.ReadOnly = True
        Me.rrResDATA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rrResDATA.Size = New System.Drawing.Size(424, 21)
        Me.rrResDATA.TabIndex = 31
        Me.rrERRSEN.AcceptsReturn = True
        Me.rrERRSEN.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.rrERRSEN.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.rrERRSEN.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rrERRSEN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.rrERRSEN.Location = New System.Drawing.Point(87, 66)
        Me.rrERRSEN.MaxLength = 0
        Me.rrERRSEN.Name = "rrERRSEN"
        Me.rrERRSEN.ReadOnly = True
        Me.rrERRSEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rrERRSEN.Size = New System.Drawing.Size(67, 21)
        Me.rrERRSEN.TabIndex = 30
        Me.rrCOMSTS.AcceptsReturn = True
        Me.rrCOMSTS.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.rrCOMSTS.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.rrCOMSTS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rrCOMSTS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.rrCOMSTS.Location = New System.Drawing.Point(18, 66)
        Me.rrCOMSTS.MaxLength = 0
        Me.rrCOMSTS.Name = "rrCOMSTS"
        Me.rrCOMSTS.ReadOnly = True
        Me.rrCOMSTS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rrCOMSTS.Size = New System.Drawing.Size(67, 21)
        Me.rrCOMSTS.TabIndex = 29
        ' The input row uses rrRecMode at x 275, rrTimeOut at 352 and rrDSRCheck at 429, after
        ' rrPortNo at 198. This is the order named by Label28's caption.
        Me.rrTimeOut.AcceptsReturn = True
        Me.rrTimeOut.BackColor = System.Drawing.SystemColors.Window
        Me.rrTimeOut.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.rrTimeOut.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rrTimeOut.ForeColor = System.Drawing.SystemColors.WindowText
        Me.rrTimeOut.Location = New System.Drawing.Point(352, 23)
        Me.rrTimeOut.MaxLength = 0
        Me.rrTimeOut.Name = "rrTimeOut"
        Me.rrTimeOut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rrTimeOut.Size = New System.Drawing.Size(67, 21)
        Me.rrTimeOut.TabIndex = 28
        ' rrTimeOut starts at "3000", in line with the other timeout boxes.
        Me.rrTimeOut.Text = "3000"
        Me.rrRecMode.AcceptsReturn = True
        Me.rrRecMode.BackColor = System.Drawing.SystemColors.Window
        Me.rrRecMode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.rrRecMode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rrRecMode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.rrRecMode.Location = New System.Drawing.Point(275, 23)
        Me.rrRecMode.MaxLength = 0
        Me.rrRecMode.Name = "rrRecMode"
        Me.rrRecMode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rrRecMode.Size = New System.Drawing.Size(67, 21)
        Me.rrRecMode.TabIndex = 27
        ' rrRecMode starts at "1", matching scrRecMode.
        Me.rrRecMode.Text = "1"
        Me.rrDSRCheck.AcceptsReturn = True
        Me.rrDSRCheck.BackColor = System.Drawing.SystemColors.Window
        Me.rrDSRCheck.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.rrDSRCheck.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rrDSRCheck.ForeColor = System.Drawing.SystemColors.WindowText
        Me.rrDSRCheck.Location = New System.Drawing.Point(429, 23)
        Me.rrDSRCheck.MaxLength = 0
        Me.rrDSRCheck.Name = "rrDSRCheck"
        Me.rrDSRCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rrDSRCheck.Size = New System.Drawing.Size(67, 21)
        Me.rrDSRCheck.TabIndex = 26
        ' rrDSRCheck defaults to "1", as do the other DSRCheck boxes.
        Me.rrDSRCheck.Text = "1"
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(18, 55)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(193, 14)
        Me.Label14.TabIndex = 34
        ' Label14's spacing differs slightly from Label9's, which fits the two-pixel shift of
        ' Frame3's result boxes relative to Frame1's.
        Me.Label14.Text = "COM/STS         ERR/SEN        ResDATA"
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.SystemColors.Control
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(198, 10)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(290, 14)
        Me.Label28.TabIndex = 33
        ' Label28 is Label1's caption without the BusyTimeOut column, because Frame3 has no busy
        ' timeout box.
        Me.Label28.Text = "PortNo                iRecMode         TimeOut             DSRCheck"
        ' The tab page receives Frame5 first and Frame4 second, so Frame5 is in front in the
        ' z-order. When a TabPage is hosted in a TabControl, the TabControl sets the page bounds
        ' itself, which overrides the Location and Size set here.
        Me._SSTab1_TabPage1.Controls.Add(Me.Frame5)
        Me._SSTab1_TabPage1.Controls.Add(Me.Frame4)
        Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
        Me._SSTab1_TabPage1.Size = New System.Drawing.Size(632, 379)
        Me._SSTab1_TabPage1.TabIndex = 1
        ' This text is the caption shown on the page's tab.
        Me._SSTab1_TabPage1.Text = "Normal Func(2)"
        ' UseVisualStyleBackColor True draws the page with the visual-style theme background when
        ' visual styles are active, rather than a plain BackColor.
        Me._SSTab1_TabPage1.UseVisualStyleBackColor = True
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        ' TxtrdResDataBin is added first, so it is front-most in the z-order. The labels Label19
        ' and Label40 are added last and sit behind the inputs.
        Me.Frame5.Controls.Add(TxtrdResDataBin)
        Me.Frame5.Controls.Add(rdPortNo)
        Me.Frame5.Controls.Add(rdDataLen)
        Me.Frame5.Controls.Add(rdResData)
        Me.Frame5.Controls.Add(rdDSRCheck)
        Me.Frame5.Controls.Add(ReceiveData)
        Me.Frame5.Controls.Add(Label19)
        Me.Frame5.Controls.Add(Label40)
        Me.Frame5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        ' Frame5 starts at y 218 and is 130 high, so it ends at 348, inside the page's 379 pixel
        ' height.
        Me.Frame5.Location = New System.Drawing.Point(4, 218)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame5.Size = New System.Drawing.Size(625, 130)
        Me.Frame5.TabIndex = 44
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "crwReceiveData"
        ' Color.LightGray is 211, 211, 211, darker than the 224 gray used on the other result
        ' boxes. No ReadOnly, Font or RightToLeft is set for TxtrdResDataBin in this method, so it
        ' keeps the defaults for those properties.
        Me.TxtrdResDataBin.BackColor = System.Drawing.Color.LightGray
        Me.TxtrdResDataBin.Location = New System.Drawing.Point(11, 91)
        Me.TxtrdResDataBin.Name = "TxtrdResDataBin"
        ' TxtrdResDataBin spans x 11 to 601 at y 91, almost the full 625 pixel width of Frame5,
        ' below rdResData at y 66.
        Me.TxtrdResDataBin.Size = New System.Drawing.Size(590, 21)
        ' TabIndex 252 is the highest value in this method, so TxtrdResDataBin comes after any
        ' sibling with a lower index when tabbing.
        Me.TxtrdResDataBin.TabIndex = 252
        Me.rdPortNo.BackColor = System.Drawing.SystemColors.Window
        Me.rdPortNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.rdPortNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdPortNo.ForeColor = System.Drawing.SystemColors.WindowText
        ' rdPortNo gets the same 256 port strings as the other port combos.
        Me.rdPortNo.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255", "256"})
        ' rdPortNo sits at x 207, y 32. The rest of Frame5's controls are lined up on the same
        ' left edge of 207.
        Me.rdPortNo.Location = New System.Drawing.Point(207, 32)
        Me.rdPortNo.Name = "rdPortNo"
        Me.rdPortNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rdPortNo.Size = New System.Drawing.Size(68, 22)
        Me.rdPortNo.TabIndex = 251
        ' rdResData is a read-only, gray output box at x 207 with width 360, reaching x 567.
        Me.rdResData.AcceptsReturn = True
        Me.rdResData.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.rdResData.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.rdResData.ForeColor = System.Drawing.SystemColors.WindowText
        ' rdResData's y of 66 places it directly under Label19's caption at y 53.
        Me.rdResData.Location = New System.Drawing.Point(207, 66)
        Me.rdResData.MaxLength = 0
        Me.rdResData.Name = "rdResData"
        Me.rdResData.ReadOnly = True
        Me.rdResData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rdResData.Size = New System.Drawing.Size(360, 21)
        Me.rdResData.TabIndex = 49
        Me.rdDSRCheck.AcceptsReturn = True
        Me.rdDSRCheck.BackColor = System.Drawing.SystemColors.Window
        Me.rdDSRCheck.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.rdDSRCheck.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdDSRCheck.ForeColor = System.Drawing.SystemColors.WindowText
        ' rdDSRCheck sits just right of rdPortNo: 207 + 68 = 275 leaves a 9 pixel gap before x
        ' 284. Its y of 33 is one pixel below the combo.
        Me.rdDSRCheck.Location = New System.Drawing.Point(284, 33)
        Me.rdDSRCheck.MaxLength = 0
        Me.rdDSRCheck.Name = "rdDSRCheck"
        Me.rdDSRCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rdDSRCheck.Size = New System.Drawing.Size(67, 21)
        Me.rdDSRCheck.TabIndex = 46
        ' rdDSRCheck's default "1" matches the other DSRCheck boxes.
        Me.rdDSRCheck.Text = "1"
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(207, 53)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(399, 14)
        Me.Label19.TabIndex = 48
        ' Label19's caption mixes ordinary spaces with two full-width ideographic spaces. Its
        ' measured width therefore depends on how Arial renders those characters, which decides
        ' where "ResDataLen" lands.
        Me.Label19.Text = "ResData     　　                                                                                       ResDataLen"
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.SystemColors.Control
        Me.Label40.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label40.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
        ' Label40 sits at x 207, y 20, just above rdPortNo at y 32. Because it is AutoSize, the
        ' 138 pixel width set next is replaced by the width measured from its caption.
        Me.Label40.Location = New System.Drawing.Point(207, 20)
        Me.Label40.Name = "Label40"
        Me.Label40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label40.Size = New System.Drawing.Size(138, 14)
    End Sub
End Class
