' Two member-less interfaces that mark single application records as business objects.
Imports CALNENIX.API.Core

Namespace ApplicationInfo

    Public Interface IApplicationGdprDataColumns
        Inherits IBusinessObject
    End Interface

    Public Interface IPriceSummary
        Inherits IBusinessObject
    End Interface

End Namespace
