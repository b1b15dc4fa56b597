Partial Public Class Eingabevariablen
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

#End Region

    'Das Formular überschreibt den Löschvorgang der Basisklasse um Komponenten zu bereinigen.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich .
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich. Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    Friend WithEvents Eingabe_liste As System.Windows.Forms.ListBox
    Friend WithEvents Timer_Eingabevariablen As System.Windows.Forms.Timer
    Private components As System.ComponentModel.IContainer
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Eingabe_liste = New System.Windows.Forms.ListBox
        Me.Timer_Eingabevariablen = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'Eingabe_liste
        '
        Me.Eingabe_liste.Location = New System.Drawing.Point(8, 8)
        Me.Eingabe_liste.Name = "Eingabe_liste"
        Me.Eingabe_liste.Size = New System.Drawing.Size(384, 342)
        Me.Eingabe_liste.TabIndex = 0
        '
        'Timer_Eingabevariablen
        '
        Me.Timer_Eingabevariablen.Interval = 1000
        '
        'Eingabevariablen
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(400, 358)
        Me.Controls.Add(Me.Eingabe_liste)
        Me.MaximumSize = New System.Drawing.Size(408, 392)
        Me.MinimumSize = New System.Drawing.Size(408, 392)
        Me.Name = "Eingabevariablen"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Variables (Input)"
        Me.ResumeLayout(False)

    End Sub

End Class
