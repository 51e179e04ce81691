Option Explicit On

''' <summary>
''' Kleines Statusfenster ohne Rahmen, das einen Hinweis zeigt, solange ein Vorgang läuft.
''' </summary>
Friend Class frmStatusInfo

    Friend Sub New(ByVal StatusText As String)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Me.LabelStatusText.Text = StatusText

    End Sub

End Class
