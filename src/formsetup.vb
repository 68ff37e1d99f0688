' Declares a Windows Forms dialog and the controls it holds: help menu items, text boxes, check
' boxes, option buttons, numeric spinners, group boxes, labels, picture boxes, OK and Cancel
' buttons, and a page setup dialog. The constructor runs InitializeComponent, so every control
' field stays Nothing until construction finishes. Disposal releases the components container
' first and then the base form. Most fields are WithEvents, so event handlers can bind to them
' with Handles clauses. The Public fields can be reached from code outside the assembly, and the
' Friend fields only from inside it.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class formsetup
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    ''' <summary>
    ''' The base Form constructor must run before InitializeComponent, because the controls are
    ''' added to a form that already exists; code that reads any control field before this call
    ''' returns would find Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is True when Dispose is called explicitly, and managed objects may be released
        ' then; it is False on the finalizer path, where those objects may already be collected
        ' and must not be touched.
        If Disposing Then
            ' The container is Nothing when no component was ever registered into it, and this
            ' check keeps that case from throwing a NullReferenceException.
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' This runs whatever the value of Disposing, so the base form always releases its window
        ' handle and child controls.
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' This is not declared WithEvents, so no Handles clause can attach to it; it only shows hints
    ''' for other controls.
    ''' </summary>
    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Each help menu item is WithEvents so that a Handles clause can respond to its Click event.
    ''' </summary>
    Public WithEvents mnuhelpoverview As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuhelppage As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuhelpfonts As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuhelpforeign As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuhelpoptions As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuhelp As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' This strip hosts the menu, and mnuhelp is declared separately from its five sub-items.
    ''' </summary>
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents Text4 As System.Windows.Forms.TextBox
    Public WithEvents Text3 As System.Windows.Forms.TextBox
    Public WithEvents Text2 As System.Windows.Forms.TextBox
    Public WithEvents Text1 As System.Windows.Forms.TextBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label4a As System.Windows.Forms.Label
    Public WithEvents Label3a As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' These two picture boxes are declared side by side under Frame5's declaration; only their
    ''' names mark them apart.
    ''' </summary>
    Public WithEvents Imagelandscape As System.Windows.Forms.PictureBox
    Public WithEvents Imageportrait As System.Windows.Forms.PictureBox
    Public WithEvents Frame5 As System.Windows.Forms.GroupBox
    Public WithEvents tabframe1 As System.Windows.Forms.Panel
    Public WithEvents Check9 As System.Windows.Forms.CheckBox
    Public WithEvents Check10 As System.Windows.Forms.CheckBox
    Public WithEvents Check11 As System.Windows.Forms.CheckBox
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents Label22 As System.Windows.Forms.Label
    ''' <summary>
    ''' From here on, fields are Friend rather than Public, so code outside this assembly cannot
    ''' reach these controls.
    ''' </summary>
    Friend WithEvents Frame13 As System.Windows.Forms.GroupBox
    Friend WithEvents Check1 As System.Windows.Forms.CheckBox
    Friend WithEvents Check7 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Option buttons placed in the same container are exclusive with each other, so checking one
    ''' clears the others in that container.
    ''' </summary>
    Friend WithEvents Option7 As System.Windows.Forms.RadioButton
    Friend WithEvents Option6 As System.Windows.Forms.RadioButton
    Friend WithEvents Option3 As System.Windows.Forms.RadioButton
    Friend WithEvents Option4 As System.Windows.Forms.RadioButton
    Friend WithEvents Option5 As System.Windows.Forms.RadioButton
    Friend WithEvents Text8 As System.Windows.Forms.TextBox
    Friend WithEvents Check12 As System.Windows.Forms.CheckBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Frame12 As System.Windows.Forms.GroupBox
    Friend WithEvents Option3f As System.Windows.Forms.RadioButton
    Friend WithEvents Option4f As System.Windows.Forms.RadioButton
    Friend WithEvents Option2f As System.Windows.Forms.RadioButton
    Friend WithEvents Option1f As System.Windows.Forms.RadioButton
    Friend WithEvents Label3s As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Frame10 As System.Windows.Forms.GroupBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    ''' <summary>
    ''' These are seven numbered title labels, indexes 0 to 6, followed by seven matching high
    ''' labels; code that loops over them has to name each field, because they are separate fields
    ''' and not an array.
    ''' </summary>
    Friend WithEvents _lbltitle_0 As System.Windows.Forms.Label
    Friend WithEvents _lbltitle_1 As System.Windows.Forms.Label
    Friend WithEvents _lbltitle_2 As System.Windows.Forms.Label
    Friend WithEvents _lbltitle_3 As System.Windows.Forms.Label
    Friend WithEvents _lbltitle_4 As System.Windows.Forms.Label
    Friend WithEvents _lbltitle_5 As System.Windows.Forms.Label
    Friend WithEvents _lbltitle_6 As System.Windows.Forms.Label
    Friend WithEvents _lblhigh_0 As System.Windows.Forms.Label
    Friend WithEvents _lblhigh_1 As System.Windows.Forms.Label
    Friend WithEvents _lblhigh_2 As System.Windows.Forms.Label
    Friend WithEvents _lblhigh_3 As System.Windows.Forms.Label
    Friend WithEvents _lblhigh_4 As System.Windows.Forms.Label
    Friend WithEvents _lblhigh_5 As System.Windows.Forms.Label
    Friend WithEvents _lblhigh_6 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Frame4 As System.Windows.Forms.GroupBox
    Friend WithEvents Frame7 As System.Windows.Forms.GroupBox
    Friend WithEvents List1 As System.Windows.Forms.ListBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Frame6 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The OK and Cancel buttons are WithEvents fields, so closing behaviour depends on the
    ''' handlers bound to their Click events.
    ''' </summary>
    Friend WithEvents cmdcancel As System.Windows.Forms.Button
    Friend WithEvents cmdok As System.Windows.Forms.Button
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    ''' <summary>
    ''' This button sits next to PageSetupDialog1. That dialog edits a PageSettings object through
    ''' its PageSettings or Document property, which must be set before ShowDialog is called.
    ''' </summary>
    Friend WithEvents btnpagesetup As System.Windows.Forms.Button
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    ''' <summary>
    ''' The four spinners return their Value as Decimal, and that value is kept within each
    ''' spinner's Minimum and Maximum.
    ''' </summary>
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnfontinstallxp As System.Windows.Forms.Button
    Friend WithEvents btninstall7 As System.Windows.Forms.Button
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
#End Region 

	''' <summary>
	''' This Public Short sits outside the designer region, so it is not managed by
	''' InitializeComponent. It starts at 0 on each form instance and holds values from -32768 to
	''' 32767, and assigning a number outside that range raises an OverflowException.
	''' </summary>
	Public testsize As Short

End Class
