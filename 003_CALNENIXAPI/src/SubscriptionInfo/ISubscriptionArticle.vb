' Declares subscription articles and their authors, each with its own collection. Articles are
' loaded by SubArticleId and authors by SubArticleAuthorId. Each author also carries the
' SubArticleId of its article and can navigate back to it through Article, while an article lists
' its authors through Authors and reaches its issue and product as read-only properties. Besides
' CreateNew and AddNew, both articles and authors can be built through dedicated factory methods.
Imports CALNENIX.API.Core
Imports CALNENIX.API.ProductInfo
Imports CALNENIX.API.OrderInfo
Imports CALNENIX.API.CustomerInfo

Namespace SubscriptionInfo

    Public Interface ISubscriptionArticles
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As ISubscriptionArticle
        Function CreateNew() As ISubscriptionArticle
        Function AddNew() As ISubscriptionArticle
        Function Add(Item As ISubscriptionArticle) As Integer
        Sub Remove(Item As ISubscriptionArticle)
        Sub Fill(SubArticleId As Long)
        ''' <summary>
        ''' CreateArticle takes the product id, issue and supplement sequence numbers, title,
        ''' description and class code as a string. PageNumber is optional, so a call such as
        ''' CreateArticle(5, 12, 0, title, description, code) passes 0 for the page number.
        ''' </summary>
        Function CreateArticle(ProductId As Long, IssueSeq As Long, SupplementSeq As Long,
             Title As String, Description As String, ArticalClassCode As String, Optional PageNumber As Integer = 0) As ISubscriptionArticle

    End Interface

    Public Interface ISubscriptionArticle
        Inherits IBusinessObject

        Property SubArticleId() As Long
        Property ProductId() As Long
        Property IssueSeq() As Long
        Property SupplementSeq() As Long
        Property Title() As String
        Property PageNumber() As Integer
        Property ArticleClassCode() As ICode
        Property ArticleClassCodeString() As String
        Property Description() As String
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
        ReadOnly Property Authors() As ISubscriptionArticleAuthors
        ReadOnly Property Issue() As ISubscriptionIssue
        ReadOnly Property Product() As IProduct
        ''' <summary>
        ''' The article's CreateArticleAuthor takes no SubArticleId, unlike the collection's
        ''' version. Omitted optional arguments pass Nothing for AuthorMasterCustomer and 0 for
        ''' AuthorSubCustomer.
        ''' </summary>
        Function CreateArticleAuthor(AuthorName As String, AuthorParticipationCode As String, Optional AuthorMasterCustomer As String = Nothing, Optional AuthorSubCustomer As Integer = 0) As ISubscriptionArticleAuthor
    End Interface

    Public Interface ISubscriptionArticleAuthors
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As ISubscriptionArticleAuthor
        Function CreateNew() As ISubscriptionArticleAuthor
        Function AddNew() As ISubscriptionArticleAuthor
        Function Add(Item As ISubscriptionArticleAuthor) As Integer
        Sub Remove(Item As ISubscriptionArticleAuthor)
        Sub Fill(SubArticleAuthorId As Long)
        ''' <summary>
        ''' Takes SubArticleId first, then the same arguments and defaults as
        ''' ISubscriptionArticle.CreateArticleAuthor.
        ''' </summary>
        Function CreateArticleAuthor(SubArticleId As Long, AuthorName As String,
            AuthorParticipationCode As String, Optional AuthorMasterCustomer As String = Nothing, Optional AuthorSubCustomer As Integer = 0) As ISubscriptionArticleAuthor

    End Interface

    Public Interface ISubscriptionArticleAuthor
        Inherits IBusinessObject

        Property SubArticleAuthorId() As Long
        Property SubArticleId() As Long
        Property AuthorMasterCustomer() As String
        Property AuthorSubCustomer() As Integer
        Property AuthorName() As String
        Property AuthorParticipationCode() As ICode
        Property AuthorParticipationCodeString() As String
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
        ReadOnly Property AuthorCustomer() As ICustomer
        ReadOnly Property Article() As ISubscriptionArticle

    End Interface

End Namespace
