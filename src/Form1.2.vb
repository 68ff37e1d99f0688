Option Strict Off
Option Explicit On
Partial Friend Class Form1
	Inherits System.Windows.Forms.Form
	
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        '
        'mnusaveindex
        '
        Me.mnusaveindex.Size = New System.Drawing.Size(470, 22)
        Me.mnusaveindex.Text = "Save linked surnames index and name list html file"
        '
        'mnuallpages
        '
        Me.mnuallpages.ForeColor = System.Drawing.Color.Black
        Me.mnuallpages.Name = "mnuallpages"
        Me.mnuallpages.Size = New System.Drawing.Size(470, 22)
        Me.mnuallpages.Text = "Save linked information pages as an html file"
        '
        'mnuloadblank3
        '
        Me.mnuloadblank3.Name = "mnuloadblank3"
        Me.mnuloadblank3.Size = New System.Drawing.Size(461, 6)
        '
        'mnufilequit
        '
        Me.mnufilequit.ForeColor = System.Drawing.Color.Black
        Me.mnufilequit.Name = "mnufilequit"
        Me.mnufilequit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.mnufilequit.Size = New System.Drawing.Size(464, 22)
        Me.mnufilequit.Text = "E&xit"
        '
        '_mnurecentfile_0
        '
        Me._mnurecentfile_0.Name = "_mnurecentfile_0"
        Me._mnurecentfile_0.Size = New System.Drawing.Size(461, 6)
        Me._mnurecentfile_0.Visible = False
        '
        '_mnurecentfile_1
        '
        Me._mnurecentfile_1.ForeColor = System.Drawing.Color.Black
        Me.mnurecentfile.SetIndex(Me._mnurecentfile_1, CType(1, Short))
        Me._mnurecentfile_1.Name = "_mnurecentfile_1"
        Me._mnurecentfile_1.Size = New System.Drawing.Size(464, 22)
        Me._mnurecentfile_1.Text = "recentfile1"
        Me._mnurecentfile_1.Visible = False
        '
        '_mnurecentfile_2
        '
        Me._mnurecentfile_2.ForeColor = System.Drawing.Color.Black
        Me.mnurecentfile.SetIndex(Me._mnurecentfile_2, CType(2, Short))
        Me._mnurecentfile_2.Name = "_mnurecentfile_2"
        Me._mnurecentfile_2.Size = New System.Drawing.Size(464, 22)
        Me._mnurecentfile_2.Text = "recentfile2"
        Me._mnurecentfile_2.Visible = False
        '
        '_mnurecentfile_3
        '
        Me._mnurecentfile_3.ForeColor = System.Drawing.Color.Black
        Me.mnurecentfile.SetIndex(Me._mnurecentfile_3, CType(3, Short))
        Me._mnurecentfile_3.Name = "_mnurecentfile_3"
        Me._mnurecentfile_3.Size = New System.Drawing.Size(464, 22)
        Me._mnurecentfile_3.Text = "recentfile3"
        Me._mnurecentfile_3.Visible = False
        '
        '_mnurecentfile_4
        '
        Me._mnurecentfile_4.ForeColor = System.Drawing.Color.Black
        Me.mnurecentfile.SetIndex(Me._mnurecentfile_4, CType(4, Short))
        Me._mnurecentfile_4.Name = "_mnurecentfile_4"
        Me._mnurecentfile_4.Size = New System.Drawing.Size(464, 22)
        Me._mnurecentfile_4.Text = "recentfile4"
        Me._mnurecentfile_4.Visible = False
        '
        '_mnurecentfile_5
        '
        Me._mnurecentfile_5.ForeColor = System.Drawing.Color.Black
        Me.mnurecentfile.SetIndex(Me._mnurecentfile_5, CType(5, Short))
        Me._mnurecentfile_5.Name = "_mnurecentfile_5"
        Me._mnurecentfile_5.Size = New System.Drawing.Size(464, 22)
        Me._mnurecentfile_5.Text = "recentfile5"
        Me._mnurecentfile_5.Visible = False
        '
        'mnupaf
        '
        Me.mnupaf.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnupafid, Me.mnupafidalphord, Me.mnupafdescblank, Me.mnufind, Me.mnupafdescblank2, Me.mnupafdetails, Me.mnupaftrad, Me.mnupafdesc, Me.mnupafasc, Me.mnupafwfg, Me.mnupafblank2, Me.mnupafprpreview, Me.mnupafprint, Me.mnublank5, Me.mnupafadd, Me.mnupafgroupform, Me.mnupafgroup, Me.mnublank4, Me.mnupafrel, Me.mnulistallrel, Me.mnupafblank3, Me.mnupafclosescreen, Me.mnpafline2, Me.mnupaflist, Me.mnupafaddr, Me.mnupafline3, Me.mnuscrollindi, Me.mnuscrollfam})
        Me.mnupaf.Enabled = False
        Me.mnupaf.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnupaf.ForeColor = System.Drawing.Color.Black
        Me.mnupaf.Name = "mnupaf"
        Me.mnupaf.Size = New System.Drawing.Size(59, 20)
        Me.mnupaf.Text = "&Actions"
        '
        'mnupafid
        '
        Me.mnupafid.ForeColor = System.Drawing.Color.Black
        Me.mnupafid.Name = "mnupafid"
        Me.mnupafid.Size = New System.Drawing.Size(321, 22)
        Me.mnupafid.Text = "list all individuals in &id number order"
        '
        'mnupafidalphord
        '
        Me.mnupafidalphord.ForeColor = System.Drawing.Color.Black
        Me.mnupafidalphord.Name = "mnupafidalphord"
        Me.mnupafidalphord.Size = New System.Drawing.Size(321, 22)
        Me.mnupafidalphord.Text = "List all individuals in alphabetic &order"
        '
        'mnupafdescblank
        '
        Me.mnupafdescblank.Name = "mnupafdescblank"
        Me.mnupafdescblank.Size = New System.Drawing.Size(318, 6)
        '
        'mnufind
        '
        Me.mnufind.ForeColor = System.Drawing.Color.Black
        Me.mnufind.Name = "mnufind"
        Me.mnufind.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.mnufind.Size = New System.Drawing.Size(321, 22)
        Me.mnufind.Text = "Find/Goto"
        '
        'mnupafdescblank2
        '
        Me.mnupafdescblank2.Name = "mnupafdescblank2"
        Me.mnupafdescblank2.Size = New System.Drawing.Size(318, 6)
        '
        'mnupafdetails
        '
        Me.mnupafdetails.ForeColor = System.Drawing.Color.Black
        Me.mnupafdetails.Name = "mnupafdetails"
        Me.mnupafdetails.Size = New System.Drawing.Size(321, 22)
        Me.mnupafdetails.Text = "Display &full details for ..."
        '
        'mnupaftrad
        '
        Me.mnupaftrad.ForeColor = System.Drawing.Color.Black
        Me.mnupaftrad.Name = "mnupaftrad"
        Me.mnupaftrad.Size = New System.Drawing.Size(321, 22)
        Me.mnupaftrad.Text = "Display &traditional family tree for ..."
        '
        'mnupafdesc
        '
        Me.mnupafdesc.ForeColor = System.Drawing.Color.Black
        Me.mnupafdesc.Name = "mnupafdesc"
        Me.mnupafdesc.Size = New System.Drawing.Size(321, 22)
        Me.mnupafdesc.Text = "Display compact &descendants chart for ..."
        '
        'mnupafasc
        '
        Me.mnupafasc.ForeColor = System.Drawing.Color.Black
        Me.mnupafasc.Name = "mnupafasc"
        Me.mnupafasc.Size = New System.Drawing.Size(321, 22)
        Me.mnupafasc.Text = "Display &ancestry chart for ..."
        '
        'mnupafwfg
        '
        Me.mnupafwfg.ForeColor = System.Drawing.Color.Black
        Me.mnupafwfg.Name = "mnupafwfg"
        Me.mnupafwfg.Size = New System.Drawing.Size(321, 22)
        Me.mnupafwfg.Text = "Display &Wide Family Group for ..."
        Me.mnupafwfg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnupafblank2
        '
        Me.mnupafblank2.Name = "mnupafblank2"
        Me.mnupafblank2.Size = New System.Drawing.Size(318, 6)
        '
        'mnupafprpreview
        '
        Me.mnupafprpreview.ForeColor = System.Drawing.Color.Black
        Me.mnupafprpreview.Name = "mnupafprpreview"
        Me.mnupafprpreview.Size = New System.Drawing.Size(321, 22)
        Me.mnupafprpreview.Text = "Print (pre&view) from current display"
        '
        'mnupafprint
        '
        Me.mnupafprint.ForeColor = System.Drawing.Color.Black
        Me.mnupafprint.Name = "mnupafprint"
        Me.mnupafprint.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mnupafprint.Size = New System.Drawing.Size(321, 22)
        Me.mnupafprint.Text = "&Print (no preview) from current display"
        '
        'mnublank5
        '
        Me.mnublank5.Name = "mnublank5"
        Me.mnublank5.Size = New System.Drawing.Size(318, 6)
        '
        'mnupafadd
        '
        Me.mnupafadd.ForeColor = System.Drawing.Color.Black
        Me.mnupafadd.Name = "mnupafadd"
        Me.mnupafadd.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Insert), System.Windows.Forms.Keys)
        Me.mnupafadd.Size = New System.Drawing.Size(321, 22)
        Me.mnupafadd.Text = "Add &New Individual"
        '
        'mnupafgroupform
        '
        Me.mnupafgroupform.ForeColor = System.Drawing.Color.Black
        Me.mnupafgroupform.Name = "mnupafgroupform"
        Me.mnupafgroupform.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.G), System.Windows.Forms.Keys)
        Me.mnupafgroupform.Size = New System.Drawing.Size(321, 22)
        Me.mnupafgroupform.Text = "Make New &Family Group"
        '
        'mnupafgroup
        '
        Me.mnupafgroup.ForeColor = System.Drawing.Color.Black
        Me.mnupafgroup.Name = "mnupafgroup"
        Me.mnupafgroup.Size = New System.Drawing.Size(321, 22)
        Me.mnupafgroup.Text = "by clicking on names"
        Me.mnupafgroup.Visible = False
        '
        'mnublank4
        '
        Me.mnublank4.Name = "mnublank4"
        Me.mnublank4.Size = New System.Drawing.Size(318, 6)
        '
        'mnupafrel
        '
        Me.mnupafrel.ForeColor = System.Drawing.Color.Black
        Me.mnupafrel.Name = "mnupafrel"
        Me.mnupafrel.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.mnupafrel.Size = New System.Drawing.Size(321, 22)
        Me.mnupafrel.Text = "Find &Relationship between ... and ..."
        '
        'mnulistallrel
        '
        Me.mnulistallrel.ForeColor = System.Drawing.Color.Black
        Me.mnulistallrel.Name = "mnulistallrel"
        Me.mnulistallrel.Size = New System.Drawing.Size(321, 22)
        Me.mnulistallrel.Text = "List ALL relatives of ..."
        '
        'mnupafblank3
        '
        Me.mnupafblank3.Name = "mnupafblank3"
        Me.mnupafblank3.Size = New System.Drawing.Size(318, 6)
        '
        'mnupafclosescreen
        '
        Me.mnupafclosescreen.Enabled = False
        Me.mnupafclosescreen.ForeColor = System.Drawing.Color.Black
        Me.mnupafclosescreen.Name = "mnupafclosescreen"
        Me.mnupafclosescreen.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.mnupafclosescreen.Size = New System.Drawing.Size(321, 22)
        Me.mnupafclosescreen.Text = "&Close Tree Display"
        '
        'mnpafline2
        '
        Me.mnpafline2.Name = "mnpafline2"
        Me.mnpafline2.Size = New System.Drawing.Size(318, 6)
        '
        'mnupaflist
        '
        Me.mnupaflist.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnupaflisttxt, Me.mnupaflisthtm})
        Me.mnupaflist.ForeColor = System.Drawing.Color.Black
        Me.mnupaflist.Name = "mnupaflist"
        Me.mnupaflist.Size = New System.Drawing.Size(321, 22)
        Me.mnupaflist.Text = "Produce index/names list"
        '
        'mnupaflisttxt
        '
        Me.mnupaflisttxt.ForeColor = System.Drawing.Color.Black
        Me.mnupaflisttxt.Name = "mnupaflisttxt"
        Me.mnupaflisttxt.Size = New System.Drawing.Size(229, 22)
        Me.mnupaflisttxt.Text = "Save as text (.txt) file"
        '
        'mnupaflisthtm
        '
        Me.mnupaflisthtm.ForeColor = System.Drawing.Color.Black
        Me.mnupaflisthtm.Name = "mnupaflisthtm"
        Me.mnupaflisthtm.Size = New System.Drawing.Size(229, 22)
        Me.mnupaflisthtm.Text = "Save as web page (.htm) file"
        '
        'mnupafaddr
        '
        Me.mnupafaddr.ForeColor = System.Drawing.Color.Black
        Me.mnupafaddr.Name = "mnupafaddr"
        Me.mnupafaddr.Size = New System.Drawing.Size(321, 22)
        Me.mnupafaddr.Text = "Produce addre&ss list"
        '
        'mnupafline3
        '
        Me.mnupafline3.Name = "mnupafline3"
        Me.mnupafline3.Size = New System.Drawing.Size(318, 6)
        '
        'mnuscrollindi
        '
        Me.mnuscrollindi.ForeColor = System.Drawing.Color.Black
        Me.mnuscrollindi.Name = "mnuscrollindi"
        Me.mnuscrollindi.Size = New System.Drawing.Size(321, 22)
        Me.mnuscrollindi.Text = "View Details of Individuals (Start at 1)"
        '
        'mnuscrollfam
        '
        Me.mnuscrollfam.ForeColor = System.Drawing.Color.Black
        Me.mnuscrollfam.Name = "mnuscrollfam"
        Me.mnuscrollfam.Size = New System.Drawing.Size(321, 22)
        Me.mnuscrollfam.Text = "View Details of Families (Start at 1)"
        '
        'mnuset
        '
        Me.mnuset.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnusetpage, Me.mnusethebrew, Me.mnusetblank1, Me.mnusettree, Me.mnusetblank2, Me.mnusetreset, Me.mnusetblank4, Me.mnusetremhigh, Me.mnusetremhide, Me.mnuclearfav, Me.mnusetblank5, Me.mnusetsurname, Me.mnusetblank6, Me.mnusetpic, Me.mnusetblank7, Me.mnuconvpart})
        Me.mnuset.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuset.ForeColor = System.Drawing.Color.Black
        Me.mnuset.Name = "mnuset"
        Me.mnuset.Size = New System.Drawing.Size(64, 20)
        Me.mnuset.Text = "&Settings"
        '
        'mnusetpage
        '
        Me.mnusetpage.ForeColor = System.Drawing.Color.Black
        Me.mnusetpage.Name = "mnusetpage"
        Me.mnusetpage.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mnusetpage.Size = New System.Drawing.Size(350, 22)
        Me.mnusetpage.Text = "&Page Setup and Printer Selection ..."
        '
        'mnusethebrew
        '
        Me.mnusethebrew.ForeColor = System.Drawing.Color.Black
        Me.mnusethebrew.Name = "mnusethebrew"
        Me.mnusethebrew.Size = New System.Drawing.Size(350, 22)
        Me.mnusethebrew.Text = "&Font, Size, Colour (and Foreign Name) Selection ..."
        '
        'mnusetblank1
        '
        Me.mnusetblank1.Name = "mnusetblank1"
        Me.mnusetblank1.Size = New System.Drawing.Size(347, 6)
        '
        'mnusettree
        '
        Me.mnusettree.ForeColor = System.Drawing.Color.Black
        Me.mnusettree.Name = "mnusettree"
        Me.mnusettree.Size = New System.Drawing.Size(350, 22)
        Me.mnusettree.Text = "&Tree/Chart Options Selection ..."
        '
        'mnusetblank2
        '
        Me.mnusetblank2.Name = "mnusetblank2"
        Me.mnusetblank2.Size = New System.Drawing.Size(347, 6)
        '
        'mnusetreset
        '
        Me.mnusetreset.ForeColor = System.Drawing.Color.Black
        Me.mnusetreset.Name = "mnusetreset"
        Me.mnusetreset.Size = New System.Drawing.Size(350, 22)
        Me.mnusetreset.Text = "&Reset settings to program defaults"
        '
        'mnusetblank4
        '
        Me.mnusetblank4.Name = "mnusetblank4"
        Me.mnusetblank4.Size = New System.Drawing.Size(347, 6)
        '
        'mnusetremhigh
        '
        Me.mnusetremhigh.ForeColor = System.Drawing.Color.Black
        Me.mnusetremhigh.Name = "mnusetremhigh"
        Me.mnusetremhigh.Size = New System.Drawing.Size(350, 22)
        Me.mnusetremhigh.Text = "Remove all 'highlight individual' tags"
        '
        'mnusetremhide
        '
        Me.mnusetremhide.ForeColor = System.Drawing.Color.Black
        Me.mnusetremhide.Name = "mnusetremhide"
        Me.mnusetremhide.Size = New System.Drawing.Size(350, 22)
        Me.mnusetremhide.Text = "Remove all 'hide descendants' tags"
        '
        'mnuclearfav
        '
        Me.mnuclearfav.ForeColor = System.Drawing.Color.Black
        Me.mnuclearfav.Name = "mnuclearfav"
        Me.mnuclearfav.Size = New System.Drawing.Size(350, 22)
        Me.mnuclearfav.Text = "Clear Favourites List"
        '
        'mnusetblank5
        '
        Me.mnusetblank5.Name = "mnusetblank5"
        Me.mnusetblank5.Size = New System.Drawing.Size(347, 6)
        '
        'mnusetsurname
        '
        Me.mnusetsurname.ForeColor = System.Drawing.Color.Black
        Me.mnusetsurname.Name = "mnusetsurname"
        Me.mnusetsurname.Size = New System.Drawing.Size(350, 22)
        Me.mnusetsurname.Text = "Miscellaneous Options ..."
        '
        'mnusetblank6
        '
        Me.mnusetblank6.Name = "mnusetblank6"
        Me.mnusetblank6.Size = New System.Drawing.Size(347, 6)
        '
        'mnusetpic
        '
        Me.mnusetpic.ForeColor = System.Drawing.Color.Black
        Me.mnusetpic.Name = "mnusetpic"
        Me.mnusetpic.Size = New System.Drawing.Size(350, 22)
        Me.mnusetpic.Text = "Change name of photo folder ..."
        '
        'mnusetblank7
        '
        Me.mnusetblank7.Name = "mnusetblank7"
        Me.mnusetblank7.Size = New System.Drawing.Size(347, 6)
        '
        'mnuconvpart
        '
        Me.mnuconvpart.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuconvpartall, Me.mnuconvpartsel})
        Me.mnuconvpart.ForeColor = System.Drawing.Color.Black
        Me.mnuconvpart.Name = "mnuconvpart"
        Me.mnuconvpart.Size = New System.Drawing.Size(350, 22)
        Me.mnuconvpart.Text = "Convert Partnerships to Marriages"
        '
        'mnuconvpartall
        '
        Me.mnuconvpartall.ForeColor = System.Drawing.Color.Black
        Me.mnuconvpartall.Name = "mnuconvpartall"
        Me.mnuconvpartall.Size = New System.Drawing.Size(143, 22)
        Me.mnuconvpartall.Text = "Convert All"
        '
        'mnuconvpartsel
        '
        Me.mnuconvpartsel.ForeColor = System.Drawing.Color.Black
        Me.mnuconvpartsel.Name = "mnuconvpartsel"
        Me.mnuconvpartsel.Size = New System.Drawing.Size(143, 22)
        Me.mnuconvpartsel.Text = "Select which"
        '
        'mnuint
        '
        Me.mnuint.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuinthome, Me.mnuintupdate, Me.mnuintsearch, Me.mnuintemail})
        Me.mnuint.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuint.ForeColor = System.Drawing.Color.Black
        Me.mnuint.Name = "mnuint"
        Me.mnuint.Size = New System.Drawing.Size(60, 20)
        Me.mnuint.Text = "&Internet"
        '
        'mnuinthome
        '
        Me.mnuinthome.ForeColor = System.Drawing.Color.Black
        Me.mnuinthome.Name = "mnuinthome"
        Me.mnuinthome.Size = New System.Drawing.Size(291, 22)
        Me.mnuinthome.Text = "Visit the Teltaro Homepage"
        '
        'mnuintupdate
        '
        Me.mnuintupdate.ForeColor = System.Drawing.Color.Black
        Me.mnuintupdate.Name = "mnuintupdate"
        Me.mnuintupdate.Size = New System.Drawing.Size(291, 22)
        Me.mnuintupdate.Text = "Visit the Teltaro Software Update page"
        '
        'mnuintsearch
        '
        Me.mnuintsearch.ForeColor = System.Drawing.Color.Black
        Me.mnuintsearch.Name = "mnuintsearch"
        Me.mnuintsearch.Size = New System.Drawing.Size(291, 22)
        Me.mnuintsearch.Text = "Research on the Web"
        '
        'mnuintemail
        '
        Me.mnuintemail.ForeColor = System.Drawing.Color.Black
        Me.mnuintemail.Name = "mnuintemail"
        Me.mnuintemail.Size = New System.Drawing.Size(291, 22)
        Me.mnuintemail.Text = "Email support.example"
        '
        'mnufav
        '
        Me.mnufav.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnufavblank1, Me.mnufavcombo1})
        Me.mnufav.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnufav.ForeColor = System.Drawing.Color.Black
        Me.mnufav.Name = "mnufav"
        Me.mnufav.Size = New System.Drawing.Size(76, 20)
        Me.mnufav.Text = "Favourites"
        Me.mnufav.Visible = False
        '
        'mnufavblank1
        '
        Me.mnufavblank1.Name = "mnufavblank1"
        Me.mnufavblank1.Size = New System.Drawing.Size(217, 6)
        '
        'mnufavcombo1
        '
        Me.mnufavcombo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.mnufavcombo1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnufavcombo1.ForeColor = System.Drawing.Color.Black
        Me.mnufavcombo1.MaxDropDownItems = 12
        Me.mnufavcombo1.Name = "mnufavcombo1"
        Me.mnufavcombo1.Size = New System.Drawing.Size(160, 150)
        Me.mnufavcombo1.Sorted = True
        AddHandler Me.mnufavcombo1.ComboBox.SelectionChangeCommitted, AddressOf Me.mnufavcombo1_Click
        '
        'mnuindi
        '
        Me.mnuindi.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuindidetail, Me.mnuindipic, Me.mnuindiblank1, Me.mnuinditrad, Me.mnuindidesc, Me.mnuindiancest, Me.mnuindigroup, Me.mnuindiblank2, Me.mnuindifind, Me.mnuindiallrel, Me.mnuindiblank4, Me.mnuinditradp, Me.mnuindidescp, Me.mnuindiblank3, Me.mnuindiedit, Me.mnuindihigh, Me.mnuindihide, Me.mnuindirefresh, Me.mnuindibranch, Me.mnuindiblank5, Me.mnuindifav})
        Me.mnuindi.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuindi.ForeColor = System.Drawing.Color.Black
        Me.mnuindi.Name = "mnuindi"
        Me.mnuindi.Size = New System.Drawing.Size(112, 20)
        Me.mnuindi.Text = "Individual pop up"
        Me.mnuindi.Visible = False
        '
        'mnuindidetail
        '
        Me.mnuindidetail.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuindidetail.Name = "mnuindidetail"
        Me.mnuindidetail.Size = New System.Drawing.Size(320, 22)
        Me.mnuindidetail.Text = "Show details"
        '
        'mnuindipic
        '
        Me.mnuindipic.Enabled = False
        Me.mnuindipic.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuindipic.Name = "mnuindipic"
        Me.mnuindipic.Size = New System.Drawing.Size(320, 22)
        Me.mnuindipic.Text = "Show photos"
        '
        'mnuindiblank1
        '
        Me.mnuindiblank1.Name = "mnuindiblank1"
        Me.mnuindiblank1.Size = New System.Drawing.Size(317, 6)
        '
        'mnuinditrad
        '
        Me.mnuinditrad.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuinditrad.Name = "mnuinditrad"
        Me.mnuinditrad.Size = New System.Drawing.Size(320, 22)
        Me.mnuinditrad.Text = "Show traditional family tree"
        '
        'mnuindidesc
        '
        Me.mnuindidesc.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuindidesc.Name = "mnuindidesc"
        Me.mnuindidesc.Size = New System.Drawing.Size(320, 22)
        Me.mnuindidesc.Text = "Show compact descendants chart"
        '
        'mnuindiancest
        '
        Me.mnuindiancest.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuindiancest.Name = "mnuindiancest"
        Me.mnuindiancest.Size = New System.Drawing.Size(320, 22)
        Me.mnuindiancest.Text = "Show ancestry chart"
        '
        'mnuindigroup
        '
        Me.mnuindigroup.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuindigroup.Name = "mnuindigroup"
        Me.mnuindigroup.Size = New System.Drawing.Size(320, 22)
        Me.mnuindigroup.Text = "Show Wide Family Group"
        '
        'mnuindiblank2
        '
        Me.mnuindiblank2.Name = "mnuindiblank2"
        Me.mnuindiblank2.Size = New System.Drawing.Size(317, 6)
        '
        'mnuindifind
        '
        Me.mnuindifind.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuindifind.Name = "mnuindifind"
        Me.mnuindifind.Size = New System.Drawing.Size(320, 22)
        Me.mnuindifind.Text = "Find relationship with ...."
        '
        'mnuindiallrel
        '
        Me.mnuindiallrel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuindiallrel.Name = "mnuindiallrel"
        Me.mnuindiallrel.Size = New System.Drawing.Size(320, 22)
        Me.mnuindiallrel.Text = "Show ALL relatives"
        '
        'mnuindiblank4
        '
        Me.mnuindiblank4.Name = "mnuindiblank4"
        Me.mnuindiblank4.Size = New System.Drawing.Size(317, 6)
        Me.mnuindiblank4.Visible = False
        '
        'mnuinditradp
        '
        Me.mnuinditradp.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuinditradp.Name = "mnuinditradp"
        Me.mnuinditradp.Size = New System.Drawing.Size(320, 22)
        Me.mnuinditradp.Text = "Print traditional family tree (preview)"
        Me.mnuinditradp.Visible = False
        '
        'mnuindidescp
        '
        Me.mnuindidescp.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuindidescp.Name = "mnuindidescp"
        Me.mnuindidescp.Size = New System.Drawing.Size(320, 22)
        Me.mnuindidescp.Text = "Print compact descendants chart (preview)"
        Me.mnuindidescp.Visible = False
        '
        'mnuindiblank3
        '
        Me.mnuindiblank3.Name = "mnuindiblank3"
        Me.mnuindiblank3.Size = New System.Drawing.Size(317, 6)
        '
        'mnuindiedit
        '
        Me.mnuindiedit.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuindiedit.Name = "mnuindiedit"
        Me.mnuindiedit.Size = New System.Drawing.Size(320, 22)
        Me.mnuindiedit.Text = "Edit Display/Chart"
        Me.mnuindiedit.Visible = False
        '
        'mnuindihigh
        '
        Me.mnuindihigh.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuindihigh.Name = "mnuindihigh"
        Me.mnuindihigh.Size = New System.Drawing.Size(320, 22)
        Me.mnuindihigh.Text = "Highlight Individual on Printout"
        '
        'mnuindihide
        '
        Me.mnuindihide.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuindihide.Name = "mnuindihide"
        Me.mnuindihide.Size = New System.Drawing.Size(320, 22)
        Me.mnuindihide.Text = "Hide Individual's Descendants"
        '
        'mnuindirefresh
        '
        Me.mnuindirefresh.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuindirefresh.Name = "mnuindirefresh"
        Me.mnuindirefresh.Size = New System.Drawing.Size(320, 22)
        Me.mnuindirefresh.Text = "Refresh Display"
        Me.mnuindirefresh.Visible = False
        '
        'mnuindibranch
        '
        Me.mnuindibranch.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuindibranch.Name = "mnuindibranch"
        Me.mnuindibranch.Size = New System.Drawing.Size(320, 22)
        Me.mnuindibranch.Text = "Save Branch GEDCOM file"
        Me.mnuindibranch.Visible = False
        '
        'mnuindiblank5
        '
        Me.mnuindiblank5.Name = "mnuindiblank5"
        Me.mnuindiblank5.Size = New System.Drawing.Size(317, 6)
        '
        'mnuindifav
        '
        Me.mnuindifav.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuindifav.Name = "mnuindifav"
        Me.mnuindifav.Size = New System.Drawing.Size(320, 22)
        Me.mnuindifav.Text = "Add individual to favourites list"
        '
        'mnuquick
        '
        Me.mnuquick.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuquick1, Me.mnuquick2, Me.mnuquick3})
        Me.mnuquick.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuquick.ForeColor = System.Drawing.Color.Black
        Me.mnuquick.Name = "mnuquick"
        Me.mnuquick.Size = New System.Drawing.Size(78, 20)
        Me.mnuquick.Text = "&QuickTutor"
        '
        'mnuquick1
        '
        Me.mnuquick1.ForeColor = System.Drawing.Color.Black
        Me.mnuquick1.Name = "mnuquick1"
        Me.mnuquick1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.mnuquick1.Size = New System.Drawing.Size(177, 22)
        Me.mnuquick1.Text = "Session &1"
        '
        'mnuquick2
        '
        Me.mnuquick2.ForeColor = System.Drawing.Color.Black
        Me.mnuquick2.Name = "mnuquick2"
        Me.mnuquick2.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F2), System.Windows.Forms.Keys)
        Me.mnuquick2.Size = New System.Drawing.Size(177, 22)
        Me.mnuquick2.Text = "Session &2"
        '
        'mnuquick3
        '
        Me.mnuquick3.ForeColor = System.Drawing.Color.Black
        Me.mnuquick3.Name = "mnuquick3"
        Me.mnuquick3.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F3), System.Windows.Forms.Keys)
        Me.mnuquick3.Size = New System.Drawing.Size(177, 22)
        Me.mnuquick3.Text = "Session &3"
        '
        'mnuhelp
        '
        Me.mnuhelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuhelpintr, Me.mnuhelpgetstart, Me.mnuhelpnewpaf, Me.mnuhelphebnam, Me.mnuhelplink, Me.mnuhelpadopt, Me.mnuhelpprint, Me.mnuhelptoolbar, Me.mnuhelpsearch, Me.mnuhelpload, Me.mnuhelphtml, Me.mnuhelpdates, Me.mnuhelpint, Me.mnuhelpblank1, Me.mnuhelpreadme, Me.mnuhelpmanualoff, Me.mnuhelpmanualon, Me.mnuhelpblank, Me.mnuhelpformrtf, Me.mnuhelpformpdf, Me.mnuhelpblank2, Me.mnuhelpabout})
        Me.mnuhelp.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuhelp.ForeColor = System.Drawing.Color.Black
        Me.mnuhelp.Name = "mnuhelp"
        Me.mnuhelp.Size = New System.Drawing.Size(45, 20)
        Me.mnuhelp.Text = "&Help"
        '
        'mnuhelpintr
        '
        Me.mnuhelpintr.ForeColor = System.Drawing.Color.Black
        Me.mnuhelpintr.Name = "mnuhelpintr"
        Me.mnuhelpintr.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.mnuhelpintr.Size = New System.Drawing.Size(339, 22)
        Me.mnuhelpintr.Text = "Introduction to &Help"
        '
        'mnuhelpgetstart
        '
        Me.mnuhelpgetstart.ForeColor = System.Drawing.Color.Black
        Me.mnuhelpgetstart.Name = "mnuhelpgetstart"
        Me.mnuhelpgetstart.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.mnuhelpgetstart.Size = New System.Drawing.Size(339, 22)
        Me.mnuhelpgetstart.Text = "Getting &Started"
        '
        'mnuhelpnewpaf
        '
        Me.mnuhelpnewpaf.ForeColor = System.Drawing.Color.Black
        Me.mnuhelpnewpaf.Name = "mnuhelpnewpaf"
        Me.mnuhelpnewpaf.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.mnuhelpnewpaf.Size = New System.Drawing.Size(339, 22)
        Me.mnuhelpnewpaf.Text = "Starting Data Entry for a &New Gedcom file"
        '
        'mnuhelphebnam
        '
        Me.mnuhelphebnam.ForeColor = System.Drawing.Color.Black
        Me.mnuhelphebnam.Name = "mnuhelphebnam"
        Me.mnuhelphebnam.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F3), System.Windows.Forms.Keys)
        Me.mnuhelphebnam.Size = New System.Drawing.Size(339, 22)
        Me.mnuhelphebnam.Text = "Religious/&Foreign Name Option"
        '
        'mnuhelplink
        '
        Me.mnuhelplink.ForeColor = System.Drawing.Color.Black
        Me.mnuhelplink.Name = "mnuhelplink"
        Me.mnuhelplink.ShortcutKeys = System.Windows.Forms.Keys.F4
        Me.mnuhelplink.Size = New System.Drawing.Size(339, 22)
        Me.mnuhelplink.Text = "&Linking people in a Gedcom file"
        '
        'mnuhelpadopt
        '
        Me.mnuhelpadopt.ForeColor = System.Drawing.Color.Black
        Me.mnuhelpadopt.Name = "mnuhelpadopt"
        Me.mnuhelpadopt.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.mnuhelpadopt.Size = New System.Drawing.Size(339, 22)
        Me.mnuhelpadopt.Text = "Dealing with &Adoptions"
        '
        'mnuhelpprint
        '
        Me.mnuhelpprint.ForeColor = System.Drawing.Color.Black
        Me.mnuhelpprint.Name = "mnuhelpprint"
        Me.mnuhelpprint.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.mnuhelpprint.Size = New System.Drawing.Size(339, 22)
        Me.mnuhelpprint.Text = "&Printing/Displaying Trees or Data"
        '
        'mnuhelptoolbar
        '
        Me.mnuhelptoolbar.ForeColor = System.Drawing.Color.Black
        Me.mnuhelptoolbar.Name = "mnuhelptoolbar"
        Me.mnuhelptoolbar.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F5), System.Windows.Forms.Keys)
        Me.mnuhelptoolbar.Size = New System.Drawing.Size(339, 22)
        Me.mnuhelptoolbar.Text = "Tree and Program &Options"
        '
        'mnuhelpsearch
        '
        Me.mnuhelpsearch.ForeColor = System.Drawing.Color.Black
        Me.mnuhelpsearch.Name = "mnuhelpsearch"
        Me.mnuhelpsearch.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.mnuhelpsearch.Size = New System.Drawing.Size(339, 22)
        Me.mnuhelpsearch.Text = "Searching for &Relationships"
        '
        'mnuhelpload
        '
        Me.mnuhelpload.ForeColor = System.Drawing.Color.Black
        Me.mnuhelpload.Name = "mnuhelpload"
        Me.mnuhelpload.ShortcutKeys = System.Windows.Forms.Keys.F7
        Me.mnuhelpload.Size = New System.Drawing.Size(339, 22)
        Me.mnuhelpload.Text = "Loading and Saving Gedcom &Files"
        '
        'mnuhelphtml
        '
        Me.mnuhelphtml.ForeColor = System.Drawing.Color.Black
        Me.mnuhelphtml.Name = "mnuhelphtml"
        Me.mnuhelphtml.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F7), System.Windows.Forms.Keys)
        Me.mnuhelphtml.Size = New System.Drawing.Size(339, 22)
        Me.mnuhelphtml.Text = "Saving Data as html files and &websites"
        '
        'mnuhelpdates
        '
        Me.mnuhelpdates.ForeColor = System.Drawing.Color.Black
        Me.mnuhelpdates.Name = "mnuhelpdates"
        Me.mnuhelpdates.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.mnuhelpdates.Size = New System.Drawing.Size(339, 22)
        Me.mnuhelpdates.Text = "&Date Formats"
        '
        'mnuhelpint
        '
        Me.mnuhelpint.ForeColor = System.Drawing.Color.Black
        Me.mnuhelpint.Name = "mnuhelpint"
        Me.mnuhelpint.ShortcutKeys = System.Windows.Forms.Keys.F9
        Me.mnuhelpint.Size = New System.Drawing.Size(339, 22)
        Me.mnuhelpint.Text = "Linking to the &Internet"
        '
        'mnuhelpblank1
        '
        Me.mnuhelpblank1.Name = "mnuhelpblank1"
        Me.mnuhelpblank1.Size = New System.Drawing.Size(336, 6)
        '
        'mnuhelpreadme
        '
        Me.mnuhelpreadme.Name = "mnuhelpreadme"
        Me.mnuhelpreadme.Size = New System.Drawing.Size(339, 22)
        Me.mnuhelpreadme.Text = "View the Teltaro ReadMe File"
        '
        'mnuhelpmanualoff
        '
        Me.mnuhelpmanualoff.Name = "mnuhelpmanualoff"
        Me.mnuhelpmanualoff.Size = New System.Drawing.Size(339, 22)
        Me.mnuhelpmanualoff.Text = "Open the Teltaro Manual (locally)"
        '
        'mnuhelpmanualon
        '
        Me.mnuhelpmanualon.Name = "mnuhelpmanualon"
        Me.mnuhelpmanualon.Size = New System.Drawing.Size(339, 22)
        Me.mnuhelpmanualon.Text = "Open the Teltaro manual (online)"
        '
        'mnuhelpblank
        '
        Me.mnuhelpblank.ForeColor = System.Drawing.Color.Blue
        Me.mnuhelpblank.Name = "mnuhelpblank"
        Me.mnuhelpblank.Size = New System.Drawing.Size(336, 6)
        '
        'mnuhelpformrtf
        '
        Me.mnuhelpformrtf.Name = "mnuhelpformrtf"
        Me.mnuhelpformrtf.Size = New System.Drawing.Size(339, 22)
        Me.mnuhelpformrtf.Text = "Show Information Collection Form (rtf)"
        '
        'mnuhelpformpdf
        '
        Me.mnuhelpformpdf.Name = "mnuhelpformpdf"
        Me.mnuhelpformpdf.Size = New System.Drawing.Size(339, 22)
        Me.mnuhelpformpdf.Text = "Show Information Collection Form (pdf)"
        '
        'mnuhelpblank2
        '
        Me.mnuhelpblank2.Name = "mnuhelpblank2"
        Me.mnuhelpblank2.Size = New System.Drawing.Size(336, 6)
        '
        'mnuhelpabout
        '
        Me.mnuhelpabout.ForeColor = System.Drawing.Color.Black
        Me.mnuhelpabout.Name = "mnuhelpabout"
        Me.mnuhelpabout.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me.mnuhelpabout.Size = New System.Drawing.Size(339, 22)
        Me.mnuhelpabout.Text = "About ......"
        '
        'List5
        '
        Me.List5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.List5.Cursor = System.Windows.Forms.Cursors.Default
        Me.List5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.List5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.List5.ItemHeight = 16
        Me.List5.Location = New System.Drawing.Point(431, 158)
        Me.List5.Name = "List5"
        Me.List5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.List5.Size = New System.Drawing.Size(153, 20)
        Me.List5.Sorted = True
        Me.List5.TabIndex = 60
        Me.List5.Visible = False
        '
        'Text2
        '
        Me.Text2.AcceptsReturn = True
        Me.Text2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text2.Location = New System.Drawing.Point(12, 283)
        Me.Text2.MaxLength = 0
        Me.Text2.Multiline = True
        Me.Text2.Name = "Text2"
        Me.Text2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Text2.Size = New System.Drawing.Size(47, 24)
        Me.Text2.TabIndex = 59
        Me.Text2.Text = "Text2"
        Me.Text2.Visible = False
        '
        'List4
        '
        Me.List4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.List4.ColumnWidth = 335
        Me.List4.Cursor = System.Windows.Forms.Cursors.Default
        Me.List4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.List4.ForeColor = System.Drawing.Color.Black
        Me.List4.ItemHeight = 16
        Me.List4.Location = New System.Drawing.Point(160, 288)
        Me.List4.MultiColumn = True
        Me.List4.Name = "List4"
        Me.List4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.List4.Size = New System.Drawing.Size(641, 20)
        Me.List4.Sorted = True
        Me.List4.TabIndex = 37
        Me.List4.Visible = False
        '
        'Picture2
        '
        Me.Picture2.AutoSize = True
        Me.Picture2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Picture2.BackColor = System.Drawing.Color.Lavender
        Me.Picture2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Picture2.Controls.Add(Me.Button25)
        Me.Picture2.Controls.Add(Me.Image6)
        Me.Picture2.Controls.Add(Me.Image25)
        Me.Picture2.Controls.Add(Me.Image4)
        Me.Picture2.Controls.Add(Me.Image22)
        Me.Picture2.Controls.Add(Me.GroupBox7)
        Me.Picture2.Controls.Add(Me.Image5)
        Me.Picture2.Controls.Add(Me.Image27)
        Me.Picture2.Controls.Add(Me.Image7)
        Me.Picture2.Controls.Add(Me.Image12)
        Me.Picture2.Controls.Add(Me.GroupBox5)
        Me.Picture2.Controls.Add(Me.Image8)
        Me.Picture2.Controls.Add(Me.Image9)
        Me.Picture2.Controls.Add(Me.Image26)
        Me.Picture2.Controls.Add(Me.Image23)
        Me.Picture2.Controls.Add(Me.Image10)
        Me.Picture2.Controls.Add(Me.Image2)
        Me.Picture2.Controls.Add(Me.Image24)
        Me.Picture2.Controls.Add(Me.GroupBox4)
        Me.Picture2.Controls.Add(Me.Image1)
        Me.Picture2.Controls.Add(Me.GroupBox3)
        Me.Picture2.Controls.Add(Me.GroupBox2)
        Me.Picture2.Controls.Add(Me.GroupBox1)
        Me.GroupBox5.Controls.Add(Me.Command9)
        Me.Picture2.Controls.Add(Me.Label3)
        Me.Picture2.Controls.Add(Me.Command14)
        Me.Picture2.Controls.Add(Me.Frame2)
        Me.Picture2.Controls.Add(Me.Image29)
        Me.Picture2.Controls.Add(Me.Image28)
        Me.Picture2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Picture2.Location = New System.Drawing.Point(0, 24)
        Me.Picture2.Name = "Picture2"
        Me.Picture2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture2.Size = New System.Drawing.Size(863, 126)
        Me.Picture2.TabIndex = 7
        Me.Picture2.TabStop = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Button20)
        Me.GroupBox7.Controls.Add(Me.Button19)
        Me.GroupBox7.Controls.Add(Me.Button1)
        Me.GroupBox7.Controls.Add(Me.Button4)
        Me.GroupBox7.Controls.Add(Me.Button5)
        Me.GroupBox7.Enabled = False
        Me.GroupBox7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.ForeColor = System.Drawing.Color.Black
        Me.GroupBox7.Location = New System.Drawing.Point(416, 0)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(62, 121)
        Me.GroupBox7.TabIndex = 77
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Options"
        '
        'Image27
        '
        Me.Image27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image27.Image = CType(resources.GetObject("Image27.Image"), System.Drawing.Image)
        Me.Image27.Location = New System.Drawing.Point(782, 47)
        Me.Image27.Name = "Image27"
        Me.Image27.Size = New System.Drawing.Size(32, 32)
        Me.Image27.TabIndex = 0
        Me.Image27.TabStop = False
        Me.Image27.Visible = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Button31)
        Me.GroupBox5.Controls.Add(Me.Button30)
        Me.GroupBox5.Controls.Add(Me.Button29)
        Me.GroupBox5.Controls.Add(Me.Button6)
        Me.GroupBox5.Controls.Add(Me.Button18)
        Me.GroupBox5.Controls.Add(Me.Button3)
        Me.GroupBox5.Controls.Add(Me.Button17)
        Me.GroupBox5.Controls.Add(Me.Button16)
        Me.GroupBox5.Controls.Add(Me.Command13)
        Me.GroupBox5.Controls.Add(Me.Button15)
        Me.GroupBox5.Controls.Add(Me.Button14)
        Me.GroupBox5.Controls.Add(Me.Button13)
        Me.GroupBox5.Controls.Add(Me.Command11)
        Me.GroupBox5.Controls.Add(Me.Command10)
        Me.GroupBox5.Controls.Add(Me.btnchartclose)
        Me.GroupBox5.Controls.Add(Me.Command16)
        Me.GroupBox5.Controls.Add(Me.Command15)
        Me.GroupBox5.Controls.Add(Me.Command8)
        Me.GroupBox5.Enabled = False
        Me.GroupBox5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.Black
        Me.GroupBox5.Location = New System.Drawing.Point(482, 0)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.GroupBox5.Size = New System.Drawing.Size(277, 121)
        Me.GroupBox5.TabIndex = 75
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Display, Save, and Print Trees, Charts, and Lists"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Button28)
        Me.GroupBox4.Controls.Add(Me.Button26)
        Me.GroupBox4.Controls.Add(Me.Button27)
        Me.GroupBox4.Controls.Add(Me.btnfind)
        Me.GroupBox4.Controls.Add(Me.btnhback)
        Me.GroupBox4.Controls.Add(Me.btnhfwd)
        Me.GroupBox4.Enabled = False
        Me.GroupBox4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.Black
        Me.GroupBox4.Location = New System.Drawing.Point(320, 0)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(92, 121)
        Me.GroupBox4.TabIndex = 74
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Navigate"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Button32)
        Me.GroupBox3.Controls.Add(Me.Button24)
        Me.GroupBox3.Controls.Add(Me.Button23)
        Me.GroupBox3.Controls.Add(Me.Button12)
        Me.GroupBox3.Controls.Add(Me.Button9)
        Me.GroupBox3.Controls.Add(Me.Button8)
        Me.GroupBox3.Controls.Add(Me.Button7)
        Me.GroupBox3.Controls.Add(Me.Button2)
        Me.GroupBox3.Controls.Add(Me.cmdcomp)
        Me.GroupBox3.Controls.Add(Me.cmdcancel)
        Me.GroupBox3.Enabled = False
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Black
        Me.GroupBox3.Location = New System.Drawing.Point(194, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(122, 121)
        Me.GroupBox3.TabIndex = 73
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Save Data"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Button22)
        Me.GroupBox2.Controls.Add(Me.Button21)
        Me.GroupBox2.Controls.Add(Me.cmdcancelfam)
        Me.GroupBox2.Controls.Add(Me.cmdcompfam)
        Me.GroupBox2.Controls.Add(Me.cmdunknown)
        Me.GroupBox2.Controls.Add(Me.cmdundo)
        Me.GroupBox2.Enabled = False
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Black
        Me.GroupBox2.Location = New System.Drawing.Point(98, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(92, 121)
        Me.GroupBox2.TabIndex = 72
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Add / Link"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnrecent)
        Me.GroupBox1.Controls.Add(Me.Button11)
        Me.GroupBox1.Controls.Add(Me.Button10)
        Me.GroupBox1.Controls.Add(Me.btnnew)
        Me.GroupBox1.Controls.Add(Me.btnopen)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(2, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(92, 121)
        Me.GroupBox1.TabIndex = 71
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Start / Stop"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Red
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(-6, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(10, 19)
        Me.Label3.TabIndex = 10
        Me.Label3.Visible = False
        '
        'Command14
        '
        Me.Command14.BackColor = System.Drawing.SystemColors.Control
        Me.Command14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command14.Location = New System.Drawing.Point(750, 72)
        Me.Command14.Name = "Command14"
        Me.Command14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command14.Size = New System.Drawing.Size(73, 19)
        Me.Command14.TabIndex = 36
        Me.Command14.Text = "Command14"
        Me.Command14.UseVisualStyleBackColor = False
        Me.Command14.Visible = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Frame2.Controls.Add(Me.Image19)
        Me.Frame2.Controls.Add(Me.Image14)
        Me.Frame2.Controls.Add(Me.Image13)
        Me.Frame2.Controls.Add(Me.btnsetup)
        Me.Frame2.Controls.Add(Me.Image17)
        Me.Frame2.Controls.Add(Me.btnprint)
        Me.Frame2.Controls.Add(Me.btnpreview)
        Me.Frame2.Controls.Add(Me.imagewfg)
        Me.Frame2.Controls.Add(Me.Image21)
        Me.Frame2.Controls.Add(Me.Image11)
        Me.Frame2.Controls.Add(Me.Image3)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Frame2.Location = New System.Drawing.Point(767, 50)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(9, 46)
        Me.Frame2.TabIndex = 8
        Me.Frame2.TabStop = False
        Me.Frame2.Visible = False
        '
        'Image19
        '
        Me.Image19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image19.Image = CType(resources.GetObject("Image19.Image"), System.Drawing.Image)
        Me.Image19.Location = New System.Drawing.Point(132, 10)
        Me.Image19.Name = "Image19"
        Me.Image19.Size = New System.Drawing.Size(32, 32)
        Me.Image19.TabIndex = 1
        Me.Image19.TabStop = False
        Me.Image19.Visible = False
        '
        'Image14
        '
        Me.Image14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image14.Image = CType(resources.GetObject("Image14.Image"), System.Drawing.Image)
        Me.Image14.Location = New System.Drawing.Point(36, 10)
        Me.Image14.Name = "Image14"
        Me.Image14.Size = New System.Drawing.Size(32, 32)
        Me.Image14.TabIndex = 2
        Me.Image14.TabStop = False
        Me.Image14.Visible = False
        '
        'Image13
        '
        Me.Image13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image13.Image = CType(resources.GetObject("Image13.Image"), System.Drawing.Image)
        Me.Image13.Location = New System.Drawing.Point(68, 10)
        Me.Image13.Name = "Image13"
        Me.Image13.Size = New System.Drawing.Size(32, 32)
        Me.Image13.TabIndex = 3
        Me.Image13.TabStop = False
        Me.Image13.Visible = False
        '
        'btnsetup
        '
        Me.btnsetup.Location = New System.Drawing.Point(-31, 19)
        Me.btnsetup.Name = "btnsetup"
        Me.btnsetup.Size = New System.Drawing.Size(51, 36)
        Me.btnsetup.TabIndex = 63
        Me.btnsetup.Text = "page setup"
        Me.btnsetup.UseVisualStyleBackColor = True
        Me.btnsetup.Visible = False
        '
        'btnprint
        '
        Me.btnprint.Location = New System.Drawing.Point(-31, 15)
        Me.btnprint.Name = "btnprint"

    End Sub
End Class
