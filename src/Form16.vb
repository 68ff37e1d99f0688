Option Strict Off
Option Explicit On
Friend Class Form16
	Inherits System.Windows.Forms.Form

End Class
