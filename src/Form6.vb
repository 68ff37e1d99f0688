Option Strict Off
Option Explicit On
Friend Class Form6
	Inherits System.Windows.Forms.Form

End Class
