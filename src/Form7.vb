Option Strict Off
Option Explicit On
Friend Class Form7
	Inherits System.Windows.Forms.Form

End Class
