''' <summary>
''' Liest die Einstellungen des Mandanten aus der einzigen Zeile von tabMandateSettings
''' (Bestätigungscodes für Löschen/Fertigsetzen, Ordner für den manuellen Datenimport).
''' </summary>
Friend Class MandateSettings

    Private _Session As IsZaltevexSession = Nothing

    Friend Sub New(Session As IsZaltevexSession)
        _Session = Session
    End Sub

    ''' <summary>
    ''' Expects the table to hold at least one row; CreateDataBase writes exactly one.
    ''' </summary>
    Private ReadOnly Property MandateSettingsRow() As dtsIsZaltevexSession.tabMandateSettingsRow
        Get
            Return _Session.DataSet.tabMandateSettings.Rows(0)
        End Get
    End Property

    Friend ReadOnly Property DebugImportFolder As String
        Get
            Return MandateSettingsRow.DebugImportFolder
        End Get
    End Property

    Friend ReadOnly Property SetttlementDeletePassword As String
        Get
            Return MandateSettingsRow.SetttlementDeletePassword
        End Get
    End Property

    Friend ReadOnly Property SetttelementSetCompletedPassword As String
        Get
            Return MandateSettingsRow.SetttelementSetCompletedPassword
        End Get
    End Property

End Class
