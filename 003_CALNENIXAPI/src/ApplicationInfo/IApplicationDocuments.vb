' Declares a document record and a typed collection of them that Fill loads by document file name.
' The record holds a file name, description, document type as ICode and String, company number,
' active and personalization flags, and read-only audit fields.
Imports CALNENIX.API.Core

Namespace ApplicationInfo
    Public Interface IApplicationDocument
        Inherits IBusinessObject

        Property DocumentFileName() As String
        Property Description() As String
        ''' <summary>
        ''' DocumentTypeCode and DocumentTypeCodeString give an ICode form and a String form of the
        ''' document type, so a caller can assign a plain code without building an ICode.
        ''' </summary>
        Property DocumentTypeCode() As Core.ICode
        Property DocumentTypeCodeString() As String
        Property CompanyNumber() As String
        Property ActiveFlag() As Boolean
        Property PersonalizationFlag() As Boolean

        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As DateTime
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As DateTime
        ReadOnly Property ConcurrencyId() As Long

    End Interface


    Public Interface IApplicationDocuments
        Inherits IBusinessObjectCollection

        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As IApplicationDocument
        Overloads Function CreateNew() As IApplicationDocument
        Shadows Function AddNew() As IApplicationDocument
        Function Add(ByVal Item As IApplicationDocument) As Integer
        Overloads Sub Remove(ByVal Item As IApplicationDocument)
        Overloads Sub Fill(ByVal DocumentFileName As String)

    End Interface
End Namespace
