Imports System
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop.Excel
Imports excel = Microsoft.Office.Interop.Excel
Imports System.Drawing.Printing
Imports System.Security.Principal
Imports System.Data.SqlClient

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

End Class
