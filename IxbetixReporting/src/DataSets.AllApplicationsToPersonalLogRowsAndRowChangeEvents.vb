' Supplies typed row access and row-change event arguments for tables of the DataSets data set.
' Each row class keeps a reference to its owning typed table, taken once in its constructor, and
' every property reads or writes one column by indexing the row with that table's column object. A
' property read converts the stored Object to the declared type and turns a failed conversion,
' such as DBNull, into a StrongTypingException. Callers therefore pair each read of an optional
' column with the matching IsXNull test, and clear a column with SetXNull. The event-argument
' classes carry a typed row and the DataRowAction that applied to it from whoever raises the event
' to its handlers.
Option Strict Off
Option Explicit On

Partial Public Class DataSets
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tblAllApplicationsRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Writes DBNull into ApplicationType so that IsNull reports the column as empty; if that
        ''' column has AllowDBNull set to False, the assignment throws NoNullAllowedException
        ''' instead.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetApplicationTypeNull()
            ' Indexing the row by the DataColumn object skips the name search that the string
            ' indexer would run on every call.
            Me(Me.tabletblAllApplications.ApplicationTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' DataRow.IsNull checks the default version of the value: the proposed value while an edit
        ''' is open, otherwise the current value. A SetCategoryNameNull inside an unfinished edit
        ''' therefore already counts as null here.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCategoryNameNull() As Boolean
            ' Returns True only for DBNull; an empty string stored in CategoryName is a value, so
            ' the result is False.
            Return Me.IsNull(Me.tabletblAllApplications.CategoryNameColumn)
        End Function
        
        ''' <summary>
        ''' Clearing the column goes through the same indexer as a normal write, so the table's
        ''' column-change and row-change notifications fire just as they would for a real value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCategoryNameNull()
            Me(Me.tabletblAllApplications.CategoryNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Pairs with SetNameNull below: after that call this returns True until some non-null
        ''' value is written to Name again.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tabletblAllApplications.NameColumn)
        End Function
        
        ''' <summary>
        ''' Convert.DBNull is the DBNull.Value singleton that ADO.NET uses to mark a column with no
        ''' value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNameNull()
            Me(Me.tabletblAllApplications.NameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblStockWarningRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed owner table, cast once in the constructor so that every accessor below can reach
        ''' its column objects without recasting Me.Table on each call.
        ''' </summary>
        Private tabletblStockWarning As tblStockWarningDataTable
        
        ''' <summary>
        ''' Friend keeps construction inside this assembly; the table supplies the DataRowBuilder
        ''' when it creates a row, so rows come from the table's NewRow path rather than from direct
        ''' construction.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            ' The base constructor attaches the row to its table, so Me.Table is only available
            ' after this call and the cast on the next line must follow it.
            MyBase.New(rb)
            ' CType throws InvalidCastException if the builder's table is not a
            ' tblStockWarningDataTable, so this row class can only belong to that table type.
            Me.tabletblStockWarning = CType(Me.Table,tblStockWarningDataTable)
        End Sub
        
        ''' <summary>
        ''' Exposes the ID column as Short. A read converts the stored Object at run time, and a
        ''' write hands the value to the row's indexer.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Short
            Get
                ' The Try covers only the conversion; an InvalidCastException raised by it is
                ' rewrapped below, and any other exception passes through unchanged.
                Try 
                    ' A stored Integer 120 reads as 120, but 40000 is outside Short's range of
                    ' -32768 to 32767 and raises OverflowException, which this Catch does not
                    ' handle.
                    Return CType(Me(Me.tabletblStockWarning.IDColumn),Short)
                Catch e As Global.System.InvalidCastException
                    ' Every InvalidCastException from the conversion ends here with the same
                    ' DBNull wording, and the original exception stays available as
                    ' InnerException.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ID' in table 'tblStockWarning' is DBNull.", e)
                End Try
            End Get
            Set
                ' Outside an explicit BeginEdit the row applies the value at once and, if it was
                ' Unchanged, marks itself Modified until AcceptChanges or RejectChanges runs.
                Me(Me.tabletblStockWarning.IDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reads like ID but converts to String, so an empty string comes back unchanged; DBNull
        ''' cannot become a String, so that case lands in the Catch.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Name() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblStockWarning.NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'tblStockWarning' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblStockWarning.NameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' The setter stores whatever String it receives; any limit on allowed values has to come
        ''' from the column's own settings.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Category() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblStockWarning.CategoryColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Category' in table 'tblStockWarning' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblStockWarning.CategoryColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Short holds only whole numbers. If the column held a fractional value, CType would round
        ''' it to even, so 12.5 reads as 12 and 13.5 reads as 14.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DefaultPrice() As Short
            Get
                Try 
                    Return CType(Me(Me.tabletblStockWarning.DefaultPriceColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DefaultPrice' in table 'tblStockWarning' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblStockWarning.DefaultPriceColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Stock of 0 is a real value and reads as 0; only DBNull throws, so IsStockNull is what
        ''' separates "no figure" from "zero in stock".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Stock() As Short
            Get
                Try 
                    Return CType(Me(Me.tabletblStockWarning.StockColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Stock' in table 'tblStockWarning' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblStockWarning.StockColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Warning is read as text like Name and Category, and DBNull leads to the same
        ''' StrongTypingException path.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Warning() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblStockWarning.WarningColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Warning' in table 'tblStockWarning' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblStockWarning.WarningColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Testing this first is the way to read ID without risking a StrongTypingException from
        ''' the getter.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tabletblStockWarning.IDColumn)
        End Function
        
        ''' <summary>
        ''' Allowed only if the column accepts DBNull; a column that belongs to the table's primary
        ''' key never does, and the assignment then throws.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIDNull()
            Me(Me.tabletblStockWarning.IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Name, Category and Warning each get an IsXNull/SetXNull pair of the same shape as the ID
        ''' pair above.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tabletblStockWarning.NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNameNull()
            Me(Me.tabletblStockWarning.NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCategoryNull() As Boolean
            Return Me.IsNull(Me.tabletblStockWarning.CategoryColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCategoryNull()
            Me(Me.tabletblStockWarning.CategoryColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Separates an unset price from a price of 0, which the Short property alone cannot
        ''' express.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDefaultPriceNull() As Boolean
            Return Me.IsNull(Me.tabletblStockWarning.DefaultPriceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDefaultPriceNull()
            Me(Me.tabletblStockWarning.DefaultPriceColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Returns True for a missing stock figure and False for a stored 0.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStockNull() As Boolean
            Return Me.IsNull(Me.tabletblStockWarning.StockColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStockNull()
            Me(Me.tabletblStockWarning.StockColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWarningNull() As Boolean
            Return Me.IsNull(Me.tabletblStockWarning.WarningColumn)
        End Function
        
        ''' <summary>
        ''' Afterwards the Warning getter throws StrongTypingException until a new String is
        ''' assigned.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWarningNull()
            Me(Me.tabletblStockWarning.WarningColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblPersonalLogRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Owning typed table for log rows; set once in the constructor and used by every accessor
        ''' to reach its columns.
        ''' </summary>
        Private tabletblPersonalLog As tblPersonalLogDataTable
        
        ''' <summary>
        ''' Built only by the table through a DataRowBuilder, in the same way as the stock warning
        ''' row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' A row created for a table of any other type fails this cast with
            ' InvalidCastException.
            Me.tabletblPersonalLog = CType(Me.Table,tblPersonalLogDataTable)
        End Sub
        
        ''' <summary>
        ''' Every column of this row, including DateTime, TotalAmount and UserBalance, is exposed as
        ''' String, so callers get text and must parse it themselves.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As String
            Get
                Try 
                    ' CType renders a non-string stored value as text, so a stored number 42 would
                    ' read as "42".
                    Return CType(Me(Me.tabletblPersonalLog.IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ID' in table 'tblPersonalLog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblPersonalLog.IDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Being a String, ordinal comparison of two of these values follows character order, not
        ''' time order: "9:00" compares greater than "10:00" unless the text is fixed width.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DateTime() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblPersonalLog.DateTimeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateTime' in table 'tblPersonalLog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblPersonalLog.DateTimeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' EmployeeUsername and Username are separate columns, each with its own null test and
        ''' setter below.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EmployeeUsername() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblPersonalLog.EmployeeUsernameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EmployeeUsername' in table 'tblPersonalLog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblPersonalLog.EmployeeUsernameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Username() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblPersonalLog.UsernameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Username' in table 'tblPersonalLog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblPersonalLog.UsernameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' The amount is text, so arithmetic needs a parse first: Decimal.Parse("12.50") +
        ''' Decimal.Parse("3") gives 15.50, whereas "+" on the two Strings concatenates them to
        ''' "12.503".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalAmount() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblPersonalLog.TotalAmountColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalAmount' in table 'tblPersonalLog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblPersonalLog.TotalAmountColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Message is returned exactly as stored; DBNull raises StrongTypingException rather than
        ''' yielding an empty string.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Message() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblPersonalLog.MessageColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Message' in table 'tblPersonalLog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblPersonalLog.MessageColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Held as String even though the name suggests an identifier, so a stored number is
        ''' returned in its text form.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StandardMessageID() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblPersonalLog.StandardMessageIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StandardMessageID' in table 'tblPersonalLog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblPersonalLog.StandardMessageIDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same text handling as StandardMessageID; callers comparing it against a number must
        ''' convert one side first.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LogTypeID() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblPersonalLog.LogTypeIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LogTypeID' in table 'tblPersonalLog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblPersonalLog.LogTypeIDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like TotalAmount, a balance such as "-5" stays a String until the caller parses it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UserBalance() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblPersonalLog.UserBalanceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UserBalance' in table 'tblPersonalLog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblPersonalLog.UserBalanceColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' The last column of the row; its getter and setter follow the same pattern as every other
        ''' log property.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UserTransactionID() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblPersonalLog.UserTransactionIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UserTransactionID' in table 'tblPersonalLog' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblPersonalLog.UserTransactionIDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each log column has an IsXNull/SetXNull pair; checking first lets code read optional log
        ''' fields without catching StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tabletblPersonalLog.IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIDNull()
            Me(Me.tabletblPersonalLog.IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True only for DBNull; a text value that fails to parse as a date still counts as
        ''' present.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDateTimeNull() As Boolean
            Return Me.IsNull(Me.tabletblPersonalLog.DateTimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDateTimeNull()
            Me(Me.tabletblPersonalLog.DateTimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmployeeUsernameNull() As Boolean
            Return Me.IsNull(Me.tabletblPersonalLog.EmployeeUsernameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmployeeUsernameNull()
            Me(Me.tabletblPersonalLog.EmployeeUsernameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUsernameNull() As Boolean
            Return Me.IsNull(Me.tabletblPersonalLog.UsernameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUsernameNull()
            Me(Me.tabletblPersonalLog.UsernameColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' A null TotalAmount is distinct from the text "0" and from an empty string; only DBNull
        ''' returns True.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalAmountNull() As Boolean
            Return Me.IsNull(Me.tabletblPersonalLog.TotalAmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalAmountNull()
            Me(Me.tabletblPersonalLog.TotalAmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMessageNull() As Boolean
            Return Me.IsNull(Me.tabletblPersonalLog.MessageColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMessageNull()
            Me(Me.tabletblPersonalLog.MessageColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStandardMessageIDNull() As Boolean
            Return Me.IsNull(Me.tabletblPersonalLog.StandardMessageIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStandardMessageIDNull()
            Me(Me.tabletblPersonalLog.StandardMessageIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLogTypeIDNull() As Boolean
            Return Me.IsNull(Me.tabletblPersonalLog.LogTypeIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLogTypeIDNull()
            Me(Me.tabletblPersonalLog.LogTypeIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Distinguishes a balance that was never recorded from one recorded as "0".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUserBalanceNull() As Boolean
            Return Me.IsNull(Me.tabletblPersonalLog.UserBalanceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUserBalanceNull()
            Me(Me.tabletblPersonalLog.UserBalanceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUserTransactionIDNull() As Boolean
            Return Me.IsNull(Me.tabletblPersonalLog.UserTransactionIDColumn)
        End Function
        
        ''' <summary>
        ''' Leaves the row's other columns untouched; only UserTransactionID becomes DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUserTransactionIDNull()
            Me(Me.tabletblPersonalLog.UserTransactionIDColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblPopGamesRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Row that the event concerns, stored as passed to the constructor.
        ''' </summary>
        Private eventRow As tblPopGamesRow
        
        ''' <summary>
        ''' The DataRowAction reported for the row, such as Add, Change, Delete, Commit or Rollback.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Both values are fixed here; the class offers no setters, so every handler of one event
        ''' sees the same row and action.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As tblPopGamesRow, ByVal action As Global.System.Data.DataRowAction)
            ' Runs EventArgs' parameterless constructor before the two values are stored.
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        ''' <summary>
        ''' Typed access lets a handler use the row's own properties without casting from DataRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As tblPopGamesRow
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
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblImgGameRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Held for the lifetime of this argument object; the constructor accepts any value,
        ''' including Nothing, without checking it.
        ''' </summary>
        Private eventRow As tblImgGameRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Same shape as the other row-change argument classes: one typed row plus the action that
        ''' applied to it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As tblImgGameRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As tblImgGameRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' A handler can branch on this value, for example treating DataRowAction.Add as a newly
        ''' inserted row and DataRowAction.Change as an edit.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TblLeastUsedGamesRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As TblLeastUsedGamesRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Nothing is validated here; a Nothing row passed in comes back from Row as Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As TblLeastUsedGamesRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As TblLeastUsedGamesRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' DataRowAction.Commit is reported when AcceptChanges runs on the row, and Rollback when
        ''' RejectChanges runs.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblLicenseInfoRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As tblLicenseInfoRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Stores the pair exactly as given; whatever raises the event decides which action
        ''' accompanies the row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As tblLicenseInfoRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As tblLicenseInfoRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' For Delete, the row's current version is gone once deletion completes, so typed property
        ''' reads then throw DeletedRowInaccessibleException; the Original version is still readable
        ''' through the indexer.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblTechnicalOverviewRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As tblTechnicalOverviewRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Captures the row and action for handlers of the technical overview table's row events.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As tblTechnicalOverviewRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As tblTechnicalOverviewRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' DataRowAction.Nothing, the enum's zero value, is also a valid value here, since the
        ''' constructor accepts any action.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblStockRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As tblStockRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Stock rows and stock warning rows have separate argument classes, each typed to its own
        ''' row class.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As tblStockRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As tblStockRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Reports the same action for the whole event; inspecting Row.RowState as well gives the
        ''' row's state after the action.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblEmployeeRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As tblEmployeeRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Pairs one employee row with its action; both stay fixed for the life of this object.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As tblEmployeeRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As tblEmployeeRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' ChangeOriginal and ChangeCurrentAndOriginal show up when rows are loaded over existing
        ''' ones with a LoadOption, as opposed to plain Change for an edit.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblImageUsabilityRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As tblImageUsabilityRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Built with the image usability row and the action taken on it; no copy or check is made
        ''' here.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As tblImageUsabilityRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As tblImageUsabilityRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Returned unchanged from construction, so it describes the change that triggered the
        ''' event rather than any later one.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblUserGroupIncomeRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As tblUserGroupIncomeRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Stores the income row and action for handlers of that table's row events.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As tblUserGroupIncomeRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As tblUserGroupIncomeRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Compare this with DataRowAction members rather than numbers, since the enum values carry
        ''' the meaning.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblCustomersSpendingMostMoneyRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As tblCustomersSpendingMostMoneyRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Captures a spending row together with its action for event handlers.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As tblCustomersSpendingMostMoneyRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As tblCustomersSpendingMostMoneyRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Read-only, like Row; a handler cannot change the action reported to later handlers.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblMostProfitableProductsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As tblMostProfitableProductsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Pairs the product row with its action exactly as passed in.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As tblMostProfitableProductsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As tblMostProfitableProductsRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Handlers of both the changing and changed events receive this value unchanged.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblMostProfitableOffersRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As tblMostProfitableOffersRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Stores the offer row and its action; the class adds nothing beyond holding the pair.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As tblMostProfitableOffersRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As tblMostProfitableOffersRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Add marks a row that has just joined the table, and Delete one that is being removed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblProductsNotSoldRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As tblProductsNotSoldRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Last of the row-change argument classes; like the others it stores its two inputs
        ''' without validating them.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As tblProductsNotSoldRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        ''' <summary>
        ''' Typed as the not-sold product row, so handlers read its columns through that class's
        ''' properties.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As tblProductsNotSoldRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                ' Returns the stored DataRowAction unchanged.
                Return Me.eventAction
            End Get
        End Property
    End Class
    
End Class
