<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form12
Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents mnufind As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuhelp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents lsthidden As System.Windows.Forms.ListBox
    Public WithEvents cmdcancel As System.Windows.Forms.Button
    Public WithEvents cmdgoto As System.Windows.Forms.Button
    Public WithEvents lstfound As System.Windows.Forms.ListBox
    Public WithEvents cmdfind As System.Windows.Forms.Button
    Public WithEvents txtsearch As System.Windows.Forms.TextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.mnuhelp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnufind = New System.Windows.Forms.ToolStripMenuItem
        Me.lsthidden = New System.Windows.Forms.ListBox
        Me.cmdcancel = New System.Windows.Forms.Button
        Me.cmdgoto = New System.Windows.Forms.Button
        Me.lstfound = New System.Windows.Forms.ListBox
        Me.cmdfind = New System.Windows.Forms.Button
        Me.txtsearch = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.MainMenu1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuhelp})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Padding = New System.Windows.Forms.Padding(8, 2, 0, 2)
        Me.MainMenu1.Size = New System.Drawing.Size(511, 25)
        Me.MainMenu1.TabIndex = 8
        '
        'mnuhelp
        '
        Me.mnuhelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnufind})
        Me.mnuhelp.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuhelp.Name = "mnuhelp"
        Me.mnuhelp.Size = New System.Drawing.Size(49, 21)
        Me.mnuhelp.Text = "&Help"
        '
        'mnufind
        '
        Me.mnufind.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnufind.Name = "mnufind"
        Me.mnufind.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.mnufind.Size = New System.Drawing.Size(201, 22)
        Me.mnufind.Text = "&Find and Go To"
        '
        'lsthidden
        '
        Me.lsthidden.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lsthidden.Cursor = System.Windows.Forms.Cursors.Default
        Me.lsthidden.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lsthidden.ItemHeight = 16
        Me.lsthidden.Location = New System.Drawing.Point(8, 159)
        Me.lsthidden.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.lsthidden.Name = "lsthidden"
        Me.lsthidden.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lsthidden.Size = New System.Drawing.Size(23, 84)
        Me.lsthidden.TabIndex = 7
        Me.lsthidden.Visible = False
        '
        'cmdcancel
        '
        Me.cmdcancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdcancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdcancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdcancel.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.cmdcancel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdcancel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdcancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdcancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdcancel.Location = New System.Drawing.Point(407, 228)
        Me.cmdcancel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdcancel.Name = "cmdcancel"
        Me.cmdcancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdcancel.Size = New System.Drawing.Size(84, 32)
        Me.cmdcancel.TabIndex = 5
        Me.cmdcancel.Text = "Cancel"
        Me.cmdcancel.UseVisualStyleBackColor = False
        '
        'cmdgoto
        '
        Me.cmdgoto.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdgoto.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdgoto.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdgoto.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdgoto.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdgoto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdgoto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdgoto.Location = New System.Drawing.Point(407, 158)
        Me.cmdgoto.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdgoto.Name = "cmdgoto"
        Me.cmdgoto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdgoto.Size = New System.Drawing.Size(84, 32)
        Me.cmdgoto.TabIndex = 4
        Me.cmdgoto.Text = "Go To"
        Me.cmdgoto.UseVisualStyleBackColor = False
        '
        'lstfound
        '
        Me.lstfound.BackColor = System.Drawing.Color.White
        Me.lstfound.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstfound.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstfound.ItemHeight = 16
        Me.lstfound.Location = New System.Drawing.Point(33, 156)
        Me.lstfound.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.lstfound.Name = "lstfound"
        Me.lstfound.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstfound.Size = New System.Drawing.Size(341, 84)
        Me.lstfound.TabIndex = 3
        '
        'cmdfind
        '
        Me.cmdfind.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdfind.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdfind.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdfind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdfind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdfind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdfind.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdfind.Location = New System.Drawing.Point(407, 89)
        Me.cmdfind.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdfind.Name = "cmdfind"
        Me.cmdfind.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdfind.Size = New System.Drawing.Size(84, 32)
        Me.cmdfind.TabIndex = 2
        Me.cmdfind.Text = "Find"
        Me.cmdfind.UseVisualStyleBackColor = False
        '
        'txtsearch
        '
        Me.txtsearch.AcceptsReturn = True
        Me.txtsearch.BackColor = System.Drawing.Color.White
        Me.txtsearch.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtsearch.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtsearch.Location = New System.Drawing.Point(33, 89)
        Me.txtsearch.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtsearch.MaxLength = 0
        Me.txtsearch.Name = "txtsearch"
        Me.txtsearch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtsearch.Size = New System.Drawing.Size(343, 22)
        Me.txtsearch.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(33, 278)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(456, 30)
        Me.Label2.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(33, 55)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(336, 26)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Enter Name or ID Number to be searched for"
        '
        'Form12
        '
        Me.AcceptButton = Me.cmdfind
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CancelButton = Me.cmdcancel
        Me.ClientSize = New System.Drawing.Size(511, 319)
        Me.ControlBox = False
        Me.Controls.Add(Me.lsthidden)
        Me.Controls.Add(Me.cmdcancel)
        Me.Controls.Add(Me.cmdgoto)
        Me.Controls.Add(Me.lstfound)
        Me.Controls.Add(Me.cmdfind)
        Me.Controls.Add(Me.txtsearch)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(10, 63)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.Name = "Form12"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "Find a Record"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
