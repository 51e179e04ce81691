''' <summary>
''' Logikklasse zur Steuerung der Kontenzuordnungen
''' </summary>
''' <remarks></remarks>
Friend Class AccountSettings
  Implements IDisposable

  Private _Session As IsZaltevexSession = Nothing
  Private _Messenger As ixnoviaUniversal.Messenger = Nothing
  Private _dtAccountSettings As dtsIsZaltevexSession.tabAccountSettingsDataTable = Nothing
  ''' <summary>
  ''' Maps field and column names to the display labels that are passed as message parameters.
  ''' Lookups use Item, so a name missing here throws KeyNotFoundException. The conflict check looks
  ''' up every column whose name contains "account", so each such column needs an entry.
  ''' </summary>
  Private _AccountsDictonary As Dictionary(Of String, String) = Nothing
  ''' <summary>
  ''' Validate(FieldName, Value) overwrites the bounds of this validator and of _AccountValidator
  ''' before each check. The values set in InitValidators therefore act only as starting defaults.
  ''' </summary>
  Private _CreditorAccountValidator As ixnoviaUniversal.Validators.IntegerValidator
  Private _AccountValidator As ixnoviaUniversal.Validators.IntegerValidator
  Private _BookingKeyValidator As ixnoviaUniversal.Validators.IntegerValidator

  ''' <summary>
  ''' Needs a session whose Parent.Messenger and DataSet are set. The table reference is kept so the
  ''' conflict check can read its columns.
  ''' </summary>
  Friend Sub New(ByVal Session As IsZaltevexSession)
    _Session = Session
    _Messenger = Session.Parent.Messenger
    _dtAccountSettings = _Session.DataSet.tabAccountSettings

    InitValidators()

    _AccountsDictonary = New Dictionary(Of String, String)
    _AccountsDictonary.Add("ScontoAccountFullVAT19", "Skonto-Konto Regelsteuersatz 19%")
    _AccountsDictonary.Add("ScontoAccountRedVAT7", "Skonto-Konto ermäßigter Steuersatz 7%")
    _AccountsDictonary.Add("ScontoAccountFullVAT16", "Skonto-Konto Regelsteuersatz 16%")
    _AccountsDictonary.Add("ScontoAccountRedVAT5", "Skonto-Konto ermäßigter Steuersatz 5%")
    _AccountsDictonary.Add("ScontoAccountNoVAT", "Skonto-Konto keine Steuer")
    _AccountsDictonary.Add("ClearanceAccount", "Verrechnungskonro")
    _AccountsDictonary.Add("UnmappablesAccount", "Konto für nicht zuordenbare Zahlungen")
  End Sub

  Private Sub InitValidators()
    _CreditorAccountValidator = New ixnoviaUniversal.Validators.IntegerValidator("DebtorNoCircles")
    With _CreditorAccountValidator
      .BasicType = GetType(Integer)
      ' These creditor bounds are replaced with a range derived from ImpersonalAccountsLength
      ' whenever that length can be read.
      .LowerBound = 10000
      .UpperBound = 99999999
      .EmptyAllowed = False
      .ZeroAllowed = False
      .GeneralMessage = 847
    End With

      _BookingKeyValidator = New ixnoviaUniversal.Validators.IntegerValidator("BU")
      With _BookingKeyValidator
          .BasicType = GetType(Integer)
          .LowerBound = 0
          .UpperBound = 9999
          .EmptyAllowed = False
          ' Booking keys keep these fixed bounds of 0 to 9999, and 0 is an accepted value.
          .ZeroAllowed = True 'Achtung! Das Feld BU ist nicht gleich mit dem Property BookingKey!!!!
          .GeneralMessage = 906
      End With

      _AccountValidator = New ixnoviaUniversal.Validators.IntegerValidator("Sachkonten")
    With _AccountValidator
      .BasicType = GetType(Integer)
      ' These bounds are replaced on every account check, and GeneralMessage 848 is overwritten
      ' with 874 on first use and never restored.
      .LowerBound = 1
      .UpperBound = 9999
      .EmptyAllowed = False
      .ZeroAllowed = False
      .GeneralMessage = 848
    End With
  End Sub

  ''' <summary>
  ''' Parent-Session
  ''' </summary>
  ''' <value></value>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Friend ReadOnly Property Parent() As IsZaltevexSession
    Get
      Return _Session
    End Get
  End Property

  ''' <summary>
  ''' Gibt die aktuelle Zeile für die Kontenzuordnungen zurück
  ''' </summary>
  ''' <value></value>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Friend ReadOnly Property AccountSettingsRow() As dtsIsZaltevexSession.tabAccountSettingsRow
    Get
      ' Always reads row 0 and ignores any other rows. An empty tabAccountSettings makes every
      ' member that reads this property throw.
      Return CType(_Session.DataSet.tabAccountSettings.Rows(0), dtsIsZaltevexSession.tabAccountSettingsRow)
    End Get
  End Property

  ''' <summary>
  ''' Validiert die Kontenzuordnungen mit allen Regeln
  ''' </summary>
  ''' <param name="Level">Das Validierungslevel</param>
  ''' <returns>Ergebnis</returns>
  ''' <remarks></remarks>
  Friend Function Validate(ByVal Level As ValdiationLevels) As IsZaltevexBase.ValidateResult
    ' This default result is returned unchanged only if the table has no columns. Otherwise it is
    ' replaced by each field result in turn.
    Validate = New IsZaltevexBase.ValidateResult
    With Validate
      .MessageID = -1
      .MsgParams = New String() {}
      .InvalidFieldName = ""
      .LogicObject = Me
    End With

    Dim ErrorOccured As Boolean = False

    ' Checks every column, including ID, in column order and stops at the first failure. A column
    ' without a Case in Validate(FieldName, Value) throws ArgumentException. When all fields pass,
    ' the result kept is the last column's, with MessageID -1.
    For Each Field As DataColumn In _Session.DataSet.tabAccountSettings.Columns
      Validate = Me.Validate(Field.ColumnName, AccountSettingsRow.Item(Field.ColumnName).ToString)
      If Validate.MessageID <> -1 Then
        ErrorOccured = True
        Exit For
      End If
    Next

    If ErrorOccured = False Then
      'Kreditorenvon und bis vergleichen
      Dim StartLen As Integer = AccountSettingsRow.CreditorsNoCircleStart.ToString.Trim.Length
      Dim EndLen As Integer = AccountSettingsRow.CreditorsNoCircleEnd.ToString.Trim.Length
      If StartLen <> EndLen Then
        ErrorOccured = True
        With Validate
          .MessageID = 866
          .InvalidFieldName = "CreditorsNoCircleStart"
        End With
      End If
    End If

    ' Runs only when the lengths matched. A start of 80000 with an end of 70000 also yields 866 on
    ' the start field.
    If (ErrorOccured = False) AndAlso (AccountSettingsRow.CreditorsNoCircleStart > AccountSettingsRow.CreditorsNoCircleEnd) Then
      ErrorOccured = True
      With Validate
        .MessageID = 866
        .InvalidFieldName = "CreditorsNoCircleStart"
      End With
    End If
  End Function

  ''' <summary>
  ''' Validiert ein einzelnes Control 
  ''' </summary>
  ''' <param name="Control">Das zu prüfende Control</param>
  ''' <param name="ErrorProvider">[Optional] Fehlercontroller, indem der Text der Fehlermeldung angezeigt wird</param>
  ''' <param name="ShowMsg">[Optional] Steuert die Anzeige der Fehlermeldung als MessageBox. Es kann auch der Text der Fehlermeldung zurückgegeben werden.</param>
  ''' <returns>Ergebnis</returns>
  ''' <remarks>Der ErrorProvider muss initialisiert sein, wenn dieser verwendet werden soll</remarks>
  Friend Function Validate(ByVal Control As System.Windows.Forms.Control, ByVal ErrorProvider As System.Windows.Forms.ErrorProvider, ByVal ShowMsg As Boolean) As IsZaltevexBase.ValidateResult
    Validate = New IsZaltevexBase.ValidateResult
    With Validate
      .MessageID = -1
      .MsgParams = New String() {}
      .InvalidFieldName = ""
      .LogicObject = Me
    End With

    Dim ExistsControl As Boolean = False
    Dim Value As String = ""
    Dim FieldName As String = ""
    ' A missing control is rejected before any field lookup.
    If Control Is Nothing Then
      Throw New ArgumentException("Control wurde nicht angegeben!")
    End If

    ' Only TextBox and ComboBox are read. Any other control type leaves ExistsControl False, so
    ' the default valid result is returned and the ErrorProvider is left untouched.
    If TypeOf Control Is TextBox Then
      Dim txtTemp As TextBox = CType(Control, TextBox)
      ExistsControl = True
      Value = txtTemp.Text
    End If

    If TypeOf Control Is ComboBox Then
      Dim cboTemp As ComboBox = CType(Control, ComboBox)
      ExistsControl = True
      Value = ""
      ' A Nothing SelectedValue makes ToString throw. That exception is swallowed, Value stays "",
      ' and the field validator's empty rule decides the outcome.
      Try : Value = cboTemp.SelectedValue.ToString : Catch ex As Exception : End Try
    End If

    If ExistsControl Then
      ' The field name comes from Universal.GetControlDataProperty. An empty name stops validation
      ' with an exception.
      FieldName = Universal.GetControlDataProperty(Control)
      If FieldName = "" Then
        Throw New ArgumentException("Feldname konnte nicht ermittelt werden!")
      End If
      Validate = Me.Validate(FieldName, Value)

      ' Clears any earlier error first, so a control that is now valid loses its old message.
      If ErrorProvider IsNot Nothing Then
        ErrorProvider.SetError(Control, "")
        ErrorProvider.SetIconAlignment(Control, ErrorIconAlignment.MiddleLeft)
      End If

      ' A MessageID of -1 means the field is valid, and any value of 0 or more is a message
      ' number.
      If Validate.MessageID >= 0 Then
        If ErrorProvider IsNot Nothing Then
          ErrorProvider.SetError(Control, _Messenger.Message(Validate.MessageID).Text(Validate.MsgParams))
        End If
        If ShowMsg Then
          _Messenger.Message(Validate.MessageID).Show(Validate.MsgParams)
        End If
      End If
    End If
  End Function

  ''' <summary>
  ''' Validiert der Wert eines Feldes für die Kontenzuordnung
  ''' </summary>
  ''' <param name="FieldName">Der Feldname</param>
  ''' <param name="Value">Der Wert</param>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Private Function Validate(ByVal FieldName As String, ByVal Value As String) As IsZaltevexBase.ValidateResult

    ' Stays -1 unless one of the rules below fails.
    Dim MsgId As Integer = -1
    Dim MsgParams As String() = {}


    Dim ImpersonalAccountsLength As Integer = 0
    Dim ImpersonalAccountsMinValue As Integer = 0
    Dim ImpersonalAccountsMaxValue As Integer = 0
    Dim CreditorsMinValue As Integer = 0
    Dim CreditorsMaxValue As Integer = 0

    Dim Success As Boolean = False

    Try
      ' Derives all ranges from the DATEV impersonal account length. For length 4, accounts range
      ' from 1 to 9999 and creditors from 10000 to 99999. For length 10, CInt overflows and the
      ' exception is caught.
      ImpersonalAccountsLength = _Session.DatevSettings.DatevSettingsRow.ImpersonalAccountsLength
      ImpersonalAccountsMinValue = 1
      ImpersonalAccountsMaxValue = CInt(Math.Pow(10, ImpersonalAccountsLength) - 1)
      CreditorsMinValue = CInt(Math.Pow(10, ImpersonalAccountsLength))
      CreditorsMaxValue = CInt(Math.Pow(10, ImpersonalAccountsLength + 1)) - 1
      ' Reached only when every value was computed. If reading or conversion fails, Success stays
      ' False, creditor and account fields skip their checks, and they return MessageID -1.
      Success = True
    Catch ex As Exception
      'stillschweigend weitermachen, aber abbrechen!, Hinweis soll erscheinen
    End Try

    Select Case FieldName
      ' ID is accepted without any check.
      Case "ID" 'irgendwie kann der Keyhandler das Feld zuweisen
        'Da passiert automatisch - anscheinend
      Case "CreditorsNoCircleStart", "CreditorsNoCircleEnd"
        If Success Then
          With _CreditorAccountValidator
            ' Mutates the shared validator, so the bounds always reflect the current DATEV length.
            .LowerBound = CreditorsMinValue
            .UpperBound = CreditorsMaxValue
            If _CreditorAccountValidator.Validate(Value) <> True Then
              MsgId = _CreditorAccountValidator.InValidateMessage
              MsgParams = New String() {CreditorsMinValue.ToString, CreditorsMaxValue.ToString}
            End If
          End With
        End If
      Case "ScontoFullVATBookingKey19", "ScontoRedVATBookingKey7", _
           "ScontoFullVATBookingKey16", "ScontoRedVATBookingKey5", _
           "ScontoNoVATBookingKey"
        If _BookingKeyValidator.Validate(Value) <> True Then
          MsgId = _BookingKeyValidator.InValidateMessage
        End If
      Case "ScontoAccountFullVAT19", "ScontoAccountRedVAT7", "ScontoAccountFullVAT16", "ScontoAccountRedVAT5", _
           "ScontoAccountNoVAT", "ClearanceAccount"
        If Success Then
          With _AccountValidator
            .LowerBound = ImpersonalAccountsMinValue
            .UpperBound = ImpersonalAccountsMaxValue
            ' ZeroAllowed and GeneralMessage are reset on every call because UnmappablesAccount
            ' reuses this same validator with its own bounds.
            .ZeroAllowed = False
            .GeneralMessage = 874
            If .Validate(Value) <> True Then
              MsgId = _AccountValidator.InValidateMessage
              ' The parameters are the field label, the minimum, the maximum, and a fourth Nothing
              ' element.
              MsgParams = New String() {_AccountsDictonary.Item(FieldName), ImpersonalAccountsMinValue.ToString, ImpersonalAccountsMaxValue.ToString, Nothing}
            End If
          End With
        End If
      Case "ScontoCostCenterFullVAT19", "ScontoCostCenterRedVAT7", "ScontoCostCenterFullVAT16", "ScontoCostCenterRedVAT5", _
              "ScontoCostCenterNoVAT"
        ' Cost centers are only length-checked after trimming, with at most 36 characters. An
        ' empty value passes.
        If Value.Trim.Length > 36 Then
          MsgId = 947
        End If
      Case "UnmappablesAccount"
        If Success Then
          With _AccountValidator
            ' Unlike the other accounts, the lower bound is 0 and the reported minimum is "0",
            ' while ZeroAllowed stays False.
            .LowerBound = 0
            .UpperBound = ImpersonalAccountsMaxValue
            .ZeroAllowed = False
            .GeneralMessage = 874
            If .Validate(Value) <> True Then
              MsgId = _AccountValidator.InValidateMessage
              MsgParams = New String() {_AccountsDictonary.Item(FieldName), "0", ImpersonalAccountsMaxValue.ToString, Nothing}
            End If
          End With
        End If

      Case Else
        ' Any field name not listed above throws. A new column in tabAccountSettings therefore
        ' needs a Case here, or Validate(Level) will throw.
        Throw New ArgumentException("Feld " & FieldName & " nicht bekannt!")
    End Select

    ' The result always carries FieldName, even when the value is valid.
    Dim tempResult As New IsZaltevexBase.ValidateResult
    With tempResult
      .MessageID = MsgId
      .MsgParams = MsgParams
      .InvalidFieldName = FieldName
      .LogicObject = Me
    End With

    Return tempResult
  End Function

  ''' <summary>
  ''' Ermittelt die Länge für persönliche Konten aus dem Bereich des Kroditorenkontorahmens. Wird benötigt, um die Mindest- und Maxwerte der Konten zu ermitteln.
  ''' </summary>
  ''' <returns>Länge oder -1, wenn es nicht ermittelt werden konnte</returns>
  ''' <remarks></remarks>
  Private Function GetImpersonalAccountsLenFromCreditors() As Integer
    ' Works out the account length from the creditor range. For example, 70000 to 79999 takes the
    ' larger value, 79999, whose 5 digits give a length of 4. A larger value below 10000 returns
    ' -1. This reverses the creditor range derivation in Validate(FieldName, Value).
    Dim FinalImpersonalAccountsLength As Integer = -1
    Dim LengthSource As Integer = AccountSettingsRow.CreditorsNoCircleStart
    If AccountSettingsRow.CreditorsNoCircleEnd > AccountSettingsRow.CreditorsNoCircleStart Then LengthSource = AccountSettingsRow.CreditorsNoCircleEnd

    If LengthSource >= 10000 Then
      'Der Kontorahmen für die Kreditoren muss mindestens 5-stellig sein, damit wir eine Länge für Finanzbuchhaltung rückrechnen können
      FinalImpersonalAccountsLength = LengthSource.ToString.Trim.Length - 1
    End If

    Return FinalImpersonalAccountsLength
  End Function

  ''' <summary>
  ''' Validiert die Kontenzuordnungen auf Konflikte (zwei Konten mit dem gleichen Wert)
  ''' </summary>
  ''' <returns>Das Validierungsergebnis</returns>
  ''' <remarks></remarks>
  Friend Function ValidateAccountsForConflicts() As IsZaltevexBase.ValidateResult
    ValidateAccountsForConflicts = New IsZaltevexBase.ValidateResult
    With ValidateAccountsForConflicts
      .MessageID = -1
      .InvalidFieldName = ""
      .MsgParams = New String() {}
      .LogicObject = Me
    End With

    'Alle Accounts - bis auf Kreditoren und Debitoren von / bis in einer Liste hinzufügen
    Dim ConflictDetected As Boolean = False
    ' Only columns whose lowercase name contains "account" are compared, so creditor ranges,
    ' booking keys and cost centers are excluded.
    Dim AccountFields As List(Of String) = (From e In _dtAccountSettings.Columns Where CType(e, DataColumn).ColumnName.ToLower.Contains("account") Select CType(e, DataColumn).ColumnName).ToList

    For i As Integer = 0 To AccountFields.Count - 1
      For j As Integer = 0 To AccountFields.Count - 1
        If i <> j Then
          ' CInt on a DBNull value throws InvalidCastException, so every compared column must hold
          ' a value.
          Dim val1 As Integer = CInt(AccountSettingsRow(AccountFields(i)))
          Dim val2 As Integer = CInt(AccountSettingsRow(AccountFields(j)))
          ' Zero counts as unassigned, so two zero accounts never conflict.
          If val1 <> 0 AndAlso val2 <> 0 Then
            ' Reports the first equal pair in column order. The field at i is flagged, and both
            ' labels become message parameters.
            If val1 = val2 Then
              ConflictDetected = True
              With ValidateAccountsForConflicts
                .MessageID = 869
                .InvalidFieldName = AccountFields(i)
                .MsgParams = New String() {Me._AccountsDictonary.Item(AccountFields(i)), Me._AccountsDictonary.Item(AccountFields(j))}
              End With
            End If
          End If
        End If
        ' Stops both loops at the first conflict, so only one pair is ever reported.
        If ConflictDetected Then Exit For
      Next
      If ConflictDetected Then Exit For
    Next
  End Function

#Region "IDisposable Support"
  Private _DisposedValue As Boolean = False        ' Dient zur Erkennung redundanter Aufrufe.

  ' IDisposable
  Protected Overridable Sub Dispose(ByVal disposing As Boolean)
    ' Clears the dictionary and drops the validator references. Any later account or conflict
    ' check that needs them will fail with a NullReferenceException.
    If Not Me._DisposedValue Then
      If disposing Then
        If _AccountsDictonary IsNot Nothing Then
          _AccountsDictonary.Clear()
          _AccountsDictonary = Nothing
        End If

        If _CreditorAccountValidator IsNot Nothing Then
          _CreditorAccountValidator = Nothing
        End If
        If _AccountValidator IsNot Nothing Then
          _AccountValidator = Nothing
        End If
      End If
    End If
    ' Set even when disposing is False, so repeated calls do nothing.
    Me._DisposedValue = True
  End Sub

  ' Dieser Code wird von Visual Basic hinzugefügt, um das Dispose-Muster richtig zu implementieren.
  Public Sub Dispose() Implements IDisposable.Dispose
    ' Ändern Sie diesen Code nicht. Fügen Sie Bereinigungscode in Dispose(ByVal disposing As Boolean) unter Dispose ein.
    Dispose(True)
  End Sub

#End Region
End Class
