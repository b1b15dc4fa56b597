''' <summary>
''' Declares no members here, so it adds no state or behavior of its own.
''' </summary>
Public Class Anzeige_Tabelle

End Class
