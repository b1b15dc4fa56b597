Option Strict Off
Option Explicit On
Partial Class Form1
	Inherits System.Windows.Forms.Form
End Class
