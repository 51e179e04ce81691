Partial Public Class dtsIsZaltevexSession
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tabDatevOPRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsGegenkontoNull() As Boolean
            Return Me.IsNull(Me.tabletabDatevOP.GegenkontoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetGegenkontoNull()
            Me(Me.tabletabDatevOP.GegenkontoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsKzNull() As Boolean
            Return Me.IsNull(Me.tabletabDatevOP.KzColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetKzNull()
            Me(Me.tabletabDatevOP.KzColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsBuchungstextNull() As Boolean
            Return Me.IsNull(Me.tabletabDatevOP.BuchungstextColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetBuchungstextNull()
            Me(Me.tabletabDatevOP.BuchungstextColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsUstProzentNull() As Boolean
            Return Me.IsNull(Me.tabletabDatevOP.UstProzentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetUstProzentNull()
            Me(Me.tabletabDatevOP.UstProzentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsStapelNrNull() As Boolean
            Return Me.IsNull(Me.tabletabDatevOP.StapelNrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetStapelNrNull()
            Me(Me.tabletabDatevOP.StapelNrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsBSNrNull() As Boolean
            Return Me.IsNull(Me.tabletabDatevOP.BSNrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetBSNrNull()
            Me(Me.tabletabDatevOP.BSNrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsOPNrNull() As Boolean
            Return Me.IsNull(Me.tabletabDatevOP.OPNrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetOPNrNull()
            Me(Me.tabletabDatevOP.OPNrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsGUKennzeichenNull() As Boolean
            Return Me.IsNull(Me.tabletabDatevOP.GUKennzeichenColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetGUKennzeichenNull()
            Me(Me.tabletabDatevOP.GUKennzeichenColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class tabAccountSettingsRow
        Inherits Global.System.Data.DataRow
        
        Private tabletabAccountSettings As tabAccountSettingsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletabAccountSettings = CType(Me.Table,tabAccountSettingsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tabletabAccountSettings.IDColumn),Integer)
            End Get
            Set
                Me(Me.tabletabAccountSettings.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property CreditorsNoCircleStart() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletabAccountSettings.CreditorsNoCircleStartColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CreditorsNoCircleStart' in table 'tabAccountSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabAccountSettings.CreditorsNoCircleStartColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property CreditorsNoCircleEnd() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletabAccountSettings.CreditorsNoCircleEndColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CreditorsNoCircleEnd' in table 'tabAccountSettings' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabAccountSettings.CreditorsNoCircleEndColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ScontoFullVATBookingKey19() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletabAccountSettings.ScontoFullVATBookingKey19Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ScontoFullVATBookingKey19' in table 'tabAccountSettings' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabAccountSettings.ScontoFullVATBookingKey19Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ScontoAccountFullVAT19() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletabAccountSettings.ScontoAccountFullVAT19Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ScontoAccountFullVAT19' in table 'tabAccountSettings' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabAccountSettings.ScontoAccountFullVAT19Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ScontoCostCenterFullVAT19() As String
            Get
                If Me.IsScontoCostCenterFullVAT19Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletabAccountSettings.ScontoCostCenterFullVAT19Column),String)
                End If
            End Get
            Set
                Me(Me.tabletabAccountSettings.ScontoCostCenterFullVAT19Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ScontoRedVATBookingKey7() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletabAccountSettings.ScontoRedVATBookingKey7Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ScontoRedVATBookingKey7' in table 'tabAccountSettings' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabAccountSettings.ScontoRedVATBookingKey7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ScontoAccountRedVAT7() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletabAccountSettings.ScontoAccountRedVAT7Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ScontoAccountRedVAT7' in table 'tabAccountSettings' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabAccountSettings.ScontoAccountRedVAT7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ScontoCostCenterRedVAT7() As String
            Get
                If Me.IsScontoCostCenterRedVAT7Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletabAccountSettings.ScontoCostCenterRedVAT7Column),String)
                End If
            End Get
            Set
                Me(Me.tabletabAccountSettings.ScontoCostCenterRedVAT7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ScontoNoVATBookingKey() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletabAccountSettings.ScontoNoVATBookingKeyColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ScontoNoVATBookingKey' in table 'tabAccountSettings' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabAccountSettings.ScontoNoVATBookingKeyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ScontoAccountNoVAT() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletabAccountSettings.ScontoAccountNoVATColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ScontoAccountNoVAT' in table 'tabAccountSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabAccountSettings.ScontoAccountNoVATColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ScontoCostCenterNoVAT() As String
            Get
                If Me.IsScontoCostCenterNoVATNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletabAccountSettings.ScontoCostCenterNoVATColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletabAccountSettings.ScontoCostCenterNoVATColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ClearanceAccount() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletabAccountSettings.ClearanceAccountColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClearanceAccount' in table 'tabAccountSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabAccountSettings.ClearanceAccountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property UnmappablesAccount() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletabAccountSettings.UnmappablesAccountColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UnmappablesAccount' in table 'tabAccountSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabAccountSettings.UnmappablesAccountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ScontoFullVATBookingKey16() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletabAccountSettings.ScontoFullVATBookingKey16Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ScontoFullVATBookingKey16' in table 'tabAccountSettings' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabAccountSettings.ScontoFullVATBookingKey16Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ScontoAccountFullVAT16() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletabAccountSettings.ScontoAccountFullVAT16Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ScontoAccountFullVAT16' in table 'tabAccountSettings' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabAccountSettings.ScontoAccountFullVAT16Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ScontoCostCenterFullVAT16() As String
            Get
                If Me.IsScontoCostCenterFullVAT16Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletabAccountSettings.ScontoCostCenterFullVAT16Column),String)
                End If
            End Get
            Set
                Me(Me.tabletabAccountSettings.ScontoCostCenterFullVAT16Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ScontoRedVATBookingKey5() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletabAccountSettings.ScontoRedVATBookingKey5Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ScontoRedVATBookingKey5' in table 'tabAccountSettings' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabAccountSettings.ScontoRedVATBookingKey5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ScontoAccountRedVAT5() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletabAccountSettings.ScontoAccountRedVAT5Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ScontoAccountRedVAT5' in table 'tabAccountSettings' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabAccountSettings.ScontoAccountRedVAT5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ScontoCostCenterRedVAT5() As String
            Get
                If Me.IsScontoCostCenterRedVAT5Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletabAccountSettings.ScontoCostCenterRedVAT5Column),String)
                End If
            End Get
            Set
                Me(Me.tabletabAccountSettings.ScontoCostCenterRedVAT5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsCreditorsNoCircleStartNull() As Boolean
            Return Me.IsNull(Me.tabletabAccountSettings.CreditorsNoCircleStartColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetCreditorsNoCircleStartNull()
            Me(Me.tabletabAccountSettings.CreditorsNoCircleStartColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsCreditorsNoCircleEndNull() As Boolean
            Return Me.IsNull(Me.tabletabAccountSettings.CreditorsNoCircleEndColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetCreditorsNoCircleEndNull()
            Me(Me.tabletabAccountSettings.CreditorsNoCircleEndColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsScontoFullVATBookingKey19Null() As Boolean
            Return Me.IsNull(Me.tabletabAccountSettings.ScontoFullVATBookingKey19Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetScontoFullVATBookingKey19Null()
            Me(Me.tabletabAccountSettings.ScontoFullVATBookingKey19Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsScontoAccountFullVAT19Null() As Boolean
            Return Me.IsNull(Me.tabletabAccountSettings.ScontoAccountFullVAT19Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetScontoAccountFullVAT19Null()
            Me(Me.tabletabAccountSettings.ScontoAccountFullVAT19Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsScontoCostCenterFullVAT19Null() As Boolean
            Return Me.IsNull(Me.tabletabAccountSettings.ScontoCostCenterFullVAT19Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetScontoCostCenterFullVAT19Null()
            Me(Me.tabletabAccountSettings.ScontoCostCenterFullVAT19Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsScontoRedVATBookingKey7Null() As Boolean
            Return Me.IsNull(Me.tabletabAccountSettings.ScontoRedVATBookingKey7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetScontoRedVATBookingKey7Null()
            Me(Me.tabletabAccountSettings.ScontoRedVATBookingKey7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsScontoAccountRedVAT7Null() As Boolean
            Return Me.IsNull(Me.tabletabAccountSettings.ScontoAccountRedVAT7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetScontoAccountRedVAT7Null()
            Me(Me.tabletabAccountSettings.ScontoAccountRedVAT7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsScontoCostCenterRedVAT7Null() As Boolean
            Return Me.IsNull(Me.tabletabAccountSettings.ScontoCostCenterRedVAT7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetScontoCostCenterRedVAT7Null()
            Me(Me.tabletabAccountSettings.ScontoCostCenterRedVAT7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsScontoNoVATBookingKeyNull() As Boolean
            Return Me.IsNull(Me.tabletabAccountSettings.ScontoNoVATBookingKeyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetScontoNoVATBookingKeyNull()
            Me(Me.tabletabAccountSettings.ScontoNoVATBookingKeyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsScontoAccountNoVATNull() As Boolean
            Return Me.IsNull(Me.tabletabAccountSettings.ScontoAccountNoVATColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetScontoAccountNoVATNull()
            Me(Me.tabletabAccountSettings.ScontoAccountNoVATColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsScontoCostCenterNoVATNull() As Boolean
            Return Me.IsNull(Me.tabletabAccountSettings.ScontoCostCenterNoVATColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetScontoCostCenterNoVATNull()
            Me(Me.tabletabAccountSettings.ScontoCostCenterNoVATColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsClearanceAccountNull() As Boolean
            Return Me.IsNull(Me.tabletabAccountSettings.ClearanceAccountColumn)
        End Function
        
    End Class
    
End Class
