' Validates the general settings kept in the single row of the parent's tabGeneralSettings table.
' It can check all columns at once or one bound TextBox at a time. Both outward Validate overloads
' pass their work to the private per-field Validate. That method picks a rule by column name and
' returns a ValidateResult whose MessageID is -1 when the value passes. Two IntegerValidator
' instances are built once in the constructor and reused. The timeout one is shared by two fields,
' so its message number is switched on each call.
Imports System.Drawing
Imports ixnoviaUniversal.Validators
Imports System.Windows.Forms

Friend Class GeneralSettings
    Implements IDisposable

#Region "Globale Daten"
    ''' <summary>
    ''' Owning object; it supplies the DataSet that holds the settings row and the Messenger used
    ''' for error texts.
    ''' </summary>
    Private _IsZaltevexBase As IsZaltevexBase = Nothing
    Private _Messenger As ixnoviaUniversal.Messenger = Nothing
    'Validators 
    Private _TimeoutValidator As IntegerValidator = Nothing
    ''' <summary>
    ''' Port rule, set up in the constructor to accept zero, unlike the timeout rule.
    ''' </summary>
    Private _IxnoviaProxyPortValidator As IntegerValidator = Nothing
    Private _DisposedValue As Boolean = False        ' To detect redundant calls
#End Region

#Region "Konstruktor/Destruktor"
    ''' <summary>
    ''' Converter.Messenger is copied into _Messenger here, so the converter must already provide it
    ''' when this object is built.
    ''' </summary>
    Friend Sub New(ByVal Converter As IsZaltevexBase)
        MyBase.New()
        _IsZaltevexBase = Converter
        _Messenger = Converter.Messenger
        'Validator 1
        _TimeoutValidator = New IntegerValidator("TimeOut")
        ' Timeout range is 10 to 600000, with empty and zero rejected. GeneralMessage here is only
        ' a starting value, because the per-field Validate overwrites it for each timeout column.
        With _TimeoutValidator
            .BasicType = GetType(Integer)
            .GeneralMessage = 830
            .LowerBound = 10
            .UpperBound = 600000
            .EmptyAllowed = False
            .ZeroAllowed = False
        End With
        'Validator 2
        _IxnoviaProxyPortValidator = New IntegerValidator("ProxyPort")
        ' Port range covers the full 16-bit port space, 0 to 65535; zero is explicitly allowed,
        ' empty is not.
        With _IxnoviaProxyPortValidator
            .BasicType = GetType(Integer)
            .GeneralMessage = 831
            .LowerBound = 0
            .UpperBound = 65535
            .EmptyAllowed = False
            .ZeroAllowed = True
        End With
    End Sub
#End Region

#Region "Eigenschaften"
    Friend ReadOnly Property Parent() As IsZaltevexBase
        Get
            Return _IsZaltevexBase
        End Get
    End Property

    ''' <summary>
    ''' Reads only the first row. An empty table makes Rows(0) throw, so every validation path
    ''' requires that row to exist.
    ''' </summary>
    Friend ReadOnly Property GeneralSettingsRow() As dtsIsZaltevexBase.tabGeneralSettingsRow
        Get
            Return _IsZaltevexBase.DataSet.tabGeneralSettings.Rows(0)
        End Get
    End Property

    Friend ReadOnly Property MandateDeletePassword() As String
        Get
            Return GeneralSettingsRow.MandateDeletePassword
        End Get
    End Property

#End Region

#Region "Validierung der Eigenschaften"

#Region "Alle Felder prüfen"
    ''' <summary>
    ''' Walks every column of tabGeneralSettings in table order and validates row 0's value as text.
    ''' Any column not named in the per-field Select Case raises ArgumentException, so adding a
    ''' column to the table also needs a new Case.
    ''' </summary>
    Friend Function Validate(ByVal Level As ValdiationLevels) As IsZaltevexBase.ValidateResult
        Dim mValidatedResult As New IsZaltevexBase.ValidateResult With {.MessageID = -1, .MsgParams = New String(-1) {}, .InvalidFieldName = "", .LogicObject = Me}

        For Each mColumn As DataColumn In _IsZaltevexBase.DataSet.tabGeneralSettings.Columns
            mValidatedResult = Me.Validate(mColumn.ColumnName, GeneralSettingsRow.Item(mColumn.ColumnName).ToString)
            'Die erste Stelle mit Fehler bestimmt und verlassen
            If mValidatedResult.MessageID <> -1 Then
                Exit For
            End If
        Next

        Return mValidatedResult
    End Function
#End Region

#Region "Aufruf von Validate für Controls"
    ''' <summary>
    ''' Validates one TextBox against the rule for the column it is bound to. A null control, any
    ''' other control type or an unbound control raises ArgumentException before any check is made.
    ''' </summary>
    Friend Function Validate(ByVal Control As Control, ByVal ErrorProvider As ErrorProvider, ByVal fShowMsg As Boolean) As IsZaltevexBase.ValidateResult
        Dim mValidateResult As New IsZaltevexBase.ValidateResult With {.MessageID = -1, .MsgParams = New String(-1) {}, .InvalidFieldName = "", .LogicObject = Me}
        Dim fIsSupported As Boolean = False
        Dim mValue As String = ""
        Dim mShowValidateMessage As Integer = 1
        Dim mFieldName As String = ""

        If Control Is Nothing Then
            Throw New ArgumentException("Control wurde nicht angegeben!")
        End If

        'Value ermitteln
        If TypeOf Control Is TextBox Then
            Dim mTextBox As TextBox = CType(Control, TextBox)
            fIsSupported = True
            mValue = mTextBox.Text
        End If
        If Not fIsSupported Then
            'Control nicht unterstützt?
            Throw New ArgumentException("Control wird nicht unterstützt!")
        End If

        'Fieldname ermitteln
        mFieldName = Universal.GetControlDataProperty(Control)
        ' The column name comes from the control's data binding as returned by
        ' Universal.GetControlDataProperty; an empty result means no usable binding.
        If mFieldName = "" Then
            Throw New ArgumentException("Feldname konnte nicht ermittelt werden!")
        End If
        If mShowValidateMessage <> 0 Then
            mValidateResult = Me.Validate(mFieldName, mValue)
            '  mErrorProvider für aktuelles Control löschen und Fehlericon links ausrichten
            If Not ErrorProvider Is Nothing Then
                ' Clearing first means that a field flagged earlier loses its icon once its value
                ' passes.
                ErrorProvider.SetError(Control, "")
                ErrorProvider.SetIconAlignment(Control, ErrorIconAlignment.MiddleLeft)
            End If
            ' -1 marks success, so any value from 0 upward is an error number. The ErrorProvider
            ' gets the message text, and fShowMsg additionally shows it through the Messenger.
            If mValidateResult.MessageID >= 0 Then
                If Not ErrorProvider Is Nothing Then
                    ErrorProvider.SetError(Control, _IsZaltevexBase.Messenger.Message(mValidateResult.MessageID).Text(mValidateResult.MsgParams))
                End If
                If fShowMsg Then
                    _Messenger.Message(mValidateResult.MessageID).Show(mValidateResult.MsgParams)
                End If
            End If
        End If

        Return mValidateResult
    End Function
#End Region

#Region "Validierung einzelner Felder"
    'Validator
    Private Function Validate(ByVal FieldName As String, ByVal Value As String) As IsZaltevexBase.ValidateResult
        Dim mMessageID As Integer = -1
        Dim mMessageParams() As String = New String(-1) {}

        Select Case FieldName
            Case "MandateDeletePassword"
                '! Bewusst kein Check auf Länge etc.!

            Case "ixnoviaWebServicesTimeout"
                ' One validator serves both timeout columns, so its message number is set on every
                ' call. Without this line, an earlier FtpTimeout check would leave the FTP message
                ' number in place for the web-service timeout.
                _TimeoutValidator.GeneralMessage = 830
                If Not _TimeoutValidator.Validate(Value) Then mMessageID = Convert.ToInt32(_TimeoutValidator.InValidateMessage)

            Case "FtpTimeout"
                _TimeoutValidator.GeneralMessage = 956
                ' The failure number is read from the validator's InValidateMessage and converted
                ' to Integer; MsgParams stays empty for every field.
                If Not _TimeoutValidator.Validate(Value) Then mMessageID = Convert.ToInt32(_TimeoutValidator.InValidateMessage)

            Case "ProxyIP"
                '! Bewusst kein Check auf Länge etc.!

            Case "ProxyPort"
                If Not _IxnoviaProxyPortValidator.Validate(Value) Then mMessageID = Convert.ToInt32(_IxnoviaProxyPortValidator.InValidateMessage)

            Case "ProxyUserName"
                ' A proxy user name may be filled only when the stored ProxyIP is non-blank. For
                ' example, ProxyIP "" with Value " bob " gives 832, while a whitespace-only Value
                ' passes. The check reads the saved row, not another control's current text.
                If GeneralSettingsRow.ProxyIP.Trim.Length = 0 AndAlso Value.Trim.Length > 0 Then mMessageID = 832

            Case "ProxyPassword"
                ' Same pattern one level down: a non-blank password is allowed only when the
                ' stored ProxyUserName is non-blank; otherwise the result is 833.
                If GeneralSettingsRow.ProxyUserName.Trim.Length = 0 AndAlso Value.Trim.Length > 0 Then mMessageID = 833

            Case Else
                ' An unknown column name throws instead of returning a MessageID, so callers
                ' cannot mistake it for a validation failure.
                Throw New ArgumentException("Feld " & FieldName & " nicht bekannt!")
        End Select

        ' InvalidFieldName is filled even on success, so callers must test MessageID rather than
        ' the name.
        Return New IsZaltevexBase.ValidateResult With {.MessageID = mMessageID, .MsgParams = mMessageParams, .InvalidFieldName = FieldName, .LogicObject = Me}
    End Function
#End Region

#End Region

#Region "Dispose IDisposable"
    'Dispose Garantie
    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' The disposing branch holds no cleanup, so disposal only sets the flag; a repeated call
        ' changes nothing else.
        If Not Me._DisposedValue Then
            If disposing Then
            End If
        End If
        _DisposedValue = True
    End Sub

#Region " IDisposable Support "
    ' Diese Prozedur wird von Visual Basic hinzugefügt, um das Dispose-Muster richtig zu implementieren.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Ändern Sie diesen Code nicht. Fügen Sie hier im Dispose(disposing ByVal als Boolean) Bereinigungscode ein.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region
#End Region

End Class
