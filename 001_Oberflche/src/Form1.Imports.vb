Option Strict Off
Option Explicit On 
Imports VB = Microsoft.VisualBasic
Imports Microsoft
Imports Microsoft.Win32
Imports System.Math
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Voll2_57_
Imports System.Drawing.Imaging
Partial Public Class Form1
	Inherits System.Windows.Forms.Form

End Class
