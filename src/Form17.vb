Option Strict Off
Option Explicit On
Friend Class Form17
	Inherits System.Windows.Forms.Form

End Class
