Partial Public Class Fehlermeldung
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

#End Region

    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Meldungen_Box As System.Windows.Forms.TextBox

    'Das Formular überschreibt den Löschvorgang der Basisklasse um Komponenten zu bereinigen.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich .
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich. Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Fehlermeldung))
        Me.Meldungen_Box = New System.Windows.Forms.TextBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Meldungen_Box
        '
        Me.Meldungen_Box.AutoSize = False
        Me.Meldungen_Box.BackColor = System.Drawing.SystemColors.Control
        Me.Meldungen_Box.Location = New System.Drawing.Point(0, 0)
        Me.Meldungen_Box.Multiline = True
        Me.Meldungen_Box.Name = "Meldungen_Box"
        Me.Meldungen_Box.ReadOnly = True
        Me.Meldungen_Box.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Meldungen_Box.Size = New System.Drawing.Size(400, 304)
        Me.Meldungen_Box.TabIndex = 1
        Me.Meldungen_Box.Text = ""
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.SystemColors.Control
        Me.Button3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button3.Location = New System.Drawing.Point(0, 304)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(400, 24)
        Me.Button3.TabIndex = 0
        Me.Button3.Text = "OK"
        '
        'Fehlermeldung
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(404, 332)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Meldungen_Box)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(404, 332)
        Me.MinimumSize = New System.Drawing.Size(404, 332)
        Me.Name = "Fehlermeldung"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Fehlermeldung"
        Me.ResumeLayout(False)

    End Sub

End Class
