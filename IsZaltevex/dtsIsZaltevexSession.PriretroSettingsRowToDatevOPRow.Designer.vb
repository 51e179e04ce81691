Option Strict Off
Option Explicit On

Partial Public Class dtsIsZaltevexSession
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tabPriretroSettingsRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FTPPort() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletabPriretroSettings.FTPPortColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FTPPort' in table 'tabPriretroSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabPriretroSettings.FTPPortColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FTPUserName() As String
            Get
                If Me.IsFTPUserNameNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletabPriretroSettings.FTPUserNameColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletabPriretroSettings.FTPUserNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FTPPassword() As String
            Get
                If Me.IsFTPPasswordNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletabPriretroSettings.FTPPasswordColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletabPriretroSettings.FTPPasswordColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FTPPassive() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletabPriretroSettings.FTPPassiveColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FTPPassive' in table 'tabPriretroSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabPriretroSettings.FTPPassiveColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FTPRootDirectory() As String
            Get
                If Me.IsFTPRootDirectoryNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletabPriretroSettings.FTPRootDirectoryColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletabPriretroSettings.FTPRootDirectoryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property PriretroCustomerNo() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletabPriretroSettings.PriretroCustomerNoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PriretroCustomerNo' in table 'tabPriretroSettings' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabPriretroSettings.PriretroCustomerNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ProxyIP() As String
            Get
                If Me.IsProxyIPNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletabPriretroSettings.ProxyIPColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletabPriretroSettings.ProxyIPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ProxyPort() As Integer
            Get
                Return CType(Me(Me.tabletabPriretroSettings.ProxyPortColumn),Integer)
            End Get
            Set
                Me(Me.tabletabPriretroSettings.ProxyPortColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ProxyUserName() As String
            Get
                If Me.IsProxyUserNameNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletabPriretroSettings.ProxyUserNameColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletabPriretroSettings.ProxyUserNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ProxyPassword() As String
            Get
                If Me.IsProxyPasswordNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletabPriretroSettings.ProxyPasswordColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletabPriretroSettings.ProxyPasswordColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsArchiveRootFolderNull() As Boolean
            Return Me.IsNull(Me.tabletabPriretroSettings.ArchiveRootFolderColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetArchiveRootFolderNull()
            Me(Me.tabletabPriretroSettings.ArchiveRootFolderColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsFTPServerNull() As Boolean
            Return Me.IsNull(Me.tabletabPriretroSettings.FTPServerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetFTPServerNull()
            Me(Me.tabletabPriretroSettings.FTPServerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsFTPPortNull() As Boolean
            Return Me.IsNull(Me.tabletabPriretroSettings.FTPPortColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetFTPPortNull()
            Me(Me.tabletabPriretroSettings.FTPPortColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsFTPUserNameNull() As Boolean
            Return Me.IsNull(Me.tabletabPriretroSettings.FTPUserNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetFTPUserNameNull()
            Me(Me.tabletabPriretroSettings.FTPUserNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsFTPPasswordNull() As Boolean
            Return Me.IsNull(Me.tabletabPriretroSettings.FTPPasswordColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetFTPPasswordNull()
            Me(Me.tabletabPriretroSettings.FTPPasswordColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsFTPPassiveNull() As Boolean
            Return Me.IsNull(Me.tabletabPriretroSettings.FTPPassiveColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetFTPPassiveNull()
            Me(Me.tabletabPriretroSettings.FTPPassiveColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsFTPRootDirectoryNull() As Boolean
            Return Me.IsNull(Me.tabletabPriretroSettings.FTPRootDirectoryColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetFTPRootDirectoryNull()
            Me(Me.tabletabPriretroSettings.FTPRootDirectoryColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsPriretroCustomerNoNull() As Boolean
            Return Me.IsNull(Me.tabletabPriretroSettings.PriretroCustomerNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetPriretroCustomerNoNull()
            Me(Me.tabletabPriretroSettings.PriretroCustomerNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsProxyIPNull() As Boolean
            Return Me.IsNull(Me.tabletabPriretroSettings.ProxyIPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetProxyIPNull()
            Me(Me.tabletabPriretroSettings.ProxyIPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsProxyUserNameNull() As Boolean
            Return Me.IsNull(Me.tabletabPriretroSettings.ProxyUserNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetProxyUserNameNull()
            Me(Me.tabletabPriretroSettings.ProxyUserNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsProxyPasswordNull() As Boolean
            Return Me.IsNull(Me.tabletabPriretroSettings.ProxyPasswordColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetProxyPasswordNull()
            Me(Me.tabletabPriretroSettings.ProxyPasswordColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class tabDatevOPRow
        Inherits Global.System.Data.DataRow
        
        Private tabletabDatevOP As tabDatevOPDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletabDatevOP = CType(Me.Table,tabDatevOPDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tabletabDatevOP.IDColumn),Integer)
            End Get
            Set
                Me(Me.tabletabDatevOP.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property OPKtoNr() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletabDatevOP.OPKtoNrColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OPKtoNr' in table 'tabDatevOP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabDatevOP.OPKtoNrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Betrag() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletabDatevOP.BetragColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Betrag' in table 'tabDatevOP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabDatevOP.BetragColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property RGNr() As String
            Get
                If Me.IsRGNrNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletabDatevOP.RGNrColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletabDatevOP.RGNrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property RgDatum() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletabDatevOP.RgDatumColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RgDatum' in table 'tabDatevOP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabDatevOP.RgDatumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property WKZEingabebetrag() As String
            Get
                If Me.IsWKZEingabebetragNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletabDatevOP.WKZEingabebetragColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletabDatevOP.WKZEingabebetragColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property EingabeBetrag() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletabDatevOP.EingabeBetragColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EingabeBetrag' in table 'tabDatevOP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabDatevOP.EingabeBetragColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Kurs() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletabDatevOP.KursColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Kurs' in table 'tabDatevOP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabDatevOP.KursColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Gegenkonto() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletabDatevOP.GegenkontoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Gegenkonto' in table 'tabDatevOP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabDatevOP.GegenkontoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Kz() As String
            Get
                If Me.IsKzNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletabDatevOP.KzColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletabDatevOP.KzColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Buchungstext() As String
            Get
                If Me.IsBuchungstextNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletabDatevOP.BuchungstextColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletabDatevOP.BuchungstextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property UstProzent() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletabDatevOP.UstProzentColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UstProzent' in table 'tabDatevOP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabDatevOP.UstProzentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property StapelNr() As String
            Get
                If Me.IsStapelNrNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletabDatevOP.StapelNrColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletabDatevOP.StapelNrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BSNr() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletabDatevOP.BSNrColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BSNr' in table 'tabDatevOP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabDatevOP.BSNrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property OPNr() As String
            Get
                If Me.IsOPNrNull Then
                    Return Nothing
                Else
                    Return CType(Me(Me.tabletabDatevOP.OPNrColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletabDatevOP.OPNrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property GUKennzeichen() As String
            Get
                If Me.IsGUKennzeichenNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletabDatevOP.GUKennzeichenColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletabDatevOP.GUKennzeichenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsOPKtoNrNull() As Boolean
            Return Me.IsNull(Me.tabletabDatevOP.OPKtoNrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetOPKtoNrNull()
            Me(Me.tabletabDatevOP.OPKtoNrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsBetragNull() As Boolean
            Return Me.IsNull(Me.tabletabDatevOP.BetragColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetBetragNull()
            Me(Me.tabletabDatevOP.BetragColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsRGNrNull() As Boolean
            Return Me.IsNull(Me.tabletabDatevOP.RGNrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetRGNrNull()
            Me(Me.tabletabDatevOP.RGNrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsRgDatumNull() As Boolean
            Return Me.IsNull(Me.tabletabDatevOP.RgDatumColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetRgDatumNull()
            Me(Me.tabletabDatevOP.RgDatumColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsWKZEingabebetragNull() As Boolean
            Return Me.IsNull(Me.tabletabDatevOP.WKZEingabebetragColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetWKZEingabebetragNull()
            Me(Me.tabletabDatevOP.WKZEingabebetragColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsEingabeBetragNull() As Boolean
            Return Me.IsNull(Me.tabletabDatevOP.EingabeBetragColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetEingabeBetragNull()
            Me(Me.tabletabDatevOP.EingabeBetragColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsKursNull() As Boolean
            Return Me.IsNull(Me.tabletabDatevOP.KursColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetKursNull()
            Me(Me.tabletabDatevOP.KursColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class
