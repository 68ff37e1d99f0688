Partial Class Form1
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart4()
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.btnprint.Size = New System.Drawing.Size(48, 19)
        Me.btnprint.TabIndex = 65
        Me.btnprint.Text = "print"
        Me.btnprint.UseVisualStyleBackColor = True
        Me.btnprint.Visible = False
        Me.btnpreview.Location = New System.Drawing.Point(-29, 14)
        Me.btnpreview.Name = "btnpreview"
        Me.btnpreview.Size = New System.Drawing.Size(52, 21)
        Me.btnpreview.TabIndex = 66
        Me.btnpreview.Text = "preview"
        Me.btnpreview.UseVisualStyleBackColor = True
        Me.btnpreview.Visible = False
        Me.Image29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image29.Image = CType(resources.GetObject("Image29.Image"), System.Drawing.Image)
        Me.Image29.Location = New System.Drawing.Point(762, 43)
        Me.Image29.Name = "Image29"
        Me.Image29.Size = New System.Drawing.Size(148, 36)
        Me.Image29.TabIndex = 42
        Me.Image29.TabStop = False
        Me.List3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.List3.ColumnWidth = 335
        Me.List3.Cursor = System.Windows.Forms.Cursors.Default
        Me.List3.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.List3.ForeColor = System.Drawing.Color.Black
        Me.List3.ItemHeight = 16
        Me.List3.Location = New System.Drawing.Point(1, 213)
        Me.List3.MultiColumn = True
        Me.List3.Name = "List3"
        Me.List3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.List3.Size = New System.Drawing.Size(641, 4)
        Me.List3.Sorted = True
        Me.List3.TabIndex = 6
        Me.List3.Visible = False
        Me.Text1.AcceptsReturn = True
        Me.Text1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text1.Location = New System.Drawing.Point(49, 255)
        Me.Text1.MaxLength = 0
        Me.Text1.Multiline = True
        Me.Text1.Name = "Text1"
        Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Text1.Size = New System.Drawing.Size(641, 24)
        Me.Text1.TabIndex = 3
        Me.Text1.Text = "Text1"
        Me.Text1.Visible = False
        Me.List2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.List2.ColumnWidth = 252
        Me.List2.Cursor = System.Windows.Forms.Cursors.Default
        Me.List2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.List2.ForeColor = System.Drawing.Color.Black
        Me.List2.ItemHeight = 16
        Me.List2.Location = New System.Drawing.Point(3, 239)
        Me.List2.MultiColumn = True
        Me.List2.Name = "List2"
        Me.List2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.List2.Size = New System.Drawing.Size(641, 20)
        Me.List2.TabIndex = 1
        Me.List2.Visible = False
        Me.List1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.List1.Cursor = System.Windows.Forms.Cursors.Default
        Me.List1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.List1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.List1.ItemHeight = 16
        Me.List1.Location = New System.Drawing.Point(0, 112)
        Me.List1.Name = "List1"
        Me.List1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.List1.Size = New System.Drawing.Size(641, 20)
        Me.List1.TabIndex = 9
        Me.List1.Visible = False
        Me.Picture1.AutoScroll = True
        Me.Picture1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Picture1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture1.Controls.Add(Me.labelbottom)
        Me.Picture1.Controls.Add(Me.labeltop)
        Me.Picture1.Controls.Add(Me.StatusStrip1)
        Me.Picture1.Controls.Add(Me._Command17_0)
        Me.Picture1.Controls.Add(Me._Command17_17)
        Me.Picture1.Controls.Add(Me._Command17_31)
        Me.Picture1.Controls.Add(Me._Command17_30)
        Me.Picture1.Controls.Add(Me._Command17_29)
        Me.Picture1.Controls.Add(Me._Command17_28)
        Me.Picture1.Controls.Add(Me._Command17_26)
        Me.Picture1.Controls.Add(Me._Command17_25)
        Me.Picture1.Controls.Add(Me._Command17_23)
        Me.Picture1.Controls.Add(Me._Command17_24)
        Me.Picture1.Controls.Add(Me._Command17_22)
        Me.Picture1.Controls.Add(Me._Command17_21)
        Me.Picture1.Controls.Add(Me._Command17_20)
        Me.Picture1.Controls.Add(Me._Command17_19)
        Me.Picture1.Controls.Add(Me._Command17_27)
        Me.Picture1.Controls.Add(Me._Command17_18)
        Me.Picture1.Controls.Add(Me._Command17_16)
        Me.Picture1.Controls.Add(Me.Label4)
        Me.Picture1.Controls.Add(Me.Picture3)
        Me.Picture1.Controls.Add(Me._ident_1)
        Me.Picture1.Controls.Add(Me._ident_0)
        Me.Picture1.Controls.Add(Me._hline_1)
        Me.Picture1.Controls.Add(Me._hline_0)
        Me.Picture1.Controls.Add(Me._vline_1)
        Me.Picture1.Controls.Add(Me._vline_0)
        Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 96)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture1.Size = New System.Drawing.Size(149, 215)
        Me.Picture1.TabIndex = 5
        Me.Picture1.TabStop = True
        Me.Picture1.Visible = False
        Me.labelbottom.AutoSize = True
        Me.labelbottom.BackColor = System.Drawing.Color.Transparent
        Me.labelbottom.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelbottom.Location = New System.Drawing.Point(10, 89)
        Me.labelbottom.Name = "labelbottom"
        Me.labelbottom.Size = New System.Drawing.Size(52, 15)
        Me.labelbottom.TabIndex = 68
        Me.labelbottom.Text = "Label71"
        Me.labelbottom.Visible = False
        Me.labeltop.AutoSize = True
        Me.labeltop.BackColor = System.Drawing.Color.Transparent
        Me.labeltop.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labeltop.Location = New System.Drawing.Point(9, 60)
        Me.labeltop.Name = "labeltop"
        Me.labeltop.Size = New System.Drawing.Size(53, 15)
        Me.labeltop.TabIndex = 67
        Me.labeltop.Text = "Label70"
        Me.labeltop.Visible = False
        Me.StatusStrip1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.StatusStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.StatusStrip1.Location = New System.Drawing.Point(-34, 1370)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(202, 22)
        Me.StatusStrip1.TabIndex = 59
        Me.StatusStrip1.Text = "StatusStrip1"
        Me.StatusStrip1.Visible = False
        Me._Command17_0.BackColor = System.Drawing.SystemColors.Control
        Me._Command17_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Command17_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Command17_0.Image = CType(resources.GetObject("_Command17_0.Image"), System.Drawing.Image)
        Me.Command17.SetIndex(Me._Command17_0, CType(0, Short))
        Me._Command17_0.Location = New System.Drawing.Point(0, 0)
        Me._Command17_0.Name = "_Command17_0"
        Me._Command17_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Command17_0.Size = New System.Drawing.Size(29, 17)
        Me._Command17_0.TabIndex = 58
        Me._Command17_0.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._Command17_0.UseVisualStyleBackColor = False
        Me._Command17_17.BackColor = System.Drawing.SystemColors.Control
        Me._Command17_17.Cursor = System.Windows.Forms.Cursors.Default
        Me._Command17_17.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Command17_17.Image = CType(resources.GetObject("_Command17_17.Image"), System.Drawing.Image)
        Me.Command17.SetIndex(Me._Command17_17, CType(17, Short))
        Me._Command17_17.Location = New System.Drawing.Point(100, 26)
        Me._Command17_17.Name = "_Command17_17"
        Me._Command17_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Command17_17.Size = New System.Drawing.Size(29, 17)
        Me._Command17_17.TabIndex = 57
        Me._Command17_17.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._Command17_17.UseVisualStyleBackColor = False
        Me._Command17_31.BackColor = System.Drawing.SystemColors.Control
        Me._Command17_31.Cursor = System.Windows.Forms.Cursors.Default
        Me._Command17_31.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Command17_31.Image = CType(resources.GetObject("_Command17_31.Image"), System.Drawing.Image)
        Me.Command17.SetIndex(Me._Command17_31, CType(31, Short))
        Me._Command17_31.Location = New System.Drawing.Point(194, 10)
        Me._Command17_31.Name = "_Command17_31"
        Me._Command17_31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Command17_31.Size = New System.Drawing.Size(29, 17)
        Me._Command17_31.TabIndex = 56
        Me._Command17_31.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._Command17_31.UseVisualStyleBackColor = False
        Me._Command17_30.BackColor = System.Drawing.SystemColors.Control
        Me._Command17_30.Cursor = System.Windows.Forms.Cursors.Default
        Me._Command17_30.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Command17_30.Image = CType(resources.GetObject("_Command17_30.Image"), System.Drawing.Image)
        Me.Command17.SetIndex(Me._Command17_30, CType(30, Short))
        Me._Command17_30.Location = New System.Drawing.Point(85, 3)
        Me._Command17_30.Name = "_Command17_30"
        Me._Command17_30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Command17_30.Size = New System.Drawing.Size(29, 17)
        Me._Command17_30.TabIndex = 55
        Me._Command17_30.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._Command17_30.UseVisualStyleBackColor = False
        Me._Command17_29.BackColor = System.Drawing.SystemColors.Control
        Me._Command17_29.Cursor = System.Windows.Forms.Cursors.Default
        Me._Command17_29.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Command17_29.Image = CType(resources.GetObject("_Command17_29.Image"), System.Drawing.Image)
        Me.Command17.SetIndex(Me._Command17_29, CType(29, Short))
        Me._Command17_29.Location = New System.Drawing.Point(0, 0)
        Me._Command17_29.Name = "_Command17_29"
        Me._Command17_29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Command17_29.Size = New System.Drawing.Size(29, 17)
        Me._Command17_29.TabIndex = 54
        Me._Command17_29.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._Command17_29.UseVisualStyleBackColor = False
        Me._Command17_28.BackColor = System.Drawing.SystemColors.Control
        Me._Command17_28.Cursor = System.Windows.Forms.Cursors.Default
        Me._Command17_28.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Command17_28.Image = CType(resources.GetObject("_Command17_28.Image"), System.Drawing.Image)
        Me.Command17.SetIndex(Me._Command17_28, CType(28, Short))
        Me._Command17_28.Location = New System.Drawing.Point(0, 0)
        Me._Command17_28.Name = "_Command17_28"
        Me._Command17_28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Command17_28.Size = New System.Drawing.Size(29, 17)
        Me._Command17_28.TabIndex = 53
        Me._Command17_28.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._Command17_28.UseVisualStyleBackColor = False
        Me._Command17_26.BackColor = System.Drawing.SystemColors.Control
        Me._Command17_26.Cursor = System.Windows.Forms.Cursors.Default
        Me._Command17_26.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Command17_26.Image = CType(resources.GetObject("_Command17_26.Image"), System.Drawing.Image)
        Me.Command17.SetIndex(Me._Command17_26, CType(26, Short))
        Me._Command17_26.Location = New System.Drawing.Point(0, 0)
        Me._Command17_26.Name = "_Command17_26"
        Me._Command17_26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Command17_26.Size = New System.Drawing.Size(29, 17)
        Me._Command17_26.TabIndex = 52
        Me._Command17_26.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._Command17_26.UseVisualStyleBackColor = False
        Me._Command17_25.BackColor = System.Drawing.SystemColors.Control
        Me._Command17_25.Cursor = System.Windows.Forms.Cursors.Default
        Me._Command17_25.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Command17_25.Image = CType(resources.GetObject("_Command17_25.Image"), System.Drawing.Image)
        Me.Command17.SetIndex(Me._Command17_25, CType(25, Short))
        Me._Command17_25.Location = New System.Drawing.Point(0, 0)
        Me._Command17_25.Name = "_Command17_25"
        Me._Command17_25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Command17_25.Size = New System.Drawing.Size(29, 17)
        Me._Command17_25.TabIndex = 51
        Me._Command17_25.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._Command17_25.UseVisualStyleBackColor = False
        Me._Command17_23.BackColor = System.Drawing.SystemColors.Control
        Me._Command17_23.Cursor = System.Windows.Forms.Cursors.Default
        Me._Command17_23.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Command17_23.Image = CType(resources.GetObject("_Command17_23.Image"), System.Drawing.Image)
        Me.Command17.SetIndex(Me._Command17_23, CType(23, Short))
        Me._Command17_23.Location = New System.Drawing.Point(0, 0)
        Me._Command17_23.Name = "_Command17_23"
        Me._Command17_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Command17_23.Size = New System.Drawing.Size(29, 17)
        Me._Command17_23.TabIndex = 50
        Me._Command17_23.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._Command17_23.UseVisualStyleBackColor = False
        Me._Command17_24.BackColor = System.Drawing.SystemColors.Control
        Me._Command17_24.Cursor = System.Windows.Forms.Cursors.Default
        Me._Command17_24.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Command17_24.Image = CType(resources.GetObject("_Command17_24.Image"), System.Drawing.Image)
        Me.Command17.SetIndex(Me._Command17_24, CType(24, Short))
        Me._Command17_24.Location = New System.Drawing.Point(0, 0)
        Me._Command17_24.Name = "_Command17_24"
        Me._Command17_24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Command17_24.Size = New System.Drawing.Size(29, 17)
        Me._Command17_24.TabIndex = 49
        Me._Command17_24.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._Command17_24.UseVisualStyleBackColor = False
        Me._Command17_22.BackColor = System.Drawing.SystemColors.Control
        Me._Command17_22.Cursor = System.Windows.Forms.Cursors.Default
        Me._Command17_22.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Command17_22.Image = CType(resources.GetObject("_Command17_22.Image"), System.Drawing.Image)
        Me.Command17.SetIndex(Me._Command17_22, CType(22, Short))
        Me._Command17_22.Location = New System.Drawing.Point(0, 0)
        Me._Command17_22.Name = "_Command17_22"
        Me._Command17_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Command17_22.Size = New System.Drawing.Size(29, 17)
        Me._Command17_22.TabIndex = 48
        Me._Command17_22.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._Command17_22.UseVisualStyleBackColor = False
        Me._Command17_21.BackColor = System.Drawing.SystemColors.Control
        Me._Command17_21.Cursor = System.Windows.Forms.Cursors.Default
        Me._Command17_21.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Command17_21.Image = CType(resources.GetObject("_Command17_21.Image"), System.Drawing.Image)
        Me.Command17.SetIndex(Me._Command17_21, CType(21, Short))
        Me._Command17_21.Location = New System.Drawing.Point(0, 0)
        Me._Command17_21.Name = "_Command17_21"
        Me._Command17_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Command17_21.Size = New System.Drawing.Size(29, 17)
        Me._Command17_21.TabIndex = 47
        Me._Command17_21.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._Command17_21.UseVisualStyleBackColor = False
        Me._Command17_20.BackColor = System.Drawing.SystemColors.Control
        Me._Command17_20.Cursor = System.Windows.Forms.Cursors.Default
        Me._Command17_20.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Command17_20.Image = CType(resources.GetObject("_Command17_20.Image"), System.Drawing.Image)
        Me.Command17.SetIndex(Me._Command17_20, CType(20, Short))
        Me._Command17_20.Location = New System.Drawing.Point(0, 0)
        Me._Command17_20.Name = "_Command17_20"
        Me._Command17_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Command17_20.Size = New System.Drawing.Size(29, 17)
        Me._Command17_20.TabIndex = 46
        Me._Command17_20.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._Command17_20.UseVisualStyleBackColor = False
        Me._Command17_19.BackColor = System.Drawing.SystemColors.Control
        Me._Command17_19.Cursor = System.Windows.Forms.Cursors.Default
        Me._Command17_19.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Command17_19.Image = CType(resources.GetObject("_Command17_19.Image"), System.Drawing.Image)
        Me.Command17.SetIndex(Me._Command17_19, CType(19, Short))
        Me._Command17_19.Location = New System.Drawing.Point(0, 0)
        Me._Command17_19.Name = "_Command17_19"
        Me._Command17_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Command17_19.Size = New System.Drawing.Size(29, 17)
        Me._Command17_19.TabIndex = 45
        Me._Command17_19.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._Command17_19.UseVisualStyleBackColor = False
        Me._Command17_27.BackColor = System.Drawing.SystemColors.Control
        Me._Command17_27.Cursor = System.Windows.Forms.Cursors.Default
        Me._Command17_27.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Command17_27.Image = CType(resources.GetObject("_Command17_27.Image"), System.Drawing.Image)
        Me.Command17.SetIndex(Me._Command17_27, CType(27, Short))
        Me._Command17_27.Location = New System.Drawing.Point(0, 0)
        Me._Command17_27.Name = "_Command17_27"
        Me._Command17_27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Command17_27.Size = New System.Drawing.Size(29, 17)
        Me._Command17_27.TabIndex = 44
        Me._Command17_27.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._Command17_27.UseVisualStyleBackColor = False
        Me._Command17_18.BackColor = System.Drawing.SystemColors.Control
        Me._Command17_18.Cursor = System.Windows.Forms.Cursors.Default
        Me._Command17_18.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Command17_18.Image = CType(resources.GetObject("_Command17_18.Image"), System.Drawing.Image)
        Me.Command17.SetIndex(Me._Command17_18, CType(18, Short))
        Me._Command17_18.Location = New System.Drawing.Point(0, 0)
        Me._Command17_18.Name = "_Command17_18"
        Me._Command17_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Command17_18.Size = New System.Drawing.Size(29, 17)
        Me._Command17_18.TabIndex = 43
        Me._Command17_18.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._Command17_18.UseVisualStyleBackColor = False
        Me._Command17_16.BackColor = System.Drawing.SystemColors.Control
        Me._Command17_16.Cursor = System.Windows.Forms.Cursors.Default
        Me._Command17_16.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Command17_16.Image = CType(resources.GetObject("_Command17_16.Image"), System.Drawing.Image)
        Me.Command17.SetIndex(Me._Command17_16, CType(16, Short))
        Me._Command17_16.Location = New System.Drawing.Point(394, 14)
        Me._Command17_16.Name = "_Command17_16"
        Me._Command17_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Command17_16.Size = New System.Drawing.Size(29, 17)
        Me._Command17_16.TabIndex = 42
        Me._Command17_16.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._Command17_16.UseVisualStyleBackColor = False
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(169, 85)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(10, 10)
        Me.Label4.TabIndex = 38
        Me.Label4.Text = "Label4"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label4.Visible = False
        Me.Picture3.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Picture3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Picture3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Picture3.Location = New System.Drawing.Point(115, 109)
        Me.Picture3.Name = "Picture3"
        Me.Picture3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture3.Size = New System.Drawing.Size(62, 35)
        Me.Picture3.TabIndex = 22
        Me.Picture3.TabStop = False
        Me.Picture3.Visible = False
        Me._ident_1.AutoSize = True
        Me._ident_1.BackColor = System.Drawing.Color.Transparent
        Me._ident_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._ident_1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me._ident_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ident.SetIndex(Me._ident_1, CType(1, Short))
        Me._ident_1.Location = New System.Drawing.Point(0, 0)
        Me._ident_1.Name = "_ident_1"
        Me._ident_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._ident_1.Size = New System.Drawing.Size(0, 13)
        Me._ident_1.TabIndex = 16
        Me._ident_0.AutoSize = True
        Me._ident_0.BackColor = System.Drawing.Color.Transparent
        Me._ident_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._ident_0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._ident_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ident.SetIndex(Me._ident_0, CType(0, Short))
        Me._ident_0.Location = New System.Drawing.Point(0, 0)
        Me._ident_0.Name = "_ident_0"
        Me._ident_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._ident_0.Size = New System.Drawing.Size(0, 13)
        Me._ident_0.TabIndex = 15
        Me._hline_1.BackColor = System.Drawing.Color.Black
        Me._hline_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._hline_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.hline.SetIndex(Me._hline_1, CType(1, Short))
        Me._hline_1.Location = New System.Drawing.Point(0, 0)
        Me._hline_1.Name = "_hline_1"
        Me._hline_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._hline_1.Size = New System.Drawing.Size(0, 13)
        Me._hline_1.TabIndex = 63
        Me._hline_1.Visible = False
        Me._hline_0.BackColor = System.Drawing.Color.Black
        Me._hline_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._hline_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.hline.SetIndex(Me._hline_0, CType(0, Short))
        Me._hline_0.Location = New System.Drawing.Point(0, 0)
        Me._hline_0.Name = "_hline_0"
        Me._hline_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._hline_0.Size = New System.Drawing.Size(0, 13)
        Me._hline_0.TabIndex = 64
        Me._hline_0.Visible = False
        Me._vline_1.BackColor = System.Drawing.Color.Black
        Me._vline_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._vline_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.vline.SetIndex(Me._vline_1, CType(1, Short))
        Me._vline_1.Location = New System.Drawing.Point(0, 0)
        Me._vline_1.Name = "_vline_1"
        Me._vline_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._vline_1.Size = New System.Drawing.Size(0, 13)
        Me._vline_1.TabIndex = 65
        Me._vline_1.Visible = False
        Me._vline_0.BackColor = System.Drawing.Color.Black
        Me._vline_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._vline_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.vline.SetIndex(Me._vline_0, CType(0, Short))
        Me._vline_0.Location = New System.Drawing.Point(0, 0)
        Me._vline_0.Name = "_vline_0"
        Me._vline_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._vline_0.Size = New System.Drawing.Size(0, 13)
        Me._vline_0.TabIndex = 66
        Me._vline_0.Visible = False
        Me.List6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.List6.Cursor = System.Windows.Forms.Cursors.Default
        Me.List6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.List6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.List6.ItemHeight = 16
        Me.List6.Location = New System.Drawing.Point(213, 168)
        Me.List6.Name = "List6"
        Me.List6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.List6.Size = New System.Drawing.Size(585, 36)
        Me.List6.TabIndex = 67
        Me.List6.Visible = False
        Me.Panel1.AutoScroll = True
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel1.Controls.Add(Me.Label59)
        Me.Panel1.Controls.Add(Me.Label58)
        Me.Panel1.Controls.Add(Me.Label57)
        Me.Panel1.Controls.Add(Me.Label54)
        Me.Panel1.Controls.Add(Me.Label53)
        Me.Panel1.Controls.Add(Me.Label52)
        Me.Panel1.Controls.Add(Me.Label45)
        Me.Panel1.Controls.Add(Me.Label44)
        Me.Panel1.Controls.Add(Me.Label43)
        Me.Panel1.Controls.Add(Me.Label38)
        Me.Panel1.Controls.Add(Me.Label37)
        Me.Panel1.Controls.Add(Me.lstspgtgtnephews2)
        Me.Panel1.Controls.Add(Me.lstspgtgtnephews)
        Me.Panel1.Controls.Add(Me.lstspgtnephews)
        Me.Panel1.Controls.Add(Me.lstspgtgtnephews1)
        Me.Panel1.Controls.Add(Me.lstgtgtnephews2)
        Me.Panel1.Controls.Add(Me.lstgtgtnephews1)
        Me.Panel1.Controls.Add(Me.lstspgtnephews2)
        Me.Panel1.Controls.Add(Me.lstspgtnephews1)
        Me.Panel1.Controls.Add(Me.lstgtnephews2)
        Me.Panel1.Controls.Add(Me.lstgtnephews1)
        Me.Panel1.Controls.Add(Me.lstspnephews2)
        Me.Panel1.Controls.Add(Me.lstspnephews1)
        Me.Panel1.Controls.Add(Me.lstnephews2)
        Me.Panel1.Controls.Add(Me.lstnephews1)
        Me.Panel1.Controls.Add(Me.lstmatcousins2)
        Me.Panel1.Controls.Add(Me.lstmatcousins1)
        Me.Panel1.Controls.Add(Me.lstpatcousins2)
        Me.Panel1.Controls.Add(Me.lstpatcousins1)
        Me.Panel1.Controls.Add(Me.lstspparents)
        Me.Panel1.Controls.Add(Me.lstspsiblings)
        Me.Panel1.Controls.Add(Me.lstspnephews)
        Me.Panel1.Controls.Add(Me.lstfpatgtgrparents)
        Me.Panel1.Controls.Add(Me.lstfmatgtgrparents)
        Me.Panel1.Controls.Add(Me.lstmpatgtgrparents)
        Me.Panel1.Controls.Add(Me.lstmmatgtgrparents)
        Me.Panel1.Controls.Add(Me.lstgtgtnephews)
        Me.Panel1.Controls.Add(Me.lstgtgrchildren)
        Me.Panel1.Controls.Add(Me.lstmmotcousins)
        Me.Panel1.Controls.Add(Me.lstfmotcousins)
        Me.Panel1.Controls.Add(Me.lstmmatgruncles)
        Me.Panel1.Controls.Add(Me.lstfmatgruncles)
        Me.Panel1.Controls.Add(Me.lstmfatcousins)
        Me.Panel1.Controls.Add(Me.lstffatcousins)
        Me.Panel1.Controls.Add(Me.lstmpatgruncles)
        Me.Panel1.Controls.Add(Me.lstfpatgruncles)
        Me.Panel1.Controls.Add(Me.lstmotcousins)
        Me.Panel1.Controls.Add(Me.lstfatcousins)
        Me.Panel1.Controls.Add(Me.lstmatremcousins)
        Me.Panel1.Controls.Add(Me.lstpatremcousins)
        Me.Panel1.Controls.Add(Me.lstmatcousins)
        Me.Panel1.Controls.Add(Me.lstpatcousins)
        Me.Panel1.Controls.Add(Me.lstmatgruncles)
        Me.Panel1.Controls.Add(Me.lstpatgruncles)
        Me.Panel1.Controls.Add(Me.lstmatuncles)
        Me.Panel1.Controls.Add(Me.lstpatuncles)
        Me.Panel1.Controls.Add(Me.lstgrchildren)
        Me.Panel1.Controls.Add(Me.lstgtnephews)
        Me.Panel1.Controls.Add(Me.lstchildren)
        Me.Panel1.Controls.Add(Me.lstnephews)
        Me.Panel1.Controls.Add(Me.lstsiblings)
        Me.Panel1.Controls.Add(Me.lstpartners)
        Me.Panel1.Controls.Add(Me.Label32)
        Me.Panel1.Controls.Add(Me.Label31)
        Me.Panel1.Controls.Add(Me.Label30)
        Me.Panel1.Controls.Add(Me.Label29)
        Me.Panel1.Controls.Add(Me.Label28)
        Me.Panel1.Controls.Add(Me.Label27)
        Me.Panel1.Controls.Add(Me.Label26)
        Me.Panel1.Controls.Add(Me.Label25)
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Controls.Add(Me.lblmatgrfather)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label23)
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.lblmatgrmother)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.lblpatgrmother)
        Me.Panel1.Controls.Add(Me.lblpatgrfather)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label33)
        Me.Panel1.Controls.Add(Me.Label34)
        Me.Panel1.Controls.Add(Me.lblmother)
        Me.Panel1.Controls.Add(Me.lblfather)
        Me.Panel1.Controls.Add(Me.Label35)
        Me.Panel1.Controls.Add(Me.Label36)
        Me.Panel1.Controls.Add(Me.lblsubject)
        Me.Panel1.Controls.Add(Me.Label39)
        Me.Panel1.Controls.Add(Me.Label40)
        Me.Panel1.Controls.Add(Me.Label41)
        Me.Panel1.Controls.Add(Me.Label42)
        Me.Panel1.Controls.Add(Me.Label46)
        Me.Panel1.Controls.Add(Me.Label47)
        Me.Panel1.Controls.Add(Me.Label48)
        Me.Panel1.Controls.Add(Me.Label49)
        Me.Panel1.Controls.Add(Me.Label50)
        Me.Panel1.Controls.Add(Me.Label51)
        Me.Panel1.Controls.Add(Me.Label55)
        Me.Panel1.Controls.Add(Me.Label56)
        Me.Panel1.Controls.Add(Me.Label60)
        Me.Panel1.Controls.Add(Me.Label61)
        Me.Panel1.Controls.Add(Me.Label62)
        Me.Panel1.Controls.Add(Me.Label63)
        Me.Panel1.Controls.Add(Me.Label64)
        Me.Panel1.Controls.Add(Me.Label65)
        Me.Panel1.Controls.Add(Me.Label66)
        Me.Panel1.Controls.Add(Me.Label67)
        Me.Panel1.Controls.Add(Me.Label68)
        Me.Panel1.Location = New System.Drawing.Point(0, 312)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1018, 392)
        Me.Panel1.TabIndex = 66
        Me.Panel1.Visible = False
        Me.Label59.BackColor = System.Drawing.Color.Black
        Me.Label59.ForeColor = System.Drawing.Color.Transparent
        Me.Label59.Location = New System.Drawing.Point(631, 141)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(86, 2)
        Me.Label59.TabIndex = 204
        Me.Label58.BackColor = System.Drawing.Color.Black
        Me.Label58.ForeColor = System.Drawing.Color.Transparent
        Me.Label58.Location = New System.Drawing.Point(244, 140)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(86, 2)
        Me.Label58.TabIndex = 203
        Me.Label57.BackColor = System.Drawing.Color.Black
        Me.Label57.ForeColor = System.Drawing.Color.Transparent
        Me.Label57.Location = New System.Drawing.Point(287, 245)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(138, 2)
        Me.Label57.TabIndex = 202
        Me.Label54.BackColor = System.Drawing.Color.Red
        Me.Label54.ForeColor = System.Drawing.Color.Transparent
        Me.Label54.Location = New System.Drawing.Point(426, 245)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(50, 2)
        Me.Label54.TabIndex = 199
        Me.Label53.BackColor = System.Drawing.Color.Red
        Me.Label53.ForeColor = System.Drawing.Color.Transparent
        Me.Label53.Location = New System.Drawing.Point(545, 141)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(86, 2)
        Me.Label53.TabIndex = 198
        Me.Label52.BackColor = System.Drawing.Color.Red
        Me.Label52.ForeColor = System.Drawing.Color.Transparent
        Me.Label52.Location = New System.Drawing.Point(330, 140)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(79, 2)
        Me.Label52.TabIndex = 197
        Me.Label45.BackColor = System.Drawing.Color.Red
        Me.Label45.ForeColor = System.Drawing.Color.Transparent
        Me.Label45.Location = New System.Drawing.Point(477, 189)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(2, 58)
        Me.Label45.TabIndex = 190
        Me.Label44.BackColor = System.Drawing.Color.Red
        Me.Label44.ForeColor = System.Drawing.Color.Transparent
        Me.Label44.Location = New System.Drawing.Point(628, 112)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(2, 30)
        Me.Label44.TabIndex = 189
        Me.Label43.BackColor = System.Drawing.Color.Red
        Me.Label43.ForeColor = System.Drawing.Color.Transparent
        Me.Label43.Location = New System.Drawing.Point(328, 112)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(2, 30)
        Me.Label43.TabIndex = 188
        Me.Label38.BackColor = System.Drawing.Color.Black
        Me.Label38.ForeColor = System.Drawing.Color.Transparent
        Me.Label38.Location = New System.Drawing.Point(710, 74)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(190, 2)
        Me.Label38.TabIndex = 183
        Me.Label37.BackColor = System.Drawing.Color.Black
        Me.Label37.ForeColor = System.Drawing.Color.Transparent
        Me.Label37.Location = New System.Drawing.Point(88, 76)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(164, 2)
        Me.Label37.TabIndex = 182
        Me.lstspgtgtnephews2.BackColor = System.Drawing.SystemColors.Window
        Me.lstspgtgtnephews2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstspgtgtnephews2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstspgtgtnephews2.Location = New System.Drawing.Point(691, 518)
        Me.lstspgtgtnephews2.Name = "lstspgtgtnephews2"
        Me.lstspgtgtnephews2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstspgtgtnephews2.Size = New System.Drawing.Size(74, 17)
        Me.lstspgtgtnephews2.TabIndex = 181
        Me.lstspgtgtnephews2.Visible = False
        Me.lstspgtgtnephews.BackColor = System.Drawing.SystemColors.Window
        Me.lstspgtgtnephews.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstspgtgtnephews.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstspgtgtnephews.Location = New System.Drawing.Point(632, 496)
        Me.lstspgtgtnephews.Name = "lstspgtgtnephews"
        Me.lstspgtgtnephews.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstspgtgtnephews.Size = New System.Drawing.Size(160, 43)
        Me.lstspgtgtnephews.TabIndex = 158
        Me.lstspgtnephews.BackColor = System.Drawing.SystemColors.Window
        Me.lstspgtnephews.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstspgtnephews.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstspgtnephews.Location = New System.Drawing.Point(632, 418)
        Me.lstspgtnephews.Name = "lstspgtnephews"
        Me.lstspgtnephews.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstspgtnephews.Size = New System.Drawing.Size(160, 56)
        Me.lstspgtnephews.TabIndex = 157
        Me.lstspgtgtnephews1.BackColor = System.Drawing.SystemColors.Window
        Me.lstspgtgtnephews1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstspgtgtnephews1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstspgtgtnephews1.Location = New System.Drawing.Point(618, 518)
        Me.lstspgtgtnephews1.Name = "lstspgtgtnephews1"
        Me.lstspgtgtnephews1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstspgtgtnephews1.Size = New System.Drawing.Size(75, 17)
        Me.lstspgtgtnephews1.TabIndex = 180
        Me.lstspgtgtnephews1.Visible = False
        Me.lstgtgtnephews2.BackColor = System.Drawing.SystemColors.Window
        Me.lstgtgtnephews2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstgtgtnephews2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstgtgtnephews2.Location = New System.Drawing.Point(329, 518)
        Me.lstgtgtnephews2.Name = "lstgtgtnephews2"
        Me.lstgtgtnephews2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstgtgtnephews2.Size = New System.Drawing.Size(60, 17)
        Me.lstgtgtnephews2.TabIndex = 179
        Me.lstgtgtnephews2.Visible = False
        Me.lstgtgtnephews1.BackColor = System.Drawing.SystemColors.Window
        Me.lstgtgtnephews1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstgtgtnephews1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstgtgtnephews1.Location = New System.Drawing.Point(254, 518)
        Me.lstgtgtnephews1.Name = "lstgtgtnephews1"
        Me.lstgtgtnephews1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstgtgtnephews1.Size = New System.Drawing.Size(75, 17)
        Me.lstgtgtnephews1.TabIndex = 178
        Me.lstgtgtnephews1.Visible = False
        Me.lstspgtnephews2.BackColor = System.Drawing.SystemColors.Window
        Me.lstspgtnephews2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstspgtnephews2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstspgtnephews2.Location = New System.Drawing.Point(699, 469)
        Me.lstspgtnephews2.Name = "lstspgtnephews2"
        Me.lstspgtnephews2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstspgtnephews2.Size = New System.Drawing.Size(76, 17)
        Me.lstspgtnephews2.TabIndex = 177
        Me.lstspgtnephews2.Visible = False
        Me.lstspgtnephews1.BackColor = System.Drawing.SystemColors.Window
        Me.lstspgtnephews1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstspgtnephews1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstspgtnephews1.Location = New System.Drawing.Point(620, 469)
        Me.lstspgtnephews1.Name = "lstspgtnephews1"
        Me.lstspgtnephews1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstspgtnephews1.Size = New System.Drawing.Size(77, 17)
        Me.lstspgtnephews1.TabIndex = 176
        Me.lstspgtnephews1.Visible = False
        Me.lstgtnephews2.BackColor = System.Drawing.SystemColors.Window
        Me.lstgtnephews2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstgtnephews2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstgtnephews2.Location = New System.Drawing.Point(323, 465)
        Me.lstgtnephews2.Name = "lstgtnephews2"
        Me.lstgtnephews2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstgtnephews2.Size = New System.Drawing.Size(66, 17)
        Me.lstgtnephews2.TabIndex = 175
        Me.lstgtnephews2.Visible = False
        Me.lstgtnephews1.BackColor = System.Drawing.SystemColors.Window
        Me.lstgtnephews1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstgtnephews1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstgtnephews1.Location = New System.Drawing.Point(254, 465)
        Me.lstgtnephews1.Name = "lstgtnephews1"
        Me.lstgtnephews1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstgtnephews1.Size = New System.Drawing.Size(71, 17)
        Me.lstgtnephews1.TabIndex = 174
        Me.lstgtnephews1.Visible = False
        Me.lstspnephews2.BackColor = System.Drawing.SystemColors.Window
        Me.lstspnephews2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstspnephews2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstspnephews2.Location = New System.Drawing.Point(691, 381)
        Me.lstspnephews2.Name = "lstspnephews2"
        Me.lstspnephews2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstspnephews2.Size = New System.Drawing.Size(72, 17)
        Me.lstspnephews2.TabIndex = 173
        Me.lstspnephews2.Visible = False
        Me.lstspnephews1.BackColor = System.Drawing.SystemColors.Window
        Me.lstspnephews1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstspnephews1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstspnephews1.Location = New System.Drawing.Point(618, 375)
        Me.lstspnephews1.Name = "lstspnephews1"
        Me.lstspnephews1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstspnephews1.Size = New System.Drawing.Size(72, 17)
        Me.lstspnephews1.TabIndex = 172
        Me.lstspnephews1.Visible = False
        Me.lstnephews2.BackColor = System.Drawing.SystemColors.Window
        Me.lstnephews2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstnephews2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstnephews2.Location = New System.Drawing.Point(328, 365)
        Me.lstnephews2.Name = "lstnephews2"
        Me.lstnephews2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstnephews2.Size = New System.Drawing.Size(61, 17)
        Me.lstnephews2.TabIndex = 171
        Me.lstnephews2.Visible = False
        Me.lstnephews1.BackColor = System.Drawing.SystemColors.Window
        Me.lstnephews1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstnephews1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstnephews1.Location = New System.Drawing.Point(255, 370)
        Me.lstnephews1.Name = "lstnephews1"
        Me.lstnephews1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstnephews1.Size = New System.Drawing.Size(63, 17)
        Me.lstnephews1.TabIndex = 170
        Me.lstnephews1.Visible = False
        Me.lstmatcousins2.BackColor = System.Drawing.SystemColors.Window
        Me.lstmatcousins2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstmatcousins2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstmatcousins2.Location = New System.Drawing.Point(834, 329)
        Me.lstmatcousins2.Name = "lstmatcousins2"
        Me.lstmatcousins2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstmatcousins2.Size = New System.Drawing.Size(91, 30)
        Me.lstmatcousins2.TabIndex = 169
        Me.lstmatcousins2.Visible = False
        Me.lstmatcousins1.BackColor = System.Drawing.SystemColors.Window
        Me.lstmatcousins1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstmatcousins1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstmatcousins1.Location = New System.Drawing.Point(801, 298)
        Me.lstmatcousins1.Name = "lstmatcousins1"
        Me.lstmatcousins1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstmatcousins1.Size = New System.Drawing.Size(86, 30)
        Me.lstmatcousins1.TabIndex = 168
        Me.lstmatcousins1.Visible = False
        Me.lstpatcousins2.BackColor = System.Drawing.SystemColors.Window
        Me.lstpatcousins2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstpatcousins2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstpatcousins2.Location = New System.Drawing.Point(97, 313)
        Me.lstpatcousins2.Name = "lstpatcousins2"
        Me.lstpatcousins2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstpatcousins2.Size = New System.Drawing.Size(94, 30)
        Me.lstpatcousins2.TabIndex = 167
        Me.lstpatcousins2.Visible = False
        Me.lstpatcousins1.BackColor = System.Drawing.SystemColors.Window
        Me.lstpatcousins1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstpatcousins1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstpatcousins1.Location = New System.Drawing.Point(8, 313)
        Me.lstpatcousins1.Name = "lstpatcousins1"
        Me.lstpatcousins1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstpatcousins1.Size = New System.Drawing.Size(88, 30)
        Me.lstpatcousins1.TabIndex = 166
        Me.lstpatcousins1.Visible = False
        Me.lstspparents.BackColor = System.Drawing.SystemColors.Window
        Me.lstspparents.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstspparents.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstspparents.Location = New System.Drawing.Point(550, 229)
        Me.lstspparents.Name = "lstspparents"
        Me.lstspparents.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstspparents.Size = New System.Drawing.Size(160, 30)
        Me.lstspparents.TabIndex = 160
        Me.lstspsiblings.BackColor = System.Drawing.SystemColors.Window
        Me.lstspsiblings.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstspsiblings.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstspsiblings.Location = New System.Drawing.Point(632, 278)
        Me.lstspsiblings.Name = "lstspsiblings"
        Me.lstspsiblings.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstspsiblings.Size = New System.Drawing.Size(160, 43)
        Me.lstspsiblings.TabIndex = 159
        Me.lstspnephews.BackColor = System.Drawing.SystemColors.Window
        Me.lstspnephews.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstspnephews.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstspnephews.Location = New System.Drawing.Point(632, 339)
        Me.lstspnephews.Name = "lstspnephews"
        Me.lstspnephews.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstspnephews.Size = New System.Drawing.Size(160, 56)
        Me.lstspnephews.TabIndex = 156
        Me.lstfpatgtgrparents.BackColor = System.Drawing.SystemColors.Window
        Me.lstfpatgtgrparents.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstfpatgtgrparents.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstfpatgtgrparents.Location = New System.Drawing.Point(133, 40)
        Me.lstfpatgtgrparents.Name = "lstfpatgtgrparents"
        Me.lstfpatgtgrparents.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstfpatgtgrparents.Size = New System.Drawing.Size(170, 30)
        Me.lstfpatgtgrparents.TabIndex = 113
        Me.lstfmatgtgrparents.BackColor = System.Drawing.SystemColors.Window
        Me.lstfmatgtgrparents.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstfmatgtgrparents.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstfmatgtgrparents.Location = New System.Drawing.Point(500, 40)
        Me.lstfmatgtgrparents.Name = "lstfmatgtgrparents"
        Me.lstfmatgtgrparents.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstfmatgtgrparents.Size = New System.Drawing.Size(170, 30)
        Me.lstfmatgtgrparents.TabIndex = 117
        Me.lstmpatgtgrparents.BackColor = System.Drawing.SystemColors.Window
        Me.lstmpatgtgrparents.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstmpatgtgrparents.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstmpatgtgrparents.Location = New System.Drawing.Point(316, 40)
        Me.lstmpatgtgrparents.Name = "lstmpatgtgrparents"
        Me.lstmpatgtgrparents.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstmpatgtgrparents.Size = New System.Drawing.Size(170, 30)
        Me.lstmpatgtgrparents.TabIndex = 114
    End Sub
#End Region
End Class
