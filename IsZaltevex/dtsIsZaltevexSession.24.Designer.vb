Option Strict Off
Option Explicit On


Imports System
Imports System.Data

Partial Public Class dtsIsZaltevexSession
	Inherits System.Data.DataSet
	
	Partial Public Class tabDatevBookingsRow
		Inherits System.Data.DataRow
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public Function IsVoucherDateNull() As Boolean
			Return Me.IsNull(Me.tabletabDatevBookings.VoucherDateColumn)
		End Function
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public Sub SetVoucherDateNull()
			Me(Me.tabletabDatevBookings.VoucherDateColumn) = System.Convert.DBNull
		End Sub
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public Function IsCostCenterNull() As Boolean
			Return Me.IsNull(Me.tabletabDatevBookings.CostCenterColumn)
		End Function
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public Sub SetCostCenterNull()
			Me(Me.tabletabDatevBookings.CostCenterColumn) = System.Convert.DBNull
		End Sub
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public Function IsBookingTextNull() As Boolean
			Return Me.IsNull(Me.tabletabDatevBookings.BookingTextColumn)
		End Function
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public Sub SetBookingTextNull()
			Me(Me.tabletabDatevBookings.BookingTextColumn) = System.Convert.DBNull
		End Sub
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public Function IsSourceInfoNull() As Boolean
			Return Me.IsNull(Me.tabletabDatevBookings.SourceInfoColumn)
		End Function
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public Sub SetSourceInfoNull()
			Me(Me.tabletabDatevBookings.SourceInfoColumn) = System.Convert.DBNull
		End Sub
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public Function IsScontoInvalidInfoNull() As Boolean
			Return Me.IsNull(Me.tabletabDatevBookings.ScontoInvalidInfoColumn)
		End Function
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public Sub SetScontoInvalidInfoNull()
			Me(Me.tabletabDatevBookings.ScontoInvalidInfoColumn) = System.Convert.DBNull
		End Sub
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public Function IsUnmappableInfoNull() As Boolean
			Return Me.IsNull(Me.tabletabDatevBookings.UnmappableInfoColumn)
		End Function
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public Sub SetUnmappableInfoNull()
			Me(Me.tabletabDatevBookings.UnmappableInfoColumn) = System.Convert.DBNull
		End Sub
	End Class
	
	Public Class tabMandateSettingsRow
		Inherits System.Data.DataRow
		
		Private tabletabMandateSettings As tabMandateSettingsDataTable
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
			MyBase.New(rb)
			Me.tabletabMandateSettings = CType(Me.Table,tabMandateSettingsDataTable)
		End Sub
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public Property SetttlementDeletePassword() As String
			Get
				If Me.IsSetttlementDeletePasswordNull Then
					Return String.Empty
				Else
					Return CType(Me(Me.tabletabMandateSettings.SetttlementDeletePasswordColumn),String)
				End If
			End Get
			Set
				Me(Me.tabletabMandateSettings.SetttlementDeletePasswordColumn) = value
			End Set
		End Property
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public Property SetttelementSetCompletedPassword() As String
			Get
				If Me.IsSetttelementSetCompletedPasswordNull Then
					Return String.Empty
				Else
					Return CType(Me(Me.tabletabMandateSettings.SetttelementSetCompletedPasswordColumn),String)
				End If
			End Get
			Set
				Me(Me.tabletabMandateSettings.SetttelementSetCompletedPasswordColumn) = value
			End Set
		End Property
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public Property DebugImportFolder() As String
			Get
				If Me.IsDebugImportFolderNull Then
					Return String.Empty
				Else
					Return CType(Me(Me.tabletabMandateSettings.DebugImportFolderColumn),String)
				End If
			End Get
			Set
				Me(Me.tabletabMandateSettings.DebugImportFolderColumn) = value
			End Set
		End Property
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public Function IsSetttlementDeletePasswordNull() As Boolean
			Return Me.IsNull(Me.tabletabMandateSettings.SetttlementDeletePasswordColumn)
		End Function
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public Sub SetSetttlementDeletePasswordNull()
			Me(Me.tabletabMandateSettings.SetttlementDeletePasswordColumn) = System.Convert.DBNull
		End Sub
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public Function IsSetttelementSetCompletedPasswordNull() As Boolean
			Return Me.IsNull(Me.tabletabMandateSettings.SetttelementSetCompletedPasswordColumn)
		End Function
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public Sub SetSetttelementSetCompletedPasswordNull()
			Me(Me.tabletabMandateSettings.SetttelementSetCompletedPasswordColumn) = System.Convert.DBNull
		End Sub
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public Function IsDebugImportFolderNull() As Boolean
			Return Me.IsNull(Me.tabletabMandateSettings.DebugImportFolderColumn)
		End Function
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public Sub SetDebugImportFolderNull()
			Me(Me.tabletabMandateSettings.DebugImportFolderColumn) = System.Convert.DBNull
		End Sub
	End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
	Public Class tabDataBaseVersionRowChangeEvent
		Inherits System.EventArgs
		
		Private eventRow As tabDataBaseVersionRow
		
		Private eventAction As System.Data.DataRowAction
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public Sub New(ByVal row As tabDataBaseVersionRow, ByVal action As System.Data.DataRowAction)
			MyBase.New
			Me.eventRow = row
			Me.eventAction = action
		End Sub
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public ReadOnly Property Row() As tabDataBaseVersionRow
			Get
				Return Me.eventRow
			End Get
		End Property
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public ReadOnly Property Action() As System.Data.DataRowAction
			Get
				Return Me.eventAction
			End Get
		End Property
	End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
	Public Class tabPriretroSettingsRowChangeEvent
		Inherits System.EventArgs
		
		Private eventRow As tabPriretroSettingsRow
		
		Private eventAction As System.Data.DataRowAction
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public Sub New(ByVal row As tabPriretroSettingsRow, ByVal action As System.Data.DataRowAction)
			MyBase.New
			Me.eventRow = row
			Me.eventAction = action
		End Sub
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public ReadOnly Property Row() As tabPriretroSettingsRow
			Get
				Return Me.eventRow
			End Get
		End Property
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public ReadOnly Property Action() As System.Data.DataRowAction
			Get
				Return Me.eventAction
			End Get
		End Property
	End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
	Public Class tabDatevOPRowChangeEvent
		Inherits System.EventArgs
		
		Private eventRow As tabDatevOPRow
		
		Private eventAction As System.Data.DataRowAction
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public Sub New(ByVal row As tabDatevOPRow, ByVal action As System.Data.DataRowAction)
			MyBase.New
			Me.eventRow = row
			Me.eventAction = action
		End Sub
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public ReadOnly Property Row() As tabDatevOPRow
			Get
				Return Me.eventRow
			End Get
		End Property
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public ReadOnly Property Action() As System.Data.DataRowAction
			Get
				Return Me.eventAction
			End Get
		End Property
	End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
	Public Class tabAccountSettingsRowChangeEvent
		Inherits System.EventArgs
		
		Private eventRow As tabAccountSettingsRow
		
		Private eventAction As System.Data.DataRowAction
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public Sub New(ByVal row As tabAccountSettingsRow, ByVal action As System.Data.DataRowAction)
			MyBase.New
			Me.eventRow = row
			Me.eventAction = action
		End Sub
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public ReadOnly Property Row() As tabAccountSettingsRow
			Get
				Return Me.eventRow
			End Get
		End Property
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public ReadOnly Property Action() As System.Data.DataRowAction
			Get
				Return Me.eventAction
			End Get
		End Property
	End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
	Public Class tabDatevSettingsRowChangeEvent
		Inherits System.EventArgs
		
		Private eventRow As tabDatevSettingsRow
		
		Private eventAction As System.Data.DataRowAction
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public Sub New(ByVal row As tabDatevSettingsRow, ByVal action As System.Data.DataRowAction)
			MyBase.New
			Me.eventRow = row
			Me.eventAction = action
		End Sub
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public ReadOnly Property Row() As tabDatevSettingsRow
			Get
				Return Me.eventRow
			End Get
		End Property
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public ReadOnly Property Action() As System.Data.DataRowAction
			Get
				Return Me.eventAction
			End Get
		End Property
	End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
	Public Class tabSettlementReportsRowChangeEvent
		Inherits System.EventArgs
		
		Private eventRow As tabSettlementReportsRow
		
		Private eventAction As System.Data.DataRowAction
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public Sub New(ByVal row As tabSettlementReportsRow, ByVal action As System.Data.DataRowAction)
			MyBase.New
			Me.eventRow = row
			Me.eventAction = action
		End Sub
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public ReadOnly Property Row() As tabSettlementReportsRow
			Get
				Return Me.eventRow
			End Get
		End Property
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public ReadOnly Property Action() As System.Data.DataRowAction
			Get
				Return Me.eventAction
			End Get
		End Property
	End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
	Public Class tabSettlementReportFileHeadersRowChangeEvent
		Inherits System.EventArgs
		
		Private eventRow As tabSettlementReportFileHeadersRow
		
		Private eventAction As System.Data.DataRowAction
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public Sub New(ByVal row As tabSettlementReportFileHeadersRow, ByVal action As System.Data.DataRowAction)
			MyBase.New
			Me.eventRow = row
			Me.eventAction = action
		End Sub
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public ReadOnly Property Row() As tabSettlementReportFileHeadersRow
			Get
				Return Me.eventRow
			End Get
		End Property
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public ReadOnly Property Action() As System.Data.DataRowAction
			Get
				Return Me.eventAction
			End Get
		End Property
	End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
	Public Class tabSettlementReportHeadersRowChangeEvent
		Inherits System.EventArgs
		
		Private eventRow As tabSettlementReportHeadersRow
		
		Private eventAction As System.Data.DataRowAction
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public Sub New(ByVal row As tabSettlementReportHeadersRow, ByVal action As System.Data.DataRowAction)
			MyBase.New
			Me.eventRow = row
			Me.eventAction = action
		End Sub
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public ReadOnly Property Row() As tabSettlementReportHeadersRow
			Get
				Return Me.eventRow
			End Get
		End Property
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public ReadOnly Property Action() As System.Data.DataRowAction
			Get
				Return Me.eventAction
			End Get
		End Property
	End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
	Public Class tabLogRowChangeEvent
		Inherits System.EventArgs
		
		Private eventRow As tabLogRow
		
		Private eventAction As System.Data.DataRowAction
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public Sub New(ByVal row As tabLogRow, ByVal action As System.Data.DataRowAction)
			MyBase.New
			Me.eventRow = row
			Me.eventAction = action
		End Sub
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public ReadOnly Property Row() As tabLogRow
			Get
				Return Me.eventRow
			End Get
		End Property
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public ReadOnly Property Action() As System.Data.DataRowAction
			Get
				Return Me.eventAction
			End Get
		End Property
	End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
	Public Class tabSettlementReportHeaderScontoInfosRowChangeEvent
		Inherits System.EventArgs
		
		Private eventRow As tabSettlementReportHeaderScontoInfosRow
		
		Private eventAction As System.Data.DataRowAction
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public Sub New(ByVal row As tabSettlementReportHeaderScontoInfosRow, ByVal action As System.Data.DataRowAction)
			MyBase.New
			Me.eventRow = row
			Me.eventAction = action
		End Sub
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public ReadOnly Property Row() As tabSettlementReportHeaderScontoInfosRow
			Get
				Return Me.eventRow
			End Get
		End Property
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public ReadOnly Property Action() As System.Data.DataRowAction
			Get
				Return Me.eventAction
			End Get
		End Property
	End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
	Public Class tabVoucherNoCompareDirectionsShadowRowChangeEvent
		Inherits System.EventArgs
		
		Private eventRow As tabVoucherNoCompareDirectionsShadowRow
		
		Private eventAction As System.Data.DataRowAction
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public Sub New(ByVal row As tabVoucherNoCompareDirectionsShadowRow, ByVal action As System.Data.DataRowAction)
			MyBase.New
			Me.eventRow = row
			Me.eventAction = action
		End Sub
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public ReadOnly Property Row() As tabVoucherNoCompareDirectionsShadowRow
			Get
				Return Me.eventRow
			End Get
		End Property
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public ReadOnly Property Action() As System.Data.DataRowAction
			Get
				Return Me.eventAction
			End Get
		End Property
	End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
	Public Class tabDatevBookingsRowChangeEvent
		Inherits System.EventArgs
		
		Private eventRow As tabDatevBookingsRow
		
		Private eventAction As System.Data.DataRowAction
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public Sub New(ByVal row As tabDatevBookingsRow, ByVal action As System.Data.DataRowAction)
			MyBase.New
			Me.eventRow = row
			Me.eventAction = action
		End Sub
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public ReadOnly Property Row() As tabDatevBookingsRow
			Get
				Return Me.eventRow
			End Get
		End Property
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public ReadOnly Property Action() As System.Data.DataRowAction
			Get
				Return Me.eventAction
			End Get
		End Property
	End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
	Public Class tabMandateSettingsRowChangeEvent
		Inherits System.EventArgs
		
		Private eventRow As tabMandateSettingsRow
		
		Private eventAction As System.Data.DataRowAction
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public Sub New(ByVal row As tabMandateSettingsRow, ByVal action As System.Data.DataRowAction)
			MyBase.New
			Me.eventRow = row
			Me.eventAction = action
		End Sub
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public ReadOnly Property Row() As tabMandateSettingsRow
			Get
				Return Me.eventRow
			End Get
		End Property
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
		Public ReadOnly Property Action() As System.Data.DataRowAction
			Get
				Return Me.eventAction
			End Get
		End Property
	End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
	Public Delegate Sub tabAccountSettingsRowChangeEventHandler(ByVal sender As Object, ByVal e As tabAccountSettingsRowChangeEvent)
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
	Public Delegate Sub tabDataBaseVersionRowChangeEventHandler(ByVal sender As Object, ByVal e As tabDataBaseVersionRowChangeEvent)
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
	Public Delegate Sub tabDatevBookingsRowChangeEventHandler(ByVal sender As Object, ByVal e As tabDatevBookingsRowChangeEvent)
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
	Public Delegate Sub tabDatevOPRowChangeEventHandler(ByVal sender As Object, ByVal e As tabDatevOPRowChangeEvent)
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
	Public Delegate Sub tabDatevSettingsRowChangeEventHandler(ByVal sender As Object, ByVal e As tabDatevSettingsRowChangeEvent)
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
	Public Delegate Sub tabPriretroSettingsRowChangeEventHandler(ByVal sender As Object, ByVal e As tabPriretroSettingsRowChangeEvent)
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
	Public Delegate Sub tabLogRowChangeEventHandler(ByVal sender As Object, ByVal e As tabLogRowChangeEvent)
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
	Public Delegate Sub tabMandateSettingsRowChangeEventHandler(ByVal sender As Object, ByVal e As tabMandateSettingsRowChangeEvent)
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
	Public Delegate Sub tabSettlementReportFileHeadersRowChangeEventHandler(ByVal sender As Object, ByVal e As tabSettlementReportFileHeadersRowChangeEvent)
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
	Public Delegate Sub tabSettlementReportHeaderScontoInfosRowChangeEventHandler(ByVal sender As Object, ByVal e As tabSettlementReportHeaderScontoInfosRowChangeEvent)
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
	Public Delegate Sub tabSettlementReportHeadersRowChangeEventHandler(ByVal sender As Object, ByVal e As tabSettlementReportHeadersRowChangeEvent)
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
	Public Delegate Sub tabSettlementReportsRowChangeEventHandler(ByVal sender As Object, ByVal e As tabSettlementReportsRowChangeEvent)
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
	Public Delegate Sub tabVoucherNoCompareDirectionsShadowRowChangeEventHandler(ByVal sender As Object, ByVal e As tabVoucherNoCompareDirectionsShadowRowChangeEvent)
	
End Class
