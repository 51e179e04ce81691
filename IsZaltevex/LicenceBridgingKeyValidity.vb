Option Explicit On
Option Strict On

''' <summary>
''' An unassigned variable defaults to NoKeyAvailable, the first member with value 0.
''' </summary>
Friend Enum LicenceBridgingKeyValidity

    NoKeyAvailable      'bei Verwendung von Lizenz-Beispielschlüssle aus dem frmLicence
    Valid               'bei Verwendung von Lizenz-Brückenschlüssel/ist gültig
    Invalid             'bei Verwendung von Lizenz-Brückenschlüssel/ist abgelaufen

End Enum
