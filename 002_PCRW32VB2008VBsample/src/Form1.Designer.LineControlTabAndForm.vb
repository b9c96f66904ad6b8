Partial Class Form1
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナで生成されたコード "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeLineControlTabAndForm()
        ' Label21 uses Arial 8.25 pt. The trailing ! makes 8.25 a Single literal, and the final
        ' CType(0, Byte) is the GDI character-set argument.
        Me.Label21.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(300, 27)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(27, 14)
        Me.Label21.TabIndex = 253
        ' Label21's caption sits at (300,27), right above glsCTS at (301,42), so it serves as that
        ' box's heading. If one of them moves, move the other with it or the heading loses its
        ' box.
        Me.Label21.Text = "CTS"
        Me.glsCTS.AcceptsReturn = True
        ' The grey 224,224,224 background goes with ReadOnly = True below, which marks glsCTS as a
        ' display-only field. ghHandshake follows the same pairing, while the editable boxes such
        ' as shHandshake use SystemColors.Window.
        Me.glsCTS.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.glsCTS.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.glsCTS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.glsCTS.Location = New System.Drawing.Point(301, 42)
        ' A MaxLength of 0 removes the character limit rather than blocking input, so any length
        ' of text can be shown here.
        Me.glsCTS.MaxLength = 0
        Me.glsCTS.Name = "glsCTS"
        Me.glsCTS.ReadOnly = True
        Me.glsCTS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.glsCTS.Size = New System.Drawing.Size(24, 21)
        Me.glsCTS.TabIndex = 49
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.SystemColors.Control
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        ' Label24's "PortNo" sits at (206,27) on the same heading row as Label21's "CTS" at
        ' (300,27).
        Me.Label24.Location = New System.Drawing.Point(206, 27)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(39, 14)
        Me.Label24.TabIndex = 47
        Me.Label24.Text = "PortNo"
        ' GroupBox3 holds both an input row and a read-back row for the handshake. Its children's
        ' Location values, such as shHandshake at (297,32), are measured from the group box's own
        ' client area, not from the form.
        Me.GroupBox3.BackColor = System.Drawing.SystemColors.Control
        ' In a Controls collection, the first control added is at the front of the z-order.
        ' Label16 therefore draws above the later children if any of them overlap.
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.GetHandshakeStatus)
        Me.GroupBox3.Controls.Add(Me.shPortNo)
        Me.GroupBox3.Controls.Add(Me.ghHandshake)
        Me.GroupBox3.Controls.Add(Me.shHandshake)
        Me.GroupBox3.Controls.Add(Me.SetHandshake)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.Label11)
        ' This 9 pt group font is inherited by every child that sets no Font of its own. The
        ' labels that set 8.25 pt explicitly keep their smaller size.
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox3.Location = New System.Drawing.Point(4, 3)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox3.Size = New System.Drawing.Size(625, 111)
        Me.GroupBox3.TabIndex = 45
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "crwSetHandshake"
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(362, 38)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(119, 15)
        Me.Label16.TabIndex = 255
        ' Label15 and Label16 list the two values the handshake box takes, 0 and 1, as a legend to
        ' the right of the input at x=362. shHandshake starts at "1", which matches the AUTO
        ' entry.
        Me.Label16.Text = "1：AUTO Handshake"
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(362, 22)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(146, 15)
        Me.Label15.TabIndex = 254
        Me.Label15.Text = "0：CONTROL Handshake"
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(285, 15)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(61, 14)
        Me.Label13.TabIndex = 253
        ' Label13 at y=15 heads shHandshake at y=32, and Label10 at y=66 heads ghHandshake at
        ' y=83. The upper pair is the editable input and the lower pair is the read-only result.
        Me.Label13.Text = "Handshake"
        Me.ghHandshake.AcceptsReturn = True
        Me.ghHandshake.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ghHandshake.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ghHandshake.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ghHandshake.Location = New System.Drawing.Point(297, 83)
        Me.ghHandshake.MaxLength = 0
        Me.ghHandshake.Name = "ghHandshake"
        ' ghHandshake is read-only, so the user cannot type into it and only code can change its
        ' text.
        Me.ghHandshake.ReadOnly = True
        Me.ghHandshake.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ghHandshake.Size = New System.Drawing.Size(24, 21)
        Me.ghHandshake.TabIndex = 49
        Me.shHandshake.AcceptsReturn = True
        Me.shHandshake.BackColor = System.Drawing.SystemColors.Window
        Me.shHandshake.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.shHandshake.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.shHandshake.ForeColor = System.Drawing.SystemColors.WindowText
        Me.shHandshake.Location = New System.Drawing.Point(297, 32)
        Me.shHandshake.MaxLength = 0
        Me.shHandshake.Name = "shHandshake"
        Me.shHandshake.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.shHandshake.Size = New System.Drawing.Size(24, 21)
        Me.shHandshake.TabIndex = 46
        ' The input starts as "1", so pressing SetHandshake without typing uses that value.
        Me.shHandshake.Text = "1"
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(285, 66)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(61, 14)
        Me.Label10.TabIndex = 48
        Me.Label10.Text = "Handshake"
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(204, 15)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(39, 14)
        Me.Label11.TabIndex = 47
        Me.Label11.Text = "PortNo"
        Me.LbRetValue.AutoSize = True
        Me.LbRetValue.BackColor = System.Drawing.SystemColors.Control
        Me.LbRetValue.Cursor = System.Windows.Forms.Cursors.Default
        Me.LbRetValue.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LbRetValue.ForeColor = System.Drawing.SystemColors.ControlText
        ' LbRetValue is placed on the form itself, below the tab control at y=544, in a larger
        ' 11.25 pt font. That keeps it visible whichever tab is selected.
        Me.LbRetValue.Location = New System.Drawing.Point(235, 544)
        Me.LbRetValue.Name = "LbRetValue"
        Me.LbRetValue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LbRetValue.Size = New System.Drawing.Size(91, 17)
        Me.LbRetValue.TabIndex = 126
        Me.LbRetValue.Text = "ReturnValue:"
        ' The control named label and Runningthread form a small stack near the bottom right: the
        ' caption at (575,549) and the box below it at (577,562).
        Me.label.AutoSize = True
        Me.label.Location = New System.Drawing.Point(575, 549)
        Me.label.Name = "label"
        Me.label.Size = New System.Drawing.Size(81, 12)
        Me.label.TabIndex = 244
        Me.label.Text = "RunningThread"
        ' This shorter Font constructor takes only family and size, so the 12 is in points by
        ' default and the face is a Japanese Gothic font.
        Me.Runningthread.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!)
        Me.Runningthread.Location = New System.Drawing.Point(577, 562)
        Me.Runningthread.Name = "Runningthread"
        Me.Runningthread.Size = New System.Drawing.Size(75, 23)
        Me.Runningthread.TabIndex = 245
        ' AutoScaleDimensions of 6x12 records the font metrics this layout was designed under.
        ' With AutoScaleMode.Font, WinForms rescales positions and sizes when the runtime font's
        ' metrics differ.
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        ' The client area is 672x602. The fixed single border and the disabled maximize and
        ' minimize boxes below keep the user from resizing it.
        Me.ClientSize = New System.Drawing.Size(672, 602)
        ' Runningthread is added first, so it is frontmost among the form's direct children and
        ' LbRetValue is at the back. The form's other controls are added after it in this list.
        Me.Controls.Add(Me.Runningthread)
        Me.Controls.Add(Me.label)
        Me.Controls.Add(Me.FramecrwComRXBufferClear)
        Me.Controls.Add(Me.RetMsg)
        Me.Controls.Add(Me.RetVal)
        Me.Controls.Add(Me.Frame15)
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.LbRetValue)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        ' This Location is not used when the form is shown, because CenterScreen positions the
        ' form at the screen centre.
        Me.Location = New System.Drawing.Point(95, 110)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form1"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PCardRW32.Dll 関数Test Program VB2008 Verx.x.x.x [ DLL Verx. x. x. x ]"
        ' Each ResumeLayout(False) turns layout back on for that container without running a
        ' layout pass yet. Where PerformLayout follows, that container is laid out immediately.
        ' The others, such as SSTab1, GroupBox1 and the tab pages, wait for the form's final pass.
        Me.FramecrwComRXBufferClear.ResumeLayout(False)
        Me.Frame15.ResumeLayout(False)
        Me.Frame15.PerformLayout()
        Me.Frame7.ResumeLayout(False)
        Me.Frame7.PerformLayout()
        Me.Frame16.ResumeLayout(False)
        Me.Frame16.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        ' SSTab1 resumes before its pages. Each page then resumes before the frames it contains.
        Me.SSTab1.ResumeLayout(False)
        Me._SSTab1_TabPage0.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me._SSTab1_TabPage1.ResumeLayout(False)
        Me.Frame5.ResumeLayout(False)
        Me.Frame5.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me._SSTab1_TabPage2.ResumeLayout(False)
        Me.Frame9.ResumeLayout(False)
        Me.Frame9.PerformLayout()
        Me.Frame8.ResumeLayout(False)
        Me.Frame8.PerformLayout()
        Me.Frame6.ResumeLayout(False)
        Me.Frame6.PerformLayout()
        Me._SSTab1_TabPage3.ResumeLayout(False)
        Me.Frame11.ResumeLayout(False)
        Me.Frame11.PerformLayout()
        Me.Frame10.ResumeLayout(False)
        Me.Frame10.PerformLayout()
        Me._SSTab1_TabPage4.ResumeLayout(False)
        Me.Frame14.ResumeLayout(False)
        Me.Frame14.PerformLayout()
        Me.FrmEVT_RXCHAR_Return.ResumeLayout(False)
        Me.Frame19.ResumeLayout(False)
        Me.Frame13.ResumeLayout(False)
        Me.Frame13.PerformLayout()
        Me.Frame17.ResumeLayout(False)
        Me.Frame12.ResumeLayout(False)
        Me.Frame12.PerformLayout()
        Me.Frame18.ResumeLayout(False)
        Me._SSTab1_TabPage5.ResumeLayout(False)
        Me.Frame20.ResumeLayout(False)
        Me.Frame20.PerformLayout()
        Me.Frame21.ResumeLayout(False)
        Me.Frame21.PerformLayout()
        Me.Frame22.ResumeLayout(False)
        Me.Frame22.PerformLayout()
        Me.Frame23.ResumeLayout(False)
        Me.Frame23.PerformLayout()
        Me._SSTab1_TabPage6.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        ' Each EndInit closes the initialization bracket of a component that groups controls by
        ' index. It has to come after every SetIndex call on that component, including the
        ' OpSendBinaryData calls made in the tab initializer.
        CType(Me.OpEVT_RXCHAR_Return, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OpSendBinaryData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OpSendBinaryDataQR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OpSendCommand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OpSendData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OpSendDataBCC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cepCheck, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rbepCheck, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repCheck, System.ComponentModel.ISupportInitialize).EndInit()
        ' The form resumes last and PerformLayout then runs one layout pass over the whole tree.
        ' Every container is re-enabled by this point, so all of them are laid out together.
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
