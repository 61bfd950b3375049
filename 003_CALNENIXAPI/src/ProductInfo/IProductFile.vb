Imports CALNENIX.API.Core
Namespace ProductInfo
''' <summary>
''' A file attached to a product. It holds the file type, path strings, sort position and web
''' display settings.
''' </summary>
Public Interface IProductFile
    Inherits IBusinessObject

    Property ProductId As Long
    Property FileTypeCode As Core.ICode
    Property FileTypeCodeString As String
    Property Description As String
    Property ActiveFlag As Boolean

    ReadOnly Property AddedBy As String
    ReadOnly Property AddedOn As Date
    ReadOnly Property ChangedBy As String
    ReadOnly Property ChangedOn As Date
    ReadOnly Property ConcurrencyId As Long
    ''' <summary>
    ''' FileSpec, UNCPath and FilePath are separate strings. Only FileSpec is part of the Fill key.
    ''' </summary>
    Property FileSpec As String
    ReadOnly Property Product As IProduct
    Property IsFileUploadRequired As Boolean
    Property UNCPath As String
    Property FilePath As String
    Property AbstractSubmissionFileId As Long
    Property SortOrder As Integer
    ''' <summary>
    ''' Display the file in CalmedorOnline with this name like AceThePsat.pdf.
    ''' </summary>
    ''' <value></value>
    Property DisplayName As String
    ''' <summary>
    ''' Check if the file needs to be displayed on Calmedor Online.
    ''' </summary>
    ''' <value></value>
    Property WebEnabledFlag As Boolean
    ''' <summary>
    ''' These two methods shift SortOrder up or down.
    ''' </summary>
    Sub MoveSortOrderUp()
    Sub MoveSortOrderDown()
End Interface
End Namespace
