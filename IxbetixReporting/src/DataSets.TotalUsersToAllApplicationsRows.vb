' Declares typed DataRow classes for the reporting tables: total users, financial report,
' transaction history, all products, all offers and all applications. Each row class keeps a
' reference to its own typed table, set from Me.Table when the row is built, and reaches every
' cell through a DataColumn exposed by that table. Typed getters convert the stored Object to the
' property type. When that conversion throws InvalidCastException, which happens when the cell
' holds DBNull, the getter rethrows it as StrongTypingException. The paired Is…Null and Set…Null
' methods test and write DBNull. Callers should therefore check Is…Null before they read a
' nullable column.
Partial Public Class DataSets
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tblTotalUsersRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed reference to the owning table. SetTotalNull reaches TotalColumn through this
        ''' field, so the field must already point at the row's tblTotalUsersDataTable when the
        ''' method runs; otherwise the column lookup throws NullReferenceException.
        ''' </summary>
        Private tabletblTotalUsers As tblTotalUsersDataTable
        
        ''' <summary>
        ''' With Just My Code enabled, the debugger steps over members marked with this attribute,
        ''' so breakpoints placed inside them are only hit when that option is turned off.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalNull()
            ' Writing DBNull clears the Total cell in the row's current version. After this,
            ' DataRow.IsNull on that column returns True, and a typed cast of the cell fails.
            Me(Me.tabletblTotalUsers.TotalColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblFinancialReportRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Cached typed table. It is assigned once in the constructor, and every property and null
        ''' helper below takes its DataColumn from it instead of looking columns up by name.
        ''' </summary>
        Private tabletblFinancialReport As tblFinancialReportDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            ' The base constructor attaches the row to its table, and Me.Table is only available
            ' after this call. The cast on the next line depends on that order.
            MyBase.New(rb)
            ' If the row belongs to a table that is not a tblFinancialReportDataTable, CType
            ' throws InvalidCastException here and the row is never built.
            Me.tabletblFinancialReport = CType(Me.Table,tblFinancialReportDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GroupName() As String
            Get
                Try 
                    ' The indexer returns the cell's current value as Object. Converting DBNull to
                    ' String raises InvalidCastException, which the Catch turns into
                    ' StrongTypingException. Calling IsGroupNameNull first avoids the exception.
                    Return CType(Me(Me.tabletblFinancialReport.GroupNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' The original cast exception is kept as InnerException. Every
                    ' InvalidCastException from the cast above is reported with this DBNull
                    ' wording, whatever value was actually stored.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GroupName' in table 'tblFinancialReport' is DBNull.", e)
                End Try
            End Get
            Set
                ' Assigning through the DataColumn indexer changes the row's current version. For
                ' an attached Unchanged row, this makes the row Modified, so it shows up in
                ' GetChanges until AcceptChanges is called.
                Me(Me.tabletblFinancialReport.GroupNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SubGroupName() As String
            Get
                Try 
                    ' Follows the GroupName getter exactly. A DBNull SubGroupName surfaces as
                    ' StrongTypingException, and IsSubGroupNameNull is the way to test for it
                    ' without the exception.
                    Return CType(Me(Me.tabletblFinancialReport.SubGroupNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SubGroupName' in table 'tblFinancialReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblFinancialReport.SubGroupNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Name() As String
            Get
                ' Unlike its neighbours, this getter has no Try/Catch. A DBNull Name therefore
                ' reaches the caller as a plain InvalidCastException rather than
                ' StrongTypingException, and this class has no IsNameNull helper to check first.
                Return CType(Me(Me.tabletblFinancialReport.NameColumn),String)
            End Get
            Set
                ' Writes the value straight into NameColumn. The column's DataType and constraints
                ' decide whether the value is accepted.
                Me(Me.tabletblFinancialReport.NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property QTY() As String
            Get
                Try 
                    ' QTY is typed as String in this table. CType turns a numeric cell into its
                    ' text, so a stored Integer 12 reads back as "12". Only DBNull, or an object
                    ' with no string conversion, reaches the Catch.
                    Return CType(Me(Me.tabletblFinancialReport.QTYColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'QTY' in table 'tblFinancialReport' is DBNull.", e)
                End Try
            End Get
            Set
                ' The quantity is stored as whatever string is passed in. Any numeric conversion
                ' on store depends on the column's DataType, not on this property.
                Me(Me.tabletblFinancialReport.QTYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tax1() As Double
            Get
                Try 
                    ' CType(Object, Double) accepts any boxed numeric value and numeric text. For
                    ' example, a Decimal 4.5 or the string "4.5" reads back as 4.5, while DBNull
                    ' lands in the Catch.
                    Return CType(Me(Me.tabletblFinancialReport.Tax1Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Tax1' in table 'tblFinancialReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblFinancialReport.Tax1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tax2() As Double
            Get
                Try 
                    ' Same conversion as Tax1. Each tax cell is read independently, and no other
                    ' cell is consulted.
                    Return CType(Me(Me.tabletblFinancialReport.Tax2Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Tax2' in table 'tblFinancialReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblFinancialReport.Tax2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TaX3() As Double
            Get
                Try 
                    ' The property and column are spelled TaX3, but the exception text names the
                    ' column 'Tax3', so log searches for this failure should use that spelling.
                    Return CType(Me(Me.tabletblFinancialReport.TaX3Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Tax3' in table 'tblFinancialReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblFinancialReport.TaX3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Total() As Double
            Get
                Try 
                    ' Total is returned exactly as stored. The getter does not derive it from the
                    ' tax cells, so changing Tax1, Tax2 or TaX3 leaves Total unchanged.
                    Return CType(Me(Me.tabletblFinancialReport.TotalColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Total' in table 'tblFinancialReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblFinancialReport.TotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DisplaySubGroups() As Boolean
            Get
                Try 
                    ' CType(Object, Boolean) also converts numeric cells: a stored 0 reads as
                    ' False, and a stored 1 reads as True.
                    Return CType(Me(Me.tabletblFinancialReport.DisplaySubGroupsColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DisplaySubGroups' in table 'tblFinancialReport' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                ' Stores the Boolean into DisplaySubGroupsColumn and marks the row changed in the
                ' same way as the other setters.
                Me(Me.tabletblFinancialReport.DisplaySubGroupsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGroupNameNull() As Boolean
            ' DataRow.IsNull checks the current version of the cell for DBNull. For example, right
            ' after SetGroupNameNull this returns True, and the GroupName getter would throw.
            Return Me.IsNull(Me.tabletblFinancialReport.GroupNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGroupNameNull()
            ' Convert.DBNull is DBNull.Value. Storing it marks the group name as absent, which
            ' IsGroupNameNull then reports.
            Me(Me.tabletblFinancialReport.GroupNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSubGroupNameNull() As Boolean
            ' Test this before reading SubGroupName so that an empty cell does not raise
            ' StrongTypingException.
            Return Me.IsNull(Me.tabletblFinancialReport.SubGroupNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSubGroupNameNull()
            ' Clears the sub-group name by storing DBNull, after which IsSubGroupNameNull returns
            ' True.
            Me(Me.tabletblFinancialReport.SubGroupNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsQTYNull() As Boolean
            ' Returns True when the QTY cell holds DBNull, so it can tell an absent quantity apart
            ' from the empty string "".
            Return Me.IsNull(Me.tabletblFinancialReport.QTYColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetQTYNull()
            ' Stores DBNull in QTYColumn. This represents a missing quantity differently from an
            ' empty string.
            Me(Me.tabletblFinancialReport.QTYColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTax1Null() As Boolean
            ' A Double cannot hold null, so DBNull is the only way to represent a missing Tax1.
            ' This check has to come before reading the Tax1 property.
            Return Me.IsNull(Me.tabletblFinancialReport.Tax1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTax1Null()
            ' After this call, Tax1 reads throw StrongTypingException until a number is assigned
            ' again.
            Me(Me.tabletblFinancialReport.Tax1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTax2Null() As Boolean
            ' Same check for Tax2. It reports True only for DBNull, never for a stored 0.
            Return Me.IsNull(Me.tabletblFinancialReport.Tax2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTax2Null()
            ' Clears Tax2 to DBNull. This is different from assigning 0.0, which IsTax2Null would
            ' report as False.
            Me(Me.tabletblFinancialReport.Tax2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTaX3Null() As Boolean
            ' Tests the TaX3 cell for DBNull using the same spelling as the property.
            Return Me.IsNull(Me.tabletblFinancialReport.TaX3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTaX3Null()
            ' Clears the TaX3 cell. Afterwards, the getter throws with the 'Tax3' message.
            Me(Me.tabletblFinancialReport.TaX3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalNull() As Boolean
            ' Returns True when no total is stored, so callers can skip the row instead of
            ' catching StrongTypingException.
            Return Me.IsNull(Me.tabletblFinancialReport.TotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalNull()
            ' Clears the total to DBNull. The tax cells are left as they are.
            Me(Me.tabletblFinancialReport.TotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDisplaySubGroupsNull() As Boolean
            ' A Boolean has no third state, so DBNull is what represents "not set" for
            ' DisplaySubGroups. Callers must check it before reading the property.
            Return Me.IsNull(Me.tabletblFinancialReport.DisplaySubGroupsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDisplaySubGroupsNull()
            ' Resets DisplaySubGroups to unset. Afterwards, IsDisplaySubGroupsNull returns True
            ' and the getter throws.
            Me(Me.tabletblFinancialReport.DisplaySubGroupsColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblTransactionHistoryRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed table cached by the constructor. All transaction-history column accessors read
        ''' their DataColumn from here.
        ''' </summary>
        Private tabletblTransactionHistory As tblTransactionHistoryDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Valid only after MyBase.New has attached the row. The cast fails if the row belongs
            ' to any other table type.
            Me.tabletblTransactionHistory = CType(Me.Table,tblTransactionHistoryDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _Date() As String
            Get
                Try 
                    ' The property is named _Date because Date is a Visual Basic keyword, yet it
                    ' reads DateColumn. If the cell holds a DateTime, CType formats it as text
                    ' rather than failing, so the text depends on how the value was stored.
                    Return CType(Me(Me.tabletblTransactionHistory.DateColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Raised whenever the cast fails, with the original InvalidCastException kept
                    ' as InnerException.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Date' in table 'tblTransactionHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblTransactionHistory.DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Time() As String
            Get
                Try 
                    ' Time is also returned as text with no parsing. Ordering or comparing these
                    ' strings therefore follows string rules, not clock order.
                    Return CType(Me(Me.tabletblTransactionHistory.TimeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Time' in table 'tblTransactionHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblTransactionHistory.TimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Username() As String
            Get
                Try 
                    ' Reads the user name as a String, and DBNull becomes StrongTypingException;
                    ' IsUsernameNull is the way to check first.
                    Return CType(Me(Me.tabletblTransactionHistory.UsernameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Username' in table 'tblTransactionHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblTransactionHistory.UsernameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Product() As String
            Get
                Try 
                    ' Reads the product text. Nothing here links it to the rows of tblAllProducts.
                    Return CType(Me(Me.tabletblTransactionHistory.ProductColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Product' in table 'tblTransactionHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblTransactionHistory.ProductColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property QTY() As Integer
            Get
                Try 
                    ' QTY is an Integer here but a String in the financial report row. CType
                    ' rounds a fractional Double with banker's rounding, so 2.5 becomes 2 and 3.5
                    ' becomes 4. A value outside the Integer range throws OverflowException, which
                    ' this Catch does not handle.
                    Return CType(Me(Me.tabletblTransactionHistory.QTYColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'QTY' in table 'tblTransactionHistory' is DBNull.", e)
                End Try
            End Get
            Set
                ' The Integer is boxed into QTYColumn. The column's DataType decides whether it is
                ' stored as is or converted.
                Me(Me.tabletblTransactionHistory.QTYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tax1() As Double
            Get
                Try 
                    ' Reads Tax1 as a Double, and DBNull reaches the Catch. Each tax column is
                    ' handled independently.
                    Return CType(Me(Me.tabletblTransactionHistory.Tax1Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Tax1' in table 'tblTransactionHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblTransactionHistory.Tax1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tax2() As Double
            Get
                Try 
                    ' Same pattern as Tax1 for the second tax value.
                    Return CType(Me(Me.tabletblTransactionHistory.Tax2Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Tax2' in table 'tblTransactionHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblTransactionHistory.Tax2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tax3() As Double
            Get
                Try 
                    ' In this table the property and column are both spelled Tax3, unlike TaX3 in
                    ' the financial report row.
                    Return CType(Me(Me.tabletblTransactionHistory.Tax3Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Tax3' in table 'tblTransactionHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblTransactionHistory.Tax3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalAmount() As Double
            Get
                Try 
                    ' Returns the stored total as is. Nothing here recomputes it from QTY or the
                    ' tax cells.
                    Return CType(Me(Me.tabletblTransactionHistory.TotalAmountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalAmount' in table 'tblTransactionHistory' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblTransactionHistory.TotalAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_DateNull() As Boolean
            ' The helper name follows the _Date property, not the column name. It tests DateColumn
            ' for DBNull.
            Return Me.IsNull(Me.tabletblTransactionHistory.DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_DateNull()
            ' Clears DateColumn. The _Date getter then throws StrongTypingException until a new
            ' string is assigned.
            Me(Me.tabletblTransactionHistory.DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTimeNull() As Boolean
            ' Returns True when the Time cell is DBNull. An empty string counts as a value, not as
            ' null.
            Return Me.IsNull(Me.tabletblTransactionHistory.TimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTimeNull()
            ' Stores DBNull in TimeColumn.
            Me(Me.tabletblTransactionHistory.TimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUsernameNull() As Boolean
            ' Check this before reading Username to avoid the exception path.
            Return Me.IsNull(Me.tabletblTransactionHistory.UsernameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUsernameNull()
            ' Marks the user name as absent by storing DBNull.
            Me(Me.tabletblTransactionHistory.UsernameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsProductNull() As Boolean
            ' Returns True only for DBNull in ProductColumn.
            Return Me.IsNull(Me.tabletblTransactionHistory.ProductColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetProductNull()
            ' Clears the product cell.
            Me(Me.tabletblTransactionHistory.ProductColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsQTYNull() As Boolean
            ' An Integer cannot be Nothing, so DBNull is the only way to represent a missing
            ' quantity. Test for it here before reading QTY.
            Return Me.IsNull(Me.tabletblTransactionHistory.QTYColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetQTYNull()
            ' After this call, QTY reads throw StrongTypingException until a number is stored.
            Me(Me.tabletblTransactionHistory.QTYColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTax1Null() As Boolean
            ' A Tax1 value of 0.0 returns False here; only DBNull returns True.
            Return Me.IsNull(Me.tabletblTransactionHistory.Tax1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTax1Null()
            ' Clears Tax1 to DBNull, which is not the same as assigning zero.
            Me(Me.tabletblTransactionHistory.Tax1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTax2Null() As Boolean
            ' Tests the Tax2 cell for DBNull.
            Return Me.IsNull(Me.tabletblTransactionHistory.Tax2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTax2Null()
            ' Stores DBNull in Tax2Column.
            Me(Me.tabletblTransactionHistory.Tax2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTax3Null() As Boolean
            ' Tests the Tax3 cell for DBNull.
            Return Me.IsNull(Me.tabletblTransactionHistory.Tax3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTax3Null()
            ' Stores DBNull in Tax3Column.
            Me(Me.tabletblTransactionHistory.Tax3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalAmountNull() As Boolean
            ' Lets callers skip transactions that have no stored total instead of catching
            ' exceptions from TotalAmount.
            Return Me.IsNull(Me.tabletblTransactionHistory.TotalAmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalAmountNull()
            ' Clears TotalAmount. The other amount cells are not changed.
            Me(Me.tabletblTransactionHistory.TotalAmountColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblAllProductsRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed reference to the owning product table. It is set in the constructor and used by
        ''' every accessor in this class.
        ''' </summary>
        Private tabletblAllProducts As tblAllProductsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' The cast succeeds only for rows that belong to a tblAllProductsDataTable.
            Me.tabletblAllProducts = CType(Me.Table,tblAllProductsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GroupName() As String
            Get
                Try 
                    ' Reads the product's group name, and DBNull is reported through
                    ' StrongTypingException.
                    Return CType(Me(Me.tabletblAllProducts.GroupNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GroupName' in table 'tblAllProducts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblAllProducts.GroupNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ProductName() As String
            Get
                Try 
                    ' Reads the product name. Use IsProductNameNull first when the cell may be
                    ' empty.
                    Return CType(Me(Me.tabletblAllProducts.ProductNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProductName' in table 'tblAllProducts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblAllProducts.ProductNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DefaultPrice() As String
            Get
                Try 
                    ' The price is typed as String, so a numeric cell comes back as its text form,
                    ' for example 9.99 as "9.99". Any arithmetic needs the caller to parse it.
                    Return CType(Me(Me.tabletblAllProducts.DefaultPriceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DefaultPrice' in table 'tblAllProducts' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores the price text as given. No numeric validation happens here.
                Me(Me.tabletblAllProducts.DefaultPriceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGroupNameNull() As Boolean
            ' Returns True when the product has no group name stored.
            Return Me.IsNull(Me.tabletblAllProducts.GroupNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGroupNameNull()
            ' Clears the group name to DBNull.
            Me(Me.tabletblAllProducts.GroupNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsProductNameNull() As Boolean
            ' Returns True only when ProductNameColumn holds DBNull.
            Return Me.IsNull(Me.tabletblAllProducts.ProductNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetProductNameNull()
            ' Clears the product name to DBNull.
            Me(Me.tabletblAllProducts.ProductNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDefaultPriceNull() As Boolean
            ' Tells a missing price apart from an empty or zero price string.
            Return Me.IsNull(Me.tabletblAllProducts.DefaultPriceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDefaultPriceNull()
            ' Stores DBNull in DefaultPriceColumn. The DefaultPrice getter then throws until a
            ' value is assigned.
            Me(Me.tabletblAllProducts.DefaultPriceColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblAllOffersRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed reference to the owning offers table. It has the same role as in the product row.
        ''' </summary>
        Private tabletblAllOffers As tblAllOffersDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Fails with InvalidCastException if the row's table is not a tblAllOffersDataTable.
            Me.tabletblAllOffers = CType(Me.Table,tblAllOffersDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GroupName() As String
            Get
                Try 
                    ' Reads the offer's group name and converts it to String. DBNull becomes
                    ' StrongTypingException.
                    Return CType(Me(Me.tabletblAllOffers.GroupNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GroupName' in table 'tblAllOffers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblAllOffers.GroupNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OfferName() As String
            Get
                Try 
                    ' Reads the offer name. Test IsOfferNameNull first if the cell may hold
                    ' DBNull.
                    Return CType(Me(Me.tabletblAllOffers.OfferNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OfferName' in table 'tblAllOffers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblAllOffers.OfferNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DefaultPrice() As String
            Get
                Try 
                    ' The offer price is also a String. A numeric cell is returned as text, and
                    ' callers must parse it before any arithmetic.
                    Return CType(Me(Me.tabletblAllOffers.DefaultPriceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DefaultPrice' in table 'tblAllOffers' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores the price string unchanged.
                Me(Me.tabletblAllOffers.DefaultPriceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGroupNameNull() As Boolean
            ' Returns True when the offer has no group name.
            Return Me.IsNull(Me.tabletblAllOffers.GroupNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGroupNameNull()
            ' Clears the offer's group name.
            Me(Me.tabletblAllOffers.GroupNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOfferNameNull() As Boolean
            ' Returns True only for DBNull in OfferNameColumn.
            Return Me.IsNull(Me.tabletblAllOffers.OfferNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOfferNameNull()
            ' Clears the offer name to DBNull.
            Me(Me.tabletblAllOffers.OfferNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDefaultPriceNull() As Boolean
            ' Tests DefaultPriceColumn of the offers table for DBNull.
            Return Me.IsNull(Me.tabletblAllOffers.DefaultPriceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDefaultPriceNull()
            ' Clears the offer price. Reads then throw until a new string is set.
            Me(Me.tabletblAllOffers.DefaultPriceColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class tblAllApplicationsRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed reference to the applications table, used by the accessors and by
        ''' IsApplicationTypeNull.
        ''' </summary>
        Private tabletblAllApplications As tblAllApplicationsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Set after the base constructor attaches the row. The cast fails for any other table
            ' type.
            Me.tabletblAllApplications = CType(Me.Table,tblAllApplicationsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ApplicationType() As String
            Get
                Try 
                    ' Reads the application type as a String. Use IsApplicationTypeNull beforehand
                    ' to avoid the StrongTypingException path.
                    Return CType(Me(Me.tabletblAllApplications.ApplicationTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ApplicationType' in table 'tblAllApplications' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblAllApplications.ApplicationTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CategoryName() As String
            Get
                Try 
                    ' Reads the category name, and DBNull is reported as StrongTypingException.
                    ' This class shows no IsCategoryNameNull helper, so callers can test the cell
                    ' with DataRow.IsNull on CategoryNameColumn instead.
                    Return CType(Me(Me.tabletblAllApplications.CategoryNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CategoryName' in table 'tblAllApplications' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblAllApplications.CategoryNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Name() As String
            Get
                Try 
                    ' Unlike the Name property of the financial report row, this getter wraps the
                    ' cast, so a DBNull Name surfaces as StrongTypingException.
                    Return CType(Me(Me.tabletblAllApplications.NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'tblAllApplications' is DBNull.", e)
                End Try
            End Get
            Set
                ' Writes the value into NameColumn. The column's DataType and constraints decide
                ' whether it is accepted.
                Me(Me.tabletblAllApplications.NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsApplicationTypeNull() As Boolean
            ' Returns True when ApplicationTypeColumn holds DBNull in the current version, meaning
            ' ApplicationType must not be read.
            Return Me.IsNull(Me.tabletblAllApplications.ApplicationTypeColumn)
        End Function
        
    End Class
    
End Class
