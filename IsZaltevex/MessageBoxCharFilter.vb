''' <summary>
''' Unter Mono prüft das Meldungsfenster (MsgBox) bei jedem getippten Zeichen seine Schaltflächen als
''' Tastenkürzel und liest dabei eine Schaltfläche, die ein Fenster mit weniger als drei nicht hat
''' ("i" in einem OK-Fenster): die NullReferenceException beendet das Programm oder den laufenden
''' Vorgang. Dieser Filter der Nachrichtenschleife verwirft Zeichen, die an ein Meldungsfenster gehen;
''' es antwortet weiter auf Eingabe, Escape, Leertaste und Maus wie unter .NET.
''' </summary>
Friend Class MessageBoxCharFilter
    Implements IMessageFilter

    Private Const WM_CHAR As Integer = &H102
    Private Const WM_SYSCHAR As Integer = &H106

    Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
        If m.Msg <> WM_CHAR AndAlso m.Msg <> WM_SYSCHAR Then Return False
        Dim Target = Control.FromHandle(m.HWnd)
        Return Target IsNot Nothing AndAlso Target.FindForm IsNot Nothing AndAlso Target.FindForm.GetType.Name = "MessageBoxForm"
    End Function

End Class
