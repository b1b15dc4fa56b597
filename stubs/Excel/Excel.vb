' Stand-in for Microsoft.Office.Interop.Excel (the Excel host program and its COM interop
' assembly), which cannot be had here. Only the members the program calls: Application.Visible,
' Application.Workbooks.Open and the types it declares (Workbook, Worksheet, Range).
' Open fails like Excel for a file that is not there; otherwise the visible application hands
' the workbook to the program the system registers for its type.
Imports System.IO
Imports System.Runtime.InteropServices

Namespace Microsoft.Office.Interop.Excel

    Public Class Application
        Private ReadOnly _Workbooks As New Workbooks(Me)
        Public Property Visible As Boolean
        Public ReadOnly Property Workbooks As Workbooks
            Get
                Return _Workbooks
            End Get
        End Property
    End Class

    <ProgId("Excel.Application")>
    Public Class ApplicationClass
        Inherits Application
    End Class

    Public Class Workbooks
        Private ReadOnly App As Application

        Friend Sub New(ByVal App As Application)
            Me.App = App
        End Sub

        Public Function Open(ByVal Filename As String, Optional ByVal UpdateLinks As Object = Nothing, Optional ByVal [ReadOnly] As Object = Nothing) As Workbook
            Dim Pfad As String = Filename
            If Path.DirectorySeparatorChar <> "\"c Then Pfad = Pfad.Replace("\"c, Path.DirectorySeparatorChar)
            If Not File.Exists(Pfad) Then
                ' Excel answers a missing file with a COM error (0x800A03EC).
                Throw New COMException("'" & Filename & "' could not be found. Check the spelling of the file name, and verify that the file location is correct.", &H800A03EC)
            End If
            Dim Buch As New Workbook(Path.GetFullPath(Pfad))
            If App.Visible Then
                Try
                    Process.Start(New ProcessStartInfo(Buch.FullName) With {.UseShellExecute = True})
                Catch ex As Exception
                    ' No program for the file type: the workbook stays open in this application only.
                End Try
            End If
            Return Buch
        End Function
    End Class

    Public Class Workbook
        Public ReadOnly FullName As String
        Friend Sub New(ByVal FullName As String)
            Me.FullName = FullName
        End Sub
    End Class

    Public Class Worksheet
    End Class

    Public Class Range
    End Class

End Namespace
