Partial Class Form1
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        '
        'lstmmatgtgrparents
        '
        Me.lstmmatgtgrparents.BackColor = System.Drawing.SystemColors.Window
        Me.lstmmatgtgrparents.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstmmatgtgrparents.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstmmatgtgrparents.Location = New System.Drawing.Point(681, 40)
        Me.lstmmatgtgrparents.Name = "lstmmatgtgrparents"
        Me.lstmmatgtgrparents.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstmmatgtgrparents.Size = New System.Drawing.Size(170, 30)
        Me.lstmmatgtgrparents.TabIndex = 118
        '
        'lstgtgtnephews
        '
        Me.lstgtgtnephews.BackColor = System.Drawing.SystemColors.Window
        Me.lstgtgtnephews.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstgtgtnephews.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstgtgtnephews.Location = New System.Drawing.Point(207, 496)
        Me.lstgtgtnephews.Name = "lstgtgtnephews"
        Me.lstgtgtnephews.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstgtgtnephews.Size = New System.Drawing.Size(160, 43)
        Me.lstgtgtnephews.TabIndex = 100
        '
        'lstgtgrchildren
        '
        Me.lstgtgrchildren.BackColor = System.Drawing.SystemColors.Window
        Me.lstgtgrchildren.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstgtgrchildren.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstgtgrchildren.Location = New System.Drawing.Point(423, 496)
        Me.lstgtgrchildren.Name = "lstgtgrchildren"
        Me.lstgtgrchildren.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstgtgrchildren.Size = New System.Drawing.Size(160, 43)
        Me.lstgtgrchildren.TabIndex = 96
        '
        'lstmmotcousins
        '
        Me.lstmmotcousins.BackColor = System.Drawing.SystemColors.Window
        Me.lstmmotcousins.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstmmotcousins.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstmmotcousins.Location = New System.Drawing.Point(853, 219)
        Me.lstmmotcousins.Name = "lstmmotcousins"
        Me.lstmmotcousins.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstmmotcousins.Size = New System.Drawing.Size(91, 17)
        Me.lstmmotcousins.TabIndex = 151
        Me.lstmmotcousins.Visible = False
        '
        'lstfmotcousins
        '
        Me.lstfmotcousins.BackColor = System.Drawing.SystemColors.Window
        Me.lstfmotcousins.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstfmotcousins.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstfmotcousins.Location = New System.Drawing.Point(808, 194)
        Me.lstfmotcousins.Name = "lstfmotcousins"
        Me.lstfmotcousins.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstfmotcousins.Size = New System.Drawing.Size(91, 17)
        Me.lstfmotcousins.TabIndex = 150
        Me.lstfmotcousins.Visible = False
        '
        'lstmmatgruncles
        '
        Me.lstmmatgruncles.BackColor = System.Drawing.SystemColors.Window
        Me.lstmmatgruncles.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstmmatgruncles.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstmmatgruncles.Location = New System.Drawing.Point(851, 117)
        Me.lstmmatgruncles.Name = "lstmmatgruncles"
        Me.lstmmatgruncles.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstmmatgruncles.Size = New System.Drawing.Size(91, 17)
        Me.lstmmatgruncles.TabIndex = 149
        Me.lstmmatgruncles.Visible = False
        '
        'lstfmatgruncles
        '
        Me.lstfmatgruncles.BackColor = System.Drawing.SystemColors.Window
        Me.lstfmatgruncles.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstfmatgruncles.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstfmatgruncles.Location = New System.Drawing.Point(801, 88)
        Me.lstfmatgruncles.Name = "lstfmatgruncles"
        Me.lstfmatgruncles.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstfmatgruncles.Size = New System.Drawing.Size(91, 17)
        Me.lstfmatgruncles.TabIndex = 148
        Me.lstfmatgruncles.Visible = False
        '
        'lstmfatcousins
        '
        Me.lstmfatcousins.BackColor = System.Drawing.SystemColors.Window
        Me.lstmfatcousins.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstmfatcousins.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstmfatcousins.Location = New System.Drawing.Point(101, 209)
        Me.lstmfatcousins.Name = "lstmfatcousins"
        Me.lstmfatcousins.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstmfatcousins.Size = New System.Drawing.Size(91, 17)
        Me.lstmfatcousins.TabIndex = 147
        Me.lstmfatcousins.Visible = False
        '
        'lstffatcousins
        '
        Me.lstffatcousins.BackColor = System.Drawing.SystemColors.Window
        Me.lstffatcousins.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstffatcousins.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstffatcousins.Location = New System.Drawing.Point(7, 208)
        Me.lstffatcousins.Name = "lstffatcousins"
        Me.lstffatcousins.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstffatcousins.Size = New System.Drawing.Size(91, 17)
        Me.lstffatcousins.TabIndex = 146
        Me.lstffatcousins.Visible = False
        '
        'lstmpatgruncles
        '
        Me.lstmpatgruncles.BackColor = System.Drawing.SystemColors.Window
        Me.lstmpatgruncles.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstmpatgruncles.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstmpatgruncles.Location = New System.Drawing.Point(101, 108)
        Me.lstmpatgruncles.Name = "lstmpatgruncles"
        Me.lstmpatgruncles.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstmpatgruncles.Size = New System.Drawing.Size(91, 17)
        Me.lstmpatgruncles.TabIndex = 145
        Me.lstmpatgruncles.Visible = False
        '
        'lstfpatgruncles
        '
        Me.lstfpatgruncles.BackColor = System.Drawing.SystemColors.Window
        Me.lstfpatgruncles.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstfpatgruncles.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstfpatgruncles.Location = New System.Drawing.Point(3, 107)
        Me.lstfpatgruncles.Name = "lstfpatgruncles"
        Me.lstfpatgruncles.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstfpatgruncles.Size = New System.Drawing.Size(91, 17)
        Me.lstfpatgruncles.TabIndex = 144
        Me.lstfpatgruncles.Visible = False
        '
        'lstmotcousins
        '
        Me.lstmotcousins.BackColor = System.Drawing.SystemColors.Window
        Me.lstmotcousins.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstmotcousins.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstmotcousins.Location = New System.Drawing.Point(832, 170)
        Me.lstmotcousins.Name = "lstmotcousins"
        Me.lstmotcousins.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstmotcousins.Size = New System.Drawing.Size(160, 69)
        Me.lstmotcousins.TabIndex = 120
        '
        'lstfatcousins
        '
        Me.lstfatcousins.BackColor = System.Drawing.SystemColors.Window
        Me.lstfatcousins.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstfatcousins.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstfatcousins.Location = New System.Drawing.Point(6, 171)
        Me.lstfatcousins.Name = "lstfatcousins"
        Me.lstfatcousins.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstfatcousins.Size = New System.Drawing.Size(160, 69)
        Me.lstfatcousins.TabIndex = 116
        '
        'lstmatremcousins
        '
        Me.lstmatremcousins.BackColor = System.Drawing.SystemColors.Window
        Me.lstmatremcousins.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstmatremcousins.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstmatremcousins.Location = New System.Drawing.Point(800, 389)
        Me.lstmatremcousins.Name = "lstmatremcousins"
        Me.lstmatremcousins.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstmatremcousins.Size = New System.Drawing.Size(160, 121)
        Me.lstmatremcousins.TabIndex = 112
        '
        'lstpatremcousins
        '
        Me.lstpatremcousins.BackColor = System.Drawing.SystemColors.Window
        Me.lstpatremcousins.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstpatremcousins.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstpatremcousins.Location = New System.Drawing.Point(41, 388)
        Me.lstpatremcousins.Name = "lstpatremcousins"
        Me.lstpatremcousins.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstpatremcousins.Size = New System.Drawing.Size(160, 121)
        Me.lstpatremcousins.TabIndex = 107
        '
        'lstmatcousins
        '
        Me.lstmatcousins.BackColor = System.Drawing.SystemColors.Window
        Me.lstmatcousins.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstmatcousins.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstmatcousins.Location = New System.Drawing.Point(800, 293)
        Me.lstmatcousins.Name = "lstmatcousins"
        Me.lstmatcousins.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstmatcousins.Size = New System.Drawing.Size(160, 69)
        Me.lstmatcousins.TabIndex = 111
        '
        'lstpatcousins
        '
        Me.lstpatcousins.BackColor = System.Drawing.SystemColors.Window
        Me.lstpatcousins.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstpatcousins.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstpatcousins.Location = New System.Drawing.Point(41, 292)
        Me.lstpatcousins.Name = "lstpatcousins"
        Me.lstpatcousins.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstpatcousins.Size = New System.Drawing.Size(160, 69)
        Me.lstpatcousins.TabIndex = 106
        '
        'lstmatgruncles
        '
        Me.lstmatgruncles.BackColor = System.Drawing.SystemColors.Window
        Me.lstmatgruncles.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstmatgruncles.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstmatgruncles.Location = New System.Drawing.Point(832, 91)
        Me.lstmatgruncles.Name = "lstmatgruncles"
        Me.lstmatgruncles.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstmatgruncles.Size = New System.Drawing.Size(160, 56)
        Me.lstmatgruncles.TabIndex = 119
        '
        'lstpatgruncles
        '
        Me.lstpatgruncles.BackColor = System.Drawing.SystemColors.Window
        Me.lstpatgruncles.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstpatgruncles.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstpatgruncles.Location = New System.Drawing.Point(6, 96)
        Me.lstpatgruncles.Name = "lstpatgruncles"
        Me.lstpatgruncles.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstpatgruncles.Size = New System.Drawing.Size(160, 56)
        Me.lstpatgruncles.TabIndex = 115
        '
        'lstmatuncles
        '
        Me.lstmatuncles.BackColor = System.Drawing.SystemColors.Window
        Me.lstmatuncles.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstmatuncles.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstmatuncles.Location = New System.Drawing.Point(656, 165)
        Me.lstmatuncles.Name = "lstmatuncles"
        Me.lstmatuncles.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstmatuncles.Size = New System.Drawing.Size(160, 56)
        Me.lstmatuncles.TabIndex = 110
        '
        'lstpatuncles
        '
        Me.lstpatuncles.BackColor = System.Drawing.SystemColors.Window
        Me.lstpatuncles.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstpatuncles.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstpatuncles.Location = New System.Drawing.Point(178, 165)
        Me.lstpatuncles.Name = "lstpatuncles"
        Me.lstpatuncles.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstpatuncles.Size = New System.Drawing.Size(160, 56)
        Me.lstpatuncles.TabIndex = 105
        '
        'lstgrchildren
        '
        Me.lstgrchildren.BackColor = System.Drawing.SystemColors.Window
        Me.lstgrchildren.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstgrchildren.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstgrchildren.Location = New System.Drawing.Point(423, 418)
        Me.lstgrchildren.Name = "lstgrchildren"
        Me.lstgrchildren.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstgrchildren.Size = New System.Drawing.Size(160, 56)
        Me.lstgrchildren.TabIndex = 95
        '
        'lstgtnephews
        '
        Me.lstgtnephews.BackColor = System.Drawing.SystemColors.Window
        Me.lstgtnephews.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstgtnephews.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstgtnephews.Location = New System.Drawing.Point(207, 418)
        Me.lstgtnephews.Name = "lstgtnephews"
        Me.lstgtnephews.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstgtnephews.Size = New System.Drawing.Size(160, 56)
        Me.lstgtnephews.TabIndex = 99
        '
        'lstchildren
        '
        Me.lstchildren.BackColor = System.Drawing.SystemColors.Window
        Me.lstchildren.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstchildren.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstchildren.Location = New System.Drawing.Point(423, 341)
        Me.lstchildren.Name = "lstchildren"
        Me.lstchildren.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstchildren.Size = New System.Drawing.Size(160, 56)
        Me.lstchildren.TabIndex = 94
        '
        'lstnephews
        '
        Me.lstnephews.BackColor = System.Drawing.SystemColors.Window
        Me.lstnephews.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstnephews.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstnephews.Location = New System.Drawing.Point(207, 339)
        Me.lstnephews.Name = "lstnephews"
        Me.lstnephews.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstnephews.Size = New System.Drawing.Size(160, 56)
        Me.lstnephews.TabIndex = 98
        '
        'lstsiblings
        '
        Me.lstsiblings.BackColor = System.Drawing.SystemColors.Window
        Me.lstsiblings.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstsiblings.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstsiblings.Location = New System.Drawing.Point(207, 278)
        Me.lstsiblings.Name = "lstsiblings"
        Me.lstsiblings.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstsiblings.Size = New System.Drawing.Size(160, 43)
        Me.lstsiblings.TabIndex = 97
        '
        'lstpartners
        '
        Me.lstpartners.BackColor = System.Drawing.SystemColors.Window
        Me.lstpartners.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstpartners.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstpartners.Location = New System.Drawing.Point(480, 278)
        Me.lstpartners.Name = "lstpartners"
        Me.lstpartners.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstpartners.Size = New System.Drawing.Size(143, 43)
        Me.lstpartners.TabIndex = 93
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Location = New System.Drawing.Point(632, 481)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label32.Size = New System.Drawing.Size(162, 13)
        Me.Label32.TabIndex = 165
        Me.Label32.Text = "Partners' Gt Gt Nephews/Nieces"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31.Location = New System.Drawing.Point(632, 404)
        Me.Label31.Name = "Label31"
        Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label31.Size = New System.Drawing.Size(148, 13)
        Me.Label31.TabIndex = 164
        Me.Label31.Text = "Partners' Gt Nephews/Nieces"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(632, 324)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(141, 13)
        Me.Label30.TabIndex = 163
        Me.Label30.Text = "Partners' Nephews && Nieces"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(547, 216)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(90, 13)
        Me.Label29.TabIndex = 162
        Me.Label29.Text = "Partners'  Parents"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(632, 263)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(87, 13)
        Me.Label28.TabIndex = 161
        Me.Label28.Text = "Partners' Siblings"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(587, 22)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(144, 13)
        Me.Label27.TabIndex = 155
        Me.Label27.Text = "Maternal Great Grandparents"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(239, 22)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(142, 13)
        Me.Label26.TabIndex = 154
        Me.Label26.Text = "Paternal Great Grandparents"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(423, 481)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(146, 13)
        Me.Label25.TabIndex = 153
        Me.Label25.Text = " Gt Grandsons and daughters"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(207, 481)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(137, 13)
        Me.Label24.TabIndex = 152
        Me.Label24.Text = "Gt Gt Nephews and Nieces"
        '
        'lblmatgrfather
        '
        Me.lblmatgrfather.BackColor = System.Drawing.Color.White
        Me.lblmatgrfather.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblmatgrfather.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblmatgrfather.Location = New System.Drawing.Point(501, 91)
        Me.lblmatgrfather.Name = "lblmatgrfather"
        Me.lblmatgrfather.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblmatgrfather.Size = New System.Drawing.Size(103, 37)
        Me.lblmatgrfather.TabIndex = 108
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(385, 260)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(43, 13)
        Me.Label5.TabIndex = 143
        Me.Label5.Text = "Subject"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(828, 158)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(109, 13)
        Me.Label23.TabIndex = 142
        Me.Label23.Text = "Mother's First Cousins"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(4, 159)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(106, 13)
        Me.Label22.TabIndex = 141
        Me.Label22.Text = "Father's First Cousins"
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(800, 365)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(167, 39)
        Me.Label21.TabIndex = 140
        Me.Label21.Text = "Maternal First Cousins Once Removed (Partners not shown)"
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(41, 364)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(167, 39)
        Me.Label20.TabIndex = 139
        Me.Label20.Text = "Paternal First Cousins Once Removed (Partners not shown)"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(799, 277)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(110, 13)
        Me.Label19.TabIndex = 138
        Me.Label19.Text = "Maternal First Cousins"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(41, 276)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(108, 13)
        Me.Label18.TabIndex = 137
        Me.Label18.Text = "Paternal First Cousins"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(830, 78)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(164, 13)
        Me.Label17.TabIndex = 136
        Me.Label17.Text = "Maternal Great Uncles and Aunts"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(4, 83)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(162, 13)
        Me.Label14.TabIndex = 135
        Me.Label14.Text = "Paternal Great Uncles and Aunts"
        '
        'lblmatgrmother
        '
        Me.lblmatgrmother.BackColor = System.Drawing.Color.White
        Me.lblmatgrmother.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblmatgrmother.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblmatgrmother.Location = New System.Drawing.Point(653, 91)
        Me.lblmatgrmother.Name = "lblmatgrmother"
        Me.lblmatgrmother.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblmatgrmother.Size = New System.Drawing.Size(103, 37)
        Me.lblmatgrmother.TabIndex = 109
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(652, 78)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(112, 13)
        Me.Label16.TabIndex = 134
        Me.Label16.Text = "Maternal Grandmother"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(500, 78)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(107, 13)
        Me.Label15.TabIndex = 133
        Me.Label15.Text = "Maternal Grandfather"
        '
        'lblpatgrmother
        '
        Me.lblpatgrmother.BackColor = System.Drawing.Color.White
        Me.lblpatgrmother.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblpatgrmother.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblpatgrmother.Location = New System.Drawing.Point(353, 93)
        Me.lblpatgrmother.Name = "lblpatgrmother"
        Me.lblpatgrmother.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblpatgrmother.Size = New System.Drawing.Size(103, 37)
        Me.lblpatgrmother.TabIndex = 104
        '
        'lblpatgrfather
        '
        Me.lblpatgrfather.BackColor = System.Drawing.Color.White
        Me.lblpatgrfather.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblpatgrfather.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblpatgrfather.Location = New System.Drawing.Point(207, 93)
        Me.lblpatgrfather.Name = "lblpatgrfather"
        Me.lblpatgrfather.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblpatgrfather.Size = New System.Drawing.Size(103, 37)
        Me.lblpatgrfather.TabIndex = 103
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(351, 80)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(110, 13)
        Me.Label13.TabIndex = 132
        Me.Label13.Text = "Paternal Grandmother"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(207, 80)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(105, 13)
        Me.Label12.TabIndex = 131
        Me.Label12.Text = "Paternal Grandfather"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(657, 153)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(135, 13)
        Me.Label11.TabIndex = 130
        Me.Label11.Text = "Maternal Uncles and Aunts"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(175, 153)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(133, 13)
        Me.Label10.TabIndex = 129
        Me.Label10.Text = "Paternal Uncles and Aunts"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(423, 404)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(158, 13)
        Me.Label9.TabIndex = 128
        Me.Label9.Text = "Grandsons and Granddaughters"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(207, 404)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(138, 13)
        Me.Label8.TabIndex = 127
        Me.Label8.Text = "Great Nephews and Nieces"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(423, 326)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(104, 13)
        Me.Label7.TabIndex = 126
        Me.Label7.Text = "Sons and Daughters"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(207, 326)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(109, 13)
        Me.Label6.TabIndex = 125
        Me.Label6.Text = "Nephews and Nieces"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label33.Location = New System.Drawing.Point(480, 263)
        Me.Label33.Name = "Label33"
        Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label33.Size = New System.Drawing.Size(92, 13)
        Me.Label33.TabIndex = 124
        Me.Label33.Text = "Spouses/Partners"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(207, 264)
        Me.Label34.Name = "Label34"
        Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label34.Size = New System.Drawing.Size(101, 13)
        Me.Label34.TabIndex = 123
        Me.Label34.Text = "Brothers and Sisters"
        '
        'lblmother
        '
        Me.lblmother.BackColor = System.Drawing.Color.White
        Me.lblmother.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblmother.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblmother.Location = New System.Drawing.Point(485, 165)
        Me.lblmother.Name = "lblmother"
        Me.lblmother.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblmother.Size = New System.Drawing.Size(119, 41)
        Me.lblmother.TabIndex = 102
        '
        'lblfather
        '
        Me.lblfather.BackColor = System.Drawing.Color.White
        Me.lblfather.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblfather.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblfather.Location = New System.Drawing.Point(352, 165)
        Me.lblfather.Name = "lblfather"
        Me.lblfather.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblfather.Size = New System.Drawing.Size(119, 41)
        Me.lblfather.TabIndex = 101
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label35.Location = New System.Drawing.Point(482, 153)
        Me.Label35.Name = "Label35"
        Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label35.Size = New System.Drawing.Size(40, 13)
        Me.Label35.TabIndex = 122
        Me.Label35.Text = "Mother"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(351, 153)
        Me.Label36.Name = "Label36"
        Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label36.Size = New System.Drawing.Size(37, 13)
        Me.Label36.TabIndex = 121
        Me.Label36.Text = "Father"
        '
        'lblsubject
        '
        Me.lblsubject.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(192, Byte), CType(192, Byte))
        Me.lblsubject.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblsubject.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblsubject.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblsubject.Location = New System.Drawing.Point(383, 278)
        Me.lblsubject.Name = "lblsubject"
        Me.lblsubject.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblsubject.Size = New System.Drawing.Size(87, 43)
        Me.lblsubject.TabIndex = 92
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Red
        Me.Label39.ForeColor = System.Drawing.Color.Transparent
        Me.Label39.Location = New System.Drawing.Point(252, 53)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(2, 50)
        Me.Label39.TabIndex = 184
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.Red
        Me.Label40.ForeColor = System.Drawing.Color.Transparent
        Me.Label40.Location = New System.Drawing.Point(404, 62)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(2, 50)
        Me.Label40.TabIndex = 185
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.Red
        Me.Label41.ForeColor = System.Drawing.Color.Transparent
        Me.Label41.Location = New System.Drawing.Point(548, 56)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(2, 50)
        Me.Label41.TabIndex = 186
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.Red
        Me.Label42.ForeColor = System.Drawing.Color.Transparent
        Me.Label42.Location = New System.Drawing.Point(707, 60)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(2, 50)
        Me.Label42.TabIndex = 187
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.Red
        Me.Label46.ForeColor = System.Drawing.Color.Transparent
        Me.Label46.Location = New System.Drawing.Point(425, 246)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(2, 30)
        Me.Label46.TabIndex = 191
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.Color.Red
        Me.Label47.ForeColor = System.Drawing.Color.Transparent
        Me.Label47.Location = New System.Drawing.Point(474, 297)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(2, 217)
        Me.Label47.TabIndex = 192
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.Color.Red
        Me.Label48.ForeColor = System.Drawing.Color.Transparent
        Me.Label48.Location = New System.Drawing.Point(280, 110)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(97, 2)
        Me.Label48.TabIndex = 193
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.Color.Red
        Me.Label49.ForeColor = System.Drawing.Color.Transparent
        Me.Label49.Location = New System.Drawing.Point(579, 109)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(97, 2)
        Me.Label49.TabIndex = 194
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.Red
        Me.Label50.ForeColor = System.Drawing.Color.Transparent
        Me.Label50.Location = New System.Drawing.Point(431, 189)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(97, 2)
        Me.Label50.TabIndex = 195
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.Red
        Me.Label51.ForeColor = System.Drawing.Color.Transparent
        Me.Label51.Location = New System.Drawing.Point(431, 297)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(97, 2)
        Me.Label51.TabIndex = 196
        '
        'Label55
        '
        Me.Label55.BackColor = System.Drawing.Color.Red
        Me.Label55.ForeColor = System.Drawing.Color.Transparent
        Me.Label55.Location = New System.Drawing.Point(408, 140)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(2, 58)
        Me.Label55.TabIndex = 200
        '
        'Label56
        '
        Me.Label56.BackColor = System.Drawing.Color.Red
        Me.Label56.ForeColor = System.Drawing.Color.Transparent
        Me.Label56.Location = New System.Drawing.Point(544, 142)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(2, 58)
        Me.Label56.TabIndex = 201
        '
        'Label60
        '
        Me.Label60.BackColor = System.Drawing.Color.Black
        Me.Label60.ForeColor = System.Drawing.Color.Transparent
        Me.Label60.Location = New System.Drawing.Point(88, 78)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(2, 100)
        Me.Label60.TabIndex = 205
        '
        'Label61
        '
        Me.Label61.BackColor = System.Drawing.Color.Black
        Me.Label61.ForeColor = System.Drawing.Color.Transparent
        Me.Label61.Location = New System.Drawing.Point(899, 76)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(2, 100)
        Me.Label61.TabIndex = 206
        '
        'Label62
        '
        Me.Label62.BackColor = System.Drawing.Color.Black
        Me.Label62.ForeColor = System.Drawing.Color.Transparent
        Me.Label62.Location = New System.Drawing.Point(244, 140)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(2, 50)
        Me.Label62.TabIndex = 207
        '
        'Label63
        '
        Me.Label63.BackColor = System.Drawing.Color.Black
        Me.Label63.ForeColor = System.Drawing.Color.Transparent
        Me.Label63.Location = New System.Drawing.Point(189, 213)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(2, 200)
        Me.Label63.TabIndex = 208
        '
        'Label64
        '
        Me.Label64.BackColor = System.Drawing.Color.Black
        Me.Label64.ForeColor = System.Drawing.Color.Transparent
        Me.Label64.Location = New System.Drawing.Point(810, 211)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(2, 200)
        Me.Label64.TabIndex = 209
        '
        'Label65
        '
        Me.Label65.BackColor = System.Drawing.Color.Black
        Me.Label65.ForeColor = System.Drawing.Color.Transparent
        Me.Label65.Location = New System.Drawing.Point(716, 143)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(2, 50)
        Me.Label65.TabIndex = 210
        '
        'Label66
        '
        Me.Label66.BackColor = System.Drawing.Color.Black
        Me.Label66.ForeColor = System.Drawing.Color.Transparent
        Me.Label66.Location = New System.Drawing.Point(287, 246)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(2, 250)
        Me.Label66.TabIndex = 211
        '
        'Label67
        '
        Me.Label67.BackColor = System.Drawing.Color.Black
        Me.Label67.ForeColor = System.Drawing.Color.Transparent
        Me.Label67.Location = New System.Drawing.Point(688, 247)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(2, 250)
        Me.Label67.TabIndex = 212
        '
        'Label68
        '
        Me.Label68.BackColor = System.Drawing.Color.Black
        Me.Label68.ForeColor = System.Drawing.Color.Transparent
        Me.Label68.Location = New System.Drawing.Point(574, 246)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(2, 50)
        Me.Label68.TabIndex = 213
        '
        'oldgrid3
        '
        Me.oldgrid3.BackColor = System.Drawing.Color.Yellow
        Me.oldgrid3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.oldgrid3.Cursor = System.Windows.Forms.Cursors.Default
        Me.oldgrid3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.oldgrid3.Location = New System.Drawing.Point(11, 265)
        Me.oldgrid3.Name = "oldgrid3"
        Me.oldgrid3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.oldgrid3.Size = New System.Drawing.Size(625, 16)
        Me.oldgrid3.TabIndex = 21
        Me.oldgrid3.TabStop = False
        Me.oldgrid3.Visible = False
        '
        'oldgrid1
        '
        Me.oldgrid1.BackColor = System.Drawing.Color.Yellow
        Me.oldgrid1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.oldgrid1.Cursor = System.Windows.Forms.Cursors.Default
        Me.oldgrid1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.oldgrid1.Location = New System.Drawing.Point(47, 214)
        Me.oldgrid1.Name = "oldgrid1"
        Me.oldgrid1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.oldgrid1.Size = New System.Drawing.Size(625, 72)
        Me.oldgrid1.TabIndex = 0
        Me.oldgrid1.TabStop = False
        Me.oldgrid1.Visible = False
        '
        'Image16
        '
        Me.Image16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image16.Image = CType(resources.GetObject("Image16.Image"), System.Drawing.Image)
        Me.Image16.Location = New System.Drawing.Point(0, 24)
        Me.Image16.Name = "Image16"
        Me.Image16.Size = New System.Drawing.Size(24, 22)
        Me.Image16.TabIndex = 61
        Me.Image16.TabStop = False
        '
        '_person_2
        '
        Me._person_2.BackColor = System.Drawing.Color.Transparent
        Me._person_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._person_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.person.SetIndex(Me._person_2, CType(2, Short))
        Me._person_2.Location = New System.Drawing.Point(0, 290)
        Me._person_2.Name = "_person_2"
        Me._person_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._person_2.Size = New System.Drawing.Size(152, 11)
        Me._person_2.TabIndex = 19
        Me._person_2.Visible = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(0, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(641, 25)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Teltaro is loading and initialising  ....  Please be patient!"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(6, 691)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(641, 25)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "No file currently in memory"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PageSetupDialog1
        '
        Me.PageSetupDialog1.EnableMetric = True
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnustrip, Me.mnustripdetail, Me.mnustrippic, Me.mnustripfav, Me.mnustripblank1, Me.mnustriptrad, Me.mnustripdesc, Me.mnustripancest, Me.mnustripgroup, Me.mnustripblank2, Me.mnustripfind, Me.mnustripallrel, Me.mnustripblank4, Me.mnustriptradp, Me.mnustripdescp, Me.mnustripblank3, Me.mnustripedit, Me.mnustriphigh, Me.mnustriphide, Me.mnustriprefresh, Me.mnustripbranch, Me.mnustripblank5})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(308, 408)
        '
        'mnustrip
        '
        Me.mnustrip.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnustrip.Name = "mnustrip"
        Me.mnustrip.Size = New System.Drawing.Size(307, 22)
        Me.mnustrip.Text = "ToolStripMenuItem1"
        '
        'mnustripdetail
        '
        Me.mnustripdetail.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnustripdetail.Name = "mnustripdetail"
        Me.mnustripdetail.Size = New System.Drawing.Size(307, 22)
        Me.mnustripdetail.Text = "Show details"
        '
        'mnustrippic
        '
        Me.mnustrippic.Enabled = False
        Me.mnustrippic.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnustrippic.Name = "mnustrippic"
        Me.mnustrippic.Size = New System.Drawing.Size(307, 22)
        Me.mnustrippic.Text = "Show photos"
        '
        'mnustripfav
        '
        Me.mnustripfav.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnustripfav.Name = "mnustripfav"
        Me.mnustripfav.Size = New System.Drawing.Size(307, 22)
        Me.mnustripfav.Text = "Add individual to favourites list"
        '
        'mnustripblank1
        '
        Me.mnustripblank1.Name = "mnustripblank1"
        Me.mnustripblank1.Size = New System.Drawing.Size(304, 6)
        '
        'mnustriptrad
        '
        Me.mnustriptrad.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnustriptrad.Name = "mnustriptrad"
        Me.mnustriptrad.Size = New System.Drawing.Size(307, 22)
        Me.mnustriptrad.Text = "Show traditional family tree"
        '
        'mnustripdesc
        '
        Me.mnustripdesc.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnustripdesc.Name = "mnustripdesc"
        Me.mnustripdesc.Size = New System.Drawing.Size(307, 22)
        Me.mnustripdesc.Text = "Show compact descendants chart"
        '
        'mnustripancest
        '
        Me.mnustripancest.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnustripancest.Name = "mnustripancest"
        Me.mnustripancest.Size = New System.Drawing.Size(307, 22)
    End Sub

#End Region

End Class
