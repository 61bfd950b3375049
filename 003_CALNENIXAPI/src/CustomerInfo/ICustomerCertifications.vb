' Typed collection of ICustomerCertification with indexed access, creation, add and remove. Its
' Fill takes a five-part key rather than a single id.
Namespace CustomerInfo

    Public Interface ICustomerCertifications
        Inherits CALNENIX.API.Core.IBusinessObjectCollection


        Default ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerCertification

        Function CreateNew() As ICustomerCertification
        Overloads Function AddNew() As ICustomerCertification

        Overloads Function Add(ByVal Item As ICustomerCertification) As Integer

        Overloads Sub Remove(ByVal Item As ICustomerCertification)

        ''' <summary>
        ''' CertificationCode is passed as a String, matching CertificationCodeString rather than
        ''' the ICode property.
        ''' </summary>
        Overloads Sub Fill(ByVal MasterCustomerId As String, ByVal SubCustomerId As Integer, ByVal CertificationCode As String, ByVal CertificationDate As Date, ByVal OrganizationId As String)

    End Interface

End Namespace
