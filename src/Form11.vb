Option Strict Off
Option Explicit On
Friend Class Form11
	Inherits System.Windows.Forms.Form

End Class
