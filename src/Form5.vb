Option Strict Off
Option Explicit On
Friend Class Form5
	Inherits System.Windows.Forms.Form

End Class
