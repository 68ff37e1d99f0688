' Starts the program and hosts its main window, whose menu items are declared here as WithEvents
' fields so that handler methods can attach with Handles clauses. Control flows from Main into
' Application.Run, then through the constructor's InitializeComponent, then into the Load handler,
' which runs Main_Renamed and then sets the prompt text. Closing the window is routed through the
' same path as the exit menu item, so there is a single shutdown path.
Imports System.Drawing.Printing

Partial Friend Class Form1
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<STAThread()> Public Shared Sub Main()
		' Form1 is used here as a value, which in Visual Basic means the form's default instance.
		' That instance becomes the application's main form, and Run blocks until its message loop
		' ends.
		System.Windows.Forms.Application.Run(Form1)
	End Sub
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		' The base Form must be constructed before InitializeComponent creates and adds the child
		' controls and menu items.
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Disposing is True only on an explicit Dispose call. On that path the designer's
		' component container is freed; when the call comes from the finalizer, the managed
		' components are left alone.
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' The base class releases the window handle and controls on both paths, so this call must
		' stay outside the If block.
		MyBase.Dispose(Disposing)
	End Sub
	''' <summary>
	''' Each WithEvents field lets a handler attach with a Handles clause. Separators among them
	''' only group the menu visually and raise no click events.
	''' </summary>
	Public WithEvents mnuloadnewpaf As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnloadblankx As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuloadpaf As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuloadpafapp As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuloadblanky As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuloadsavepaf As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuloadsavecomp As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuloadsaveliving As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuloadblank As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuloadsavebrret As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuloadsavebrone As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuloadsavebr As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuloadsavemultbrret As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuloadsavemultbrone As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuloadsavemultbr As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnusaveexcret As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnusaveexcone As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnusaveexc As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuloadblank2 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnusaveweb2 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuloadweb As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnusaveindex As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuallpages As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuweb As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuloadblank3 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnufilequit As System.Windows.Forms.ToolStripMenuItem
	''' <summary>
	''' Slot 0 is a separator and slots 1 to 5 are menu items. Code that indexes these by number
	''' must account for slot 0 not being a menu item.
	''' </summary>
	Public WithEvents _mnurecentfile_0 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents _mnurecentfile_1 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnurecentfile_2 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnurecentfile_3 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnurecentfile_4 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _mnurecentfile_5 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuload As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnupafid As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnupafdescblank As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnufind As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnupafdescblank2 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnupaftrad As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnupafdesc As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnupafasc As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnupafblank2 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnupafadd As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnupafgroupform As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnupafgroup As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnublank4 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnupafrel As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnulistallrel As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnupafblank3 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnupafclosescreen As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnpafline2 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnupaflisttxt As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnupaflisthtm As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnupaflist As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnupafaddr As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnupafline3 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuscrollindi As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuscrollfam As System.Windows.Forms.ToolStripMenuItem
#End Region
	Private Sub Form1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
		' Main_Renamed runs first, so the next line overwrites any text it may have put in Label2.
		Main_Renamed()
		Label2.Text = "Please select from the menu or toolbar"
	End Sub
	' Closing the window does what File > Exit does: mnufilequit_Click ends the program, and
	' returns only when the user chooses to stay.
	Private Sub Form1_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		' Passing the menu item as the sender with empty event args makes this call look exactly
		' like a menu click to the handler.
		mnufilequit_Click(mnufilequit, New System.EventArgs())
		' Cancel is set on every return. When the handler returns, the window must stay open, and
		' it would not without this line.
		eventArgs.Cancel = True
	End Sub
End Class
