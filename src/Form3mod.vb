Option Strict Off
Option Explicit On
Friend Class Form3mod
	Inherits System.Windows.Forms.Form

End Class
