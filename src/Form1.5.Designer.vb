Partial Class Form1
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Command11 = New System.Windows.Forms.Button()
        Me.Command10 = New System.Windows.Forms.Button()
        Me.Command9 = New System.Windows.Forms.Button()
        Me.cmdunknown = New System.Windows.Forms.Button()
        Me.Command16 = New System.Windows.Forms.Button()
        Me.Command15 = New System.Windows.Forms.Button()
        Me.Command13 = New System.Windows.Forms.Button()
        Me.Command8 = New System.Windows.Forms.Button()
        Me.cmdcomp = New System.Windows.Forms.Button()
        Me.cmdundo = New System.Windows.Forms.Button()
        Me.cmdcancel = New System.Windows.Forms.Button()
        Me.Image28 = New System.Windows.Forms.PictureBox()
        Me.Image26 = New System.Windows.Forms.PictureBox()
        Me.Image25 = New System.Windows.Forms.PictureBox()
        Me.Image24 = New System.Windows.Forms.PictureBox()
        Me.Image23 = New System.Windows.Forms.PictureBox()
        Me.Image22 = New System.Windows.Forms.PictureBox()
        Me.Image21 = New System.Windows.Forms.PictureBox()
        Me.Image12 = New System.Windows.Forms.PictureBox()
        Me.Image10 = New System.Windows.Forms.PictureBox()
        Me.Image6 = New System.Windows.Forms.PictureBox()
        Me.Image8 = New System.Windows.Forms.PictureBox()
        Me.Image11 = New System.Windows.Forms.PictureBox()
        Me.Image9 = New System.Windows.Forms.PictureBox()
        Me.Image17 = New System.Windows.Forms.PictureBox()
        Me.Image7 = New System.Windows.Forms.PictureBox()
        Me.Image5 = New System.Windows.Forms.PictureBox()
        Me.Image4 = New System.Windows.Forms.PictureBox()
        Me.Image3 = New System.Windows.Forms.PictureBox()
        Me.Image2 = New System.Windows.Forms.PictureBox()
        Me.Image1 = New System.Windows.Forms.PictureBox()
        Me.imagewfg = New System.Windows.Forms.PictureBox()
        Me.btnhback = New System.Windows.Forms.Button()
        Me.btnhfwd = New System.Windows.Forms.Button()
        Me.cmdcancelfam = New System.Windows.Forms.Button()
        Me.cmdcompfam = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.btnnew = New System.Windows.Forms.Button()
        Me.btnopen = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.btnchartclose = New System.Windows.Forms.Button()
        Me.btnfind = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button26 = New System.Windows.Forms.Button()
        Me.Button27 = New System.Windows.Forms.Button()
        Me.Button28 = New System.Windows.Forms.Button()
        Me.Button29 = New System.Windows.Forms.Button()
        Me.Button30 = New System.Windows.Forms.Button()
        Me.Button31 = New System.Windows.Forms.Button()
        Me.Button32 = New System.Windows.Forms.Button()
        Me.btnrecent = New System.Windows.Forms.Button()
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mnuload = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuloadnewpaf = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnloadblankx = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuloadpaf = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuloadpafapp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuloadblanky = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuloadsavequick = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuloadsavepaf = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuloadsavecomp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuloadsaveliving = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuloadblank = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuloadsavebr = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuloadsavebrret = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuloadsavebrone = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuloadsavemultbr = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuloadsavemultbrret = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuloadsavemultbrone = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusaveexc = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusaveexcret = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusaveexcone = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuloadblank2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuweb = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusaveweb2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuloadweb = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusaveindex = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuallpages = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuloadblank3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnufilequit = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnurecentfile_0 = New System.Windows.Forms.ToolStripSeparator()
        Me._mnurecentfile_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnurecentfile_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnurecentfile_3 = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnurecentfile_4 = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnurecentfile_5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnupaf = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnupafid = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnupafidalphord = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnupafdescblank = New System.Windows.Forms.ToolStripSeparator()
        Me.mnufind = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnupafdescblank2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnupafdetails = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnupaftrad = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnupafdesc = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnupafasc = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnupafwfg = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnupafblank2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnupafprpreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnupafprint = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnublank5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnupafadd = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnupafgroupform = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnupafgroup = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnublank4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnupafrel = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnulistallrel = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnupafblank3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnupafclosescreen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnpafline2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnupaflist = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnupaflisttxt = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnupaflisthtm = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnupafaddr = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnupafline3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuscrollindi = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuscrollfam = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuset = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusetpage = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusethebrew = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusetblank1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnusettree = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusetblank2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnusetreset = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusetblank4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnusetremhigh = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusetremhide = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuclearfav = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusetblank5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnusetsurname = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusetblank6 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnusetpic = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusetblank7 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuconvpart = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuconvpartall = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuconvpartsel = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuint = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuinthome = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuintupdate = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuintsearch = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuintemail = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnufav = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnufavblank1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnufavcombo1 = New System.Windows.Forms.ToolStripComboBox()
        Me.mnuindi = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuindidetail = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuindipic = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuindiblank1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuinditrad = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuindidesc = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuindiancest = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuindigroup = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuindiblank2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuindifind = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuindiallrel = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuindiblank4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuinditradp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuindidescp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuindiblank3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuindiedit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuindihigh = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuindihide = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuindirefresh = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuindibranch = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuindiblank5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuindifav = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuquick = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuquick1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuquick2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuquick3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuhelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuhelpintr = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuhelpgetstart = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuhelpnewpaf = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuhelphebnam = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuhelplink = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuhelpadopt = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuhelpprint = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuhelptoolbar = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuhelpsearch = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuhelpload = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuhelphtml = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuhelpdates = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuhelpint = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuhelpblank1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuhelpreadme = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuhelpmanualoff = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuhelpmanualon = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuhelpblank = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuhelpformrtf = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuhelpformpdf = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuhelpblank2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuhelpabout = New System.Windows.Forms.ToolStripMenuItem()
        Me.List5 = New System.Windows.Forms.ListBox()
        Me.Text2 = New System.Windows.Forms.TextBox()
        Me.List4 = New System.Windows.Forms.ListBox()
        Me.Picture2 = New System.Windows.Forms.Panel()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Image27 = New System.Windows.Forms.PictureBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Command14 = New System.Windows.Forms.Button()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.Image19 = New System.Windows.Forms.PictureBox()
        Me.Image14 = New System.Windows.Forms.PictureBox()
        Me.Image13 = New System.Windows.Forms.PictureBox()
        Me.btnsetup = New System.Windows.Forms.Button()
        Me.btnprint = New System.Windows.Forms.Button()
        Me.btnpreview = New System.Windows.Forms.Button()
        Me.Image29 = New System.Windows.Forms.PictureBox()
        Me.List3 = New System.Windows.Forms.ListBox()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.List2 = New System.Windows.Forms.ListBox()
        Me.List1 = New System.Windows.Forms.ListBox()
        Me.Picture1 = New System.Windows.Forms.Panel()
        Me.labelbottom = New System.Windows.Forms.Label()
        Me.labeltop = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me._Command17_0 = New System.Windows.Forms.Button()
        Me._Command17_17 = New System.Windows.Forms.Button()
        Me._Command17_31 = New System.Windows.Forms.Button()
        Me._Command17_30 = New System.Windows.Forms.Button()
        Me._Command17_29 = New System.Windows.Forms.Button()
        Me._Command17_28 = New System.Windows.Forms.Button()
        Me._Command17_26 = New System.Windows.Forms.Button()
        Me._Command17_25 = New System.Windows.Forms.Button()
        Me._Command17_23 = New System.Windows.Forms.Button()
        Me._Command17_24 = New System.Windows.Forms.Button()
        Me._Command17_22 = New System.Windows.Forms.Button()
        Me._Command17_21 = New System.Windows.Forms.Button()
        Me._Command17_20 = New System.Windows.Forms.Button()
        Me._Command17_19 = New System.Windows.Forms.Button()
        Me._Command17_27 = New System.Windows.Forms.Button()
        Me._Command17_18 = New System.Windows.Forms.Button()
        Me._Command17_16 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Picture3 = New System.Windows.Forms.PictureBox()
        Me._ident_1 = New System.Windows.Forms.Label()
        Me._ident_0 = New System.Windows.Forms.Label()
        Me._hline_1 = New System.Windows.Forms.Label()
        Me._hline_0 = New System.Windows.Forms.Label()
        Me._vline_1 = New System.Windows.Forms.Label()
        Me._vline_0 = New System.Windows.Forms.Label()
        Me.List6 = New System.Windows.Forms.ListBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.lstspgtgtnephews2 = New System.Windows.Forms.ListBox()
        Me.lstspgtgtnephews = New System.Windows.Forms.ListBox()
        Me.lstspgtnephews = New System.Windows.Forms.ListBox()
        Me.lstspgtgtnephews1 = New System.Windows.Forms.ListBox()
        Me.lstgtgtnephews2 = New System.Windows.Forms.ListBox()
        Me.lstgtgtnephews1 = New System.Windows.Forms.ListBox()
        Me.lstspgtnephews2 = New System.Windows.Forms.ListBox()
        Me.lstspgtnephews1 = New System.Windows.Forms.ListBox()
        Me.lstgtnephews2 = New System.Windows.Forms.ListBox()
        Me.lstgtnephews1 = New System.Windows.Forms.ListBox()
        Me.lstspnephews2 = New System.Windows.Forms.ListBox()
        Me.lstspnephews1 = New System.Windows.Forms.ListBox()
        Me.lstnephews2 = New System.Windows.Forms.ListBox()
        Me.lstnephews1 = New System.Windows.Forms.ListBox()
        Me.lstmatcousins2 = New System.Windows.Forms.ListBox()
        Me.lstmatcousins1 = New System.Windows.Forms.ListBox()
        Me.lstpatcousins2 = New System.Windows.Forms.ListBox()
        Me.lstpatcousins1 = New System.Windows.Forms.ListBox()
        Me.lstspparents = New System.Windows.Forms.ListBox()
        Me.lstspsiblings = New System.Windows.Forms.ListBox()
        Me.lstspnephews = New System.Windows.Forms.ListBox()
        Me.lstfpatgtgrparents = New System.Windows.Forms.ListBox()
        Me.lstfmatgtgrparents = New System.Windows.Forms.ListBox()
        Me.lstmpatgtgrparents = New System.Windows.Forms.ListBox()
        Me.lstmmatgtgrparents = New System.Windows.Forms.ListBox()
        Me.lstgtgtnephews = New System.Windows.Forms.ListBox()
        Me.lstgtgrchildren = New System.Windows.Forms.ListBox()
        Me.lstmmotcousins = New System.Windows.Forms.ListBox()
        Me.lstfmotcousins = New System.Windows.Forms.ListBox()
        Me.lstmmatgruncles = New System.Windows.Forms.ListBox()
        Me.lstfmatgruncles = New System.Windows.Forms.ListBox()
        Me.lstmfatcousins = New System.Windows.Forms.ListBox()
        Me.lstffatcousins = New System.Windows.Forms.ListBox()
        Me.lstmpatgruncles = New System.Windows.Forms.ListBox()
        Me.lstfpatgruncles = New System.Windows.Forms.ListBox()
        Me.lstmotcousins = New System.Windows.Forms.ListBox()
        Me.lstfatcousins = New System.Windows.Forms.ListBox()
        Me.lstmatremcousins = New System.Windows.Forms.ListBox()
        Me.lstpatremcousins = New System.Windows.Forms.ListBox()
        Me.lstmatcousins = New System.Windows.Forms.ListBox()
        Me.lstpatcousins = New System.Windows.Forms.ListBox()
        Me.lstmatgruncles = New System.Windows.Forms.ListBox()
        Me.lstpatgruncles = New System.Windows.Forms.ListBox()
        Me.lstmatuncles = New System.Windows.Forms.ListBox()
        Me.lstpatuncles = New System.Windows.Forms.ListBox()
        Me.lstgrchildren = New System.Windows.Forms.ListBox()
        Me.lstgtnephews = New System.Windows.Forms.ListBox()
        Me.lstchildren = New System.Windows.Forms.ListBox()
        Me.lstnephews = New System.Windows.Forms.ListBox()
        Me.lstsiblings = New System.Windows.Forms.ListBox()
        Me.lstpartners = New System.Windows.Forms.ListBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.lblmatgrfather = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblmatgrmother = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblpatgrmother = New System.Windows.Forms.Label()
        Me.lblpatgrfather = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.lblmother = New System.Windows.Forms.Label()
        Me.lblfather = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.lblsubject = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.oldgrid3 = New System.Windows.Forms.PictureBox()
        Me.CMDialog3Open = New System.Windows.Forms.OpenFileDialog()
        Me.CMDialog3Save = New System.Windows.Forms.SaveFileDialog()
        Me.CMDialog3Font = New System.Windows.Forms.FontDialog()
        Me.CMDialog3Color = New System.Windows.Forms.ColorDialog()
        Me.CMDialog3Print = New System.Windows.Forms.PrintDialog()
        Me.CMDialog2Print = New System.Windows.Forms.PrintDialog()
        Me.CMDialog1Open = New System.Windows.Forms.OpenFileDialog()
        Me.CMDialog1Save = New System.Windows.Forms.SaveFileDialog()
        Me.oldgrid1 = New System.Windows.Forms.PictureBox()
        Me.Image16 = New System.Windows.Forms.PictureBox()
        Me._person_2 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Command17 = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me.ident = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.hline = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.vline = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.mnurecentfile = New Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray(Me.components)
        Me.person = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnustrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnustripdetail = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnustrippic = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnustripfav = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnustripblank1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnustriptrad = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnustripdesc = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnustripancest = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnustripgroup = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnustripblank2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnustripfind = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnustripallrel = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnustripblank4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnustriptradp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnustripdescp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnustripblank3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnustripedit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnustriphigh = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnustriphide = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnustriprefresh = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnustripbranch = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnustripblank5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem17 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem18 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Grid3 = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me._mnumyfiles_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnumyfiles_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnumyfiles_3 = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnumyfiles_4 = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnumyfiles_5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnumyfiles = New Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray(Me.components)
        CType(Me.Image28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imagewfg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainMenu1.SuspendLayout()
        Me.Picture2.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.Image27, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        CType(Me.Image19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image29, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.Picture3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.oldgrid3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.oldgrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Command17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ident, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hline, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vline, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mnurecentfile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.person, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.Grid3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip2.SuspendLayout()
        CType(Me.mnumyfiles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Command11
        '
        Me.Command11.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Command11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command11.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Command11.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Command11.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Command11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Command11.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command11.ForeColor = System.Drawing.Color.Black
        Me.Command11.Location = New System.Drawing.Point(2, 81)
        Me.Command11.Name = "Command11"
        Me.Command11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command11.Size = New System.Drawing.Size(109, 27)
        Me.Command11.TabIndex = 32
        Me.Command11.Text = "Save as Text File"
        Me.ToolTip1.SetToolTip(Me.Command11, "Save list as text file (*.txt) on disk")
        Me.Command11.UseVisualStyleBackColor = False
        Me.Command11.Visible = False
        '
        'Command10
        '
        Me.Command10.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Command10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command10.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Command10.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Command10.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Command10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Command10.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command10.ForeColor = System.Drawing.Color.Black
        Me.Command10.Location = New System.Drawing.Point(2, 81)
        Me.Command10.Name = "Command10"
        Me.Command10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command10.Size = New System.Drawing.Size(109, 27)
        Me.Command10.TabIndex = 31
        Me.Command10.Text = "Save as Bitmap File"
        Me.ToolTip1.SetToolTip(Me.Command10, "Save chart as a bitmap file (*.bmp) on disk")
        Me.Command10.UseVisualStyleBackColor = False
        Me.Command10.Visible = False
        '
        'Command9
        '
        Me.Command9.BackColor = System.Drawing.SystemColors.Control
        Me.Command9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command9.Location = New System.Drawing.Point(2, 81)
        Me.Command9.Name = "Command9"
        Me.Command9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command9.Size = New System.Drawing.Size(109, 27)
        Me.Command9.TabIndex = 30
        Me.Command9.Text = "Save as Table"
        Me.ToolTip1.SetToolTip(Me.Command9, "Save chart as a text file (*.txt) on disk")
        Me.Command9.UseVisualStyleBackColor = False
        Me.Command9.Visible = False
        '
        'cmdunknown
        '
        Me.cmdunknown.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdunknown.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdunknown.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdunknown.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdunknown.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdunknown.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdunknown.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdunknown.ForeColor = System.Drawing.Color.Black
        Me.cmdunknown.Location = New System.Drawing.Point(2, 52)
        Me.cmdunknown.Name = "cmdunknown"
        Me.cmdunknown.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdunknown.Size = New System.Drawing.Size(88, 38)
        Me.cmdunknown.TabIndex = 41
        Me.cmdunknown.Text = "Partner Unknown"
        Me.ToolTip1.SetToolTip(Me.cmdunknown, "Click if name of spouse/partner is not known")
        Me.cmdunknown.UseVisualStyleBackColor = False
        Me.cmdunknown.Visible = False
        '
        'Command16
        '
        Me.Command16.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Command16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command16.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Command16.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Command16.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Command16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Command16.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command16.ForeColor = System.Drawing.Color.Black
        Me.Command16.Location = New System.Drawing.Point(2, 52)
        Me.Command16.Name = "Command16"
        Me.Command16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command16.Size = New System.Drawing.Size(109, 27)
        Me.Command16.TabIndex = 40
        Me.Command16.Text = "Save as Web Page"
        Me.ToolTip1.SetToolTip(Me.Command16, "Save displayed chart as html file on disk")
        Me.Command16.UseVisualStyleBackColor = False
        Me.Command16.Visible = False
        '
        'Command15
        '
        Me.Command15.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Command15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command15.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Command15.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Command15.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Command15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Command15.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command15.ForeColor = System.Drawing.Color.Black
        Me.Command15.Location = New System.Drawing.Point(2, 52)
        Me.Command15.Name = "Command15"
        Me.Command15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command15.Size = New System.Drawing.Size(109, 27)
        Me.Command15.TabIndex = 39
        Me.Command15.Text = "Save as Web Page"
        Me.ToolTip1.SetToolTip(Me.Command15, "Save displayed chart as html file on disk")
        Me.Command15.UseVisualStyleBackColor = False
        Me.Command15.Visible = False
        '
        'Command13
        '
        Me.Command13.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Command13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command13.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Command13.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Command13.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Command13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Command13.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command13.ForeColor = System.Drawing.Color.Black
        Me.Command13.Location = New System.Drawing.Point(113, 89)
        Me.Command13.Name = "Command13"
        Me.Command13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command13.Size = New System.Drawing.Size(72, 19)
        Me.Command13.TabIndex = 34
        Me.Command13.Text = "Refresh Chart"
        Me.ToolTip1.SetToolTip(Me.Command13, "Update display after font or option changes")
        Me.Command13.UseVisualStyleBackColor = False
        Me.Command13.Visible = False
        '
        'Command8
        '
        Me.Command8.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Command8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command8.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Command8.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Command8.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Command8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Command8.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command8.ForeColor = System.Drawing.Color.Black
        Me.Command8.Location = New System.Drawing.Point(2, 81)
        Me.Command8.Name = "Command8"
        Me.Command8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command8.Size = New System.Drawing.Size(109, 27)
        Me.Command8.TabIndex = 29
        Me.Command8.Text = "Save as Text File"
        Me.ToolTip1.SetToolTip(Me.Command8, "Save chart as a text file (*.txt) on disk")
        Me.Command8.UseVisualStyleBackColor = False
        Me.Command8.Visible = False
        '
        'cmdcomp
        '
        Me.cmdcomp.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdcomp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdcomp.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdcomp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdcomp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdcomp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdcomp.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdcomp.ForeColor = System.Drawing.Color.Blue
        Me.cmdcomp.Image = CType(resources.GetObject("cmdcomp.Image"), System.Drawing.Image)
        Me.cmdcomp.Location = New System.Drawing.Point(62, 85)
        Me.cmdcomp.Name = "cmdcomp"
        Me.cmdcomp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdcomp.Size = New System.Drawing.Size(28, 27)
        Me.cmdcomp.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.cmdcomp, "Click when all names entered")
        Me.cmdcomp.UseVisualStyleBackColor = False
        Me.cmdcomp.Visible = False
        '
        'cmdundo
        '
        Me.cmdundo.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdundo.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdundo.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdundo.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdundo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdundo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdundo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdundo.ForeColor = System.Drawing.Color.Blue
        Me.cmdundo.Image = CType(resources.GetObject("cmdundo.Image"), System.Drawing.Image)
        Me.cmdundo.Location = New System.Drawing.Point(2, 92)
        Me.cmdundo.Name = "cmdundo"
        Me.cmdundo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdundo.Size = New System.Drawing.Size(28, 27)
        Me.cmdundo.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.cmdundo, "Cancel (undo) last name and try again")
        Me.cmdundo.UseVisualStyleBackColor = False
        Me.cmdundo.Visible = False
        '
        'cmdcancel
        '
        Me.cmdcancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdcancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdcancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdcancel.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdcancel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdcancel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdcancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdcancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdcancel.ForeColor = System.Drawing.Color.Blue
        Me.cmdcancel.Image = CType(resources.GetObject("cmdcancel.Image"), System.Drawing.Image)
        Me.cmdcancel.Location = New System.Drawing.Point(92, 85)
        Me.cmdcancel.Name = "cmdcancel"
        Me.cmdcancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdcancel.Size = New System.Drawing.Size(28, 27)
        Me.cmdcancel.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.cmdcancel, "Cancel the save multiple branch process")
        Me.cmdcancel.UseVisualStyleBackColor = False
        Me.cmdcancel.Visible = False
        '
        'Image28
        '
        Me.Image28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image28.Image = CType(resources.GetObject("Image28.Image"), System.Drawing.Image)
        Me.Image28.Location = New System.Drawing.Point(780, 90)
        Me.Image28.Name = "Image28"
        Me.Image28.Size = New System.Drawing.Size(24, 22)
        Me.Image28.TabIndex = 43
        Me.Image28.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Image28, "Find/Go To ....")
        Me.Image28.Visible = False
        '
        'Image26
        '
        Me.Image26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image26.Image = CType(resources.GetObject("Image26.Image"), System.Drawing.Image)
        Me.Image26.Location = New System.Drawing.Point(760, 83)
        Me.Image26.Name = "Image26"
        Me.Image26.Size = New System.Drawing.Size(32, 32)
        Me.Image26.TabIndex = 45
        Me.Image26.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Image26, "Display Traditional Family Tree for ... (click on name)")
        Me.Image26.Visible = False
        '
        'Image25
        '
        Me.Image25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image25.Image = CType(resources.GetObject("Image25.Image"), System.Drawing.Image)
        Me.Image25.Location = New System.Drawing.Point(871, 73)
        Me.Image25.Name = "Image25"
        Me.Image25.Size = New System.Drawing.Size(24, 22)
        Me.Image25.TabIndex = 46
        Me.Image25.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Image25, "Save Family Branch to File on Disk")
        Me.Image25.Visible = False
        '
        'Image24
        '
        Me.Image24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image24.Image = CType(resources.GetObject("Image24.Image"), System.Drawing.Image)
        Me.Image24.Location = New System.Drawing.Point(763, 94)
        Me.Image24.Name = "Image24"
        Me.Image24.Size = New System.Drawing.Size(24, 22)
        Me.Image24.TabIndex = 47
        Me.Image24.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Image24, "Open Existing File and Append to data already in memory")
        Me.Image24.Visible = False
        '
        'Image23
        '
        Me.Image23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image23.Image = CType(resources.GetObject("Image23.Image"), System.Drawing.Image)
        Me.Image23.Location = New System.Drawing.Point(775, 91)
        Me.Image23.Name = "Image23"
        Me.Image23.Size = New System.Drawing.Size(24, 22)
        Me.Image23.TabIndex = 48
        Me.Image23.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Image23, "Change Font, Size, Colour, or Adjust Foreign Name")
        Me.Image23.Visible = False
        '
        'Image22
        '
        Me.Image22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image22.Image = CType(resources.GetObject("Image22.Image"), System.Drawing.Image)
        Me.Image22.Location = New System.Drawing.Point(775, 53)
        Me.Image22.Name = "Image22"
        Me.Image22.Size = New System.Drawing.Size(35, 35)
        Me.Image22.TabIndex = 49
        Me.Image22.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Image22, "Search for relationships between individuals (click on two names)")
        Me.Image22.Visible = False
        '
        'Image21
        '
        Me.Image21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image21.Image = CType(resources.GetObject("Image21.Image"), System.Drawing.Image)
        Me.Image21.Location = New System.Drawing.Point(-7, 20)
        Me.Image21.Name = "Image21"
        Me.Image21.Size = New System.Drawing.Size(32, 32)
        Me.Image21.TabIndex = 50
        Me.Image21.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Image21, "Link Individuals to form a Family Group")
        Me.Image21.Visible = False
        '
        'Image12
        '
        Me.Image12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image12.Image = CType(resources.GetObject("Image12.Image"), System.Drawing.Image)
        Me.Image12.Location = New System.Drawing.Point(869, 69)
        Me.Image12.Name = "Image12"
        Me.Image12.Size = New System.Drawing.Size(24, 22)
        Me.Image12.TabIndex = 51
        Me.Image12.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Image12, "Select Items/Options to be included on charts and trees")
        Me.Image12.Visible = False
        '
        'Image10
        '
        Me.Image10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image10.Image = CType(resources.GetObject("Image10.Image"), System.Drawing.Image)
        Me.Image10.Location = New System.Drawing.Point(779, 92)
        Me.Image10.Name = "Image10"
        Me.Image10.Size = New System.Drawing.Size(24, 22)
        Me.Image10.TabIndex = 52
        Me.Image10.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Image10, "Page Setup (paper size, orientation, margins)")
        Me.Image10.Visible = False
        '
        'Image6
        '
        Me.Image6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image6.Image = CType(resources.GetObject("Image6.Image"), System.Drawing.Image)
        Me.Image6.Location = New System.Drawing.Point(834, 38)
        Me.Image6.Name = "Image6"
        Me.Image6.Size = New System.Drawing.Size(32, 32)
        Me.Image6.TabIndex = 53
        Me.Image6.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Image6, "List Individuals in Numeric Order in the background list")
        Me.Image6.Visible = False
        '
        'Image8
        '
        Me.Image8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image8.Image = CType(resources.GetObject("Image8.Image"), System.Drawing.Image)
        Me.Image8.Location = New System.Drawing.Point(716, 43)
        Me.Image8.Name = "Image8"
        Me.Image8.Size = New System.Drawing.Size(32, 32)
        Me.Image8.TabIndex = 54
        Me.Image8.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Image8, "Display Ancestry Chart for ... (click on name)")
        Me.Image8.Visible = False
        '
        'Image11
        '
        Me.Image11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image11.Image = CType(resources.GetObject("Image11.Image"), System.Drawing.Image)
        Me.Image11.Location = New System.Drawing.Point(-15, 25)
        Me.Image11.Name = "Image11"
        Me.Image11.Size = New System.Drawing.Size(32, 32)
        Me.Image11.TabIndex = 55
        Me.Image11.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Image11, "List All Address and Phone Information")
        Me.Image11.Visible = False
        '
        'Image9
        '
        Me.Image9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image9.Image = CType(resources.GetObject("Image9.Image"), System.Drawing.Image)
        Me.Image9.Location = New System.Drawing.Point(753, 81)
        Me.Image9.Name = "Image9"
        Me.Image9.Size = New System.Drawing.Size(32, 32)
        Me.Image9.TabIndex = 56
        Me.Image9.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Image9, "Display Compact Descendants Chart for ... (click on name)")
        Me.Image9.Visible = False
        '
        'Image17
        '
        Me.Image17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image17.Image = CType(resources.GetObject("Image17.Image"), System.Drawing.Image)
        Me.Image17.Location = New System.Drawing.Point(-40, 21)
        Me.Image17.Name = "Image17"
        Me.Image17.Size = New System.Drawing.Size(32, 32)
        Me.Image17.TabIndex = 57
        Me.Image17.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Image17, "Add details of a new individual")
        Me.Image17.Visible = False
        '
        'Image7
        '
        Me.Image7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image7.Image = CType(resources.GetObject("Image7.Image"), System.Drawing.Image)
        Me.Image7.Location = New System.Drawing.Point(819, 71)
        Me.Image7.Name = "Image7"
        Me.Image7.Size = New System.Drawing.Size(32, 32)
        Me.Image7.TabIndex = 58
        Me.Image7.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Image7, "List Individuals in Alphabetic Order in the background list")
        Me.Image7.Visible = False
        '
        'Image5
        '
        Me.Image5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image5.Image = CType(resources.GetObject("Image5.Image"), System.Drawing.Image)
        Me.Image5.Location = New System.Drawing.Point(818, 92)
        Me.Image5.Name = "Image5"
        Me.Image5.Size = New System.Drawing.Size(24, 22)
        Me.Image5.TabIndex = 59
        Me.Image5.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Image5, "Printer Setup (printer, paper size, orientation)")
        Me.Image5.Visible = False
        '
        'Image4
        '
        Me.Image4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image4.Image = CType(resources.GetObject("Image4.Image"), System.Drawing.Image)
        Me.Image4.Location = New System.Drawing.Point(783, 60)
        Me.Image4.Name = "Image4"
        Me.Image4.Size = New System.Drawing.Size(24, 22)
        Me.Image4.TabIndex = 60
        Me.Image4.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Image4, "Save Data and options to Gedcom file on Disk")
        Me.Image4.Visible = False
        '
        'Image3
        '
        Me.Image3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image3.Image = CType(resources.GetObject("Image3.Image"), System.Drawing.Image)
        Me.Image3.Location = New System.Drawing.Point(-9, 22)
        Me.Image3.Name = "Image3"
        Me.Image3.Size = New System.Drawing.Size(24, 22)
        Me.Image3.TabIndex = 61
        Me.Image3.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Image3, "Open Existing Gedcom File")
        Me.Image3.Visible = False
        '
        'Image2
        '
        Me.Image2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image2.Image = CType(resources.GetObject("Image2.Image"), System.Drawing.Image)
        Me.Image2.Location = New System.Drawing.Point(867, 92)
        Me.Image2.Name = "Image2"
        Me.Image2.Size = New System.Drawing.Size(24, 22)
        Me.Image2.TabIndex = 62
        Me.Image2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Image2, "Start Data Input for a New File")
        Me.Image2.Visible = False
        '
        'Image1
        '
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
        Me.Image1.Location = New System.Drawing.Point(732, 79)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(24, 22)
        Me.Image1.TabIndex = 63
        Me.Image1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Image1, "Quit Program (warning if unsaved data changes)")
        Me.Image1.Visible = False
        '
        'imagewfg
        '
        Me.imagewfg.Image = CType(resources.GetObject("imagewfg.Image"), System.Drawing.Image)
        Me.imagewfg.InitialImage = Nothing
        Me.imagewfg.Location = New System.Drawing.Point(-16, -5)
        Me.imagewfg.Name = "imagewfg"
        Me.imagewfg.Size = New System.Drawing.Size(32, 32)
        Me.imagewfg.TabIndex = 68
        Me.imagewfg.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imagewfg, "Display Wide Family Group for ... (click on name)")
        Me.imagewfg.Visible = False
        '
        'btnhback
        '
        Me.btnhback.Enabled = False
        Me.btnhback.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnhback.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
    End Sub
#End Region
End Class
