' Read-only row giving, for each organization, unit and media code, the count of classified and
' display ad pages as Decimal values.
Option Explicit On
Option Strict On

Imports CALNENIX.API.Core

Namespace AdvertisingInfo
    Public Interface IAdvMediaAdvertisingPagesView
        Inherits IBusinessObject

        ReadOnly Property OrganizationId As String

        ReadOnly Property OrganizationUnitId As String

        ReadOnly Property MediaCode As ICode

        ReadOnly Property MediaCodeString As String

        ReadOnly Property ClassifiedAdPages As Decimal

        ReadOnly Property DisplayAdPages As Decimal

    End Interface
End Namespace
