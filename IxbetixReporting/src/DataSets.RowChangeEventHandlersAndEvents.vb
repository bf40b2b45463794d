' Declares, inside the partial DataSets class, one row-change delegate per table row type and ten
' EventArgs subclasses that each pair a changed row with the DataRowAction describing what
' happened to it. A handler bound to one of these delegates receives the sender and the matching
' argument object, then reads Row for the affected row and Action for the kind of change. Each
' argument class takes both values once in its constructor and afterwards exposes them only
' through read-only properties, so no listener can replace what later listeners see. No state is
' shared between the classes; each instance holds just its own two fields. Option Strict Off
' allows implicit narrowing conversions and late binding throughout the file, while Option
' Explicit On still requires every variable to be declared.
Option Strict Off
Option Explicit On

Partial Public Class DataSets
    Inherits Global.System.Data.DataSet
    
    ''' <summary>
    ''' Follows the standard (sender, e) event shape, with the second parameter typed to the table's
    ''' own argument class so a handler gets a typed row without casting. Visual Basic identifiers
    ''' ignore case, so the capital T in this name does not set it apart from a lowercase spelling.
    ''' </summary>
    Public Delegate Sub TblLeastUsedGamesRowChangeEventHandler(ByVal sender As Object, ByVal e As TblLeastUsedGamesRowChangeEvent)
    
    ''' <summary>
    ''' Every delegate in this block has the shape of the one above and differs only in the argument
    ''' class of its second parameter.
    ''' </summary>
    Public Delegate Sub tblAllApplicationsRowChangeEventHandler(ByVal sender As Object, ByVal e As tblAllApplicationsRowChangeEvent)
    
    Public Delegate Sub tblAllOffersRowChangeEventHandler(ByVal sender As Object, ByVal e As tblAllOffersRowChangeEvent)
    
    Public Delegate Sub tblAllProductsRowChangeEventHandler(ByVal sender As Object, ByVal e As tblAllProductsRowChangeEvent)
    
    Public Delegate Sub tblCustomersSpendingMostMoneyRowChangeEventHandler(ByVal sender As Object, ByVal e As tblCustomersSpendingMostMoneyRowChangeEvent)
    
    Public Delegate Sub tblEmployeeRowChangeEventHandler(ByVal sender As Object, ByVal e As tblEmployeeRowChangeEvent)
    
    ''' <summary>
    ''' Visual Basic relaxed delegate conversion lets a method declared with (Object, EventArgs) be
    ''' bound to this delegate, because the argument class derives from EventArgs; such a handler
    ''' must cast e to read Row.
    ''' </summary>
    Public Delegate Sub tblFinancialReportRowChangeEventHandler(ByVal sender As Object, ByVal e As tblFinancialReportRowChangeEvent)
    
    Public Delegate Sub tblImageUsabilityRowChangeEventHandler(ByVal sender As Object, ByVal e As tblImageUsabilityRowChangeEvent)
    
    Public Delegate Sub tblImgGameRowChangeEventHandler(ByVal sender As Object, ByVal e As tblImgGameRowChangeEvent)
    
    Public Delegate Sub tblLicenseInfoRowChangeEventHandler(ByVal sender As Object, ByVal e As tblLicenseInfoRowChangeEvent)
    
    Public Delegate Sub tblMostProfitableOffersRowChangeEventHandler(ByVal sender As Object, ByVal e As tblMostProfitableOffersRowChangeEvent)
    
    Public Delegate Sub tblMostProfitableProductsRowChangeEventHandler(ByVal sender As Object, ByVal e As tblMostProfitableProductsRowChangeEvent)
    
    Public Delegate Sub tblPersonalLogRowChangeEventHandler(ByVal sender As Object, ByVal e As tblPersonalLogRowChangeEvent)
    
    Public Delegate Sub tblPopGamesRowChangeEventHandler(ByVal sender As Object, ByVal e As tblPopGamesRowChangeEvent)
    
    Public Delegate Sub tblProductsNotSoldRowChangeEventHandler(ByVal sender As Object, ByVal e As tblProductsNotSoldRowChangeEvent)
    
    Public Delegate Sub tblStockRowChangeEventHandler(ByVal sender As Object, ByVal e As tblStockRowChangeEvent)
    
    Public Delegate Sub tblStockWarningRowChangeEventHandler(ByVal sender As Object, ByVal e As tblStockWarningRowChangeEvent)
    
    Public Delegate Sub tblTechnicalOverviewRowChangeEventHandler(ByVal sender As Object, ByVal e As tblTechnicalOverviewRowChangeEvent)
    
    Public Delegate Sub tblTotalUsersRowChangeEventHandler(ByVal sender As Object, ByVal e As tblTotalUsersRowChangeEvent)
    
    Public Delegate Sub tblTransactionHistoryRowChangeEventHandler(ByVal sender As Object, ByVal e As tblTransactionHistoryRowChangeEvent)
    
    Public Delegate Sub tblUserGroupIncomeRowChangeEventHandler(ByVal sender As Object, ByVal e As tblUserGroupIncomeRowChangeEvent)
    
    Public Delegate Sub tblWeeklyHoursRowChangeEventHandler(ByVal sender As Object, ByVal e As tblWeeklyHoursRowChangeEvent)
    
    ''' <summary>
    ''' Pairs with tblWeeklyHoursImageRowChangeEvent below; a method whose second parameter is
    ''' tblWeeklyHoursRowChangeEvent cannot be bound here, since the two argument classes are
    ''' unrelated apart from EventArgs.
    ''' </summary>
    Public Delegate Sub tblWeeklyHoursImageRowChangeEventHandler(ByVal sender As Object, ByVal e As tblWeeklyHoursImageRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblWeeklyHoursRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Assigned only in the constructor, so it keeps the same value for the lifetime of the
        ''' event object.
        ''' </summary>
        Private eventRow As tblWeeklyHoursRow
        
        ''' <summary>
        ''' DataRowAction is a flags enumeration, so this may hold a combination such as Change Or
        ''' Commit rather than a single member.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As tblWeeklyHoursRow, ByVal action As Global.System.Data.DataRowAction)
            ' Chains to the parameterless EventArgs constructor; removing the line changes
            ' nothing, since Visual Basic inserts that call implicitly.
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As tblWeeklyHoursRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblWeeklyHoursImageRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As tblWeeklyHoursImageRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As tblWeeklyHoursImageRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As tblWeeklyHoursImageRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblTotalUsersRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As tblTotalUsersRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As tblTotalUsersRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As tblTotalUsersRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblFinancialReportRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As tblFinancialReportRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As tblFinancialReportRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As tblFinancialReportRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblTransactionHistoryRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As tblTransactionHistoryRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As tblTransactionHistoryRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As tblTransactionHistoryRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblAllProductsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As tblAllProductsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As tblAllProductsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As tblAllProductsRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblAllOffersRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As tblAllOffersRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As tblAllOffersRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As tblAllOffersRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblAllApplicationsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As tblAllApplicationsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As tblAllApplicationsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As tblAllApplicationsRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblStockWarningRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As tblStockWarningRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As tblStockWarningRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As tblStockWarningRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblPersonalLogRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As tblPersonalLogRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As tblPersonalLogRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As tblPersonalLogRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
