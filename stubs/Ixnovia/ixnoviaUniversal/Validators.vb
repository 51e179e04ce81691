' Kleiner funktionierender Ersatz für den Teil "Validators" der Hilfsbibliothek des Herstellers (ixnoviaUniversal):
' Prüfung von Ganzzahl- und Verzeichniseingaben.
Imports System.Globalization

Namespace ixnoviaUniversal.Validators
    Public Class IntegerValidator
        Private _InValidateMessage As Integer = -1

        Public Sub New(Name As String)
        End Sub

        Public Property BasicType As Type = GetType(Integer)
        Public Property LowerBound As Integer
        Public Property UpperBound As Integer = Integer.MaxValue
        ''' <summary>Leer (oder nur Leerzeichen) ist gültig.</summary>
        Public Property EmptyAllowed As Boolean
        ''' <summary>0 ist gültig, unabhängig von den Grenzen; sonst ist 0 ungültig.</summary>
        Public Property ZeroAllowed As Boolean
        ''' <summary>Meldungsnummer für ungültige Werte.</summary>
        Public Property GeneralMessage As Integer = -1

        ''' <summary>Nach einem Validate: GeneralMessage, wenn ungültig, sonst -1.</summary>
        Public ReadOnly Property InValidateMessage As Integer
            Get
                Return _InValidateMessage
            End Get
        End Property

        Public Function Validate(Value As String) As Boolean
            Dim IsValid As Boolean
            Dim Number As Integer
            If Value Is Nothing OrElse Value.Trim.Length = 0 Then
                IsValid = EmptyAllowed
            ElseIf Integer.TryParse(Value.Trim, NumberStyles.Integer, CultureInfo.InvariantCulture, Number) Then
                If Number = 0 Then
                    IsValid = ZeroAllowed
                Else
                    IsValid = Number >= LowerBound AndAlso Number <= UpperBound
                End If
            End If
            _InValidateMessage = If(IsValid, -1, GeneralMessage)
            Return IsValid
        End Function
    End Class

    Public Class PathValidator
        Public Sub New(Name As String)
        End Sub

        ''' <summary>Leer (oder nur Leerzeichen) ist gültig.</summary>
        Public Property EmptyAllowed As Boolean
        Public Property GeneralMessage As Integer = -1

        ''' <summary>Gültig, wenn das Verzeichnis existiert (oder leer bei EmptyAllowed).</summary>
        Public Function Validate(Value As String) As Boolean
            If Value Is Nothing OrElse Value.Trim.Length = 0 Then Return EmptyAllowed
            Return Directory.Exists(Value.Trim)
        End Function
    End Class
End Namespace
