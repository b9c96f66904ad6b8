Partial Class Form1
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
    ''' <summary>
    ''' Sets the look, position, caption, control-array index and tooltip of the form's event-mask
    ''' check boxes, option groups, length boxes and function buttons. It does this with
    ''' straight-line property assignments and has no branches or loops. Most controls get the same
    ''' sequence: colors, cursor and font first, then an optional SetIndex call that places the
    ''' control in its control array, then location, size, tab order, caption and tooltip. There are
    ''' three check-box groups: cepCheck, rbepCheck and repCheck. Each group has a separate All
    ''' Events box whose tooltip shows 0xFFFFFFFF, and most members show in their tooltip the single
    ''' mask value they stand for. The controls, the control arrays and ToolTip1 must already exist
    ''' when this runs, or the first property access throws a NullReferenceException.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeEventChecksAndButtons()
		' Only the last property of index 2 of OpEVT_RXCHAR_Return is set at this point. With
		' UseVisualStyleBackColor False, the control paints with its own BackColor instead of the
		' theme's. The same applies to the other controls here, except GetComDevInfo.
		Me._OpEVT_RXCHAR_Return_2.UseVisualStyleBackColor = False
		' SystemColors.Control follows the user's system color scheme instead of a fixed RGB
		' value. This option therefore keeps the same face color as the form's other
		' system-colored controls under any scheme.
		Me._OpEVT_RXCHAR_Return_1.BackColor = System.Drawing.SystemColors.Control
		Me._OpEVT_RXCHAR_Return_1.Cursor = System.Windows.Forms.Cursors.Default
		' The trailing CType(0, Byte) is the GDI character-set argument, and 0 selects the ANSI
		' set. The Japanese-font label further down passes 128 instead, which is the Shift-JIS
		' set.
		Me._OpEVT_RXCHAR_Return_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._OpEVT_RXCHAR_Return_1.ForeColor = System.Drawing.SystemColors.ControlText
		' SetIndex puts this option into the OpEVT_RXCHAR_Return control array at index 1. Code
		' that reads the array, through its indexer or GetIndex, gets this number back, so it must
		' be unique within the array. The _1 suffix in the name matches it only by convention and
		' is not checked.
		Me.OpEVT_RXCHAR_Return.SetIndex(Me._OpEVT_RXCHAR_Return_1, CType(1, Short))
		Me._OpEVT_RXCHAR_Return_1.Location = New System.Drawing.Point(60, 16)
		' Name is the string that WinForms lookups such as Controls.Find match against, and it is
		' kept equal to the field name. Renaming the field without also changing this string
		' leaves those lookups using the old text.
		Me._OpEVT_RXCHAR_Return_1.Name = "_OpEVT_RXCHAR_Return_1"
		Me._OpEVT_RXCHAR_Return_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._OpEVT_RXCHAR_Return_1.Size = New System.Drawing.Size(143, 18)
		' TabIndex orders keyboard focus only among controls with the same parent. The numbers
		' need not be contiguous, since only their relative order matters.
		Me._OpEVT_RXCHAR_Return_1.TabIndex = 233
		Me._OpEVT_RXCHAR_Return_1.TabStop = True
		Me._OpEVT_RXCHAR_Return_1.Text = "crwReceiveData"
		' ToolTip1 keeps one text per control and shows it on hover. This one gives a Japanese
		' description of the receive function that the option selects, while the caption shows
		' only the function name.
		Me.ToolTip1.SetToolTip(Me._OpEVT_RXCHAR_Return_1, "crwReceiveData(データ受信関数)")
		Me._OpEVT_RXCHAR_Return_1.UseVisualStyleBackColor = False
		' cepCheckAll has no SetIndex call, so it is not a member of the cepCheck array and has no
		' index. Its tooltip shows 0xFFFFFFFF, the 32-bit value with every bit set, which covers
		' every single-bit mask shown on the cepCheck boxes. It starts unchecked.
		Me.cepCheckAll.BackColor = System.Drawing.SystemColors.Control
		Me.cepCheckAll.Cursor = System.Windows.Forms.Cursors.Default
		Me.cepCheckAll.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cepCheckAll.ForeColor = System.Drawing.SystemColors.ControlText
		' Location is measured from the top-left of the control's parent container, not the form.
		' The same point (519, 10) is used again for rbepCheckALL below.
		Me.cepCheckAll.Location = New System.Drawing.Point(519, 10)
		Me.cepCheckAll.Name = "cepCheckAll"
		Me.cepCheckAll.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cepCheckAll.Size = New System.Drawing.Size(76, 18)
		Me.cepCheckAll.TabIndex = 169
		Me.cepCheckAll.Text = "All Events"
		Me.ToolTip1.SetToolTip(Me.cepCheckAll, "ALLイベント[0xFFFFFFFF]")
		Me.cepCheckAll.UseVisualStyleBackColor = False
		' The cepCheck blocks appear in index order 8, 7, 0, 1, 2, 3, 4, 5, 6, 9, not 0 to 9. The
		' order of the blocks does not affect the array, because each SetIndex call fixes its
		' member's position explicitly.
		Me._cepCheck_8.BackColor = System.Drawing.SystemColors.Control
		' Both Checked and CheckState are assigned. For a check box, setting Checked rewrites
		' CheckState, and setting CheckState rewrites Checked. When changing a default, edit both
		' lines: for example, Checked = False followed by CheckState = Checked still leaves the
		' box checked.
		Me._cepCheck_8.Checked = True
		Me._cepCheck_8.CheckState = System.Windows.Forms.CheckState.Checked
		Me._cepCheck_8.Cursor = System.Windows.Forms.Cursors.Default
		' The cepCheck boxes use a 6.75-point face, smaller than the 8.25-point All Events box.
		' This lets captions such as EVT_CRW_ERR_OVERRUN fit in a 147 by 14 pixel box.
		Me._cepCheck_8.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cepCheck_8.ForeColor = System.Drawing.SystemColors.ControlText
		' The array index is not the bit number of the mask. Index 8 shows 0x00008000 and index 1
		' shows 0x00000004, so mapping an index to its mask needs a table, for example index 2 →
		' 0x00000100. A shift by the index would give the wrong value.
		Me.cepCheck.SetIndex(Me._cepCheck_8, CType(8, Short))
		' Indices 5 to 9 form the right column at x = 170, and 0 to 4 form the left column at x =
		' 8. Rows step by 16 pixels (20, 36, 52, 68, 84 on the right), and each box is 14 pixels
		' high, which leaves a 2-pixel gap between rows.
		Me._cepCheck_8.Location = New System.Drawing.Point(170, 68)
		Me._cepCheck_8.Name = "_cepCheck_8"
		Me._cepCheck_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cepCheck_8.Size = New System.Drawing.Size(147, 14)
		' TabIndex runs from 168 down to 159 in the order the blocks appear here. Tab therefore
		' visits the boxes from the lowest value upward: 9, 6, 5, 4, 3, 2, 1, 0, 7, 8. After them
		' comes cepCheckAll at 169, not a path in index order.
		Me._cepCheck_8.TabIndex = 168
		Me._cepCheck_8.Text = "EVT_CRW_BREAK"
		' ControlChars.CrLf splits this tooltip into two lines. The first line says a break signal
		' was detected, and the second shows the mask [0x00008000]. Every cepCheck tooltip uses
		' this two-line form.
		Me.ToolTip1.SetToolTip(Me._cepCheck_8, "Break信号を検出した。" & ControlChars.CrLf & "[0x00008000]")
		Me._cepCheck_8.UseVisualStyleBackColor = False
		' Index 7 (the RLSD, receive line signal detect, state changed; mask 0x00004000) has no
		' Checked assignment, so it starts unchecked.
		Me._cepCheck_7.BackColor = System.Drawing.SystemColors.Control
		Me._cepCheck_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._cepCheck_7.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cepCheck_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cepCheck.SetIndex(Me._cepCheck_7, CType(7, Short))
		Me._cepCheck_7.Location = New System.Drawing.Point(170, 52)
		Me._cepCheck_7.Name = "_cepCheck_7"
		Me._cepCheck_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cepCheck_7.Size = New System.Drawing.Size(147, 14)
		Me._cepCheck_7.TabIndex = 167
		Me._cepCheck_7.Text = "EVT_CRW_RLSD"
		Me.ToolTip1.SetToolTip(Me._cepCheck_7, "RLSD (受信線信号検出)信号の状態が 変わった。" & ControlChars.CrLf & "[0x00004000]")
		Me._cepCheck_7.UseVisualStyleBackColor = False
		' Index 0 (data received into the input buffer, mask 0x00000001) is one of six boxes
		' checked at start: 0, 2, 3, 4, 6 and 8. ORing their tooltip masks gives 0x00000001 |
		' 0x00000100 | 0x00000200 | 0x00000400 | 0x00002000 | 0x00008000 = 0x0000A701.
		Me._cepCheck_0.BackColor = System.Drawing.SystemColors.Control
		Me._cepCheck_0.Checked = True
		Me._cepCheck_0.CheckState = System.Windows.Forms.CheckState.Checked
		Me._cepCheck_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cepCheck_0.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cepCheck_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cepCheck.SetIndex(Me._cepCheck_0, CType(0, Short))
		' The left column starts at y = 22, two pixels lower than the right column's 20, and steps
		' 22, 38, 54, 70, 86.
		Me._cepCheck_0.Location = New System.Drawing.Point(8, 22)
		Me._cepCheck_0.Name = "_cepCheck_0"
		Me._cepCheck_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cepCheck_0.Size = New System.Drawing.Size(147, 14)
		Me._cepCheck_0.TabIndex = 166
		Me._cepCheck_0.Text = "EVT_CRW_RXCHAR"
		Me.ToolTip1.SetToolTip(Me._cepCheck_0, "入力バッファにデータを受信した。" & ControlChars.CrLf & "[0x00000001]")
		Me._cepCheck_0.UseVisualStyleBackColor = False
		' Index 1 (the last character of the output buffer was sent, mask 0x00000004) starts
		' unchecked, as do indices 5, 7 and 9.
		Me._cepCheck_1.BackColor = System.Drawing.SystemColors.Control
		Me._cepCheck_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cepCheck_1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cepCheck_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cepCheck.SetIndex(Me._cepCheck_1, CType(1, Short))
		Me._cepCheck_1.Location = New System.Drawing.Point(8, 38)
		Me._cepCheck_1.Name = "_cepCheck_1"
		Me._cepCheck_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cepCheck_1.Size = New System.Drawing.Size(147, 14)
		Me._cepCheck_1.TabIndex = 165
		Me._cepCheck_1.Text = "EVT_CRW_TXEMPTY"
		Me.ToolTip1.SetToolTip(Me._cepCheck_1, "出力バッファの最後の文字を送信した。" & ControlChars.CrLf & "[0x00000004]")
		Me._cepCheck_1.UseVisualStyleBackColor = False
		' Indices 2, 3 and 4 stand for framing, overrun and parity errors, with the consecutive
		' masks 0x00000100, 0x00000200 and 0x00000400. All three start checked.
		Me._cepCheck_2.BackColor = System.Drawing.SystemColors.Control
		Me._cepCheck_2.Checked = True
		Me._cepCheck_2.CheckState = System.Windows.Forms.CheckState.Checked
		Me._cepCheck_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cepCheck_2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cepCheck_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cepCheck.SetIndex(Me._cepCheck_2, CType(2, Short))
		Me._cepCheck_2.Location = New System.Drawing.Point(8, 54)
		Me._cepCheck_2.Name = "_cepCheck_2"
		Me._cepCheck_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cepCheck_2.Size = New System.Drawing.Size(147, 14)
		Me._cepCheck_2.TabIndex = 164
		Me._cepCheck_2.Text = "EVT_CRW_ERR_FRAME"
		Me.ToolTip1.SetToolTip(Me._cepCheck_2, "フレーミングエラーが発生した。" & ControlChars.CrLf & "[0x00000100]")
		Me._cepCheck_2.UseVisualStyleBackColor = False
		Me._cepCheck_3.BackColor = System.Drawing.SystemColors.Control
		Me._cepCheck_3.Checked = True
		Me._cepCheck_3.CheckState = System.Windows.Forms.CheckState.Checked
		Me._cepCheck_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._cepCheck_3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cepCheck_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cepCheck.SetIndex(Me._cepCheck_3, CType(3, Short))
		Me._cepCheck_3.Location = New System.Drawing.Point(8, 70)
		Me._cepCheck_3.Name = "_cepCheck_3"
		Me._cepCheck_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cepCheck_3.Size = New System.Drawing.Size(147, 14)
		Me._cepCheck_3.TabIndex = 163
		Me._cepCheck_3.Text = "EVT_CRW_ERR_OVERRUN"
		Me.ToolTip1.SetToolTip(Me._cepCheck_3, "オーバーランエラーが発生した。" & ControlChars.CrLf & "[0x00000200]")
		Me._cepCheck_3.UseVisualStyleBackColor = False
		Me._cepCheck_4.BackColor = System.Drawing.SystemColors.Control
		Me._cepCheck_4.Checked = True
		Me._cepCheck_4.CheckState = System.Windows.Forms.CheckState.Checked
		Me._cepCheck_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._cepCheck_4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cepCheck_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cepCheck.SetIndex(Me._cepCheck_4, CType(4, Short))
		Me._cepCheck_4.Location = New System.Drawing.Point(8, 86)
		Me._cepCheck_4.Name = "_cepCheck_4"
		Me._cepCheck_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cepCheck_4.Size = New System.Drawing.Size(147, 14)
		Me._cepCheck_4.TabIndex = 162
		Me._cepCheck_4.Text = "EVT_CRW_ERR_PARITY"
		Me.ToolTip1.SetToolTip(Me._cepCheck_4, "パリティエラーが発生した。" & ControlChars.CrLf & "[0x00000400]")
		Me._cepCheck_4.UseVisualStyleBackColor = False
		' Index 5 (CTS, clear to send, state changed; 0x00001000) starts unchecked. Index 6 (DSR,
		' data set ready, state changed; 0x00002000) starts checked. These two lead the right
		' column.
		Me._cepCheck_5.BackColor = System.Drawing.SystemColors.Control
		Me._cepCheck_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._cepCheck_5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cepCheck_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cepCheck.SetIndex(Me._cepCheck_5, CType(5, Short))
		Me._cepCheck_5.Location = New System.Drawing.Point(170, 20)
		Me._cepCheck_5.Name = "_cepCheck_5"
		Me._cepCheck_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cepCheck_5.Size = New System.Drawing.Size(147, 14)
		Me._cepCheck_5.TabIndex = 161
		Me._cepCheck_5.Text = "EVT_CRW_CTS"
		Me.ToolTip1.SetToolTip(Me._cepCheck_5, "CTS (送信可) 信号の状態が変わった。" & ControlChars.CrLf & "[0x00001000]")
		Me._cepCheck_5.UseVisualStyleBackColor = False
		Me._cepCheck_6.BackColor = System.Drawing.SystemColors.Control
		Me._cepCheck_6.Checked = True
		Me._cepCheck_6.CheckState = System.Windows.Forms.CheckState.Checked
		Me._cepCheck_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._cepCheck_6.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cepCheck_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cepCheck.SetIndex(Me._cepCheck_6, CType(6, Short))
		Me._cepCheck_6.Location = New System.Drawing.Point(170, 36)
		Me._cepCheck_6.Name = "_cepCheck_6"
		Me._cepCheck_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cepCheck_6.Size = New System.Drawing.Size(147, 14)
		Me._cepCheck_6.TabIndex = 160
		Me._cepCheck_6.Text = "EVT_CRW_DSR"
		Me.ToolTip1.SetToolTip(Me._cepCheck_6, "DSR (データセットレディ) 信号の状態が変わった。" & ControlChars.CrLf & "[0x00002000]")
		Me._cepCheck_6.UseVisualStyleBackColor = False
		' Index 9 (ring signal detected, 0x00010000) has the highest mask in this group. It fills
		' the bottom of the right column at y = 84 and starts unchecked.
		Me._cepCheck_9.BackColor = System.Drawing.SystemColors.Control
		Me._cepCheck_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._cepCheck_9.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cepCheck_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cepCheck.SetIndex(Me._cepCheck_9, CType(9, Short))
		Me._cepCheck_9.Location = New System.Drawing.Point(170, 84)
		Me._cepCheck_9.Name = "_cepCheck_9"
		Me._cepCheck_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cepCheck_9.Size = New System.Drawing.Size(147, 14)
		Me._cepCheck_9.TabIndex = 159
		Me._cepCheck_9.Text = "EVT_CRW_RING"
		Me.ToolTip1.SetToolTip(Me._cepCheck_9, "呼び出し信号を検出した。" & ControlChars.CrLf & "[0x00010000]")
		Me._cepCheck_9.UseVisualStyleBackColor = False
		' The function buttons use a 9-point font and are 23 pixels high, larger than the 14-pixel
		' event boxes. The caption is the library function name, and the tooltip says the button
		' registers the callback function for communication events.
		Me.SetCommEventProc.BackColor = System.Drawing.SystemColors.Control
		Me.SetCommEventProc.Cursor = System.Windows.Forms.Cursors.Default
		Me.SetCommEventProc.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SetCommEventProc.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SetCommEventProc.Location = New System.Drawing.Point(3, 20)
		Me.SetCommEventProc.Name = "SetCommEventProc"
		Me.SetCommEventProc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SetCommEventProc.Size = New System.Drawing.Size(183, 23)
		Me.SetCommEventProc.TabIndex = 116
		Me.SetCommEventProc.Text = "crwSetCommEventProc"
		Me.ToolTip1.SetToolTip(Me.SetCommEventProc, "通信イベントハンドラ登録関数（通信イベント用のコールバック関数を登録します。）")
		Me.SetCommEventProc.UseVisualStyleBackColor = False
		' rbepCheckALL is not in the rbepCheck array, its tooltip shows 0xFFFFFFFF, and it starts
		' unchecked, just like cepCheckAll. Its TabIndex of 136 is below every rbepCheck box, so
		' Tab reaches it first.
		Me.rbepCheckALL.BackColor = System.Drawing.SystemColors.Control
		Me.rbepCheckALL.Cursor = System.Windows.Forms.Cursors.Default
		Me.rbepCheckALL.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.rbepCheckALL.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rbepCheckALL.Location = New System.Drawing.Point(519, 10)
		Me.rbepCheckALL.Name = "rbepCheckALL"
		Me.rbepCheckALL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rbepCheckALL.Size = New System.Drawing.Size(75, 16)
		Me.rbepCheckALL.TabIndex = 136
		Me.rbepCheckALL.Text = "All Events"
		Me.ToolTip1.SetToolTip(Me.rbepCheckALL, "ALLイベント[0xFFFFFFFF]")
		Me.rbepCheckALL.UseVisualStyleBackColor = False
		' All eight rbepCheck boxes, indices 0 to 7, start checked. Index 7 shows 0x00000008,
		' while indices 0 to 6 show 0x00000001 and then 0x00000100 through 0x00002000. The highest
		' index therefore carries one of the lowest bits, and ORing all eight masks gives
		' 0x00003F09.
		Me._rbepCheck_7.BackColor = System.Drawing.SystemColors.Control
		Me._rbepCheck_7.Checked = True
		Me._rbepCheck_7.CheckState = System.Windows.Forms.CheckState.Checked
		Me._rbepCheck_7.Cursor = System.Windows.Forms.Cursors.Default
		' The rbepCheck and repCheck boxes use a 6-point face, a little smaller than the cepCheck
		' boxes. This leaves room for the longer EVT_BIN_CRW_ and EVT_RSP_CRW_ captions.
		Me._rbepCheck_7.Font = New System.Drawing.Font("Arial Unicode MS", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._rbepCheck_7.ForeColor = System.Drawing.SystemColors.ControlText
		' Index 7 is registered first, but like every SetIndex call it sets its position directly.
		' The block order still decides Tab: the values 145 down to 138 make Tab visit 6, 5, 4, 3,
		' 2, 1, 0, 7.
		Me.rbepCheck.SetIndex(Me._rbepCheck_7, CType(7, Short))
		Me._rbepCheck_7.Location = New System.Drawing.Point(168, 66)
		Me._rbepCheck_7.Name = "_rbepCheck_7"
		Me._rbepCheck_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._rbepCheck_7.Size = New System.Drawing.Size(147, 14)
		Me._rbepCheck_7.TabIndex = 145
		Me._rbepCheck_7.Text = "EVT_BIN_CRW_CANCELED"
		' Unlike the cepCheck tooltips, the rbepCheck tooltips put the mask on the same line as
		' the text, with no CrLf. Here the text says receive waiting was stopped (cancel notice).
		Me.ToolTip1.SetToolTip(Me._rbepCheck_7, "受信待ち停止（関数解除通知）[0x00000008]")
		Me._rbepCheck_7.UseVisualStyleBackColor = False
		Me._rbepCheck_0.BackColor = System.Drawing.SystemColors.Control
		Me._rbepCheck_0.Checked = True
		Me._rbepCheck_0.CheckState = System.Windows.Forms.CheckState.Checked
		Me._rbepCheck_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._rbepCheck_0.Font = New System.Drawing.Font("Arial Unicode MS", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._rbepCheck_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rbepCheck.SetIndex(Me._rbepCheck_0, CType(0, Short))
		Me._rbepCheck_0.Location = New System.Drawing.Point(8, 18)
		Me._rbepCheck_0.Name = "_rbepCheck_0"
		Me._rbepCheck_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		' Widths vary from 147 to 161 pixels so the longest captions fit. Here the left column is
		' at x = 8 and the right column at x = 168, two pixels left of the cepCheck right column.
		Me._rbepCheck_0.Size = New System.Drawing.Size(159, 14)
		Me._rbepCheck_0.TabIndex = 144
		Me._rbepCheck_0.Text = "EVT_BIN_CRW_RESPONSE"
		Me.ToolTip1.SetToolTip(Me._rbepCheck_0, "レスポンスデータ受信[0x00000001]")
		Me._rbepCheck_0.UseVisualStyleBackColor = False
		' Indices 1 to 3 are error events: response wait timeout (0x00000100), CTS-on wait timeout
		' (0x00000200), and DSR off, meaning the device is not connected or is powered off
		' (0x00000400).
		Me._rbepCheck_1.BackColor = System.Drawing.SystemColors.Control
		Me._rbepCheck_1.Checked = True
		Me._rbepCheck_1.CheckState = System.Windows.Forms.CheckState.Checked
		Me._rbepCheck_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._rbepCheck_1.Font = New System.Drawing.Font("Arial Unicode MS", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._rbepCheck_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rbepCheck.SetIndex(Me._rbepCheck_1, CType(1, Short))
		Me._rbepCheck_1.Location = New System.Drawing.Point(8, 34)
		Me._rbepCheck_1.Name = "_rbepCheck_1"
		Me._rbepCheck_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._rbepCheck_1.Size = New System.Drawing.Size(159, 14)
		Me._rbepCheck_1.TabIndex = 143
		Me._rbepCheck_1.Text = "EVT_BIN_CRW_ERR_RES_TIMEOUT"
		Me.ToolTip1.SetToolTip(Me._rbepCheck_1, "デバイスからの応答待ちタイムアウト[0x00000100]")
		Me._rbepCheck_1.UseVisualStyleBackColor = False
		Me._rbepCheck_2.BackColor = System.Drawing.SystemColors.Control
		Me._rbepCheck_2.Checked = True
		Me._rbepCheck_2.CheckState = System.Windows.Forms.CheckState.Checked
		Me._rbepCheck_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._rbepCheck_2.Font = New System.Drawing.Font("Arial Unicode MS", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._rbepCheck_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rbepCheck.SetIndex(Me._rbepCheck_2, CType(2, Short))
		Me._rbepCheck_2.Location = New System.Drawing.Point(8, 50)
		Me._rbepCheck_2.Name = "_rbepCheck_2"
		Me._rbepCheck_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._rbepCheck_2.Size = New System.Drawing.Size(159, 14)
		Me._rbepCheck_2.TabIndex = 142
		Me._rbepCheck_2.Text = "EVT_BIN_CRW_ERR_CTS_TIMEOUT"
		Me.ToolTip1.SetToolTip(Me._rbepCheck_2, "CTSオン待ちタイムアウト[0x00000200]")
		Me._rbepCheck_2.UseVisualStyleBackColor = False
		Me._rbepCheck_3.BackColor = System.Drawing.SystemColors.Control
		Me._rbepCheck_3.Checked = True
		Me._rbepCheck_3.CheckState = System.Windows.Forms.CheckState.Checked
		Me._rbepCheck_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._rbepCheck_3.Font = New System.Drawing.Font("Arial Unicode MS", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._rbepCheck_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rbepCheck.SetIndex(Me._rbepCheck_3, CType(3, Short))
		Me._rbepCheck_3.Location = New System.Drawing.Point(8, 66)
		Me._rbepCheck_3.Name = "_rbepCheck_3"
		Me._rbepCheck_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._rbepCheck_3.Size = New System.Drawing.Size(147, 14)
		Me._rbepCheck_3.TabIndex = 141
		Me._rbepCheck_3.Text = "EVT_BIN_CRW_ERR_DSR"
		Me.ToolTip1.SetToolTip(Me._rbepCheck_3, "DSRオフエラー（端末未接続／電源オフ）[0x00000400]")
		Me._rbepCheck_3.UseVisualStyleBackColor = False
		' Indices 4 to 6 fill the right column from y = 18. They stand for LRC error retry over
		' (0x00000800), a Win32 API error on send (0x00001000) and a Win32 API error on receive
		' (0x00002000).
		Me._rbepCheck_4.BackColor = System.Drawing.SystemColors.Control
		Me._rbepCheck_4.Checked = True
		Me._rbepCheck_4.CheckState = System.Windows.Forms.CheckState.Checked
		Me._rbepCheck_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._rbepCheck_4.Font = New System.Drawing.Font("Arial Unicode MS", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._rbepCheck_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rbepCheck.SetIndex(Me._rbepCheck_4, CType(4, Short))
		Me._rbepCheck_4.Location = New System.Drawing.Point(168, 18)
		Me._rbepCheck_4.Name = "_rbepCheck_4"
		Me._rbepCheck_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._rbepCheck_4.Size = New System.Drawing.Size(161, 14)
		Me._rbepCheck_4.TabIndex = 140
		Me._rbepCheck_4.Text = "EVT_BIN_CRW_ERR_BCC_RETRY"
		Me.ToolTip1.SetToolTip(Me._rbepCheck_4, "LRCエラーリトライオーバー[0x00000800]")
		Me._rbepCheck_4.UseVisualStyleBackColor = False
		Me._rbepCheck_5.BackColor = System.Drawing.SystemColors.Control
		Me._rbepCheck_5.Checked = True
		Me._rbepCheck_5.CheckState = System.Windows.Forms.CheckState.Checked
		Me._rbepCheck_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._rbepCheck_5.Font = New System.Drawing.Font("Arial Unicode MS", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._rbepCheck_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rbepCheck.SetIndex(Me._rbepCheck_5, CType(5, Short))
		Me._rbepCheck_5.Location = New System.Drawing.Point(168, 34)
		Me._rbepCheck_5.Name = "_rbepCheck_5"
		Me._rbepCheck_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._rbepCheck_5.Size = New System.Drawing.Size(159, 14)
		Me._rbepCheck_5.TabIndex = 139
		Me._rbepCheck_5.Text = "EVT_BIN_CRW_ERR_COMM_WRITE"
		Me.ToolTip1.SetToolTip(Me._rbepCheck_5, "送信時のWIN32APIエラー発生[0x00001000]")
		Me._rbepCheck_5.UseVisualStyleBackColor = False
		Me._rbepCheck_6.BackColor = System.Drawing.SystemColors.Control
		Me._rbepCheck_6.Checked = True
		Me._rbepCheck_6.CheckState = System.Windows.Forms.CheckState.Checked
		Me._rbepCheck_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._rbepCheck_6.Font = New System.Drawing.Font("Arial Unicode MS", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._rbepCheck_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rbepCheck.SetIndex(Me._rbepCheck_6, CType(6, Short))
		Me._rbepCheck_6.Location = New System.Drawing.Point(168, 50)
		Me._rbepCheck_6.Name = "_rbepCheck_6"
		Me._rbepCheck_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._rbepCheck_6.Size = New System.Drawing.Size(159, 14)
		Me._rbepCheck_6.TabIndex = 138
		Me._rbepCheck_6.Text = "EVT_BIN_CRW_ERR_COMM_READ"
		Me.ToolTip1.SetToolTip(Me._rbepCheck_6, "受信時のWIN32APIエラー発生[0x00002000]")
		Me._rbepCheck_6.UseVisualStyleBackColor = False
		' The tooltip says this button registers the callback for UHF-band binary data receive
		' events. It uses the same 9-point, 23-pixel-high form as SetCommEventProc and is 4 pixels
		' wider.
		Me.SetReceiveBinaryEventProc.BackColor = System.Drawing.SystemColors.Control
		Me.SetReceiveBinaryEventProc.Cursor = System.Windows.Forms.Cursors.Default
		Me.SetReceiveBinaryEventProc.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SetReceiveBinaryEventProc.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SetReceiveBinaryEventProc.Location = New System.Drawing.Point(3, 20)
		Me.SetReceiveBinaryEventProc.Name = "SetReceiveBinaryEventProc"
		Me.SetReceiveBinaryEventProc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SetReceiveBinaryEventProc.Size = New System.Drawing.Size(187, 23)
		Me.SetReceiveBinaryEventProc.TabIndex = 112
		Me.SetReceiveBinaryEventProc.Text = "crwSetReceiveBinaryEventProc"
		Me.ToolTip1.SetToolTip(Me.SetReceiveBinaryEventProc, "UHF帯バイナリデータ受信イベントハンドラ登録関数（UHF帯バイナリ受信イベント用のコールバック関数を登録します。）")
		Me.SetReceiveBinaryEventProc.UseVisualStyleBackColor = False
		' repCheckAll sits at y = 7, three pixels higher than the other two All Events boxes. Like
		' them, it is outside its array and starts unchecked.
		Me.repCheckAll.BackColor = System.Drawing.SystemColors.Control
		Me.repCheckAll.Cursor = System.Windows.Forms.Cursors.Default
		Me.repCheckAll.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.repCheckAll.ForeColor = System.Drawing.SystemColors.ControlText
		Me.repCheckAll.Location = New System.Drawing.Point(519, 7)
		Me.repCheckAll.Name = "repCheckAll"
		Me.repCheckAll.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.repCheckAll.Size = New System.Drawing.Size(75, 16)
		Me.repCheckAll.TabIndex = 148
		Me.repCheckAll.Text = "All Events"
		Me.ToolTip1.SetToolTip(Me.repCheckAll, "ALLイベント[0xFFFFFFFF]")
		Me.repCheckAll.UseVisualStyleBackColor = False
		' All ten repCheck boxes, indices 0 to 9, start checked. Index 9 shows 0x00000008, for
		' polling stopped by the polling-resend stop method, the same value as rbepCheck index 7.
		Me._repCheck_9.BackColor = System.Drawing.SystemColors.Control
		Me._repCheck_9.Checked = True
		Me._repCheck_9.CheckState = System.Windows.Forms.CheckState.Checked
		Me._repCheck_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._repCheck_9.Font = New System.Drawing.Font("Arial Unicode MS", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._repCheck_9.ForeColor = System.Drawing.SystemColors.ControlText
		' The repCheck blocks run from index 9 down to 0. Their TabIndex values, 157 down to 147,
		' with repCheckAll at 148, make Tab visit 0, then the All Events box, then 1 through 9.
		Me.repCheck.SetIndex(Me._repCheck_9, CType(9, Short))
		Me._repCheck_9.Location = New System.Drawing.Point(168, 84)
		Me._repCheck_9.Name = "_repCheck_9"
		Me._repCheck_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._repCheck_9.Size = New System.Drawing.Size(147, 14)
		Me._repCheck_9.TabIndex = 157
		Me._repCheck_9.Text = "EVT_RSP_CRW_CANCELED"
		Me.ToolTip1.SetToolTip(Me._repCheck_9, "ポーリング再送停止メソッドによりポーリング中止" & ControlChars.CrLf & "[0x00000008]")
		Me._repCheck_9.UseVisualStyleBackColor = False
		' Indices 8, 7 and 6 show the same masks as rbepCheck indices 6, 5 and 4. They stand for a
		' Win32 API error on receive (0x00002000), a Win32 API error on send (0x00001000) and BCC
		' error retry over (0x00000800).
		Me._repCheck_8.BackColor = System.Drawing.SystemColors.Control
		Me._repCheck_8.Checked = True
		Me._repCheck_8.CheckState = System.Windows.Forms.CheckState.Checked
		Me._repCheck_8.Cursor = System.Windows.Forms.Cursors.Default
		Me._repCheck_8.Font = New System.Drawing.Font("Arial Unicode MS", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._repCheck_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.repCheck.SetIndex(Me._repCheck_8, CType(8, Short))
		Me._repCheck_8.Location = New System.Drawing.Point(168, 68)
		Me._repCheck_8.Name = "_repCheck_8"
		Me._repCheck_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._repCheck_8.Size = New System.Drawing.Size(161, 14)
		Me._repCheck_8.TabIndex = 156
		Me._repCheck_8.Text = "EVT_RSP_CRW_ERR_COMM_READ"
		Me.ToolTip1.SetToolTip(Me._repCheck_8, "受信時のWIN32APIエラー発生" & ControlChars.CrLf & "[0x00002000]")
		Me._repCheck_8.UseVisualStyleBackColor = False
		Me._repCheck_7.BackColor = System.Drawing.SystemColors.Control
		Me._repCheck_7.Checked = True
		Me._repCheck_7.CheckState = System.Windows.Forms.CheckState.Checked
		Me._repCheck_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._repCheck_7.Font = New System.Drawing.Font("Arial Unicode MS", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._repCheck_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.repCheck.SetIndex(Me._repCheck_7, CType(7, Short))
		Me._repCheck_7.Location = New System.Drawing.Point(168, 52)
		Me._repCheck_7.Name = "_repCheck_7"
		Me._repCheck_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._repCheck_7.Size = New System.Drawing.Size(161, 14)
		Me._repCheck_7.TabIndex = 155
		Me._repCheck_7.Text = "EVT_RSP_CRW_ERR_COMM_WRITE"
		Me.ToolTip1.SetToolTip(Me._repCheck_7, "送信時のWIN32APIエラー発生" & ControlChars.CrLf & "[0x00001000]")
		Me._repCheck_7.UseVisualStyleBackColor = False
		Me._repCheck_6.BackColor = System.Drawing.SystemColors.Control
		Me._repCheck_6.Checked = True
		Me._repCheck_6.CheckState = System.Windows.Forms.CheckState.Checked
		Me._repCheck_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._repCheck_6.Font = New System.Drawing.Font("Arial Unicode MS", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._repCheck_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.repCheck.SetIndex(Me._repCheck_6, CType(6, Short))
		Me._repCheck_6.Location = New System.Drawing.Point(168, 36)
		Me._repCheck_6.Name = "_repCheck_6"
		Me._repCheck_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._repCheck_6.Size = New System.Drawing.Size(161, 14)
		Me._repCheck_6.TabIndex = 154
		Me._repCheck_6.Text = "EVT_RSP_CRW_ERR_BCC_RETRY"
		Me.ToolTip1.SetToolTip(Me._repCheck_6, "BCCエラーリトライオーバー" & ControlChars.CrLf & "[0x00000800]")
		Me._repCheck_6.UseVisualStyleBackColor = False
		' Indices 5, 4 and 3 show the same masks as rbepCheck indices 3, 2 and 1. They stand for
		' DSR off (0x00000400), CTS-on wait timeout (0x00000200) and response wait timeout
		' (0x00000100).
		Me._repCheck_5.BackColor = System.Drawing.SystemColors.Control
		Me._repCheck_5.Checked = True
		Me._repCheck_5.CheckState = System.Windows.Forms.CheckState.Checked
		Me._repCheck_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._repCheck_5.Font = New System.Drawing.Font("Arial Unicode MS", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._repCheck_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.repCheck.SetIndex(Me._repCheck_5, CType(5, Short))
		Me._repCheck_5.Location = New System.Drawing.Point(168, 20)
		Me._repCheck_5.Name = "_repCheck_5"
		Me._repCheck_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._repCheck_5.Size = New System.Drawing.Size(147, 14)
		Me._repCheck_5.TabIndex = 153
		Me._repCheck_5.Text = "EVT_RSP_CRW_ERR_DSR"
		Me.ToolTip1.SetToolTip(Me._repCheck_5, "DSRオフエラー（端末未接続／電源オフ）" & ControlChars.CrLf & "[0x00000400]")
		Me._repCheck_5.UseVisualStyleBackColor = False
		Me._repCheck_4.BackColor = System.Drawing.SystemColors.Control
		Me._repCheck_4.Checked = True
		Me._repCheck_4.CheckState = System.Windows.Forms.CheckState.Checked
		Me._repCheck_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._repCheck_4.Font = New System.Drawing.Font("Arial Unicode MS", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._repCheck_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.repCheck.SetIndex(Me._repCheck_4, CType(4, Short))
		Me._repCheck_4.Location = New System.Drawing.Point(8, 84)
		Me._repCheck_4.Name = "_repCheck_4"
		Me._repCheck_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._repCheck_4.Size = New System.Drawing.Size(161, 14)
		Me._repCheck_4.TabIndex = 152
		Me._repCheck_4.Text = "EVT_RSP_CRW_ERR_CTS_TIMEOUT"
		Me.ToolTip1.SetToolTip(Me._repCheck_4, "CTSオン待ちタイムアウト" & ControlChars.CrLf & "[0x00000200]")
		Me._repCheck_4.UseVisualStyleBackColor = False
		Me._repCheck_3.BackColor = System.Drawing.SystemColors.Control
		Me._repCheck_3.Checked = True
		Me._repCheck_3.CheckState = System.Windows.Forms.CheckState.Checked
		Me._repCheck_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._repCheck_3.Font = New System.Drawing.Font("Arial Unicode MS", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._repCheck_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.repCheck.SetIndex(Me._repCheck_3, CType(3, Short))
		Me._repCheck_3.Location = New System.Drawing.Point(8, 68)
		Me._repCheck_3.Name = "_repCheck_3"
		Me._repCheck_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._repCheck_3.Size = New System.Drawing.Size(163, 14)
		Me._repCheck_3.TabIndex = 151
		Me._repCheck_3.Text = "EVT_RSP_CRW_ERR_RES_TIMEOUT"
		Me.ToolTip1.SetToolTip(Me._repCheck_3, "デバイスからの応答待ちタイムアウト" & ControlChars.CrLf & "[0x00000100]")
		Me._repCheck_3.UseVisualStyleBackColor = False
		' Indices 0 to 2 (RESPONSE, READY, BUSY) share one short tooltip with no mask value. On
		' screen, these three differ only by caption.
		Me._repCheck_2.BackColor = System.Drawing.SystemColors.Control
		Me._repCheck_2.Checked = True
		Me._repCheck_2.CheckState = System.Windows.Forms.CheckState.Checked
		Me._repCheck_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._repCheck_2.Font = New System.Drawing.Font("Arial Unicode MS", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._repCheck_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.repCheck.SetIndex(Me._repCheck_2, CType(2, Short))
		Me._repCheck_2.Location = New System.Drawing.Point(8, 52)
		Me._repCheck_2.Name = "_repCheck_2"
		Me._repCheck_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._repCheck_2.Size = New System.Drawing.Size(147, 14)
		Me._repCheck_2.TabIndex = 150
		Me._repCheck_2.Text = "EVT_RSP_CRW_BUSY"
		Me.ToolTip1.SetToolTip(Me._repCheck_2, "レスポンスデータ(")
		Me._repCheck_2.UseVisualStyleBackColor = False
		Me._repCheck_1.BackColor = System.Drawing.SystemColors.Control
		Me._repCheck_1.Checked = True
		Me._repCheck_1.CheckState = System.Windows.Forms.CheckState.Checked
		Me._repCheck_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._repCheck_1.Font = New System.Drawing.Font("Arial Unicode MS", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._repCheck_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.repCheck.SetIndex(Me._repCheck_1, CType(1, Short))
		Me._repCheck_1.Location = New System.Drawing.Point(8, 36)
		Me._repCheck_1.Name = "_repCheck_1"
		Me._repCheck_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._repCheck_1.Size = New System.Drawing.Size(147, 14)
		Me._repCheck_1.TabIndex = 149
		Me._repCheck_1.Text = "EVT_RSP_CRW_READY"
		Me.ToolTip1.SetToolTip(Me._repCheck_1, "レスポンスデータ(")
		Me._repCheck_1.UseVisualStyleBackColor = False
		Me._repCheck_0.BackColor = System.Drawing.SystemColors.Control
		Me._repCheck_0.Checked = True
		Me._repCheck_0.CheckState = System.Windows.Forms.CheckState.Checked
		Me._repCheck_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._repCheck_0.Font = New System.Drawing.Font("Arial Unicode MS", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._repCheck_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.repCheck.SetIndex(Me._repCheck_0, CType(0, Short))
		Me._repCheck_0.Location = New System.Drawing.Point(8, 20)
		Me._repCheck_0.Name = "_repCheck_0"
		Me._repCheck_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._repCheck_0.Size = New System.Drawing.Size(147, 14)
		Me._repCheck_0.TabIndex = 147
		Me._repCheck_0.Text = "EVT_RSP_CRW_RESPONSE"
		Me.ToolTip1.SetToolTip(Me._repCheck_0, "レスポンスデータ(")
		Me._repCheck_0.UseVisualStyleBackColor = False
		' No Font is assigned to SetResponseEventProc in this block. A control without its own
		' Font uses its parent's font, whereas the neighboring function buttons set a 9-point
		' face. The tooltip says it registers the callback for polling response receive events.
		Me.SetResponseEventProc.BackColor = System.Drawing.SystemColors.Control
		Me.SetResponseEventProc.Cursor = System.Windows.Forms.Cursors.Default
		Me.SetResponseEventProc.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SetResponseEventProc.Location = New System.Drawing.Point(5, 20)
		Me.SetResponseEventProc.Name = "SetResponseEventProc"
		Me.SetResponseEventProc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SetResponseEventProc.Size = New System.Drawing.Size(187, 23)
		Me.SetResponseEventProc.TabIndex = 109
		Me.SetResponseEventProc.Text = "crwSetResponseEventProc"
		Me.ToolTip1.SetToolTip(Me.SetResponseEventProc, "レスポンス受信イベントハンドラ登録関数（ポーリングレスポンス受信イベント用のコールバック関数を登録します。）")
		Me.SetResponseEventProc.UseVisualStyleBackColor = False
		' The tooltip says this button wraps the given data in STX and ETX, appends the computed
		' BCC, writes the frame to the serial port and then receives the response data. Send and
		' response reception therefore happen in one call.
		Me.SendDataRR.BackColor = System.Drawing.SystemColors.Control
		Me.SendDataRR.Cursor = System.Windows.Forms.Cursors.Default
		Me.SendDataRR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SendDataRR.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SendDataRR.Location = New System.Drawing.Point(7, 21)
		Me.SendDataRR.Name = "SendDataRR"
		Me.SendDataRR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SendDataRR.Size = New System.Drawing.Size(177, 23)
		Me.SendDataRR.TabIndex = 178
		Me.SendDataRR.Text = "crwSendDataRR"
		Me.ToolTip1.SetToolTip(Me.SendDataRR, "渡されたデータにSTX･ETXを付加し算出したBCCデータを付加し、シリアルポートに出力後、レスポンスデータの受信を行う。")
		Me.SendDataRR.UseVisualStyleBackColor = False
		' The result-length box is ReadOnly and has a light gray background of (224, 224, 224),
		' marking it as output only. The nested CType calls only widen each Byte to the Integer
		' that Color.FromArgb takes.
		Me.sdrrResDataLen.AcceptsReturn = True
		Me.sdrrResDataLen.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.sdrrResDataLen.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.sdrrResDataLen.ForeColor = System.Drawing.SystemColors.WindowText
		Me.sdrrResDataLen.Location = New System.Drawing.Point(590, 87)
		' MaxLength 0 lifts the typing limit to the largest length the text box supports, instead
		' of a fixed character count.
		Me.sdrrResDataLen.MaxLength = 0
		Me.sdrrResDataLen.Name = "sdrrResDataLen"
		' ReadOnly blocks the user from typing but not code from assigning Text. Any value shown
		' here must be written by code.
		Me.sdrrResDataLen.ReadOnly = True
		Me.sdrrResDataLen.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.sdrrResDataLen.Size = New System.Drawing.Size(34, 21)
		Me.sdrrResDataLen.TabIndex = 177
		Me.ToolTip1.SetToolTip(Me.sdrrResDataLen, "ResDataLen")
		' The send-length box is editable, uses the normal window color and starts at "0", unlike
		' the read-only result box next to it. Its content is text, so a number read from it has
		' to be parsed.
		Me.sdrrSendDataLen.AcceptsReturn = True
		Me.sdrrSendDataLen.BackColor = System.Drawing.SystemColors.Window
		Me.sdrrSendDataLen.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.sdrrSendDataLen.ForeColor = System.Drawing.SystemColors.WindowText
		Me.sdrrSendDataLen.Location = New System.Drawing.Point(591, 54)
		Me.sdrrSendDataLen.MaxLength = 0
		Me.sdrrSendDataLen.Name = "sdrrSendDataLen"
		Me.sdrrSendDataLen.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.sdrrSendDataLen.Size = New System.Drawing.Size(34, 21)
		Me.sdrrSendDataLen.TabIndex = 175
		Me.sdrrSendDataLen.Text = "0"
		Me.ToolTip1.SetToolTip(Me.sdrrSendDataLen, "SendDataLen")
		' OpSendDataBCC indices 0 to 3 choose what follows crwSendDataBCC. Index 0, "Non", is
		' selected at start, index 1 names crwReceiveDataBCC, and the tooltips of indices 2 and 3
		' both say crwReceiveDataBCCHF is called afterwards.
		Me._OpSendDataBCC_3.BackColor = System.Drawing.SystemColors.Control
		Me._OpSendDataBCC_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._OpSendDataBCC_3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._OpSendDataBCC_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OpSendDataBCC.SetIndex(Me._OpSendDataBCC_3, CType(3, Short))
		Me._OpSendDataBCC_3.Location = New System.Drawing.Point(38, 72)
		Me._OpSendDataBCC_3.Name = "_OpSendDataBCC_3"
		Me._OpSendDataBCC_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._OpSendDataBCC_3.Size = New System.Drawing.Size(147, 15)
		Me._OpSendDataBCC_3.TabIndex = 280
		Me._OpSendDataBCC_3.TabStop = True
		Me._OpSendDataBCC_3.Text = "crwSetCommEventProc"
		Me.ToolTip1.SetToolTip(Me._OpSendDataBCC_3, "crwSendDataBCC関数の後、crwReceiveDataBCCHFをCallします。")
		Me._OpSendDataBCC_3.UseVisualStyleBackColor = False
		' The tooltip for the "x2" box says it sets ACK Judge to 0 (no judging) and calls
		' ReceiveDataBCCHF twice. The box has no Checked assignment, so it starts unchecked.
		Me.ChkSendDataBCC.BackColor = System.Drawing.SystemColors.Control
		Me.ChkSendDataBCC.Cursor = System.Windows.Forms.Cursors.Default
		Me.ChkSendDataBCC.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ChkSendDataBCC.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChkSendDataBCC.Location = New System.Drawing.Point(162, 58)
		Me.ChkSendDataBCC.Name = "ChkSendDataBCC"
		Me.ChkSendDataBCC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChkSendDataBCC.Size = New System.Drawing.Size(40, 18)
		Me.ChkSendDataBCC.TabIndex = 242
		Me.ChkSendDataBCC.Text = "x2"
		Me.ToolTip1.SetToolTip(Me.ChkSendDataBCC, "ACK Judgeを0(しない)にし、ReceiveDataBCCHFを２回Callします")
		Me.ChkSendDataBCC.UseVisualStyleBackColor = False
		' This box takes the wait time before the response is fetched, in milliseconds, as the
		' tooltip's example shows: 0.5 s is typed as "500". It starts at "0" and is right-aligned
		' in its 33-pixel width.
		Me.TxtTimeSendDataBCC.AcceptsReturn = True
		Me.TxtTimeSendDataBCC.BackColor = System.Drawing.SystemColors.Window
		Me.TxtTimeSendDataBCC.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtTimeSendDataBCC.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TxtTimeSendDataBCC.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtTimeSendDataBCC.Location = New System.Drawing.Point(3, 57)
		Me.TxtTimeSendDataBCC.MaxLength = 0
		Me.TxtTimeSendDataBCC.Name = "TxtTimeSendDataBCC"
		Me.TxtTimeSendDataBCC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtTimeSendDataBCC.Size = New System.Drawing.Size(33, 18)
		Me.TxtTimeSendDataBCC.TabIndex = 230
		Me.TxtTimeSendDataBCC.Text = "0"
		Me.TxtTimeSendDataBCC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		' Inside a VB string literal, a doubled quote yields one quote character, so the tooltip
		' displays the example as [0.5s→"500"ms].
		Me.ToolTip1.SetToolTip(Me.TxtTimeSendDataBCC, "レスポンスを取得するまでのWait Time ""ms""で指定してください。例:[0.5s→""500""ms]")
		Me._OpSendDataBCC_2.BackColor = System.Drawing.SystemColors.Control
		Me._OpSendDataBCC_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._OpSendDataBCC_2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._OpSendDataBCC_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OpSendDataBCC.SetIndex(Me._OpSendDataBCC_2, CType(2, Short))
		Me._OpSendDataBCC_2.Location = New System.Drawing.Point(38, 58)
		Me._OpSendDataBCC_2.Name = "_OpSendDataBCC_2"
		Me._OpSendDataBCC_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._OpSendDataBCC_2.Size = New System.Drawing.Size(147, 15)
		Me._OpSendDataBCC_2.TabIndex = 229
		Me._OpSendDataBCC_2.TabStop = True
		Me._OpSendDataBCC_2.Text = "crwReceiveDataBCCHF"
		Me.ToolTip1.SetToolTip(Me._OpSendDataBCC_2, "crwSendDataBCC関数の後、crwReceiveDataBCCHFをCallします。")
		Me._OpSendDataBCC_2.UseVisualStyleBackColor = False
		Me._OpSendDataBCC_1.BackColor = System.Drawing.SystemColors.Control
		Me._OpSendDataBCC_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._OpSendDataBCC_1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._OpSendDataBCC_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OpSendDataBCC.SetIndex(Me._OpSendDataBCC_1, CType(1, Short))
		Me._OpSendDataBCC_1.Location = New System.Drawing.Point(38, 44)
		Me._OpSendDataBCC_1.Name = "_OpSendDataBCC_1"
		Me._OpSendDataBCC_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._OpSendDataBCC_1.Size = New System.Drawing.Size(135, 15)
		Me._OpSendDataBCC_1.TabIndex = 228
		Me._OpSendDataBCC_1.TabStop = True
		Me._OpSendDataBCC_1.Text = "crwReceiveDataBCC"
		Me.ToolTip1.SetToolTip(Me._OpSendDataBCC_1, "crwSendDataBCC関数の後、crwReceiveDataBCCをCallします。")
		Me._OpSendDataBCC_1.UseVisualStyleBackColor = False
		' Only index 0, "Non", has Checked = True, so it is the selected choice at start. Its
		' tooltip says this group chooses whether a response function runs. At x = 2 and 41 pixels
		' wide, it sits left of the other three options, which start at x = 38.
		Me._OpSendDataBCC_0.BackColor = System.Drawing.SystemColors.Control
		Me._OpSendDataBCC_0.Checked = True
		Me._OpSendDataBCC_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._OpSendDataBCC_0.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._OpSendDataBCC_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OpSendDataBCC.SetIndex(Me._OpSendDataBCC_0, CType(0, Short))
		Me._OpSendDataBCC_0.Location = New System.Drawing.Point(2, 42)
		Me._OpSendDataBCC_0.Name = "_OpSendDataBCC_0"
		Me._OpSendDataBCC_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._OpSendDataBCC_0.Size = New System.Drawing.Size(41, 14)
		Me._OpSendDataBCC_0.TabIndex = 227
		Me._OpSendDataBCC_0.TabStop = True
		Me._OpSendDataBCC_0.Text = "Non"
		Me.ToolTip1.SetToolTip(Me._OpSendDataBCC_0, "レスポンス関数を実行するかどうか選択します。")
		Me._OpSendDataBCC_0.UseVisualStyleBackColor = False
		' The tooltip says this button wraps the given data in STX and ETX, appends the computed
		' BCC, writes the frame to the serial port and then waits for ACK or NAK. It does not wait
		' for response data, unlike SendDataRR.
		Me.SendDataBCC.BackColor = System.Drawing.SystemColors.Control
		Me.SendDataBCC.Cursor = System.Windows.Forms.Cursors.Default
		Me.SendDataBCC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SendDataBCC.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SendDataBCC.Location = New System.Drawing.Point(5, 16)
		Me.SendDataBCC.Name = "SendDataBCC"
		Me.SendDataBCC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SendDataBCC.Size = New System.Drawing.Size(177, 23)
		Me.SendDataBCC.TabIndex = 188
		Me.SendDataBCC.Text = "crwSendDataBCC"
		Me.ToolTip1.SetToolTip(Me.SendDataBCC, "渡されたデータにSTX･ETXを付加し算出したBCCデータを付加し、シリアルポートへ出力しACK/NAKを待ちます。")
		Me.SendDataBCC.UseVisualStyleBackColor = False
		' The tooltip says this button reads an STX to ETX+BCC frame from the serial receive
		' buffer and returns ACK or NAK.
		Me.ReceiveDataBCC.BackColor = System.Drawing.SystemColors.Control
		Me.ReceiveDataBCC.Cursor = System.Windows.Forms.Cursors.Default
		Me.ReceiveDataBCC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ReceiveDataBCC.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ReceiveDataBCC.Location = New System.Drawing.Point(5, 14)
		Me.ReceiveDataBCC.Name = "ReceiveDataBCC"
		Me.ReceiveDataBCC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ReceiveDataBCC.Size = New System.Drawing.Size(177, 23)
		Me.ReceiveDataBCC.TabIndex = 196
		Me.ReceiveDataBCC.Text = "crwReceiveDataBCC"
		Me.ToolTip1.SetToolTip(Me.ReceiveDataBCC, "シリアルポート受信バッファに格納されているデータ(STX～ETX+BCCの電文)を読み込みACK/NAKを返却します。")
		Me.ReceiveDataBCC.UseVisualStyleBackColor = False
		' rdbccResDataLen and rdbcchfResDataLen use the same read-only gray style as
		' sdrrResDataLen, with widths of 34 and 37 pixels. All three share the tooltip text
		' "ResDataLen".
		Me.rdbccResDataLen.AcceptsReturn = True
		Me.rdbccResDataLen.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.rdbccResDataLen.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.rdbccResDataLen.ForeColor = System.Drawing.SystemColors.WindowText
		Me.rdbccResDataLen.Location = New System.Drawing.Point(589, 50)
		Me.rdbccResDataLen.MaxLength = 0
		Me.rdbccResDataLen.Name = "rdbccResDataLen"
		Me.rdbccResDataLen.ReadOnly = True
		Me.rdbccResDataLen.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rdbccResDataLen.Size = New System.Drawing.Size(34, 21)
		Me.rdbccResDataLen.TabIndex = 195
		Me.ToolTip1.SetToolTip(Me.rdbccResDataLen, "ResDataLen")
		Me.rdbcchfResDataLen.AcceptsReturn = True
		Me.rdbcchfResDataLen.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.rdbcchfResDataLen.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.rdbcchfResDataLen.ForeColor = System.Drawing.SystemColors.WindowText
		Me.rdbcchfResDataLen.Location = New System.Drawing.Point(586, 87)
		Me.rdbcchfResDataLen.MaxLength = 0
		Me.rdbcchfResDataLen.Name = "rdbcchfResDataLen"
		Me.rdbcchfResDataLen.ReadOnly = True
		Me.rdbcchfResDataLen.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rdbcchfResDataLen.Size = New System.Drawing.Size(37, 21)
		Me.rdbcchfResDataLen.TabIndex = 204
		Me.ToolTip1.SetToolTip(Me.rdbcchfResDataLen, "ResDataLen")
		' The tooltip says this HF-band RFID receive function reads the first frame from the
		' serial receive buffer. That frame comes from an ISO 15693 contactless tag reader/writer.
		' The function checks the first frame for an error and then fetches the second frame.
		Me.ReceiveDataBCCHF.BackColor = System.Drawing.SystemColors.Control
		Me.ReceiveDataBCCHF.Cursor = System.Windows.Forms.Cursors.Default
		Me.ReceiveDataBCCHF.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ReceiveDataBCCHF.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ReceiveDataBCCHF.Location = New System.Drawing.Point(6, 22)
		Me.ReceiveDataBCCHF.Name = "ReceiveDataBCCHF"
		Me.ReceiveDataBCCHF.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ReceiveDataBCCHF.Size = New System.Drawing.Size(177, 23)
		Me.ReceiveDataBCCHF.TabIndex = 203
		Me.ReceiveDataBCCHF.Text = "crwReceiveDataBCCHF"
		Me.ToolTip1.SetToolTip(Me.ReceiveDataBCCHF, "HF帯RFID電文データ受信関数（シリアルポート受信バッファに格納されている、ISO15693対応非接触ICタグリーダーライターからのデータ(STX～ETX+BCCの電文)を１電文目読み込み後エラー判定し、２電文目を取得します。）")
		Me.ReceiveDataBCCHF.UseVisualStyleBackColor = False
		' The two reserve labels get no Text here, so they start blank until code writes to them.
		' Their tooltips say they show the value of ReserveS and ReserveF as ASCII.
		Me.rdbcchfResReservelbS.BackColor = System.Drawing.SystemColors.Control
		Me.rdbcchfResReservelbS.Cursor = System.Windows.Forms.Cursors.Default
		Me.rdbcchfResReservelbS.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rdbcchfResReservelbS.Location = New System.Drawing.Point(460, 58)
		Me.rdbcchfResReservelbS.Name = "rdbcchfResReservelbS"
		Me.rdbcchfResReservelbS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rdbcchfResReservelbS.Size = New System.Drawing.Size(19, 15)
		Me.rdbcchfResReservelbS.TabIndex = 216
		Me.ToolTip1.SetToolTip(Me.rdbcchfResReservelbS, "ReserveSの値のASCII")
		Me.rdbcchfResReservelbF.BackColor = System.Drawing.SystemColors.Control
		Me.rdbcchfResReservelbF.Cursor = System.Windows.Forms.Cursors.Default
		Me.rdbcchfResReservelbF.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rdbcchfResReservelbF.Location = New System.Drawing.Point(460, 26)
		Me.rdbcchfResReservelbF.Name = "rdbcchfResReservelbF"
		Me.rdbcchfResReservelbF.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rdbcchfResReservelbF.Size = New System.Drawing.Size(21, 15)
		Me.rdbcchfResReservelbF.TabIndex = 212
		Me.ToolTip1.SetToolTip(Me.rdbcchfResReservelbF, "ReserveFの値のASCII")
		' The tooltip says this button sets whether DSR and CTS are monitored during
		' communication, with monitoring on by default. It also warns to use the setting only with
		' a full understanding of the specification. No Font or Cursor is set for it in this
		' block.
		Me.ComDSRCTSsw.BackColor = System.Drawing.SystemColors.Control
		Me.ComDSRCTSsw.Location = New System.Drawing.Point(8, 20)
		Me.ComDSRCTSsw.Name = "ComDSRCTSsw"
		Me.ComDSRCTSsw.Size = New System.Drawing.Size(126, 22)
		Me.ComDSRCTSsw.TabIndex = 0
		Me.ComDSRCTSsw.Text = "crwComDSRCTSsw"
		Me.ToolTip1.SetToolTip(Me.ComDSRCTSsw, "通信中のDSR・CTSの監視を行うかどうかの設定を行います(初期値：する)(設定には注意が必要です、仕様を十分ご理解の上ご使用ください)")
		Me.ComDSRCTSsw.UseVisualStyleBackColor = False
		' The tooltip says this button performs flow control for communication between devices.
		' GetLineStatus and SetLineControl below carry the same tooltip text.
		Me.SetHandshake.BackColor = System.Drawing.SystemColors.Control
		Me.SetHandshake.Cursor = System.Windows.Forms.Cursors.Default
		Me.SetHandshake.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SetHandshake.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SetHandshake.Location = New System.Drawing.Point(11, 30)
		Me.SetHandshake.Name = "SetHandshake"
		Me.SetHandshake.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SetHandshake.Size = New System.Drawing.Size(177, 23)
		Me.SetHandshake.TabIndex = 45
		Me.SetHandshake.Text = "crwSetHandshake"
		Me.ToolTip1.SetToolTip(Me.SetHandshake, "デバイス間通信において、フロー制御を行います。")
		Me.SetHandshake.UseVisualStyleBackColor = False
		' The tooltip says this button reads the current handshake setting.
		Me.GetHandshakeStatus.BackColor = System.Drawing.SystemColors.Control
		Me.GetHandshakeStatus.Cursor = System.Windows.Forms.Cursors.Default
		Me.GetHandshakeStatus.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GetHandshakeStatus.ForeColor = System.Drawing.SystemColors.ControlText
		Me.GetHandshakeStatus.Location = New System.Drawing.Point(11, 81)
		Me.GetHandshakeStatus.Name = "GetHandshakeStatus"
		Me.GetHandshakeStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GetHandshakeStatus.Size = New System.Drawing.Size(177, 23)
		Me.GetHandshakeStatus.TabIndex = 252
		Me.GetHandshakeStatus.Text = "crwGetHandshakeStatus"
		Me.ToolTip1.SetToolTip(Me.GetHandshakeStatus, "Handshakeの設定状態を取得します。")
		Me.GetHandshakeStatus.UseVisualStyleBackColor = False
		' GetLineStatus, SetHandshake and SetLineControl all use TabIndex 45. The value is
		' compared only among controls with the same parent.
		Me.GetLineStatus.BackColor = System.Drawing.SystemColors.Control
		Me.GetLineStatus.Cursor = System.Windows.Forms.Cursors.Default
		Me.GetLineStatus.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GetLineStatus.ForeColor = System.Drawing.SystemColors.ControlText
		Me.GetLineStatus.Location = New System.Drawing.Point(13, 42)
		Me.GetLineStatus.Name = "GetLineStatus"
		Me.GetLineStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GetLineStatus.Size = New System.Drawing.Size(177, 23)
		Me.GetLineStatus.TabIndex = 45
		Me.GetLineStatus.Text = "crwGetLineStatus"
		Me.ToolTip1.SetToolTip(Me.GetLineStatus, "デバイス間通信において、フロー制御を行います。")
		Me.GetLineStatus.UseVisualStyleBackColor = False
		Me.SetLineControl.BackColor = System.Drawing.SystemColors.Control
		Me.SetLineControl.Cursor = System.Windows.Forms.Cursors.Default
		Me.SetLineControl.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SetLineControl.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SetLineControl.Location = New System.Drawing.Point(11, 43)
		Me.SetLineControl.Name = "SetLineControl"
		Me.SetLineControl.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SetLineControl.Size = New System.Drawing.Size(177, 23)
		Me.SetLineControl.TabIndex = 45
		Me.SetLineControl.Text = "crwSetLineControl"
		Me.ToolTip1.SetToolTip(Me.SetLineControl, "デバイス間通信において、フロー制御を行います。")
		Me.SetLineControl.UseVisualStyleBackColor = False
		' With AutoSize True, the label resizes to fit its text, so the 59 by 11 Size is
		' recalculated whenever Text changes.
		Me.LbComDevInfo_0.AutoSize = True
		' The Japanese face name is paired with GDI character set 128, the Shift-JIS set, instead
		' of the 0 used by the Latin fonts elsewhere in this method.
		Me.LbComDevInfo_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.LbComDevInfo_0.Location = New System.Drawing.Point(6, 27)
		Me.LbComDevInfo_0.Name = "LbComDevInfo_0"
		Me.LbComDevInfo_0.Size = New System.Drawing.Size(59, 11)
		Me.LbComDevInfo_0.TabIndex = 1
		Me.LbComDevInfo_0.Text = "Desc    :"
		Me.ToolTip1.SetToolTip(Me.LbComDevInfo_0, "11")
		' GetComDevInfo uses the two-argument Font(family, size) constructor and
		' UseVisualStyleBackColor True, so it draws with the themed button face, unlike its
		' neighbors. Its tooltip says it gets COM port driver information.
		Me.GetComDevInfo.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
		Me.GetComDevInfo.Location = New System.Drawing.Point(0, 8)
		Me.GetComDevInfo.Name = "GetComDevInfo"
		Me.GetComDevInfo.Size = New System.Drawing.Size(116, 19)
		Me.GetComDevInfo.TabIndex = 0
		Me.GetComDevInfo.Text = "crwGetComDevInfo"
		Me.ToolTip1.SetToolTip(Me.GetComDevInfo, "COMポートドライバー情報を取得します")
		Me.GetComDevInfo.UseVisualStyleBackColor = True
		' The tooltip says this button closes the serial port. At 89 pixels wide, it is about half
		' the width of the other function buttons.
		Me.ClosePort.BackColor = System.Drawing.SystemColors.Control
		Me.ClosePort.Cursor = System.Windows.Forms.Cursors.Default
		Me.ClosePort.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ClosePort.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ClosePort.Location = New System.Drawing.Point(6, 21)
		Me.ClosePort.Name = "ClosePort"
		Me.ClosePort.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ClosePort.Size = New System.Drawing.Size(89, 23)
		Me.ClosePort.TabIndex = 124
		Me.ClosePort.Text = "crwClosePort"
		Me.ToolTip1.SetToolTip(Me.ClosePort, "シリアルポートをクローズします。")
		Me.ClosePort.UseVisualStyleBackColor = False
		' Only the BackColor of GetPortNames is assigned before the method ends.
		Me.GetPortNames.BackColor = System.Drawing.SystemColors.Control
	End Sub
#End Region
End Class
