''' <summary>
''' Steht für System.Windows.Forms.ErrorProvider dort, wo die Einstellungsseiten ihren anlegen
''' (frmPrireTroSettings, frmDatevSettings, frmAccountSettings, frmGeneralSettings: New ErrorProvider,
''' BlinkRate = 0). Unter .NET heißt eine Blinkrate 0 "nie blinken"; Monos ErrorProvider nimmt sie als
''' Timer-Intervall und wirft beim ersten SetError. Hier setzt 0 wie unter .NET NeverBlink.
''' </summary>
Friend Class ErrorProvider
    Inherits System.Windows.Forms.ErrorProvider

    Friend Shadows Property BlinkRate As Integer
        Get
            If BlinkStyle = ErrorBlinkStyle.NeverBlink Then Return 0
            Return MyBase.BlinkRate
        End Get
        Set(value As Integer)
            If value = 0 Then
                BlinkStyle = ErrorBlinkStyle.NeverBlink
            Else
                MyBase.BlinkRate = value
            End If
        End Set
    End Property

End Class
