' Platzhalter für den Namensraum "Ixnovia.Security" der Hilfsbibliothek des Herstellers: das Programm importiert ihn, nutzt aber nichts daraus.
Namespace Ixnovia.Security
    Friend Module SecurityPlaceholder
    End Module
End Namespace
