Option Explicit On
Option Strict On

''' <summary>
''' Values rise 0 to 3 in processing order; only Edit checks single fields instead of the whole
''' record.
''' </summary>
Friend Enum ValdiationLevels

    [Edit] = 0          'Prüfung der Werte-Felder bei Änderung des Datensatzes: Werte, Häkchen, Beschreibung, Dropdown
    [Import] = 1        'Prüfung des gesamten Datensatzes nach Import - Pflichtfelder + Datumsfelder geprüft
    [Convert] = 2       'Prüfung des gesamten Datensatzes nach Import, vor dem Export, alle Felder im Satz
    [Export] = 3        'Prüfung des gesamten Datensatzes nach/bei Export, alle Felder im Satz

End Enum
