Option Explicit On
Option Strict On

''' <summary>
''' Values are fixed at 0 to 3; EmptyLine is an output form, not a severity.
''' </summary>
Friend Enum ErrorLogLevels

    [Information] = 0   'Logbucheinträge für Informationszwecke ohne Aktionsbedarf
    [Warning] = 1       'Logbucheinträge bei Fehlern, die Handlungsbedarf erfordern
    [Failure] = 2       'Logbucheinträge mit Fehlermeldung - Bearbeitung wurde unterbrochen
    [EmptyLine] = 3     'Ausgabe einer Leerzeile ohne Zeitstempel

End Enum
