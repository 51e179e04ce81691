' Holds the validation rules for the session's single settings row and reports the first rule a
' field breaks as a message ID, where -1 means the value is valid. Three entry points share one
' private per-field check: validating the whole row, validating one bound WinForms control, and
' the field check itself. The control path also shows the error through the session's Messenger on
' an ErrorProvider or as a message. The validators are configured once in the constructor and
' reused for every call.
Imports ixnoviaUniversal

Friend Class PriretroSettings
    Implements IDisposable

#Region "Fields"

    Private _Session As IsZaltevexSession = Nothing

    Private _Messenger As Messenger = Nothing

    Private _PathValidator As Validators.PathValidator

    Private _FTPPortVAlidator As Validators.IntegerValidator

    Private _ProxyPortVAlidator As Validators.IntegerValidator

    Private _CustomerNoValidator As Validators.IntegerValidator

#End Region

#Region "Constructor"

    ''' <summary>
    ''' Reads the Messenger through Session.Parent, so the session must already have its parent set.
    ''' The validators are built here, so every Validate overload can rely on them.
    ''' </summary>
    Friend Sub New(Session As IsZaltevexSession)
        _Session = Session
        _Messenger = Session.Parent.Messenger

        InitValidators()
    End Sub

    ''' <summary>
    ''' The customer number must be a non-zero integer from 1 to 9999999. Both ports accept 0 to
    ''' 65535, including zero, but not an empty value. Each GeneralMessage is the ID the validator
    ''' reports when it fails.
    ''' </summary>
    Private Sub InitValidators()

        _CustomerNoValidator = New Validators.IntegerValidator("CustomerNo")
        With _CustomerNoValidator
            .BasicType = GetType(Integer)
            .LowerBound = 1
            .UpperBound = 9999999
            .EmptyAllowed = False
            .ZeroAllowed = False
            .GeneralMessage = 877
        End With


        _PathValidator = New Validators.PathValidator("Pfade")
        With _PathValidator
            .EmptyAllowed = False
            .GeneralMessage = 858
        End With


        _FTPPortVAlidator = New Validators.IntegerValidator("FTPPort")
        With _FTPPortVAlidator
            .BasicType = GetType(Integer)
            .LowerBound = 0
            .UpperBound = 65535
            .EmptyAllowed = False
            .ZeroAllowed = True
            .GeneralMessage = 860
        End With

        _ProxyPortVAlidator = New Validators.IntegerValidator("ProxyPort")
        With _ProxyPortVAlidator
            .BasicType = GetType(Integer)
            .LowerBound = 0
            .UpperBound = 65535
            .EmptyAllowed = False
            .ZeroAllowed = True
            .GeneralMessage = 955
        End With

    End Sub

#End Region

#Region "Properties"

    Friend ReadOnly Property Parent As IsZaltevexSession
        Get
            Return _Session
        End Get
    End Property

    ''' <summary>
    ''' Always reads row index 0, so the settings table must already hold a row or this access
    ''' throws.
    ''' </summary>
    Friend ReadOnly Property PriretroSettingsRow() As dtsIsZaltevexSession.tabPriretroSettingsRow
        Get
            Return _Session.DataSet.tabPriretroSettings.Rows(0)
        End Get
    End Property

    Friend ReadOnly Property ArchiveRootPath As String
        Get
            Return PriretroSettingsRow.ArchiveRootFolder
        End Get
    End Property

#End Region

#Region "Validation"

    ''' <summary>
    ''' Checks each column in table order against its current row value and stops at the first
    ''' failure. With no failure, the last column's result is returned, whose MessageID is -1. A
    ''' column with no case in the field check throws ArgumentException.
    ''' </summary>
    Friend Function Validate(Level As ValdiationLevels) As IsZaltevexBase.ValidateResult

        Dim tmpResult As New IsZaltevexBase.ValidateResult With {.MessageID = -1, .MsgParams = {}, .InvalidFieldName = "", .LogicObject = Me}
        For Each Column As DataColumn In _Session.DataSet.tabPriretroSettings.Columns
            tmpResult = Validate(Column.ColumnName, PriretroSettingsRow(Column.ColumnName).ToString)
            If tmpResult.MessageID <> -1 Then
                Exit For
            End If
        Next

        Validate = tmpResult

    End Function

    ''' <summary>
    ''' Only TextBox and ComboBox controls are checked. Any other control returns a result with
    ''' MessageID -1 without touching the ErrorProvider.
    ''' </summary>
    Friend Function Validate(ByVal Control As Windows.Forms.Control, ByVal ErrorProvider As Windows.Forms.ErrorProvider, ByVal ShowMsg As Boolean) As IsZaltevexBase.ValidateResult

        Dim retVal As New IsZaltevexBase.ValidateResult With {.MessageID = -1, .MsgParams = {}, .InvalidFieldName = "", .LogicObject = Me}

        Dim HandledControl As Boolean = False
        Dim sValue As String = ""
        Dim sDBField As String = ""

        If Control Is Nothing Then Throw New ArgumentException("Control wurde nicht angegeben!")
        If TypeOf Control Is Windows.Forms.TextBox Then
            With DirectCast(Control, Windows.Forms.TextBox)
                HandledControl = True
                sValue = .Text
            End With
        End If

        If TypeOf Control Is Windows.Forms.ComboBox Then
            With DirectCast(Control, Windows.Forms.ComboBox)
                HandledControl = True
                sValue = ""
                ' When SelectedValue is Nothing, ToString throws and the value stays "", so an
                ' empty selection is validated as empty text.
                Try
                    sValue = .SelectedValue.ToString
                Catch ex As Exception
                End Try
            End With
        End If

        If Not HandledControl Then Return retVal

        ' The control's data binding supplies the field name. That name must match a case in the
        ' field check.
        sDBField = Universal.GetControlDataProperty(Control)
        If sDBField = "" Then
            Throw New ArgumentException("Feldname konnte nicht ermittelt werden!")
        End If

        retVal = Validate(sDBField, sValue)

        ' The error text is cleared first so that a value which now passes removes the icon left
        ' by an earlier failure.
        If ErrorProvider IsNot Nothing Then
            ErrorProvider.SetError(Control, "")
            ErrorProvider.SetIconAlignment(Control, Windows.Forms.ErrorIconAlignment.MiddleLeft)
        End If

        If retVal.MessageID >= 0 Then
            If ErrorProvider IsNot Nothing Then
                ErrorProvider.SetError(Control, _Messenger.Message(retVal.MessageID).Text(retVal.MsgParams))
            End If
            If ShowMsg Then
                _Messenger.Message(retVal.MessageID).Show(retVal.MsgParams)
            End If
        End If

        Return retVal

    End Function

    ''' <summary>
    ''' Maps one field name to its rule and returns a result carrying the field name. Fields listed
    ''' in the first case, and FTPRootDirectory, accept any value. For example, FTPPort "70000"
    ''' fails the upper bound of 65535, so the validator's InValidateMessage becomes the MessageID.
    ''' MsgParams is always empty here.
    ''' </summary>
    Private Function Validate(fieldName As String, value As String) As IsZaltevexBase.ValidateResult

        Dim resultID As Integer = -1
        Dim params() As String = {}

        Select Case fieldName
            Case "ID",
                 "FTPPassive", "ProxyIP", "ProxyUserName", "ProxyPassword"
            Case "PriretroCustomerNo"
                If Not _CustomerNoValidator.Validate(value) Then
                    resultID = CInt(_CustomerNoValidator.InValidateMessage)
                End If
            Case "FTPServer"
                If value.Trim.Length = 0 Then
                    resultID = 859
                End If
            Case "FTPPort"
                If Not _FTPPortVAlidator.Validate(value) Then
                    resultID = CInt(_FTPPortVAlidator.InValidateMessage)
                End If
            Case "FTPRootDirectory"
            Case "FTPUserName"
                If value.Trim.Length = 0 Then
                    resultID = 861
                End If
            Case "FTPPassword"
                If value.Trim.Length = 0 Then
                    resultID = 862
                End If
            Case "ProxyPort"
                If Not _ProxyPortVAlidator.Validate(value) Then
                    resultID = CInt(_ProxyPortVAlidator.InValidateMessage)
                End If
            Case "ArchiveRootFolder"
                'Der Root muss existieren
                _PathValidator.EmptyAllowed = False
                If Not _PathValidator.Validate(value.Trim) Then
                    resultID = 865
                End If
                If resultID = -1 Then
                    'Der ArchivPath darf keinem bereits verwendeten Ordner entsprechen
                    value = value.Trim.ToLower.TrimEnd("\"c)

                    Dim List As List(Of String) = _Session.DatevSettings.UsedFolders.Where(
                        Function(e)
                            Return e.Trim.Length > 0 AndAlso e.Trim.ToLower.TrimEnd("\"c) = value
                        End Function).ToList
                    If List IsNot Nothing AndAlso List.Count > 0 Then
                        resultID = 865
                    End If
                End If
            Case Else
                Throw New ArgumentException("Feld " & fieldName & " nicht bekannt!")
        End Select
        Return New IsZaltevexBase.ValidateResult With {.MessageID = resultID,
                                                      .MsgParams = params,
                                                      .InvalidFieldName = fieldName,
                                                      .LogicObject = Me}

    End Function

#End Region


#Region "IDisposable Support"

    Private _DisposedValue As Boolean = False

    ''' <summary>
    ''' Only drops the path validator reference. The disposed flag is set even when disposing is
    ''' False.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not _DisposedValue Then
            If disposing Then
                If _PathValidator IsNot Nothing Then
                    _PathValidator = Nothing
                End If
            End If
        End If
        _DisposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
    End Sub

#End Region

End Class
