Partial Class Form1
	Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
	''' <summary>
	''' Sets layout, default text and captions for the rdbcc and rdbcchf receive controls and for
	''' the LineControl tab. It only assigns properties, so every control it touches must already be
	''' constructed before it runs; otherwise the first access throws NullReferenceException.
	''' DebuggerStepThrough makes the debugger step over this body instead of into it.
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeBccAndLineControlTabs()
		Me.rdbccPortNo.ForeColor = System.Drawing.SystemColors.WindowText
		' Fills the port list with the strings "1" to "256", 256 items in all. Each item's index
		' is one less than the port it names: index 0 holds "1" and index 255 holds "256". The
		' items are String, not Short, so a port number has to be converted from the selected
		' text. The same list is repeated for rdbcchfPortNo and slcPortNo.
		Me.rdbccPortNo.Items.AddRange(New Object(){"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255", "256"})
		Me.rdbccPortNo.Location = New System.Drawing.Point(201, 20)
		Me.rdbccPortNo.Name = "rdbccPortNo"
		Me.rdbccPortNo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rdbccPortNo.Size = New System.Drawing.Size(65, 22)
		Me.rdbccPortNo.TabIndex = 261
		' MaxLength = 1 limits what the user can type to one character, which fits the default
		' "1". It does not stop code from assigning a longer Text. No Font is set here, so the box
		' takes the font of the container it sits in.
		Me.rdbccACKResponse.AcceptsReturn = True
		Me.rdbccACKResponse.BackColor = System.Drawing.SystemColors.Window
		Me.rdbccACKResponse.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.rdbccACKResponse.ForeColor = System.Drawing.SystemColors.WindowText
		Me.rdbccACKResponse.Location = New System.Drawing.Point(276, 22)
		Me.rdbccACKResponse.MaxLength = 1
		Me.rdbccACKResponse.Name = "rdbccACKResponse"
		Me.rdbccACKResponse.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rdbccACKResponse.Size = New System.Drawing.Size(67, 21)
		Me.rdbccACKResponse.TabIndex = 199
		Me.rdbccACKResponse.Text = "1"
		' Output box for received data. ReadOnly stops typing, and the grey background
		' (224,224,224) is the shade every read-only result box here gets: rdbccResData,
		' rdbcchfResData, glsRLSD and glsDSR. Entry boxes stay Window or White. MaxLength = 0 does
		' not mean zero characters; it lifts the property's cap, so long responses fit.
		Me.rdbccResData.AcceptsReturn = True
		Me.rdbccResData.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte),Integer), CType(CType(224, Byte),Integer), CType(CType(224, Byte),Integer))
		Me.rdbccResData.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.rdbccResData.ForeColor = System.Drawing.SystemColors.WindowText
		Me.rdbccResData.Location = New System.Drawing.Point(10, 50)
		Me.rdbccResData.MaxLength = 0
		Me.rdbccResData.Name = "rdbccResData"
		Me.rdbccResData.ReadOnly = True
		Me.rdbccResData.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rdbccResData.Size = New System.Drawing.Size(578, 21)
		Me.rdbccResData.TabIndex = 194
		' Defaults to "0". Unlike rdbcchfDSRCheck, which allows one typed character, this box has
		' MaxLength 0 and accepts input of any length.
		Me.rdbccDSRCheck.AcceptsReturn = True
		Me.rdbccDSRCheck.BackColor = System.Drawing.SystemColors.Window
		Me.rdbccDSRCheck.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.rdbccDSRCheck.ForeColor = System.Drawing.SystemColors.WindowText
		Me.rdbccDSRCheck.Location = New System.Drawing.Point(450, 21)
		Me.rdbccDSRCheck.MaxLength = 0
		Me.rdbccDSRCheck.Name = "rdbccDSRCheck"
		Me.rdbccDSRCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rdbccDSRCheck.Size = New System.Drawing.Size(67, 21)
		Me.rdbccDSRCheck.TabIndex = 193
		Me.rdbccDSRCheck.Text = "0"
		' Defaults to "3000", the same text as rdbcchfTimeOut, so both receive entries start with
		' one timeout value. It is only a starting text and the user may overwrite it.
		Me.rdbccTimeOut.AcceptsReturn = True
		Me.rdbccTimeOut.BackColor = System.Drawing.SystemColors.Window
		Me.rdbccTimeOut.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.rdbccTimeOut.ForeColor = System.Drawing.SystemColors.WindowText
		Me.rdbccTimeOut.Location = New System.Drawing.Point(373, 21)
		Me.rdbccTimeOut.MaxLength = 0
		Me.rdbccTimeOut.Name = "rdbccTimeOut"
		Me.rdbccTimeOut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rdbccTimeOut.Size = New System.Drawing.Size(67, 21)
		Me.rdbccTimeOut.TabIndex = 192
		Me.rdbccTimeOut.Text = "3000"
		' Caption row for rdbccResData. The long run of spaces pushes "ResDataLen" toward the
		' right end so it sits above a length field. With AutoSize on, the label's width follows
		' its text rather than the 608 given in Size, so changing the spaces or the font moves the
		' second caption.
		Me.Label25.AutoSize = True
		Me.Label25.BackColor = System.Drawing.SystemColors.Control
		Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label25.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label25.Location = New System.Drawing.Point(14, 37)
		Me.Label25.Name = "Label25"
		Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label25.Size = New System.Drawing.Size(608, 14)
		Me.Label25.TabIndex = 198
		Me.Label25.Text = "ResData                                                                                                                                                                       ResDataLen"
		' One label captions four fields by spacing alone. At 8.25 pt Arial its words fall above
		' the boxes at x 201, 276, 373 and 450, which are rdbccPortNo, rdbccACKResponse,
		' rdbccTimeOut and rdbccDSRCheck. Moving any of those boxes means respacing this text.
		Me.Label8.AutoSize = True
		Me.Label8.BackColor = System.Drawing.SystemColors.Control
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Location = New System.Drawing.Point(198, 8)
		Me.Label8.Name = "Label8"
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label8.Size = New System.Drawing.Size(314, 14)
		Me.Label8.TabIndex = 197
		Me.Label8.Text = "PortNo               iACKResponse         lTimeOut            iDSRCheck"
		' Frame23 groups the crwReceiveDataBCCHF inputs and outputs. Controls.Add makes each one a
		' child, so the Locations set below are relative to the frame, not to the tab. Order
		' matters for drawing: a control added earlier sits higher in the z-order. Line4 and Line2
		' are added after the text boxes, so they are drawn beneath the boxes they cross.
		Me.Frame23.BackColor = System.Drawing.SystemColors.Control
		Me.Frame23.Controls.Add(Me.rdbcchfPortNo)
		Me.Frame23.Controls.Add(Me.rdbcchfiACKJudge)
		Me.Frame23.Controls.Add(Me.rdbcchfResReserveS)
		Me.Frame23.Controls.Add(Me.rdbcchfResStatS)
		Me.Frame23.Controls.Add(Me.rdbcchfResRespS)
		Me.Frame23.Controls.Add(Me.rdbcchfResRespF)
		Me.Frame23.Controls.Add(Me.rdbcchfResStatF)
		Me.Frame23.Controls.Add(Me.rdbcchfDSRCheck)
		Me.Frame23.Controls.Add(Me.rdbcchfResReserveF)
		Me.Frame23.Controls.Add(Me.rdbcchfResData)
		Me.Frame23.Controls.Add(Me.rdbcchfResDataLen)
		Me.Frame23.Controls.Add(Me.ReceiveDataBCCHF)
		Me.Frame23.Controls.Add(Me.rdbcchfTimeOut)
		Me.Frame23.Controls.Add(Me.Line4)
		Me.Frame23.Controls.Add(Me.Line2)
		Me.Frame23.Controls.Add(Me.Label7)
		Me.Frame23.Controls.Add(Me.Label4)
		Me.Frame23.Controls.Add(Me.Label5)
		Me.Frame23.Controls.Add(Me.rdbcchfResReservelbS)
		Me.Frame23.Controls.Add(Me.rdbcchfResReservelbF)
		Me.Frame23.Controls.Add(Me.Label3)
		Me.Frame23.Controls.Add(Me.Label2)
		' Children with no Font of their own, such as rdbcchfiACKJudge and the Reserve, Resp and
		' Stat boxes, inherit this Arial 9 from the frame. The labels and rdbcchfPortNo set 8.25
		' pt explicitly, so changing the frame's font resizes only the inheriting boxes' text.
		Me.Frame23.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame23.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame23.Location = New System.Drawing.Point(2, 278)
		Me.Frame23.Name = "Frame23"
		Me.Frame23.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame23.Size = New System.Drawing.Size(627, 109)
		Me.Frame23.TabIndex = 201
		Me.Frame23.TabStop = False
		Me.Frame23.Text = "crwReceiveDataBCCHF"
		' Same 256-entry port list as rdbccPortNo. It sits at x 201 in the first row, under the
		' "PortNo" word of Label3, and is 55 pixels wide, matching rdbcchfiACKJudge next to it.
		Me.rdbcchfPortNo.BackColor = System.Drawing.SystemColors.Window
		Me.rdbcchfPortNo.Cursor = System.Windows.Forms.Cursors.Default
		Me.rdbcchfPortNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.rdbcchfPortNo.ForeColor = System.Drawing.SystemColors.WindowText
		Me.rdbcchfPortNo.Items.AddRange(New Object(){"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255", "256"})
		Me.rdbcchfPortNo.Location = New System.Drawing.Point(201, 22)
		Me.rdbcchfPortNo.Name = "rdbcchfPortNo"
		Me.rdbcchfPortNo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rdbcchfPortNo.Size = New System.Drawing.Size(55, 22)
		Me.rdbcchfPortNo.TabIndex = 262
		' Defaults to "1" like rdbccACKResponse. With MaxLength 0, however, it accepts more than
		' one typed character. It sits at x 260, between the port list ending at 256 and the
		' timeout box at 319.
		Me.rdbcchfiACKJudge.AcceptsReturn = True
		Me.rdbcchfiACKJudge.BackColor = System.Drawing.SystemColors.Window
		Me.rdbcchfiACKJudge.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.rdbcchfiACKJudge.ForeColor = System.Drawing.SystemColors.WindowText
		Me.rdbcchfiACKJudge.Location = New System.Drawing.Point(260, 22)
		Me.rdbcchfiACKJudge.MaxLength = 0
		Me.rdbcchfiACKJudge.Name = "rdbcchfiACKJudge"
		Me.rdbcchfiACKJudge.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rdbcchfiACKJudge.Size = New System.Drawing.Size(55, 21)
		Me.rdbcchfiACKJudge.TabIndex = 218
		Me.rdbcchfiACKJudge.Text = "1"
		' The fields form two rows. Those ending in F sit at y 21–22 beside Label4 ("１電文目", first
		' message), and those ending in S sit at y 54 beside Label7 ("２電文目", second message). Each
		' S box lines up under its F twin at x 432, 486 and 524 and starts with the same default:
		' "F" for Reserve, "00" for Resp and Stat.
		Me.rdbcchfResReserveS.AcceptsReturn = True
		Me.rdbcchfResReserveS.BackColor = System.Drawing.Color.White
		Me.rdbcchfResReserveS.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.rdbcchfResReserveS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.rdbcchfResReserveS.Location = New System.Drawing.Point(432, 54)
		Me.rdbcchfResReserveS.MaxLength = 0
		Me.rdbcchfResReserveS.Name = "rdbcchfResReserveS"
		Me.rdbcchfResReserveS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rdbcchfResReserveS.Size = New System.Drawing.Size(27, 21)
		Me.rdbcchfResReserveS.TabIndex = 215
		Me.rdbcchfResReserveS.Text = "F"
		' The 34-pixel Stat and Resp boxes are sized for the two-character default "00". MaxLength
		' 0 still lets longer values be typed, and the box scrolls rather than grows.
		Me.rdbcchfResStatS.AcceptsReturn = True
		Me.rdbcchfResStatS.BackColor = System.Drawing.SystemColors.Window
		Me.rdbcchfResStatS.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.rdbcchfResStatS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.rdbcchfResStatS.Location = New System.Drawing.Point(524, 54)
		Me.rdbcchfResStatS.MaxLength = 0
		Me.rdbcchfResStatS.Name = "rdbcchfResStatS"
		Me.rdbcchfResStatS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rdbcchfResStatS.Size = New System.Drawing.Size(34, 21)
		Me.rdbcchfResStatS.TabIndex = 214
		Me.rdbcchfResStatS.Text = "00"
		' Second-message Resp field at x 486, directly under rdbcchfResRespF. Keeping the two x
		' values equal is what keeps the S row aligned under Label5's "RespS".
		Me.rdbcchfResRespS.AcceptsReturn = True
		Me.rdbcchfResRespS.BackColor = System.Drawing.SystemColors.Window
		Me.rdbcchfResRespS.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.rdbcchfResRespS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.rdbcchfResRespS.Location = New System.Drawing.Point(486, 54)
		Me.rdbcchfResRespS.MaxLength = 0
		Me.rdbcchfResRespS.Name = "rdbcchfResRespS"
		Me.rdbcchfResRespS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rdbcchfResRespS.Size = New System.Drawing.Size(34, 21)
		Me.rdbcchfResRespS.TabIndex = 213
		Me.rdbcchfResRespS.Text = "00"
		Me.rdbcchfResRespF.AcceptsReturn = True
		Me.rdbcchfResRespF.BackColor = System.Drawing.SystemColors.Window
		Me.rdbcchfResRespF.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.rdbcchfResRespF.ForeColor = System.Drawing.SystemColors.WindowText
		Me.rdbcchfResRespF.Location = New System.Drawing.Point(486, 22)
		Me.rdbcchfResRespF.MaxLength = 0
		Me.rdbcchfResRespF.Name = "rdbcchfResRespF"
		Me.rdbcchfResRespF.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rdbcchfResRespF.Size = New System.Drawing.Size(34, 21)
		Me.rdbcchfResRespF.TabIndex = 211
		Me.rdbcchfResRespF.Text = "00"
		Me.rdbcchfResStatF.AcceptsReturn = True
		Me.rdbcchfResStatF.BackColor = System.Drawing.SystemColors.Window
		Me.rdbcchfResStatF.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.rdbcchfResStatF.ForeColor = System.Drawing.SystemColors.WindowText
		Me.rdbcchfResStatF.Location = New System.Drawing.Point(524, 22)
		Me.rdbcchfResStatF.MaxLength = 0
		Me.rdbcchfResStatF.Name = "rdbcchfResStatF"
		Me.rdbcchfResStatF.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rdbcchfResStatF.Size = New System.Drawing.Size(34, 21)
		Me.rdbcchfResStatF.TabIndex = 210
		Me.rdbcchfResStatF.Text = "00"
		' This box sits in the second row under the "DSRCheck" word of Label5. MaxLength 1 limits
		' typing to one character, and the default is "0".
		Me.rdbcchfDSRCheck.AcceptsReturn = True
		Me.rdbcchfDSRCheck.BackColor = System.Drawing.SystemColors.Window
		Me.rdbcchfDSRCheck.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.rdbcchfDSRCheck.ForeColor = System.Drawing.SystemColors.WindowText
		Me.rdbcchfDSRCheck.Location = New System.Drawing.Point(321, 54)
		Me.rdbcchfDSRCheck.MaxLength = 1
		Me.rdbcchfDSRCheck.Name = "rdbcchfDSRCheck"
		Me.rdbcchfDSRCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rdbcchfDSRCheck.Size = New System.Drawing.Size(51, 21)
		Me.rdbcchfDSRCheck.TabIndex = 207
		Me.rdbcchfDSRCheck.Text = "0"
		' First-message reserve field, 33 pixels above rdbcchfResReserveS, with the same width of
		' 27 and the same default "F". Its White background is fixed, unlike SystemColors.Window,
		' which follows the system colour scheme.
		Me.rdbcchfResReserveF.AcceptsReturn = True
		Me.rdbcchfResReserveF.BackColor = System.Drawing.Color.White
		Me.rdbcchfResReserveF.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.rdbcchfResReserveF.ForeColor = System.Drawing.SystemColors.WindowText
		Me.rdbcchfResReserveF.Location = New System.Drawing.Point(432, 21)
		Me.rdbcchfResReserveF.MaxLength = 0
		Me.rdbcchfResReserveF.Name = "rdbcchfResReserveF"
		Me.rdbcchfResReserveF.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rdbcchfResReserveF.Size = New System.Drawing.Size(27, 21)
		Me.rdbcchfResReserveF.TabIndex = 206
		Me.rdbcchfResReserveF.Text = "F"
		' Read-only result row at y 87, below both message rows and captioned by Label2 at y 73.
		' It is 574 pixels wide, so with its left edge at x 10 it ends at 584, inside the
		' 627-pixel frame.
		Me.rdbcchfResData.AcceptsReturn = True
		Me.rdbcchfResData.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte),Integer), CType(CType(224, Byte),Integer), CType(CType(224, Byte),Integer))
		Me.rdbcchfResData.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.rdbcchfResData.ForeColor = System.Drawing.SystemColors.WindowText
		Me.rdbcchfResData.Location = New System.Drawing.Point(10, 87)
		Me.rdbcchfResData.MaxLength = 0
		Me.rdbcchfResData.Name = "rdbcchfResData"
		Me.rdbcchfResData.ReadOnly = True
		Me.rdbcchfResData.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rdbcchfResData.Size = New System.Drawing.Size(574, 21)
		Me.rdbcchfResData.TabIndex = 205
		' Timeout input of the first row at x 319. It defaults to "3000", as rdbccTimeOut does, so
		' both receive entries start with the same value.
		Me.rdbcchfTimeOut.AcceptsReturn = True
		Me.rdbcchfTimeOut.BackColor = System.Drawing.SystemColors.Window
		Me.rdbcchfTimeOut.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.rdbcchfTimeOut.ForeColor = System.Drawing.SystemColors.WindowText
		Me.rdbcchfTimeOut.Location = New System.Drawing.Point(319, 22)
		Me.rdbcchfTimeOut.MaxLength = 0
		Me.rdbcchfTimeOut.Name = "rdbcchfTimeOut"
		Me.rdbcchfTimeOut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rdbcchfTimeOut.Size = New System.Drawing.Size(53, 21)
		Me.rdbcchfTimeOut.TabIndex = 202
		Me.rdbcchfTimeOut.Text = "3000"
		' Line4 and Line2 are one-pixel-high controls filled with the WindowText colour, drawn as
		' horizontal rules. Line4 at y 70 runs 180 pixels, from x 376 to 556, across the
		' second-message row. Line2 at y 38 runs 178 pixels, from 378 to 556, across the first.
		' Both pass behind the Reserve, Resp and Stat boxes, whose bottoms are at y 75 and y 43.
		Me.Line4.BackColor = System.Drawing.SystemColors.WindowText
		Me.Line4.Location = New System.Drawing.Point(376, 70)
		Me.Line4.Name = "Line4"
		Me.Line4.Size = New System.Drawing.Size(180, 1)
		Me.Line4.TabIndex = 263
		Me.Line2.BackColor = System.Drawing.SystemColors.WindowText
		Me.Line2.Location = New System.Drawing.Point(378, 38)
		Me.Line2.Name = "Line2"
		Me.Line2.Size = New System.Drawing.Size(178, 1)
		Me.Line2.TabIndex = 264
		Me.Label7.AutoSize = True
		Me.Label7.BackColor = System.Drawing.SystemColors.Control
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		' This Japanese Gothic font with GdiCharSet 128, the Shift-JIS character set, lets the
		' full-width caption render. The Arial labels use charset 0. Label4 gets the same font, so
		' both row markers look alike.
		Me.Label7.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Location = New System.Drawing.Point(378, 56)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.Size = New System.Drawing.Size(59, 13)
		Me.Label7.TabIndex = 220
		Me.Label7.Text = "２電文目"
		Me.Label4.AutoSize = True
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(378, 24)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(59, 13)
		Me.Label4.TabIndex = 219
		' Marks the first row, whose controls end in F. Label7 marks the second row, whose
		' controls end in S.
		Me.Label4.Text = "１電文目"
		Me.Label5.AutoSize = True
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(316, 42)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(245, 14)
		Me.Label5.TabIndex = 217
		' Captions the second row by spacing, as Label3 does the first. "DSRCheck" falls above x
		' 321, and ReserveS, RespS and StatS fall above 432, 486 and 524.
		Me.Label5.Text = "DSRCheck               ReserveS         RespS   StatS"
		Me.Label3.AutoSize = True
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(201, 9)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(359, 14)
		Me.Label3.TabIndex = 209
		' The caption is one string split over two source lines and joined with &, so the split
		' point does not change the text. The spaces between the words set where each caption
		' falls above the first-row boxes.
		Me.Label3.Text = "PortNo         ACKJudge    lTimeOut                  ReserveF         RespF  S" & 
		"tatF"
		' Same spacing trick as Label25, here for rdbcchfResData below it. "ResDataLen" is pushed
		' toward the right edge, and AutoSize lets the width follow the text rather than the 614
		' in Size.
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(12, 73)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(614, 14)
		Me.Label2.TabIndex = 208
		Me.Label2.Text = "ResData                                                                                                                                                                         ResDataLen"
		' LineControl tab holding GroupBox4 (crwSetLineControl), GroupBox5 (crwGetLineStatus) and
		' GroupBox3. TabIndex 6 only sets keyboard order. Which SSTab1.SelectedIndex shows this
		' page depends on its position in the TabPages collection, not on this number. The group
		' boxes' Locations are measured inside this page's 632 by 379 area.
		Me._SSTab1_TabPage6.Controls.Add(Me.GroupBox4)
		Me._SSTab1_TabPage6.Controls.Add(Me.GroupBox5)
		Me._SSTab1_TabPage6.Controls.Add(Me.GroupBox3)
		Me._SSTab1_TabPage6.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage6.Name = "_SSTab1_TabPage6"
		Me._SSTab1_TabPage6.Size = New System.Drawing.Size(632, 379)
		Me._SSTab1_TabPage6.TabIndex = 6
		Me._SSTab1_TabPage6.Text = "LineControl"
		Me._SSTab1_TabPage6.UseVisualStyleBackColor = True
		' Holds the crwSetLineControl inputs: a port list, DTR, RTS and BREAK boxes that each
		' default to "0", and the SetLineControl button. It starts at y 208, just below GroupBox5,
		' which ends at 120 + 82 = 202, so changing GroupBox5's height may need this moved.
		Me.GroupBox4.BackColor = System.Drawing.SystemColors.Control
		Me.GroupBox4.Controls.Add(Me.Label23)
		Me.GroupBox4.Controls.Add(Me.slcBREAK)
		Me.GroupBox4.Controls.Add(Me.Label26)
		Me.GroupBox4.Controls.Add(Me.slcRTS)
		Me.GroupBox4.Controls.Add(Me.Label27)
		Me.GroupBox4.Controls.Add(Me.slcPortNo)
		Me.GroupBox4.Controls.Add(Me.slcDTR)
		Me.GroupBox4.Controls.Add(Me.SetLineControl)
		Me.GroupBox4.Controls.Add(Me.Label30)
		Me.GroupBox4.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.GroupBox4.Location = New System.Drawing.Point(4, 208)
		Me.GroupBox4.Name = "GroupBox4"
		Me.GroupBox4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GroupBox4.Size = New System.Drawing.Size(625, 84)
		Me.GroupBox4.TabIndex = 258
		Me.GroupBox4.TabStop = False
		Me.GroupBox4.Text = "crwSetLineControl"
		' Each line-control value has its caption about 15 pixels above its box at nearly the same
		' x: BREAK at 383 over 384, RTS at 341 over 342, and DTR at 298 over 299. Moving a box
		' means moving its label by the same amount.
		Me.Label23.AutoSize = True
		Me.Label23.BackColor = System.Drawing.SystemColors.Control
		Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label23.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label23.Location = New System.Drawing.Point(383, 28)
		Me.Label23.Name = "Label23"
		Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label23.Size = New System.Drawing.Size(42, 14)
		Me.Label23.TabIndex = 257
		Me.Label23.Text = "BREAK"
		' The box is 24 pixels wide, enough for one digit, but MaxLength 0 does not limit typing
		' to one character.
		Me.slcBREAK.AcceptsReturn = True
		Me.slcBREAK.BackColor = System.Drawing.Color.White
		Me.slcBREAK.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.slcBREAK.ForeColor = System.Drawing.SystemColors.WindowText
		Me.slcBREAK.Location = New System.Drawing.Point(384, 43)
		Me.slcBREAK.MaxLength = 0
		Me.slcBREAK.Name = "slcBREAK"
		Me.slcBREAK.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.slcBREAK.Size = New System.Drawing.Size(24, 21)
		Me.slcBREAK.TabIndex = 256
		Me.slcBREAK.Text = "0"
		Me.Label26.AutoSize = True
		Me.Label26.BackColor = System.Drawing.SystemColors.Control
		Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label26.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label26.Location = New System.Drawing.Point(341, 28)
		Me.Label26.Name = "Label26"
		Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label26.Size = New System.Drawing.Size(27, 14)
		Me.Label26.TabIndex = 255
		Me.Label26.Text = "RTS"
		Me.slcRTS.AcceptsReturn = True
		Me.slcRTS.BackColor = System.Drawing.Color.White
		Me.slcRTS.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.slcRTS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.slcRTS.Location = New System.Drawing.Point(342, 43)
		Me.slcRTS.MaxLength = 0
		Me.slcRTS.Name = "slcRTS"
		Me.slcRTS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.slcRTS.Size = New System.Drawing.Size(24, 21)
		Me.slcRTS.TabIndex = 254
		Me.slcRTS.Text = "0"
		Me.Label27.AutoSize = True
		Me.Label27.BackColor = System.Drawing.SystemColors.Control
		Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label27.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label27.Location = New System.Drawing.Point(298, 28)
		Me.Label27.Name = "Label27"
		Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label27.Size = New System.Drawing.Size(27, 14)
		Me.Label27.TabIndex = 253
		Me.Label27.Text = "DTR"
		' Port list for crwSetLineControl with the same 256 string items. It sits at y 44, level
		' with the value boxes at y 43 and under Label30's "PortNo".
		Me.slcPortNo.BackColor = System.Drawing.SystemColors.Window
		Me.slcPortNo.Cursor = System.Windows.Forms.Cursors.Default
		Me.slcPortNo.DisplayMember = "0"
		Me.slcPortNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.slcPortNo.ForeColor = System.Drawing.SystemColors.WindowText
		Me.slcPortNo.Items.AddRange(New Object(){"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255", "256"})
		Me.slcPortNo.Location = New System.Drawing.Point(207, 44)
		Me.slcPortNo.Name = "slcPortNo"
		Me.slcPortNo.Size = New System.Drawing.Size(68, 22)
		Me.slcPortNo.TabIndex = 251
		' Tab order among siblings in GroupBox4 follows TabIndex. slcDTR at 49 comes before
		' slcPortNo at 251, slcRTS at 254 and slcBREAK at 256, so the Tab key reaches slcDTR first
		' even though slcPortNo sits to its left.
		Me.slcDTR.AcceptsReturn = True
		Me.slcDTR.BackColor = System.Drawing.Color.White
		Me.slcDTR.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.slcDTR.ForeColor = System.Drawing.SystemColors.WindowText
		Me.slcDTR.Location = New System.Drawing.Point(299, 43)
		Me.slcDTR.MaxLength = 0
		Me.slcDTR.Name = "slcDTR"
		Me.slcDTR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.slcDTR.Size = New System.Drawing.Size(24, 21)
		Me.slcDTR.TabIndex = 49
		Me.slcDTR.Text = "0"
		Me.Label30.AutoSize = True
		Me.Label30.BackColor = System.Drawing.SystemColors.Control
		Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label30.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label30.Location = New System.Drawing.Point(204, 28)
		Me.Label30.Name = "Label30"
		Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label30.Size = New System.Drawing.Size(39, 14)
		Me.Label30.TabIndex = 47
		Me.Label30.Text = "PortNo"
		' crwGetLineStatus group at y 120. glsPortNo is the input, glsCTS, glsDSR and glsRLSD are
		' the outputs, and GetLineStatus is the button. Its width of 625 matches GroupBox4, so the
		' two groups line up on the tab.
		Me.GroupBox5.BackColor = System.Drawing.SystemColors.Control
		Me.GroupBox5.Controls.Add(Me.Label20)
		Me.GroupBox5.Controls.Add(Me.glsRLSD)
		Me.GroupBox5.Controls.Add(Me.Label18)
		Me.GroupBox5.Controls.Add(Me.glsDSR)
		Me.GroupBox5.Controls.Add(Me.Label21)
		Me.GroupBox5.Controls.Add(Me.glsPortNo)
		Me.GroupBox5.Controls.Add(Me.glsCTS)
		Me.GroupBox5.Controls.Add(Me.GetLineStatus)
		Me.GroupBox5.Controls.Add(Me.Label24)
		Me.GroupBox5.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.GroupBox5.Location = New System.Drawing.Point(2, 120)
		Me.GroupBox5.Name = "GroupBox5"
		Me.GroupBox5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GroupBox5.Size = New System.Drawing.Size(625, 82)
		Me.GroupBox5.TabIndex = 46
		Me.GroupBox5.TabStop = False
		Me.GroupBox5.Text = "crwGetLineStatus"
		Me.Label20.AutoSize = True
		Me.Label20.BackColor = System.Drawing.SystemColors.Control
		Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label20.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label20.Location = New System.Drawing.Point(385, 27)
		Me.Label20.Name = "Label20"
		Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label20.Size = New System.Drawing.Size(34, 14)
		Me.Label20.TabIndex = 257
		Me.Label20.Text = "RLSD"
		' Result box, read-only and grey like the other outputs. It has no default Text, so it
		' starts empty.
		Me.glsRLSD.AcceptsReturn = True
		Me.glsRLSD.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte),Integer), CType(CType(224, Byte),Integer), CType(CType(224, Byte),Integer))
		Me.glsRLSD.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.glsRLSD.ForeColor = System.Drawing.SystemColors.WindowText
		Me.glsRLSD.Location = New System.Drawing.Point(386, 42)
		Me.glsRLSD.MaxLength = 0
		Me.glsRLSD.Name = "glsRLSD"
		Me.glsRLSD.ReadOnly = True
		Me.glsRLSD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.glsRLSD.Size = New System.Drawing.Size(24, 21)
		Me.glsRLSD.TabIndex = 256
		Me.Label18.AutoSize = True
		Me.Label18.BackColor = System.Drawing.SystemColors.Control
		Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label18.Location = New System.Drawing.Point(343, 27)
		Me.Label18.Name = "Label18"
		Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label18.Size = New System.Drawing.Size(28, 14)
		Me.Label18.TabIndex = 255
		Me.Label18.Text = "DSR"
		' glsDSR sits 42 pixels left of glsRLSD at the same y and the same 24 by 21 size. Label18
		' is at x 343, one pixel left of it, and 15 pixels higher.
		Me.glsDSR.AcceptsReturn = True
		Me.glsDSR.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte),Integer), CType(CType(224, Byte),Integer), CType(CType(224, Byte),Integer))
		Me.glsDSR.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.glsDSR.ForeColor = System.Drawing.SystemColors.WindowText
		Me.glsDSR.Location = New System.Drawing.Point(344, 42)
		Me.glsDSR.MaxLength = 0
		Me.glsDSR.Name = "glsDSR"
		Me.glsDSR.ReadOnly = True
		Me.glsDSR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.glsDSR.Size = New System.Drawing.Size(24, 21)
		Me.glsDSR.TabIndex = 254
		' Label21 starts with the settings shared by the labels in this group: AutoSize on,
		' Control background and the default cursor.
		Me.Label21.AutoSize = True
		Me.Label21.BackColor = System.Drawing.SystemColors.Control
		Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
	End Sub
#End Region 
End Class
