Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        '
        'mnustripancest
        '
        Me.mnustripancest.Text = "Show ancestry chart"
        '
        'mnustripgroup
        '
        Me.mnustripgroup.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnustripgroup.Name = "mnustripgroup"
        Me.mnustripgroup.Size = New System.Drawing.Size(307, 22)
        Me.mnustripgroup.Text = "Show Wide Family Group"
        '
        'mnustripblank2
        '
        Me.mnustripblank2.Name = "mnustripblank2"
        Me.mnustripblank2.Size = New System.Drawing.Size(304, 6)
        '
        'mnustripfind
        '
        Me.mnustripfind.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnustripfind.Name = "mnustripfind"
        Me.mnustripfind.Size = New System.Drawing.Size(307, 22)
        Me.mnustripfind.Text = "Find relationship with ...."
        '
        'mnustripallrel
        '
        Me.mnustripallrel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnustripallrel.Name = "mnustripallrel"
        Me.mnustripallrel.Size = New System.Drawing.Size(307, 22)
        Me.mnustripallrel.Text = "Show ALL relatives"
        '
        'mnustripblank4
        '
        Me.mnustripblank4.Name = "mnustripblank4"
        Me.mnustripblank4.Size = New System.Drawing.Size(304, 6)
        Me.mnustripblank4.Visible = False
        '
        'mnustriptradp
        '
        Me.mnustriptradp.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnustriptradp.Name = "mnustriptradp"
        Me.mnustriptradp.Size = New System.Drawing.Size(307, 22)
        Me.mnustriptradp.Text = "Print traditional family tree (preview)"
        Me.mnustriptradp.Visible = False
        '
        'mnustripdescp
        '
        Me.mnustripdescp.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnustripdescp.Name = "mnustripdescp"
        Me.mnustripdescp.Size = New System.Drawing.Size(307, 22)
        Me.mnustripdescp.Text = "Print compact descendants chart (preview)"
        Me.mnustripdescp.Visible = False
        '
        'mnustripblank3
        '
        Me.mnustripblank3.Name = "mnustripblank3"
        Me.mnustripblank3.Size = New System.Drawing.Size(304, 6)
        '
        'mnustripedit
        '
        Me.mnustripedit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnustripedit.Name = "mnustripedit"
        Me.mnustripedit.Size = New System.Drawing.Size(307, 22)
        Me.mnustripedit.Text = "Edit Display/Chart"
        Me.mnustripedit.Visible = False
        '
        'mnustriphigh
        '
        Me.mnustriphigh.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnustriphigh.Name = "mnustriphigh"
        Me.mnustriphigh.Size = New System.Drawing.Size(307, 22)
        Me.mnustriphigh.Text = "Highlight Individual on Printout"
        '
        'mnustriphide
        '
        Me.mnustriphide.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnustriphide.Name = "mnustriphide"
        Me.mnustriphide.Size = New System.Drawing.Size(307, 22)
        Me.mnustriphide.Text = "Hide Individual's Descendants"
        '
        'mnustriprefresh
        '
        Me.mnustriprefresh.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnustriprefresh.Name = "mnustriprefresh"
        Me.mnustriprefresh.Size = New System.Drawing.Size(307, 22)
        Me.mnustriprefresh.Text = "Refresh Display"
        Me.mnustriprefresh.Visible = False
        '
        'mnustripbranch
        '
        Me.mnustripbranch.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnustripbranch.Name = "mnustripbranch"
        Me.mnustripbranch.Size = New System.Drawing.Size(307, 22)
        Me.mnustripbranch.Text = "Save Branch GEDCOM file"
        Me.mnustripbranch.Visible = False
        '
        'mnustripblank5
        '
        Me.mnustripblank5.Name = "mnustripblank5"
        Me.mnustripblank5.Size = New System.Drawing.Size(304, 6)
        Me.mnustripblank5.Visible = False
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(321, 22)
        Me.ToolStripMenuItem3.Text = "Show details"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Enabled = False
        Me.ToolStripMenuItem4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(321, 22)
        Me.ToolStripMenuItem4.Text = "Show photos"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(318, 6)
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(321, 22)
        Me.ToolStripMenuItem5.Text = "Show traditional family tree"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(321, 22)
        Me.ToolStripMenuItem6.Text = "Show compact descendants chart"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(321, 22)
        Me.ToolStripMenuItem7.Text = "Show ancestry chart"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(321, 22)
        Me.ToolStripMenuItem8.Text = "Show Wide Family Group"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(318, 6)
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(321, 22)
        Me.ToolStripMenuItem9.Text = "Find relationship with ...."
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(321, 22)
        Me.ToolStripMenuItem10.Text = "Show ALL relatives"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(318, 6)
        Me.ToolStripSeparator3.Visible = False
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(321, 22)
        Me.ToolStripMenuItem11.Text = "Print traditional family tree (preview)"
        Me.ToolStripMenuItem11.Visible = False
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(321, 22)
        Me.ToolStripMenuItem12.Text = "Print compact descendants chart (preview)"
        Me.ToolStripMenuItem12.Visible = False
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(318, 6)
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(321, 22)
        Me.ToolStripMenuItem13.Text = "Edit Display/Chart"
        Me.ToolStripMenuItem13.Visible = False
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(321, 22)
        Me.ToolStripMenuItem14.Text = "Highlight Individual on Printout"
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Size = New System.Drawing.Size(321, 22)
        Me.ToolStripMenuItem15.Text = "Hide Individual's Descendants"
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Size = New System.Drawing.Size(321, 22)
        Me.ToolStripMenuItem16.Text = "Refresh Display"
        Me.ToolStripMenuItem16.Visible = False
        '
        'ToolStripMenuItem17
        '
        Me.ToolStripMenuItem17.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem17.Name = "ToolStripMenuItem17"
        Me.ToolStripMenuItem17.Size = New System.Drawing.Size(321, 22)
        Me.ToolStripMenuItem17.Text = "Save Branch GEDCOM file"
        Me.ToolStripMenuItem17.Visible = False
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(318, 6)
        '
        'ToolStripMenuItem18
        '
        Me.ToolStripMenuItem18.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem18.Name = "ToolStripMenuItem18"
        Me.ToolStripMenuItem18.Size = New System.Drawing.Size(321, 22)
        Me.ToolStripMenuItem18.Text = "Add individual to favourites list"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.ToolStripSeparator1, Me.ToolStripMenuItem5, Me.ToolStripMenuItem6, Me.ToolStripMenuItem7, Me.ToolStripMenuItem8, Me.ToolStripSeparator2, Me.ToolStripMenuItem9, Me.ToolStripMenuItem10, Me.ToolStripSeparator3, Me.ToolStripMenuItem11, Me.ToolStripMenuItem12, Me.ToolStripSeparator4, Me.ToolStripMenuItem13, Me.ToolStripMenuItem14, Me.ToolStripMenuItem15, Me.ToolStripMenuItem16, Me.ToolStripMenuItem17, Me.ToolStripSeparator5, Me.ToolStripMenuItem18})
        Me.ToolStripMenuItem2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(185, 22)
        Me.ToolStripMenuItem2.Text = "Individual pop up"
        Me.ToolStripMenuItem2.Visible = False
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label69.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(384, 285)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(52, 15)
        Me.Label69.TabIndex = 67
        Me.Label69.Text = "Label69"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Grid3
        '
        Me.Grid3.AllowUserToAddRows = False
        Me.Grid3.AllowUserToDeleteRows = False
        Me.Grid3.AllowUserToResizeColumns = False
        Me.Grid3.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid3.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.Grid3.BackgroundColor = System.Drawing.Color.White
        Me.Grid3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Grid3.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.Grid3.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.Grid3.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid3.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.Grid3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid3.ColumnHeadersVisible = False
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grid3.DefaultCellStyle = DataGridViewCellStyle3
        Me.Grid3.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Grid3.Location = New System.Drawing.Point(156, 164)
        Me.Grid3.Name = "Grid3"
        Me.Grid3.RowHeadersVisible = False
        Me.Grid3.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.White
        Me.Grid3.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.Grid3.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grid3.ShowCellToolTips = False
        Me.Grid3.ShowEditingIcon = False
        Me.Grid3.Size = New System.Drawing.Size(49, 39)
        Me.Grid3.TabIndex = 68
        Me.Grid3.Visible = False
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnumyfiles_1, Me._mnumyfiles_2, Me._mnumyfiles_3, Me._mnumyfiles_4, Me._mnumyfiles_5})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(109, 114)
        '
        '_mnumyfiles_1
        '
        Me.mnumyfiles.SetIndex(Me._mnumyfiles_1, CType(1, Short))
        Me._mnumyfiles_1.Name = "_mnumyfiles_1"
        Me._mnumyfiles_1.Size = New System.Drawing.Size(108, 22)
        Me._mnumyfiles_1.Text = "myfile1"
        '
        '_mnumyfiles_2
        '
        Me.mnumyfiles.SetIndex(Me._mnumyfiles_2, CType(2, Short))
        Me._mnumyfiles_2.Name = "_mnumyfiles_2"
        Me._mnumyfiles_2.Size = New System.Drawing.Size(108, 22)
        Me._mnumyfiles_2.Text = "myfile2"
        '
        '_mnumyfiles_3
        '
        Me.mnumyfiles.SetIndex(Me._mnumyfiles_3, CType(3, Short))
        Me._mnumyfiles_3.Name = "_mnumyfiles_3"
        Me._mnumyfiles_3.Size = New System.Drawing.Size(108, 22)
        Me._mnumyfiles_3.Text = "myfile3"
        '
        '_mnumyfiles_4
        '
        Me.mnumyfiles.SetIndex(Me._mnumyfiles_4, CType(4, Short))
        Me._mnumyfiles_4.Name = "_mnumyfiles_4"
        Me._mnumyfiles_4.Size = New System.Drawing.Size(108, 22)
        Me._mnumyfiles_4.Text = "myfile4"
        '
        '_mnumyfiles_5
        '
        Me.mnumyfiles.SetIndex(Me._mnumyfiles_5, CType(5, Short))
        Me._mnumyfiles_5.Name = "_mnumyfiles_5"
        Me._mnumyfiles_5.Size = New System.Drawing.Size(108, 22)
        Me._mnumyfiles_5.Text = "myfile5"
        Me._mnumyfiles_5.Visible = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.CancelButton = Me.cmdcancel
        Me.ClientSize = New System.Drawing.Size(863, 456)
        Me.Controls.Add(Me.Grid3)
        Me.Controls.Add(Me.List6)
        Me.Controls.Add(Me.Label69)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.List5)
        Me.Controls.Add(Me.Text2)
        Me.Controls.Add(Me.Picture2)
        Me.Controls.Add(Me.List4)
        Me.Controls.Add(Me.List3)
        Me.Controls.Add(Me.Text1)
        Me.Controls.Add(Me.List2)
        Me.Controls.Add(Me.List1)
        Me.Controls.Add(Me.oldgrid3)
        Me.Controls.Add(Me.Image16)
        Me.Controls.Add(Me.oldgrid1)
        Me.Controls.Add(Me._person_2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.MainMenu1)
        Me.Controls.Add(Me.Picture1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(6, 247)
        Me.MinimumSize = New System.Drawing.Size(600, 396)
        Me.Name = "Form1"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Teltaro v5.02  (Unregistered)"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.Image28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imagewfg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.Picture2.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        CType(Me.Image27, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        CType(Me.Image19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image29, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.Picture3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.oldgrid3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.oldgrid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Command17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ident, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hline, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vline, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mnurecentfile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.person, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.Grid3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip2.ResumeLayout(False)
        CType(Me.mnumyfiles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
