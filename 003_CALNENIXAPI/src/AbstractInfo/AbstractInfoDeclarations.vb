' Declares interfaces with no members of their own: the single abstract items inherit
' IBusinessObject and the lists inherit IBusinessObjectCollection, so code can hold and pass them
' through the shared business object contracts alone.
Imports CALNENIX.API.Core

Namespace AbstractInfo

    ' Abstract types the contracts of this namespace name.

    Public Interface IAbstractCall
        Inherits IBusinessObject
    End Interface

    Public Interface IAbstractCallSubmissionType
        Inherits IBusinessObject
    End Interface

    Public Interface IAbstractCallSubmissionTypeReviewBoard
        Inherits IBusinessObject
    End Interface

    Public Interface IAbstractSubmission
        Inherits IBusinessObject
    End Interface

    Public Interface IAbstractSubmissionReviewer
        Inherits IBusinessObject
    End Interface

    ''' <summary>
    ''' This and the four interfaces below it have plural or list names and extend the collection
    ''' contract rather than the single-object one.
    ''' </summary>
    Public Interface IAbstractReviewers
        Inherits IBusinessObjectCollection
    End Interface

    Public Interface IAbstractReviewerTerms
        Inherits IBusinessObjectCollection
    End Interface

    Public Interface IAbstractAuthorSubmissionsViewList
        Inherits IBusinessObjectCollection
    End Interface

    Public Interface IAbstractReviewerSubmissionsViewList
        Inherits IBusinessObjectCollection
    End Interface

    Public Interface IAbstractSubmissionProductLinks
        Inherits IBusinessObjectCollection
    End Interface

End Namespace
