Imports CALNENIX.API.Core
Imports CALNENIX.API.FundRaisingInfo

Namespace ApplicationInfo

    ''' <summary>
    ''' Collection of search directory entries. Fill takes the Long ApplicationSearchDirectoryId
    ''' rather than the Integer position Item uses.
    ''' </summary>
    Public Interface IApplicationSearchDirectories
        Inherits IBusinessObjectCollection

        ReadOnly Property Item(
            ByVal nIndex As Integer
        ) As IApplicationSearchDirectory

        Function CreateNew() As IApplicationSearchDirectory

        Function AddNew() As IApplicationSearchDirectory

        Function Add(
            ByVal Item As IApplicationSearchDirectory
        ) As Integer

        Sub Remove(
            ByVal Item As IApplicationSearchDirectory
        )

        ''' <summary>
        ''' The argument is an entry id, not a list index.
        ''' </summary>
        Sub Fill(
            ByVal ApplicationSearchDirectoryId As Long
        )

    End Interface

    ''' <summary>
    ''' One search directory entry with three search terms. Each term has the same four parts: a
    ''' type code as an ICode, the same type code as a string, the term itself, and an object type
    ''' string. ChangedOn is declared As Date, which in Visual Basic is the same type as DateTime.
    ''' Unlike the other records here, this one has no ConcurrencyId. FundRaisingEventDetails is
    ''' read-only.
    ''' </summary>
    Public Interface IApplicationSearchDirectory
        Inherits IBusinessObject

        ''' <summary>
        ''' Gets/Sets the Application Search Directory Id.
        ''' </summary>
        Property ApplicationSearchDirectoryId() As Long

        ''' <summary>
        ''' Gets/Sets the Search Term1 Type 
        ''' Code of the application search directory.
        ''' </summary>
        Property SearchTerm1TypeCode() As ICode

        ''' <summary>
        ''' Gets/Sets the Search Term1 Type Code String.
        ''' </summary>
        Property SearchTerm1TypeCodeString() As String

        ''' <summary>
        ''' Gets/Sets the Search Term1.
        ''' </summary>
        Property SearchTerm1() As String

        ''' <summary>
        ''' Gets/Sets the Search Term1 Object Type.
        ''' </summary>
        Property SearchTerm1ObjectType() As String

        ''' <summary>
        ''' Gets/Sets the Search Term2 Type 
        ''' Code of the application search directory.
        ''' </summary>
        Property SearchTerm2TypeCode() As ICode

        ''' <summary>
        ''' Gets/Sets the Search Term2 Type Code String.
        ''' </summary>
        Property SearchTerm2TypeCodeString() As String

        ''' <summary>
        ''' Gets/Sets the Search Term2.
        ''' </summary>
        Property SearchTerm2() As String

        ''' <summary>
        ''' Gets/Sets the Search Term2 Object Type.
        ''' </summary>
        Property SearchTerm2ObjectType() As String


        ''' <summary>
        ''' Gets/Sets the Search Term3 Type 
        ''' Code of the application search directory.
        ''' </summary>
        Property SearchTerm3TypeCode() As ICode

        ''' <summary>
        ''' Gets/Sets the Search Term3 Type Code String.
        ''' </summary>
        Property SearchTerm3TypeCodeString() As String

        ''' <summary>
        ''' Gets/Sets the Search Term3.
        ''' </summary>
        Property SearchTerm3() As String

        ''' <summary>
        ''' Gets/Sets the Search Term3 Object Type.
        ''' </summary>
        Property SearchTerm3ObjectType() As String

        ''' <summary>
        ''' Gets/sets the Description.
        ''' </summary>
        Property Description() As String

        ''' <summary>
        ''' Gets/sets the Search Result Return Type.
        ''' </summary>
        Property SearchResultReturnType() As String

        ''' <summary>
        ''' Gets the Id of the user who added this record.
        ''' </summary>
        ReadOnly Property AddedBy() As String

        ''' <summary>
        ''' Get the date and time at which this current version of this record
        ''' was added.
        ''' </summary>
        ReadOnly Property AddedOn() As DateTime

        ''' <summary>
        ''' Get the Id of the user logged on when this current version of this 
        ''' record was saved.
        ''' </summary>
        ReadOnly Property ChangedBy() As String

        ''' <summary>
        ''' Get the date and time at which this current version of this record
        ''' was saved.
        ''' </summary>
        ReadOnly Property ChangedOn() As Date

        ''' <summary>
        ''' Get the fund raising information property.
        ''' </summary>
        ReadOnly Property FundRaisingEventDetails() As IFundRaisingEventDetails

    End Interface

End Namespace
