''' <summary>
''' Schließen des Dialogs wie unter .NET: Ein modaler Dialog prüft dort beim Schließen keine Felder,
''' Abbrechen (CausesValidation aus) schließt also auch bei einer ungültigen Eingabe. Mono prüft beim
''' Schließen jedes Fensters alle Felder (Form.ValidateChildren); eine abgelehnte Eingabe hielte den
''' Dialog nach Abbrechen offen. Mit DialogResult Cancel wird daher nicht mehr geprüft; OK_Button_Click
''' prüft wie bisher alle Felder, bevor es übernimmt.
''' </summary>
Partial Friend Class frmGeneralSettings

    Public Overrides Function ValidateChildren() As Boolean
        If Me.DialogResult = System.Windows.Forms.DialogResult.Cancel Then Return True
        Return MyBase.ValidateChildren()
    End Function

End Class
