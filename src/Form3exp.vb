Option Strict Off
Option Explicit On
Friend Class Form3exp
	Inherits System.Windows.Forms.Form

End Class
