Option Explicit On
Option Strict On

Friend Enum TotalStatus

    ''' <summary>
    ''' Default value 0 is IsNew, not UnKnown; Working is 1, Complete 2.
    ''' </summary>
    UnKnown = -1    'Status Datensatz ungültig
    IsNew = 0       'Status Datensatz frisch eingelesen
    Working           'Status Datensatz in Bearbeitung
    Complete          'Status Datensatz abgeschlossen und exportiert

End Enum
