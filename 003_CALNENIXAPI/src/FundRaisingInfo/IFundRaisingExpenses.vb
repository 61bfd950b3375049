Namespace FundRaisingInfo
''' <summary>
''' Typed collection of fundraising expenses.
''' </summary>
Public Interface IFundRaisingExpenses
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

#Region " Properties "

    ''' <summary>
    ''' Shadows hides the base indexer, so a caller typed to the base interface gets untyped items.
    ''' </summary>
    Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingExpense

#End Region

#Region " Methods "

    ''' <summary>
    '''Creates a new instance of the Expense item.
    ''' </summary>
    ''' <returns>IFundRaisingExpense instance.</returns>
    Shadows Function CreateNew() As IFundRaisingExpense

    ''' <summary>
    '''Creates and adds a new instance of the Expense item.
    ''' </summary>
    ''' <returns>IFundRaisingExpense instance.</returns>
    Shadows Function AddNew() As IFundRaisingExpense

    ''' <summary>
    '''Adds an instance of the Expense item.
    ''' </summary>
    ''' <param name="Item">IFundRaisingExpense instance (required).</param>
    ''' <returns>Zero-based index of the instance added.</returns>
    Shadows Function Add(ByVal Item As IFundRaisingExpense) As Integer

    ''' <summary>
    '''Removes the specified Expense  instance.
    ''' </summary>
    ''' <param name="item">Item to remove (required).</param>
    Shadows Sub Remove(ByVal Item As IFundRaisingExpense)

    ''' <summary>
    '''Loads the Expense data for a single IFundRaisingExpense instance.
    ''' </summary>
    ''' <param name="FundRaisingExpenseId">specifies the data to load (required).</param>
    Sub Fill(ByVal FundRaisingExpenseId As Long)


#End Region


End Interface
End Namespace
