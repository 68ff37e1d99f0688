Option Strict Off
Option Explicit On
Friend Class Form2
	Inherits System.Windows.Forms.Form

End Class
