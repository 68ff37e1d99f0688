Option Strict Off
Option Explicit On
Friend Class Form10
	Inherits System.Windows.Forms.Form

End Class
