Option Strict Off
Option Explicit On

Partial Public Class Form1
#Region " Windows Form Designer generated code "
	Inherits System.Windows.Forms.Form

#End Region 

End Class
