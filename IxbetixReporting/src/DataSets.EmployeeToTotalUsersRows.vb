Partial Public Class DataSets
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tblEmployeeRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Marks Hours as empty by storing DBNull, which DataRow.IsNull reports as empty. Any later
        ''' read that casts the stored value to a number fails until a real value is written back.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHoursNull()
            Me(Me.tabletblEmployee.HoursColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Test this before reading QtyOfHoursAtCustomPrice. DBNull cannot be cast to a number or a
        ''' string, so a caller that reads the column without checking gets an exception instead of
        ''' a value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsQtyOfHoursAtCustomPriceNull() As Boolean
            Return Me.IsNull(Me.tabletblEmployee.QtyOfHoursAtCustomPriceColumn)
        End Function
        
        ''' <summary>
        ''' Counterpart of the check above. For example, a row holding 3 in this column reports
        ''' False from IsQtyOfHoursAtCustomPriceNull, then True once this runs.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetQtyOfHoursAtCustomPriceNull()
            Me(Me.tabletblEmployee.QtyOfHoursAtCustomPriceColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Same check for the custom-price product quantity. It looks only at this one column, so
        ''' the row's other columns may be empty or filled independently.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsQtyOfProductsAtCustomPriceNull() As Boolean
            Return Me.IsNull(Me.tabletblEmployee.QtyOfProductsAtCustomPriceColumn)
        End Function
        
        ''' <summary>
        ''' Clears only QtyOfProductsAtCustomPrice. Because the write goes through the row indexer,
        ''' the table's ColumnChanging and ColumnChanged events fire for it just as they do for an
        ''' ordinary value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetQtyOfProductsAtCustomPriceNull()
            Me(Me.tabletblEmployee.QtyOfProductsAtCustomPriceColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Offers follow the same pattern as hours and products. True means no quantity is stored,
        ''' which is a different state from a stored zero.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsQtyOfOffersAtCustomPriceNull() As Boolean
            Return Me.IsNull(Me.tabletblEmployee.QtyOfOffersAtCustomPriceColumn)
        End Function
        
        ''' <summary>
        ''' Writes DBNull rather than 0, so readers can still tell a missing figure apart from an
        ''' explicit zero.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetQtyOfOffersAtCustomPriceNull()
            Me(Me.tabletblEmployee.QtyOfOffersAtCustomPriceColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblImageUsabilityRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed owning table, filled once in the constructor and used by Image and its null
        ''' helpers to reach ImageColumn.
        ''' </summary>
        Private tabletblImageUsability As tblImageUsabilityDataTable
        
        ''' <summary>
        ''' Declared Friend, so code outside the assembly cannot build a row directly. Rows come
        ''' from the owning table, which supplies the DataRowBuilder that ties the row to that
        ''' table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Casts the base Table to the typed table class. If the row belonged to a table of
            ' another type, CType would throw InvalidCastException here and construction would
            ' fail.
            Me.tabletblImageUsability = CType(Me.Table,tblImageUsabilityDataTable)
        End Sub
        
        ''' <summary>
        ''' Exposes the column as a byte array. Reading an empty column raises an error rather than
        ''' returning an empty array, so check IsImageNull first.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Image() As Byte()
            Get
                Try 
                    ' The row indexer returns DBNull.Value for an empty column, and casting that
                    ' to Byte() raises InvalidCastException, which the handler below turns into a
                    ' clearer exception.
                    Return CType(Me(Me.tabletblImageUsability.ImageColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    ' Rewraps the cast failure as StrongTypingException and keeps the original as
                    ' InnerException, so the failed conversion's details are not lost.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Image' in table 'tblImageUsability' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores the array through the indexer, which checks it against the column's data
                ' type and raises the table's column-change events.
                Me(Me.tabletblImageUsability.ImageColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Call this before reading Image, which throws on an empty column instead of returning
        ''' Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsImageNull() As Boolean
            Return Me.IsNull(Me.tabletblImageUsability.ImageColumn)
        End Function
        
        ''' <summary>
        ''' Clears the image. Afterwards IsImageNull returns True, and reading Image throws
        ''' StrongTypingException until new bytes are assigned.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetImageNull()
            Me(Me.tabletblImageUsability.ImageColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblUserGroupIncomeRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed owning table, used to reach NameColumn and IncomeColumn without name lookups.
        ''' </summary>
        Private tabletblUserGroupIncome As tblUserGroupIncomeDataTable
        
        ''' <summary>
        ''' Binds the row to its table. The base constructor attaches the builder's table, and the
        ''' next line caches that table as the typed class for the accessors.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblUserGroupIncome = CType(Me.Table,tblUserGroupIncomeDataTable)
        End Sub
        
        ''' <summary>
        ''' Group name as text. An empty column throws rather than returning Nothing or an empty
        ''' string.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Name() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblUserGroupIncome.NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' The message names both column and table. This tells failures apart when
                    ' several report tables each have a column called Name.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'tblUserGroupIncome' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblUserGroupIncome.NameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Income is typed as String, not as a number, so totals or rankings need parsing first.
        ''' Compared as text, "99" sorts after "120.50" because the character 9 comes after 1.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Income() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblUserGroupIncome.IncomeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Income' in table 'tblUserGroupIncome' is DBNull.", e)
                End Try
            End Get
            Set
                ' Writes the text exactly as given. No numeric or format check happens here, so
                ' whatever string the caller supplies is what later reads return.
                Me(Me.tabletblUserGroupIncome.IncomeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Guard for Name: returns True when the column holds DBNull, in which case reading Name
        ''' would throw.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tabletblUserGroupIncome.NameColumn)
        End Function
        
        ''' <summary>
        ''' Empties Name. This is the only way shown here to give a row "no name" again once one was
        ''' set.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNameNull()
            Me(Me.tabletblUserGroupIncome.NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Guard for Income. An empty string is a stored value, so it reports False; only DBNull
        ''' reports True.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIncomeNull() As Boolean
            Return Me.IsNull(Me.tabletblUserGroupIncome.IncomeColumn)
        End Function
        
        ''' <summary>
        ''' Empties Income by storing DBNull. After this, IsIncomeNull returns True and the Income
        ''' getter throws.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIncomeNull()
            Me(Me.tabletblUserGroupIncome.IncomeColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblCustomersSpendingMostMoneyRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed owning table, giving the accessors direct access to NameColumn and IncomeColumn.
        ''' </summary>
        Private tabletblCustomersSpendingMostMoney As tblCustomersSpendingMostMoneyDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Caches the row's table as its typed class. Every property and null helper in this
            ' row depends on this field being set here.
            Me.tabletblCustomersSpendingMostMoney = CType(Me.Table,tblCustomersSpendingMostMoneyDataTable)
        End Sub
        
        ''' <summary>
        ''' Customer name read as text. An empty column surfaces as StrongTypingException, not as
        ''' Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Name() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblCustomersSpendingMostMoney.NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' The message text is split over two source lines only for length. Joined, it
                    ' reads the same way as the messages of the other tables.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'tblCustomersSpendingMostMoney' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCustomersSpendingMostMoney.NameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Spending is held as a string, so ranking customers by amount needs a numeric parse.
        ''' Sorted as text, "1000" would come before "200".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Income() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblCustomersSpendingMostMoney.IncomeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Income' in table 'tblCustomersSpendingMostMoney' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                ' Stores the caller's string unchanged. The row does not format, round or validate
                ' the amount.
                Me(Me.tabletblCustomersSpendingMostMoney.IncomeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Returns True when no customer name is stored. Check this first when rows may come back
        ''' without a name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tabletblCustomersSpendingMostMoney.NameColumn)
        End Function
        
        ''' <summary>
        ''' Blanks the name with DBNull; the Income column is left untouched.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNameNull()
            Me(Me.tabletblCustomersSpendingMostMoney.NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Guard for Income, the same test IsNameNull applies to the name column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIncomeNull() As Boolean
            Return Me.IsNull(Me.tabletblCustomersSpendingMostMoney.IncomeColumn)
        End Function
        
        ''' <summary>
        ''' Sets Income to DBNull. Reading Income after this throws until a new string is assigned.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIncomeNull()
            Me(Me.tabletblCustomersSpendingMostMoney.IncomeColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblMostProfitableProductsRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed owning table, through which the five columns below are reached.
        ''' </summary>
        Private tabletblMostProfitableProducts As tblMostProfitableProductsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Caches the typed table; the Name, Qty, Income, Cost and Profit accessors all read
            ' columns through it.
            Me.tabletblMostProfitableProducts = CType(Me.Table,tblMostProfitableProductsDataTable)
        End Sub
        
        ''' <summary>
        ''' Product name. Like every getter here, it throws on DBNull instead of returning a
        ''' default.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Name() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblMostProfitableProducts.NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'tblMostProfitableProducts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblMostProfitableProducts.NameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Quantity is the only numeric column in this row. It is read as Long, while the money
        ''' columns below are strings.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Qty() As Long
            Get
                Try 
                    ' CType converts the stored value to Long. An empty column holds DBNull, which
                    ' cannot convert, so the cast fails and is rewrapped below.
                    Return CType(Me(Me.tabletblMostProfitableProducts.QtyColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Qty' in table 'tblMostProfitableProducts' is DBNull.", e)
                End Try
            End Get
            Set
                ' The Long is boxed into the row. For example, setting Qty to 12 makes IsQtyNull
                ' False, and reading Qty then returns 12.
                Me(Me.tabletblMostProfitableProducts.QtyColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Income for the product, as text and not as a number.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Income() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblMostProfitableProducts.IncomeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Income' in table 'tblMostProfitableProducts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblMostProfitableProducts.IncomeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Cost as text, stored independently of Income and Profit.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Cost() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblMostProfitableProducts.CostColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cost' in table 'tblMostProfitableProducts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblMostProfitableProducts.CostColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Profit is not computed from Income and Cost here; the row keeps whatever string it is
        ''' given. A row can hold Income "500", Cost "300" and Profit "150", and nothing in this
        ''' class checks that.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Profit() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblMostProfitableProducts.ProfitColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Profit' in table 'tblMostProfitableProducts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblMostProfitableProducts.ProfitColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Null guard for Name; each column in this row has its own pair of null helpers.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tabletblMostProfitableProducts.NameColumn)
        End Function
        
        ''' <summary>
        ''' Clears Name only; the numeric and money columns keep their values.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNameNull()
            Me(Me.tabletblMostProfitableProducts.NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when no quantity is stored. Check this before reading Qty, which cannot return a
        ''' Long for an empty column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsQtyNull() As Boolean
            Return Me.IsNull(Me.tabletblMostProfitableProducts.QtyColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull, not 0, so an empty quantity stays distinct from a quantity of zero.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetQtyNull()
            Me(Me.tabletblMostProfitableProducts.QtyColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Guard for Income, needed before any read of the Income string.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIncomeNull() As Boolean
            Return Me.IsNull(Me.tabletblMostProfitableProducts.IncomeColumn)
        End Function
        
        ''' <summary>
        ''' Empties Income without affecting Cost or Profit, so the money columns can be cleared one
        ''' at a time.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIncomeNull()
            Me(Me.tabletblMostProfitableProducts.IncomeColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Guard for Cost.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCostNull() As Boolean
            Return Me.IsNull(Me.tabletblMostProfitableProducts.CostColumn)
        End Function
        
        ''' <summary>
        ''' Sets Cost to DBNull. A later read of Cost throws StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCostNull()
            Me(Me.tabletblMostProfitableProducts.CostColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Guard for Profit. Profit is stored on its own, so it can be empty while Income and Cost
        ''' are filled.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsProfitNull() As Boolean
            Return Me.IsNull(Me.tabletblMostProfitableProducts.ProfitColumn)
        End Function
        
        ''' <summary>
        ''' Empties Profit, the last of this row's five columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetProfitNull()
            Me(Me.tabletblMostProfitableProducts.ProfitColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblMostProfitableOffersRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed owning table for offers. It is a separate table type from the products table, so
        ''' rows of one cannot be cast to the other even though their columns match.
        ''' </summary>
        Private tabletblMostProfitableOffers As tblMostProfitableOffersDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Caches the typed table used by every accessor in this row.
            Me.tabletblMostProfitableOffers = CType(Me.Table,tblMostProfitableOffersDataTable)
        End Sub
        
        ''' <summary>
        ''' Offer name as text. It throws on DBNull, like the other getters.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Name() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblMostProfitableOffers.NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'tblMostProfitableOffers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblMostProfitableOffers.NameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Offer quantity, read as Long; it is the only non-string column in this row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Qty() As Long
            Get
                Try 
                    ' The cast to Long fails on DBNull, and that failure is the signal the handler
                    ' below reports as an empty column.
                    Return CType(Me(Me.tabletblMostProfitableOffers.QtyColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Qty' in table 'tblMostProfitableOffers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblMostProfitableOffers.QtyColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Offer income as text. Parse it before doing any arithmetic.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Income() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblMostProfitableOffers.IncomeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Income' in table 'tblMostProfitableOffers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblMostProfitableOffers.IncomeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Offer cost as text, with no link to Income enforced.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Cost() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblMostProfitableOffers.CostColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cost' in table 'tblMostProfitableOffers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblMostProfitableOffers.CostColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Profit is stored as given and is not derived from Income minus Cost.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Profit() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblMostProfitableOffers.ProfitColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Profit' in table 'tblMostProfitableOffers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblMostProfitableOffers.ProfitColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Guard for Name before reading it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tabletblMostProfitableOffers.NameColumn)
        End Function
        
        ''' <summary>
        ''' Blanks Name with DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNameNull()
            Me(Me.tabletblMostProfitableOffers.NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when no quantity is stored. A stored 0 reports False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsQtyNull() As Boolean
            Return Me.IsNull(Me.tabletblMostProfitableOffers.QtyColumn)
        End Function
        
        ''' <summary>
        ''' Writes DBNull so that an unknown quantity is not mistaken for zero.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetQtyNull()
            Me(Me.tabletblMostProfitableOffers.QtyColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Guard for Income.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIncomeNull() As Boolean
            Return Me.IsNull(Me.tabletblMostProfitableOffers.IncomeColumn)
        End Function
        
        ''' <summary>
        ''' Empties Income only.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIncomeNull()
            Me(Me.tabletblMostProfitableOffers.IncomeColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Guard for Cost.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCostNull() As Boolean
            Return Me.IsNull(Me.tabletblMostProfitableOffers.CostColumn)
        End Function
        
        ''' <summary>
        ''' Empties Cost only.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCostNull()
            Me(Me.tabletblMostProfitableOffers.CostColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Guard for Profit.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsProfitNull() As Boolean
            Return Me.IsNull(Me.tabletblMostProfitableOffers.ProfitColumn)
        End Function
        
        ''' <summary>
        ''' Empties Profit. Reading it afterwards throws until a new string is set.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetProfitNull()
            Me(Me.tabletblMostProfitableOffers.ProfitColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblProductsNotSoldRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed owning table, giving direct access to NameColumn and GroupNameColumn.
        ''' </summary>
        Private tabletblProductsNotSold As tblProductsNotSoldDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Caches the typed table for the two columns below.
            Me.tabletblProductsNotSold = CType(Me.Table,tblProductsNotSoldDataTable)
        End Sub
        
        ''' <summary>
        ''' Product name as text. It throws StrongTypingException when the column is empty.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Name() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProductsNotSold.NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'tblProductsNotSold' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProductsNotSold.NameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Name of the product's group. It is read separately from Name, so either one can be empty
        ''' on its own.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GroupName() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProductsNotSold.GroupNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GroupName' in table 'tblProductsNotSold' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores the group text unchanged through the row indexer.
                Me(Me.tabletblProductsNotSold.GroupNameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Guard for Name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tabletblProductsNotSold.NameColumn)
        End Function
        
        ''' <summary>
        ''' Empties Name, leaving GroupName as it was.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNameNull()
            Me(Me.tabletblProductsNotSold.NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Guard for GroupName. A product may carry a name with no group, and this reports that
        ''' case as True.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGroupNameNull() As Boolean
            Return Me.IsNull(Me.tabletblProductsNotSold.GroupNameColumn)
        End Function
        
        ''' <summary>
        ''' Sets GroupName to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGroupNameNull()
            Me(Me.tabletblProductsNotSold.GroupNameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblWeeklyHoursRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed owning table for the weekday and hours columns.
        ''' </summary>
        Private tabletblWeeklyHours As tblWeeklyHoursDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Caches the typed table used by Weekday, Hours and their null helpers.
            Me.tabletblWeeklyHours = CType(Me.Table,tblWeeklyHoursDataTable)
        End Sub
        
        ''' <summary>
        ''' Weekday held as a string, so ordering days needs more than a text sort. Sorted as text,
        ''' "Friday" comes before "Monday".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Weekday() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblWeeklyHours.WeekdayColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Weekday' in table 'tblWeeklyHours' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblWeeklyHours.WeekdayColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Hours read as Long. For example, a stored 40 reads back as 40, and an empty column
        ''' throws instead of giving 0.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Hours() As Long
            Get
                Try 
                    ' DBNull cannot be cast to Long, so an empty Hours column ends up in the
                    ' handler below.
                    Return CType(Me(Me.tabletblWeeklyHours.HoursColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Hours' in table 'tblWeeklyHours' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblWeeklyHours.HoursColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Guard for Weekday.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWeekdayNull() As Boolean
            Return Me.IsNull(Me.tabletblWeeklyHours.WeekdayColumn)
        End Function
        
        ''' <summary>
        ''' Empties Weekday; Hours keeps its value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWeekdayNull()
            Me(Me.tabletblWeeklyHours.WeekdayColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when no hours figure is stored. A stored 0 reports False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHoursNull() As Boolean
            Return Me.IsNull(Me.tabletblWeeklyHours.HoursColumn)
        End Function
        
        ''' <summary>
        ''' Writes DBNull rather than 0, keeping "no hours recorded" distinct from zero hours.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHoursNull()
            Me(Me.tabletblWeeklyHours.HoursColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblWeeklyHoursImageRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed owning table for the single ImageColumn.
        ''' </summary>
        Private tabletblWeeklyHoursImage As tblWeeklyHoursImageDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Caches the typed table. The constructor is Friend, so rows are obtained through the
            ' table.
            Me.tabletblWeeklyHoursImage = CType(Me.Table,tblWeeklyHoursImageDataTable)
        End Sub
        
        ''' <summary>
        ''' Image bytes for the weekly-hours report. An empty column throws rather than returning an
        ''' empty array.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Image() As Byte()
            Get
                Try 
                    ' The cast to Byte() fails on DBNull, which is caught and rewrapped below.
                    Return CType(Me(Me.tabletblWeeklyHoursImage.ImageColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Image' in table 'tblWeeklyHoursImage' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores the given array through the indexer, which raises the column-change
                ' events.
                Me(Me.tabletblWeeklyHoursImage.ImageColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Check this before reading Image.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsImageNull() As Boolean
            Return Me.IsNull(Me.tabletblWeeklyHoursImage.ImageColumn)
        End Function
        
        ''' <summary>
        ''' Clears the image. Afterwards IsImageNull returns True and Image throws.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetImageNull()
            Me(Me.tabletblWeeklyHoursImage.ImageColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class tblTotalUsersRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Caches the typed table for the accessors below.
            Me.tabletblTotalUsers = CType(Me.Table,tblTotalUsersDataTable)
        End Sub
        
        ''' <summary>
        ''' Name of the user group as text. It throws on DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UserGroupName() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblTotalUsers.UserGroupNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UserGroupName' in table 'tblTotalUsers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblTotalUsers.UserGroupNameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Count read as Long. For example, a stored 25 reads back as 25, and an empty column
        ''' raises StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Total() As Long
            Get
                Try 
                    Return CType(Me(Me.tabletblTotalUsers.TotalColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Total' in table 'tblTotalUsers' is DBNull.", e)
                End Try
            End Get
            Set
                ' Boxes the Long into the row. After this, IsTotalNull returns False.
                Me(Me.tabletblTotalUsers.TotalColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Guard for UserGroupName.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUserGroupNameNull() As Boolean
            Return Me.IsNull(Me.tabletblTotalUsers.UserGroupNameColumn)
        End Function
        
        ''' <summary>
        ''' Empties UserGroupName; Total keeps its value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUserGroupNameNull()
            Me(Me.tabletblTotalUsers.UserGroupNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when Total holds DBNull. Check this before reading Total, because the getter cannot
        ''' produce a Long from an empty column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalNull() As Boolean
            Return Me.IsNull(Me.tabletblTotalUsers.TotalColumn)
        End Function
        
    End Class
    
End Class
