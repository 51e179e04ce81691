Option Explicit On
Option Strict On

''' <summary>
''' Eingabedialog für einen Text (z.B. einen Bestätigungscode). Der Dialog kann mehrfach mit
''' ShowDialog angezeigt werden; Value liefert den zuletzt eingegebenen Text.
''' </summary>
Friend Class dlgInputBox

    Friend Sub New(ByVal Title As String, ByVal Prompt As String)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Me.Text = Title
        Me.LabelPrompt.Text = Prompt

    End Sub

    Friend ReadOnly Property Value As String
        Get
            Return Me.TextBoxValue.Text
        End Get
    End Property

End Class
