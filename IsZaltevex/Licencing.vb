' Handles the customer licence. At construction it reads the customer name and number from an
' encrypted file beside the program, and Validate then confirms them against a web service.
' Validate keeps the server's answer (server time, product versions, update flags) in fields
' exposed as read-only properties. Each refusal is raised as its own nested exception type.
' Validate relies on the flags left by ReadLicfile, which the constructor runs, to choose between
' the damaged-file and no-licence exceptions.
Imports System.Windows.Forms
Imports System.IO
Imports System
Imports ixnoviaUniversal
Imports ixnoviaUniversal.Web.WebServices

Friend Class Licencing
    Implements IDisposable

#Region "Globale Daten"
    Private MyConverter As IsZaltevexBase = Nothing
    Private MyDisposedValue As Boolean = False        ' To detect redundant calls
    'Authentifizierung
    Private MyCustomerNo As Integer = 0
    Private MyCustomerName As String = ""
    ''' <summary>
    ''' Keeps the Date default until an authentication succeeds; CurrentServerDateTime throws while
    ''' it is unset.
    ''' </summary>
    Private MyCurrentServerDateTime As Date
    Private MyCurrentProductVersion As String
    Private MyCurrentProductVersionDate As Date
    Private MyUpdateIsPossible As Boolean
    Private MyLastSupportedProductVersion As String
    Private MyLastSupportedProductVersionDate As Date
    Private MyUpdateIsNecessary As Boolean
    Private MyUpdateIsImpossible As Boolean

    'Session
    Private MyLicenceIsToIgnore As Boolean = False
    Private MyLicenceIsValid As Boolean = False
    ''' <summary>
    ''' Starts True, but the constructor's ReadLicfile resets it before any other member can read
    ''' it.
    ''' </summary>
    Private MyLicFileIsDamaged As Boolean = True

#End Region

#Region "Eigene Exceptions"
    ''' <summary>
    ''' Separate exception types let callers tell licence outcomes apart by type. The date and
    ''' version ones also carry the limit that was exceeded.
    ''' </summary>
    Friend Class NoLicInfoAvailableException
        Inherits ApplicationException
        Public Sub New()
            'NOP
        End Sub
    End Class

    ''' <summary>
    ''' Wraps any failure of the web call and keeps only the original message text, not the inner
    ''' exception.
    ''' </summary>
    Friend Class WebAuthentificationException
        Inherits ApplicationException
        Friend Sub New(ByVal Message As String)
            MyBase.New(Message)
        End Sub
    End Class

    Friend Class UnknownCustomerException
        Inherits ApplicationException
        Public Sub New()
            'NOP
        End Sub
    End Class

    Friend Class LicenceFileDamagedException
        Inherits ApplicationException
        Public Sub New()
            'NOP
        End Sub
    End Class

    Friend Class LicenceDateExceededException
        Inherits ApplicationException
        Private MyExperationDate As Date

        Friend Sub New(ByVal ExpirationDate As Date)
            MyExperationDate = ExpirationDate
        End Sub

        Friend ReadOnly Property ExpirationDate() As Date
            Get
                Return MyExperationDate
            End Get
        End Property
    End Class

    Friend Class LicenceVersionExceededException
        Inherits ApplicationException
        Private MyExpirationVersion As String

        Friend Sub New(ByVal ExpirationVersion As String)
            MyExpirationVersion = ExpirationVersion
        End Sub

        Friend ReadOnly Property ExpirationVersion() As String
            Get
                Return MyExpirationVersion
            End Get
        End Property
    End Class
#End Region

#Region "Strukturen"
    Friend Structure IsBetaCustomerResult
        Public IsBetaCustomer As Boolean
        Public MaxMandates As Integer
    End Structure

    ''' <summary>
    ''' Returned by Validate; its members are filled from the server answer only when every check
    ''' passes, and are left at their defaults otherwise.
    ''' </summary>
    Friend Structure ValidateResult
        Public LimitDate As Date
        Public LimitVersion As String
        Public ServerDateDateTime As Date
    End Structure
#End Region

#Region "Konstruktor/Destruktor/Dispose"
    ''' <summary>
    ''' Reads the licence file at once, so CustomerNo and CustomerName are set, or left at 0 and
    ''' empty, as soon as the object exists. The converter must already provide the CSSLayer used
    ''' for decryption.
    ''' </summary>
    Friend Sub New(ByVal Converter As IsZaltevexBase)
        MyBase.New()
        MyConverter = Converter
        ReadLicfile()
    End Sub

#End Region

#Region "Eigenschaften"
    Friend ReadOnly Property CustomerNo() As Integer
        Get
            Return MyCustomerNo
        End Get
    End Property

    Friend ReadOnly Property CustomerName() As String
        Get
            Return MyCustomerName
        End Get
    End Property

    Friend ReadOnly Property CurrentServerDateTime() As Date
        Get
            ' Comparing a Date with Nothing tests for the default value, so this throws until
            ' Validate has stored a server time.
            If MyCurrentServerDateTime = Nothing Then
                Throw New ApplicationException("Lizenz wurde noch nicht ordnungsgemäß authentifiziert.")
            End If
            Return MyCurrentServerDateTime
        End Get
    End Property

    Friend ReadOnly Property CurrentProductVersion() As String
        Get
            Return MyCurrentProductVersion
        End Get
    End Property

    Friend ReadOnly Property CurrentProductVersionDate() As Date
        Get
            Return MyCurrentProductVersionDate
        End Get
    End Property

    Friend ReadOnly Property UpdateIsPossible() As Boolean
        Get
            Return MyUpdateIsPossible
        End Get
    End Property

    Friend ReadOnly Property LastSupportedProductVersion() As String
        Get
            Return MyLastSupportedProductVersion
        End Get
    End Property

    Friend ReadOnly Property LastSupportedProductVersionDate() As Date
        Get
            Return MyLastSupportedProductVersionDate
        End Get
    End Property

    Friend ReadOnly Property UpdateIsNecessary() As Boolean
        Get
            Return MyUpdateIsNecessary
        End Get
    End Property

    Friend ReadOnly Property UpdateIsImpossible() As Boolean
        Get
            Return MyUpdateIsImpossible
        End Get
    End Property

    'Session
    Friend Property IsToIgnore() As Boolean
        Get
            Return MyLicenceIsToIgnore
        End Get
        Set(ByVal Value As Boolean)
            MyLicenceIsToIgnore = Value
        End Set
    End Property

    Friend ReadOnly Property IsValid() As Boolean
        Get
            Return MyLicenceIsValid
        End Get
    End Property

#End Region

#Region "Prüfen auf Gültigkeit der Lizenz"
    ''' <summary>
    ''' Every negative outcome is an exception rather than a return value. The checks run in a fixed
    ''' order: local customer number, web call, unknown customer, date limit, then version limit.
    ''' </summary>
    Friend Overloads Function Validate() As ValidateResult
        Dim mRetVal As ValidateResult
        Dim mLimitDateTime As Date
        Dim mLimitVersion As String = ""

        With mRetVal
            .LimitDate = mLimitDateTime
            .ServerDateDateTime = mLimitDateTime
            .LimitVersion = ""
        End With

        ' Number 0 means no usable licence line. The damaged flag from ReadLicfile decides whether
        ' the file was unreadable or simply absent, empty or wrongly split.
        If CustomerNo <= 0 Then
            'Ohne Lizenz kein weitermachen!
            If MyLicFileIsDamaged Then
                Throw New LicenceFileDamagedException
            Else
                Throw New NoLicInfoAvailableException
            End If
        End If

        ' Reset before the web call, so a failed call or an unknown customer leaves IsValid False.
        MyLicenceIsValid = False
        'Meldung vom Webserver verarbeiten
        If MyCustomerNo > 0 Then
            Dim mAuthResult As AuthentificateCustomerResult
            Try
                ' Any exception here, including one from the version parsing below, becomes
                ' WebAuthentificationException. Server fields assigned before the failure keep
                ' their new values.
                mAuthResult = MyConverter.WebServices.AuthentificateCustomer()
                MyCurrentServerDateTime = mAuthResult.ServerDateTime
                MyCurrentProductVersion = mAuthResult.CurrentProductVersion
                MyCurrentProductVersionDate = mAuthResult.CurrentProductVersionDate
                MyUpdateIsPossible = mAuthResult.UpdateIsPossible
                MyLastSupportedProductVersion = mAuthResult.LastSupportedProductVersion
                MyLastSupportedProductVersionDate = mAuthResult.LastSupportedProductVersionDate
                MyUpdateIsNecessary = mAuthResult.UpdateIsNecessary
                MyUpdateIsImpossible = mAuthResult.UpdateIsImpossible
                If mAuthResult.ValidToVersion.Trim.Length > 0 Then
                    ' The round trip through the version type normalises the server's
                    ' ValidToVersion text; a blank value leaves mLimitVersion empty.
                    mLimitVersion = Versioning.ConvertVersionToString(Versioning.ConvertStringToVersion(mAuthResult.ValidToVersion))
                End If
            Catch ex As Exception
                Throw New WebAuthentificationException(ex.Message)
            End Try

            'Ist der Kunde bekannt?
            If mAuthResult.UnKnown Then
                Throw New UnknownCustomerException
            End If

            'Wenn wir hier landen, dann ist die Lizenz korrekt!
            MyLicenceIsValid = True

            'Das Datum checken
            If mAuthResult.ValidToDateExceeded Then
                Throw New LicenceDateExceededException(mAuthResult.ValidToDate)
            End If

            'Die Programmversion checken
            If mAuthResult.ValidToVersionExceeded Then
                ' Carries the normalised version string, which is empty if the server sent a blank
                ' ValidToVersion.
                Throw New LicenceVersionExceededException(mLimitVersion)
            End If

            ' Reached only when all checks pass; returns the server's limit date, the normalised
            ' version and the server time.
            With mRetVal
                .LimitDate = mAuthResult.ValidToDate
                .LimitVersion = mLimitVersion
                .ServerDateDateTime = mAuthResult.ServerDateTime
            End With

        Else
            Throw New NoLicInfoAvailableException
        End If

        Return mRetVal
    End Function
#End Region

#Region "Lizenzfile lesen"
    ''' <summary>
    ''' Resets name, number and the damaged flag, then reads the first line of IsZaltevex.LIC in the
    ''' program folder. A missing file or empty line leaves number 0 with the flag False,
    ''' meaning no licence. A decrypt or number-parse error sets the flag and clears both
    ''' fields.
    ''' </summary>
    Friend Sub ReadLicfile()
        Dim mLicfile As StreamReader = Nothing
        Dim mLicString As String
        'Standardinit
        MyCustomerName = ""
        MyCustomerNo = 0
        MyLicFileIsDamaged = False

        Try
            'Lizenzfile lesen
            Dim mLicFileName As String = My.Application.Info.DirectoryPath & "\IsZaltevex.LIC"
            mLicString = ""
            If File.Exists(mLicFileName) Then
                mLicfile = New StreamReader(mLicFileName)
                ' Only the first line of the file is used; ReadLine gives Nothing for an empty
                ' file, which the check below handles.
                mLicString = mLicfile.ReadLine()
                mLicfile.Close()
                mLicfile.Dispose()
            End If

            If Not mLicString Is Nothing AndAlso mLicString.Trim.Length > 0 Then
                ' Decryption uses the converter's CSSLayer; if it fails, control passes to the
                ' Catch, which marks the file damaged.
                mLicString = Ixnovia.Strings.Stringfunctions.DecryptString(MyConverter.CSSLayer, mLicString)
                Dim mFields() As String = mLicString.Split(System.Convert.ToChar(";"))
                ' Anything other than exactly two semicolon-separated fields leaves number 0 and
                ' the damaged flag False, so Validate reports no licence rather than a damaged
                ' file. For example, "Name";42 gives name Name and number 42.
                If mFields.Length = 2 Then
                    MyCustomerName = mFields(0).Replace("""", "")
                    MyCustomerNo = System.Convert.ToInt32(mFields(1))
                End If
            End If
        Catch ex As Exception
            MyLicFileIsDamaged = True
            If Not mLicfile Is Nothing Then
                mLicfile.Close()
                mLicfile.Dispose()
            End If
            MyCustomerName = ""
            MyCustomerNo = 0
        End Try
    End Sub
#End Region

#Region "Dispose IDisposable"
    'Dispose Garantie
    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.MyDisposedValue Then
            If disposing Then
            End If
        End If
        ' The disposing branch holds no cleanup, so disposal only sets the flag.
        MyDisposedValue = True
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
