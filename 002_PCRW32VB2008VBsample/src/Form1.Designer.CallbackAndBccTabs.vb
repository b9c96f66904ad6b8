Partial Class Form1
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
	''' <summary>
	''' Sets the design-time properties of controls on the callback-registration groups and on the
	''' "BCC Func(3)" tab page, and links each control to its parent container. Every field it
	''' touches must already hold a constructed control, because each line dereferences
	''' Me.&lt;name&gt; and a field still holding Nothing would throw NullReferenceException here.
	''' DebuggerStepThrough makes the debugger step over this body instead of into it. Only property
	''' values and parent-child links are set; no event handlers are attached in this method.
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeCallbackAndBccTabs()
        ' The list holds the strings "1" through "256", so the item at index i reads i + 1: index
        ' 0 is "1" and index 255 is "256". Code that uses SelectedIndex as a port number has to
        ' add one, while code reading Text gets the digits as a string. The same 256-entry list is
        ' repeated for repPortNo, sdrrPortNo and sdbccPortNo, so a change to the port range has to
        ' be made in each of them.
        Me.rbepPortNo.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255", "256"})
        ' Location is relative to the parent container, not to the form. At y 22 the list sits
        ' just under its PortNo caption Label79, which starts at y 10 and is 14 high (10 + 14 =
        ' 24).
        Me.rbepPortNo.Location = New System.Drawing.Point(198, 22)
        Me.rbepPortNo.Name = "rbepPortNo"
        Me.rbepPortNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        ' The list is 58 wide at x 198, so its right edge is at 256, left of the Frame17 group
        ' that starts at x 268.
        Me.rbepPortNo.Size = New System.Drawing.Size(58, 22)
        ' TabIndex orders focus only among controls that share a parent, so 258 is compared with
        ' its siblings and not across the whole form. Gaps in the numbering are harmless; only the
        ' relative order counts.
        Me.rbepPortNo.TabIndex = 258
        '
        'Frame17
        '
        Me.Frame17.BackColor = System.Drawing.SystemColors.Control
        ' Frame17 holds eight _rbepCheck_ controls, indexes 0 to 7. Controls.Add order sets
        ' z-order, with the first control added in front, which only matters where controls
        ' overlap. Adding 7 first and then 0 to 6 does not change the tab order, because that
        ' comes from each control's TabIndex.
        Me.Frame17.Controls.Add(Me._rbepCheck_7)
        Me.Frame17.Controls.Add(Me._rbepCheck_0)
        Me.Frame17.Controls.Add(Me._rbepCheck_1)
        Me.Frame17.Controls.Add(Me._rbepCheck_2)
        Me.Frame17.Controls.Add(Me._rbepCheck_3)
        Me.Frame17.Controls.Add(Me._rbepCheck_4)
        Me.Frame17.Controls.Add(Me._rbepCheck_5)
        Me.Frame17.Controls.Add(Me._rbepCheck_6)
        ' A Font set on a container is inherited by children that set no Font of their own, so the
        ' _rbepCheck_ controls inside take Arial 9. The last argument is the GDI character-set
        ' byte.
        Me.Frame17.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame17.ForeColor = System.Drawing.SystemColors.ControlText
        ' At x 268 with width 333, the frame's right edge is at 601. This leaves the parent's left
        ' 268 pixels for the port list, the timeout box and the Entry/Cancel pair.
        Me.Frame17.Location = New System.Drawing.Point(268, 10)
        Me.Frame17.Name = "Frame17"
        Me.Frame17.RightToLeft = System.Windows.Forms.RightToLeft.No
        ' Height 85 from y 10 puts the bottom edge at 95.
        Me.Frame17.Size = New System.Drawing.Size(333, 85)
        Me.Frame17.TabIndex = 137
        ' TabStop False keeps the group box itself out of the Tab cycle, so Tab moves straight to
        ' the controls inside it.
        Me.Frame17.TabStop = False
        Me.Frame17.Text = "Event"
        '
        'rbepCancel
        '
        Me.rbepCancel.BackColor = System.Drawing.SystemColors.Control
        Me.rbepCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbepCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbepCancel.Location = New System.Drawing.Point(99, 61)
        Me.rbepCancel.Name = "rbepCancel"
        Me.rbepCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbepCancel.Size = New System.Drawing.Size(78, 18)
        Me.rbepCancel.TabIndex = 132
        Me.rbepCancel.TabStop = True
        ' The caption means "unregister". It sits on the same row (y 61) as rbepEntry, whose
        ' caption means "register function", so the two form the register/unregister choice for
        ' this group.
        Me.rbepCancel.Text = "登録解除"
        Me.rbepCancel.UseVisualStyleBackColor = False
        '
        'rbepEntry
        '
        Me.rbepEntry.BackColor = System.Drawing.SystemColors.Control
        ' Entry starts checked, so registering is the preselected action when the form first
        ' shows, and Cancel starts unchecked.
        Me.rbepEntry.Checked = True
        Me.rbepEntry.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbepEntry.ForeColor = System.Drawing.SystemColors.ControlText
        ' Entry is at x 22 and Cancel at x 99, and both are 78 wide, so they sit side by side on
        ' one row.
        Me.rbepEntry.Location = New System.Drawing.Point(22, 61)
        Me.rbepEntry.Name = "rbepEntry"
        Me.rbepEntry.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbepEntry.Size = New System.Drawing.Size(78, 18)
        Me.rbepEntry.TabIndex = 131
        Me.rbepEntry.TabStop = True
        ' The caption means "register function". It matches the repEntry caption in the
        ' response-event group.
        Me.rbepEntry.Text = "関数登録"
        Me.rbepEntry.UseVisualStyleBackColor = False
        '
        'rbepTimeOut
        '
        Me.rbepTimeOut.AcceptsReturn = True
        Me.rbepTimeOut.BackColor = System.Drawing.SystemColors.Window
        Me.rbepTimeOut.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.rbepTimeOut.ForeColor = System.Drawing.SystemColors.WindowText
        Me.rbepTimeOut.Location = New System.Drawing.Point(198, 58)
        ' MaxLength 0 lifts the per-box character limit, so any length of text can be typed.
        ' Nothing in these properties restricts the box to digits.
        Me.rbepTimeOut.MaxLength = 0
        Me.rbepTimeOut.Name = "rbepTimeOut"
        Me.rbepTimeOut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbepTimeOut.Size = New System.Drawing.Size(57, 21)
        Me.rbepTimeOut.TabIndex = 111
        ' "3000" is only the starting text. The box holds a string, so the value read from it is
        ' whatever the user has typed, which may be blank or non-numeric.
        Me.rbepTimeOut.Text = "3000"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.BackColor = System.Drawing.SystemColors.Control
        Me.Label78.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label78.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.ForeColor = System.Drawing.SystemColors.ControlText
        ' The caption spans y 46 to 60 (46 + 14) and overlaps the top of rbepTimeOut at y 58 by
        ' two pixels, so it reads as the heading of that box.
        Me.Label78.Location = New System.Drawing.Point(198, 46)
        Me.Label78.Name = "Label78"
        Me.Label78.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label78.Size = New System.Drawing.Size(46, 14)
        Me.Label78.TabIndex = 114
        Me.Label78.Text = "TimeOut"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.BackColor = System.Drawing.SystemColors.Control
        Me.Label79.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label79.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.ForeColor = System.Drawing.SystemColors.ControlText
        ' At y 10 this caption heads rbepPortNo at y 22 in the same x 198 column, which also
        ' stacks TimeOut below it.
        Me.Label79.Location = New System.Drawing.Point(198, 10)
        Me.Label79.Name = "Label79"
        Me.Label79.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label79.Size = New System.Drawing.Size(39, 14)
        Me.Label79.TabIndex = 113
        Me.Label79.Text = "PortNo"
        '
        'Frame12
        '
        Me.Frame12.BackColor = System.Drawing.SystemColors.Control
        ' Frame12 gathers the response-event inputs: the port list, repCheckAll, the Frame18 event
        ' group, the Entry/Cancel pair, the TimeOut and RecMode boxes, the SetResponseEventProc
        ' control and three captions. The Add order only sets z-order; focus order comes from the
        ' children's TabIndex values.
        Me.Frame12.Controls.Add(Me.repPortNo)
        Me.Frame12.Controls.Add(Me.repCheckAll)
        Me.Frame12.Controls.Add(Me.Frame18)
        Me.Frame12.Controls.Add(Me.repCancel)
        Me.Frame12.Controls.Add(Me.repEntry)
        Me.Frame12.Controls.Add(Me.repTimeOut)
        Me.Frame12.Controls.Add(Me.SetResponseEventProc)
        Me.Frame12.Controls.Add(Me.repRecMode)
        Me.Frame12.Controls.Add(Me.Label83)
        Me.Frame12.Controls.Add(Me.Label74)
        Me.Frame12.Controls.Add(Me.Label72)
        Me.Frame12.ForeColor = System.Drawing.SystemColors.ControlText
        ' Frame12 is at (10, 3) and is 608 by 112 in its parent. The children's coordinates below
        ' are measured from this frame's corner.
        Me.Frame12.Location = New System.Drawing.Point(10, 3)
        Me.Frame12.Name = "Frame12"
        Me.Frame12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame12.Size = New System.Drawing.Size(608, 112)
        Me.Frame12.TabIndex = 105
        Me.Frame12.TabStop = False
        ' The caption names the group after the call its controls feed, so the group reads as the
        ' input panel for that call.
        Me.Frame12.Text = "crwSetResponseEventProc"
        '
        'repPortNo
        '
        Me.repPortNo.BackColor = System.Drawing.SystemColors.Window
        Me.repPortNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.repPortNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.repPortNo.ForeColor = System.Drawing.SystemColors.WindowText
        ' This is the same "1" to "256" list as rbepPortNo, so index i again means port i + 1.
        Me.repPortNo.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255", "256"})
        ' At y 20 the list sits under Label72 (y 8, 14 high) in the x 198 column. That column
        ' continues with RecMode at y 55 and TimeOut at y 87.
        Me.repPortNo.Location = New System.Drawing.Point(198, 20)
        Me.repPortNo.Name = "repPortNo"
        Me.repPortNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.repPortNo.Size = New System.Drawing.Size(58, 22)
        Me.repPortNo.TabIndex = 257
        '
        'Frame18
        '
        Me.Frame18.BackColor = System.Drawing.SystemColors.Control
        ' Frame18 holds ten _repCheck_ controls, indexes 0 to 9, added from 9 down to 0. Reversed
        ' adding only reverses the z-order; the tab order still comes from each control's
        ' TabIndex.
        Me.Frame18.Controls.Add(Me._repCheck_9)
        Me.Frame18.Controls.Add(Me._repCheck_8)
        Me.Frame18.Controls.Add(Me._repCheck_7)
        Me.Frame18.Controls.Add(Me._repCheck_6)
        Me.Frame18.Controls.Add(Me._repCheck_5)
        Me.Frame18.Controls.Add(Me._repCheck_4)
        Me.Frame18.Controls.Add(Me._repCheck_3)
        Me.Frame18.Controls.Add(Me._repCheck_2)
        Me.Frame18.Controls.Add(Me._repCheck_1)
        Me.Frame18.Controls.Add(Me._repCheck_0)
        Me.Frame18.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame18.ForeColor = System.Drawing.SystemColors.ControlText
        ' The frame is at x 268 with width 333, so its right edge is at 601, inside Frame12's
        ' width of 608.
        Me.Frame18.Location = New System.Drawing.Point(268, 8)
        Me.Frame18.Name = "Frame18"
        Me.Frame18.RightToLeft = System.Windows.Forms.RightToLeft.No
        ' Height 101 from y 8 ends at 109, three pixels inside Frame12's height of 112. Making
        ' Frame18 taller would clip it against the parent's border.
        Me.Frame18.Size = New System.Drawing.Size(333, 101)
        Me.Frame18.TabIndex = 146
        Me.Frame18.TabStop = False
        Me.Frame18.Text = "Event"
        '
        'repCancel
        '
        Me.repCancel.BackColor = System.Drawing.SystemColors.Control
        Me.repCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.repCancel.ForeColor = System.Drawing.SystemColors.ControlText
        ' The repEntry/repCancel pair sits at y 55, six pixels higher than the
        ' rbepEntry/rbepCancel pair at y 61.
        Me.repCancel.Location = New System.Drawing.Point(99, 55)
        Me.repCancel.Name = "repCancel"
        Me.repCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.repCancel.Size = New System.Drawing.Size(78, 19)
        Me.repCancel.TabIndex = 130
        Me.repCancel.TabStop = True
        ' The caption means "unregister", the same wording as rbepCancel.
        Me.repCancel.Text = "登録解除"
        Me.repCancel.UseVisualStyleBackColor = False
        '
        'repEntry
        '
        Me.repEntry.BackColor = System.Drawing.SystemColors.Control
        ' repEntry starts checked like rbepEntry, so both registration groups open with register
        ' preselected.
        Me.repEntry.Checked = True
        Me.repEntry.Cursor = System.Windows.Forms.Cursors.Default
        Me.repEntry.ForeColor = System.Drawing.SystemColors.ControlText
        Me.repEntry.Location = New System.Drawing.Point(22, 55)
        Me.repEntry.Name = "repEntry"
        Me.repEntry.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.repEntry.Size = New System.Drawing.Size(78, 19)
        Me.repEntry.TabIndex = 129
        Me.repEntry.TabStop = True
        Me.repEntry.Text = "関数登録"
        Me.repEntry.UseVisualStyleBackColor = False
        '
        'repTimeOut
        '
        Me.repTimeOut.AcceptsReturn = True
        Me.repTimeOut.BackColor = System.Drawing.SystemColors.Window
        Me.repTimeOut.Cursor = System.Windows.Forms.Cursors.IBeam
        ' This box sets its own Arial 9 Font, so it does not depend on Frame12, which sets no Font
        ' here.
        Me.repTimeOut.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.repTimeOut.ForeColor = System.Drawing.SystemColors.WindowText
        ' At y 87 with height 21, the box ends at 108, within Frame12's height of 112. The group
        ' has only four pixels to spare at the bottom.
        Me.repTimeOut.Location = New System.Drawing.Point(198, 87)
        ' MaxLength 0 leaves the length unlimited, as with rbepTimeOut.
        Me.repTimeOut.MaxLength = 0
        Me.repTimeOut.Name = "repTimeOut"
        Me.repTimeOut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.repTimeOut.Size = New System.Drawing.Size(57, 21)
        Me.repTimeOut.TabIndex = 118
        ' The starting text "3000" is the same as rbepTimeOut's, so both registration groups open
        ' with the same timeout text.
        Me.repTimeOut.Text = "3000"
        '
        'repRecMode
        '
        Me.repRecMode.AcceptsReturn = True
        Me.repRecMode.BackColor = System.Drawing.SystemColors.Window
        Me.repRecMode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.repRecMode.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.repRecMode.ForeColor = System.Drawing.SystemColors.WindowText
        ' At y 55 this box is level with the repEntry/repCancel pair, and Label74 above it spans y
        ' 42 to 56.
        Me.repRecMode.Location = New System.Drawing.Point(198, 55)
        Me.repRecMode.MaxLength = 0
        Me.repRecMode.Name = "repRecMode"
        Me.repRecMode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.repRecMode.Size = New System.Drawing.Size(57, 21)
        Me.repRecMode.TabIndex = 108
        ' RecMode starts as "1". Because MaxLength is 0, the field is not limited to a single
        ' character the way the DSRCheck boxes are.
        Me.repRecMode.Text = "1"
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.BackColor = System.Drawing.SystemColors.Control
        Me.Label83.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label83.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.ForeColor = System.Drawing.SystemColors.ControlText
        ' Label83 at y 74 (ending at 88) heads repTimeOut at y 87.
        Me.Label83.Location = New System.Drawing.Point(198, 74)
        Me.Label83.Name = "Label83"
        Me.Label83.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label83.Size = New System.Drawing.Size(46, 14)
        Me.Label83.TabIndex = 119
        Me.Label83.Text = "TimeOut"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.BackColor = System.Drawing.SystemColors.Control
        Me.Label74.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label74.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.ForeColor = System.Drawing.SystemColors.ControlText
        ' Label74 at y 42 heads repRecMode at y 55. Each caption in this column sits about 13
        ' pixels above its box.
        Me.Label74.Location = New System.Drawing.Point(198, 42)
        Me.Label74.Name = "Label74"
        Me.Label74.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label74.Size = New System.Drawing.Size(52, 14)
        Me.Label74.TabIndex = 107
        Me.Label74.Text = "RecMode"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.BackColor = System.Drawing.SystemColors.Control
        Me.Label72.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label72.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.ForeColor = System.Drawing.SystemColors.ControlText
        ' Label72 at y 8 heads repPortNo at y 20. This is the same spacing as Label79 over
        ' rbepPortNo, just two pixels higher.
        Me.Label72.Location = New System.Drawing.Point(198, 8)
        Me.Label72.Name = "Label72"
        Me.Label72.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label72.Size = New System.Drawing.Size(39, 14)
        Me.Label72.TabIndex = 106
        Me.Label72.Text = "PortNo"
        '
        '_SSTab1_TabPage5
        '
        Me._SSTab1_TabPage5.Controls.Add(Me.Frame20)
        Me._SSTab1_TabPage5.Controls.Add(Me.Frame21)
        Me._SSTab1_TabPage5.Controls.Add(Me.Frame22)
        Me._SSTab1_TabPage5.Controls.Add(Me.Frame23)
        ' (4, 22) and the size below are the bounds a TabControl gives a page under its tab strip.
        ' The TabControl sets each page's bounds from its own display area, so editing these
        ' numbers alone does not move the page.
        Me._SSTab1_TabPage5.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage5.Name = "_SSTab1_TabPage5"
        Me._SSTab1_TabPage5.Size = New System.Drawing.Size(632, 379)
        ' A TabPage's TabIndex does not set where its tab appears in the strip; that comes from
        ' the order in which pages are added to the TabControl's TabPages.
        Me._SSTab1_TabPage5.TabIndex = 5
        ' This is the caption shown on the tab itself.
        Me._SSTab1_TabPage5.Text = "BCC Func(3)"
        ' UseVisualStyleBackColor True lets the page paint with the themed tab background. The
        ' frames on it set SystemColors.Control explicitly, so they can differ in shade from the
        ' page under visual styles.
        Me._SSTab1_TabPage5.UseVisualStyleBackColor = True
        '
        'Frame20
        '
        Me.Frame20.BackColor = System.Drawing.SystemColors.Control
        ' Frame20 collects the inputs and outputs of the send/response group: port list, action
        ' control, send data and length, response data and length, and DSR, retry and timeout
        ' boxes with their three captions.
        Me.Frame20.Controls.Add(Me.sdrrPortNo)
        Me.Frame20.Controls.Add(Me.SendDataRR)
        Me.Frame20.Controls.Add(Me.sdrrResDataLen)
        Me.Frame20.Controls.Add(Me.sdrrResData)
        Me.Frame20.Controls.Add(Me.sdrrSendDataLen)
        Me.Frame20.Controls.Add(Me.sdrrSendData)
        Me.Frame20.Controls.Add(Me.sdrrDSRCheck)
        Me.Frame20.Controls.Add(Me.sdrrRetryCount)
        Me.Frame20.Controls.Add(Me.sdrrTimeOut)
        Me.Frame20.Controls.Add(Me.Label94)
        Me.Frame20.Controls.Add(Me.Label92)
        Me.Frame20.Controls.Add(Me.Label77)
        Me.Frame20.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame20.ForeColor = System.Drawing.SystemColors.ControlText
        ' Frame20 is at (2, 0) with width 627, so its right edge is at 629, inside the page's
        ' width of 632.
        Me.Frame20.Location = New System.Drawing.Point(2, 0)
        Me.Frame20.Name = "Frame20"
        Me.Frame20.RightToLeft = System.Windows.Forms.RightToLeft.No
        ' Height 111 puts the bottom at 111, one pixel above Frame21, which starts at y 112.
        Me.Frame20.Size = New System.Drawing.Size(627, 111)
        Me.Frame20.TabIndex = 170
        Me.Frame20.TabStop = False
        Me.Frame20.Text = "crwSendDataRR"
        '
        'sdrrPortNo
        '
        Me.sdrrPortNo.BackColor = System.Drawing.SystemColors.Window
        Me.sdrrPortNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.sdrrPortNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sdrrPortNo.ForeColor = System.Drawing.SystemColors.WindowText
        ' This is the same 256-entry port list, so index i again means port i + 1.
        Me.sdrrPortNo.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255", "256"})
        Me.sdrrPortNo.Location = New System.Drawing.Point(201, 20)
        Me.sdrrPortNo.Name = "sdrrPortNo"
        Me.sdrrPortNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        ' Width 63 from x 201 ends at 264, which leaves a gap before the retry box at x 275.
        Me.sdrrPortNo.Size = New System.Drawing.Size(63, 22)
        Me.sdrrPortNo.TabIndex = 246
        '
        'sdrrResData
        '
        Me.sdrrResData.AcceptsReturn = True
        ' FromArgb(224, 224, 224) is a light gray. Together with ReadOnly it marks this box as an
        ' output field. The double CType only widens each channel from Byte to Integer and leaves
        ' the value 224 unchanged.
        Me.sdrrResData.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sdrrResData.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sdrrResData.ForeColor = System.Drawing.SystemColors.WindowText
        ' The box is at x 12, far left of the frame, under Label94 at y 74, because the response
        ' row spans nearly the full frame width.
        Me.sdrrResData.Location = New System.Drawing.Point(12, 87)
        Me.sdrrResData.MaxLength = 0
        Me.sdrrResData.Name = "sdrrResData"
        ' ReadOnly blocks typing but still allows selecting and copying the text, and code can
        ' still assign Text to show a response.
        Me.sdrrResData.ReadOnly = True
        Me.sdrrResData.RightToLeft = System.Windows.Forms.RightToLeft.No
        ' 12 + 577 = 589, which lines the right edge up with sdrrSendData (202 + 387 = 589). The
        ' length box for each row starts after that edge.
        Me.sdrrResData.Size = New System.Drawing.Size(577, 21)
        Me.sdrrResData.TabIndex = 176
        '
        'sdrrSendData
        '
        Me.sdrrSendData.AcceptsReturn = True
        Me.sdrrSendData.BackColor = System.Drawing.SystemColors.Window
        Me.sdrrSendData.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sdrrSendData.ForeColor = System.Drawing.SystemColors.WindowText
        ' The send row starts at x 202 under Label92, one pixel right of the port list above it at
        ' x 201.
        Me.sdrrSendData.Location = New System.Drawing.Point(202, 54)
        Me.sdrrSendData.MaxLength = 0
        Me.sdrrSendData.Name = "sdrrSendData"
        Me.sdrrSendData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sdrrSendData.Size = New System.Drawing.Size(387, 21)
        ' No Text is set, so the send field starts empty, unlike the numeric boxes on the row
        ' above, which all start with a value.
        Me.sdrrSendData.TabIndex = 174
        '
        'sdrrDSRCheck
        '
        Me.sdrrDSRCheck.AcceptsReturn = True
        Me.sdrrDSRCheck.BackColor = System.Drawing.SystemColors.Window
        Me.sdrrDSRCheck.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sdrrDSRCheck.ForeColor = System.Drawing.SystemColors.WindowText
        Me.sdrrDSRCheck.Location = New System.Drawing.Point(429, 21)
        ' MaxLength 1 caps typing at one character, so this field only ever holds a single digit
        ' or symbol from the keyboard. The cap applies to typing, not to text that code assigns.
        Me.sdrrDSRCheck.MaxLength = 1
        Me.sdrrDSRCheck.Name = "sdrrDSRCheck"
        Me.sdrrDSRCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sdrrDSRCheck.Size = New System.Drawing.Size(67, 21)
        Me.sdrrDSRCheck.TabIndex = 173
        ' sdrrDSRCheck starts as "1", while sdbccDSRCheck in the next group starts as "0".
        Me.sdrrDSRCheck.Text = "1"
        '
        'sdrrRetryCount
        '
        Me.sdrrRetryCount.AcceptsReturn = True
        Me.sdrrRetryCount.BackColor = System.Drawing.SystemColors.Window
        Me.sdrrRetryCount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sdrrRetryCount.ForeColor = System.Drawing.SystemColors.WindowText
        ' The top row of boxes runs in 67-wide columns at x 275, 352 and 429. Those x positions
        ' line up with the words in Label77's padded caption.
        Me.sdrrRetryCount.Location = New System.Drawing.Point(275, 21)
        Me.sdrrRetryCount.MaxLength = 0
        Me.sdrrRetryCount.Name = "sdrrRetryCount"
        Me.sdrrRetryCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sdrrRetryCount.Size = New System.Drawing.Size(67, 21)
        Me.sdrrRetryCount.TabIndex = 172
        Me.sdrrRetryCount.Text = "3"
        '
        'sdrrTimeOut
        '
        Me.sdrrTimeOut.AcceptsReturn = True
        Me.sdrrTimeOut.BackColor = System.Drawing.SystemColors.Window
        Me.sdrrTimeOut.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sdrrTimeOut.ForeColor = System.Drawing.SystemColors.WindowText
        ' The timeout box spans 352 to 419 (352 + 67), just before the DSR box at 429.
        Me.sdrrTimeOut.Location = New System.Drawing.Point(352, 21)
        Me.sdrrTimeOut.MaxLength = 0
        Me.sdrrTimeOut.Name = "sdrrTimeOut"
        Me.sdrrTimeOut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sdrrTimeOut.Size = New System.Drawing.Size(67, 21)
        Me.sdrrTimeOut.TabIndex = 171
        ' "10000" is more than the "3000" used by the other timeout boxes, so this call opens with
        ' the longest default wait on the form.
        Me.sdrrTimeOut.Text = "10000"
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.BackColor = System.Drawing.SystemColors.Control
        Me.Label94.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label94.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label94.Location = New System.Drawing.Point(12, 74)
        Me.Label94.Name = "Label94"
        Me.Label94.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label94.Size = New System.Drawing.Size(611, 14)
        Me.Label94.TabIndex = 181
        ' The caption is padded with spaces so that "ResDataLen" falls over the length box at the
        ' far right. The AutoSize width of 611 comes from that padding, so changing the font or
        ' the spaces moves the heading off its box.
        Me.Label94.Text = "ResData                                                                                                                                                                        ResDataLen"
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.BackColor = System.Drawing.SystemColors.Control
        Me.Label92.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label92.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label92.ForeColor = System.Drawing.SystemColors.ControlText
        ' Label92 starts at x 202 so "SendData" lines up with the left edge of sdrrSendData.
        Me.Label92.Location = New System.Drawing.Point(202, 41)
        Me.Label92.Name = "Label92"
        Me.Label92.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label92.Size = New System.Drawing.Size(419, 14)
        Me.Label92.TabIndex = 180
        ' The caption is space-padded so "SendDataLen" falls over the length box after
        ' sdrrSendData's right edge at 589.
        Me.Label92.Text = "SendData                                                                                                    SendDataLen"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.BackColor = System.Drawing.SystemColors.Control
        Me.Label77.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label77.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label77.Location = New System.Drawing.Point(199, 8)
        Me.Label77.Name = "Label77"
        Me.Label77.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label77.Size = New System.Drawing.Size(294, 14)
        Me.Label77.TabIndex = 179
        ' The spaces between the four words place each heading over its column: PortNo at 201,
        ' retry at 275, timeout at 352 and DSR at 429. Label width 294 from x 199 ends at 493,
        ' over the DSR box, which ends at 496.
        Me.Label77.Text = "PortNo               iRetryCount        lTimeOut            iDSRCheck"
        '
        'Frame21
        '
        Me.Frame21.BackColor = System.Drawing.SystemColors.Control
        ' Frame21 holds the BCC send inputs: a check control, four _OpSendDataBCC_ options indexed
        ' 0 to 3 (added 3, then 2, 1, 0), TxtTimeSendDataBCC, the port list, the action control,
        ' data and length boxes, ACK, retry, timeout and DSR boxes, and two captions.
        Me.Frame21.Controls.Add(Me.ChkSendDataBCC)
        Me.Frame21.Controls.Add(Me._OpSendDataBCC_3)
        Me.Frame21.Controls.Add(Me.sdbccPortNo)
        Me.Frame21.Controls.Add(Me.TxtTimeSendDataBCC)
        Me.Frame21.Controls.Add(Me._OpSendDataBCC_2)
        Me.Frame21.Controls.Add(Me._OpSendDataBCC_1)
        Me.Frame21.Controls.Add(Me._OpSendDataBCC_0)
        Me.Frame21.Controls.Add(Me.sdbccTimeOut)
        Me.Frame21.Controls.Add(Me.SendDataBCC)
        Me.Frame21.Controls.Add(Me.sdbccSendDataLen)
        Me.Frame21.Controls.Add(Me.sdbccSendData)
        Me.Frame21.Controls.Add(Me.sdbccDSRCheck)
        Me.Frame21.Controls.Add(Me.sdbccACKCount)
        Me.Frame21.Controls.Add(Me.sdbccRetryCount)
        Me.Frame21.Controls.Add(Me.Label99)
        Me.Frame21.Controls.Add(Me.Label76)
        Me.Frame21.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame21.ForeColor = System.Drawing.SystemColors.ControlText
        ' At y 112 this frame starts one pixel below Frame20's bottom edge at 111.
        Me.Frame21.Location = New System.Drawing.Point(2, 112)
        Me.Frame21.Name = "Frame21"
        Me.Frame21.RightToLeft = System.Windows.Forms.RightToLeft.No
        ' Height 93 from y 112 puts the bottom at 205, one pixel above Frame22 at y 206.
        Me.Frame21.Size = New System.Drawing.Size(627, 93)
        Me.Frame21.TabIndex = 182
        Me.Frame21.TabStop = False
        Me.Frame21.Text = "crwSendDataBCC"
        '
        'sdbccPortNo
        '
        Me.sdbccPortNo.BackColor = System.Drawing.SystemColors.Window
        Me.sdbccPortNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.sdbccPortNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sdbccPortNo.ForeColor = System.Drawing.SystemColors.WindowText
        ' This is the same port list again, so selecting index 0 gives "1" and index 255 gives
        ' "256".
        Me.sdbccPortNo.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255", "256"})
        Me.sdbccPortNo.Location = New System.Drawing.Point(201, 20)
        Me.sdbccPortNo.Name = "sdbccPortNo"
        Me.sdbccPortNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        ' Width 65 from x 201 ends at 266, before the ACK column at x 275.
        Me.sdbccPortNo.Size = New System.Drawing.Size(65, 22)
        Me.sdbccPortNo.TabIndex = 260
        '
        'sdbccTimeOut
        '
        Me.sdbccTimeOut.AcceptsReturn = True
        Me.sdbccTimeOut.BackColor = System.Drawing.SystemColors.Window
        Me.sdbccTimeOut.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sdbccTimeOut.ForeColor = System.Drawing.SystemColors.WindowText
        ' The top row here has one more column than in Frame20: ACK at 275, retry at 352, timeout
        ' at 420 and DSR at 489. Each is 67 wide, so the row ends at 489 + 67 = 556.
        Me.sdbccTimeOut.Location = New System.Drawing.Point(420, 21)
        Me.sdbccTimeOut.MaxLength = 0
        Me.sdbccTimeOut.Name = "sdbccTimeOut"
        Me.sdbccTimeOut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sdbccTimeOut.Size = New System.Drawing.Size(67, 21)
        Me.sdbccTimeOut.TabIndex = 200
        ' The starting text "3000" matches the registration timeouts, not the "10000" used in
        ' Frame20.
        Me.sdbccTimeOut.Text = "3000"
        '
        'sdbccSendDataLen
        '
        Me.sdbccSendDataLen.AcceptsReturn = True
        Me.sdbccSendDataLen.BackColor = System.Drawing.SystemColors.Window
        Me.sdbccSendDataLen.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sdbccSendDataLen.ForeColor = System.Drawing.SystemColors.WindowText
        ' x 587 places the length box just after sdbccSendData, which ends at 202 + 383 = 585. 587
        ' + 34 = 621 keeps it inside Frame21's width of 627.
        Me.sdbccSendDataLen.Location = New System.Drawing.Point(587, 58)
        Me.sdbccSendDataLen.MaxLength = 0
        Me.sdbccSendDataLen.Name = "sdbccSendDataLen"
        Me.sdbccSendDataLen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sdbccSendDataLen.Size = New System.Drawing.Size(34, 21)
        Me.sdbccSendDataLen.TabIndex = 187
        ' The length starts as "0" while sdbccSendData starts empty, so the two boxes agree at
        ' startup. They are separate fields, though, and any later agreement depends on what is
        ' typed.
        Me.sdbccSendDataLen.Text = "0"
        '
        'sdbccSendData
        '
        Me.sdbccSendData.AcceptsReturn = True
        Me.sdbccSendData.BackColor = System.Drawing.SystemColors.Window
        Me.sdbccSendData.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sdbccSendData.ForeColor = System.Drawing.SystemColors.WindowText
        Me.sdbccSendData.Location = New System.Drawing.Point(202, 58)
        Me.sdbccSendData.MaxLength = 0
        Me.sdbccSendData.Name = "sdbccSendData"
        Me.sdbccSendData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sdbccSendData.Size = New System.Drawing.Size(383, 21)
        ' No Text is set, so the data box starts empty.
        Me.sdbccSendData.TabIndex = 186
        '
        'sdbccDSRCheck
        '
        Me.sdbccDSRCheck.AcceptsReturn = True
        Me.sdbccDSRCheck.BackColor = System.Drawing.SystemColors.Window
        Me.sdbccDSRCheck.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sdbccDSRCheck.ForeColor = System.Drawing.SystemColors.WindowText
        Me.sdbccDSRCheck.Location = New System.Drawing.Point(489, 21)
        ' MaxLength 1 limits typed input to one character, the same as sdrrDSRCheck.
        Me.sdbccDSRCheck.MaxLength = 1
        Me.sdbccDSRCheck.Name = "sdbccDSRCheck"
        Me.sdbccDSRCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sdbccDSRCheck.Size = New System.Drawing.Size(67, 21)
        Me.sdbccDSRCheck.TabIndex = 185
        ' "0" is the starting DSR value for this group, the opposite of sdrrDSRCheck's "1".
        Me.sdbccDSRCheck.Text = "0"
        '
        'sdbccACKCount
        '
        Me.sdbccACKCount.AcceptsReturn = True
        Me.sdbccACKCount.BackColor = System.Drawing.SystemColors.Window
        Me.sdbccACKCount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sdbccACKCount.ForeColor = System.Drawing.SystemColors.WindowText
        Me.sdbccACKCount.Location = New System.Drawing.Point(275, 21)
        ' This box is limited to one typed character and starts as "1". The Label76 heading over
        ' its column reads "iACKCheck", not "ACKCount".
        Me.sdbccACKCount.MaxLength = 1
        Me.sdbccACKCount.Name = "sdbccACKCount"
        Me.sdbccACKCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sdbccACKCount.Size = New System.Drawing.Size(67, 21)
        Me.sdbccACKCount.TabIndex = 184
        Me.sdbccACKCount.Text = "1"
        '
        'sdbccRetryCount
        '
        Me.sdbccRetryCount.AcceptsReturn = True
        Me.sdbccRetryCount.BackColor = System.Drawing.SystemColors.Window
        Me.sdbccRetryCount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sdbccRetryCount.ForeColor = System.Drawing.SystemColors.WindowText
        Me.sdbccRetryCount.Location = New System.Drawing.Point(352, 21)
        Me.sdbccRetryCount.MaxLength = 0
        Me.sdbccRetryCount.Name = "sdbccRetryCount"
        Me.sdbccRetryCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sdbccRetryCount.Size = New System.Drawing.Size(67, 21)
        Me.sdbccRetryCount.TabIndex = 183
        ' Retry starts as "3", the same as sdrrRetryCount. Here, though, it sits in the third
        ' column (x 352) instead of the second.
        Me.sdbccRetryCount.Text = "3"
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.BackColor = System.Drawing.SystemColors.Control
        Me.Label99.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label99.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label99.ForeColor = System.Drawing.SystemColors.ControlText
        ' At x 203 the caption lines up with sdbccSendData at x 202.
        Me.Label99.Location = New System.Drawing.Point(203, 45)
        Me.Label99.Name = "Label99"
        Me.Label99.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label99.Size = New System.Drawing.Size(413, 14)
        Me.Label99.TabIndex = 190
        ' The spaces push "SendDataLen" over sdbccSendDataLen at x 587. The padding is tied to the
        ' Arial 8.25 font set above.
        Me.Label99.Text = "SendData                                                                                                  SendDataLen"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.BackColor = System.Drawing.SystemColors.Control
        Me.Label76.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label76.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.ForeColor = System.Drawing.SystemColors.ControlText
        ' x 198 lets the padded caption's first word sit over the port list at x 201.
        Me.Label76.Location = New System.Drawing.Point(198, 8)
        Me.Label76.Name = "Label76"
        Me.Label76.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label76.Size = New System.Drawing.Size(354, 14)
        Me.Label76.TabIndex = 189
        ' The caption words are spaced to fall over the five columns at x 201, 275, 352, 420 and
        ' 489. A label width of 354 from x 198 ends at 552, inside the DSR box's span of 489 to
        ' 556.
        Me.Label76.Text = "PortNo                iACKCheck       iRetryCount     lTimeOut         iDSRCheck"
        '
        'Frame22
        '
        Me.Frame22.BackColor = System.Drawing.SystemColors.Control
        ' Frame22 groups the BCC receive fields: port list, ACK-response box, action control,
        ' response data and length, DSR and timeout boxes, and two captions.
        Me.Frame22.Controls.Add(Me.rdbccPortNo)
        Me.Frame22.Controls.Add(Me.rdbccACKResponse)
        Me.Frame22.Controls.Add(Me.ReceiveDataBCC)
        Me.Frame22.Controls.Add(Me.rdbccResDataLen)
        Me.Frame22.Controls.Add(Me.rdbccResData)
        Me.Frame22.Controls.Add(Me.rdbccDSRCheck)
        Me.Frame22.Controls.Add(Me.rdbccTimeOut)
        Me.Frame22.Controls.Add(Me.Label25)
        Me.Frame22.Controls.Add(Me.Label8)
        Me.Frame22.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame22.ForeColor = System.Drawing.SystemColors.ControlText
        ' y 206 follows Frame21's bottom edge at 205. x 3 is one pixel right of the x 2 used by
        ' Frame20 and Frame21.
        Me.Frame22.Location = New System.Drawing.Point(3, 206)
        Me.Frame22.Name = "Frame22"
        Me.Frame22.RightToLeft = System.Windows.Forms.RightToLeft.No
        ' Height 73 from y 206 ends at 279, leaving 379 − 279 = 100 pixels of the page below for
        ' Frame23.
        Me.Frame22.Size = New System.Drawing.Size(627, 73)
        Me.Frame22.TabIndex = 191
        Me.Frame22.TabStop = False
        Me.Frame22.Text = "crwReceiveDataBCC"
        '
        'rdbccPortNo
        '
        Me.rdbccPortNo.BackColor = System.Drawing.SystemColors.Window
        Me.rdbccPortNo.Cursor = System.Windows.Forms.Cursors.Default
        ' The port list uses Arial 8.25, matching the captions, instead of inheriting Frame22's
        ' Arial 9.
        Me.rdbccPortNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
	End Sub

#End Region
End Class
