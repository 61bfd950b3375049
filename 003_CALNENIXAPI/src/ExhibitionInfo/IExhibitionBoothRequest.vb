' Declares the contract for a customer's request for a booth at an exhibition product. It holds
' Long request and product identifiers, a coded location and the requesting master/sub customer.
' It also holds booth number, coded booth type and size, priority, request date, comments,
' dimensions and read-only audit fields. Option Strict On applies.
Option Strict On

Imports System
Imports CALNENIX.API.Core

Namespace ExhibitionInfo
    Partial Public Interface IExhibitionBoothRequest
        Inherits IBusinessObject

#Region " Properties "

        Property ExhibitionBoothRequestId() As Long 'PK
        Property ProductId() As Long        'PK
        Property Location() As ICode 'PK
        Property LocationString() As String
        Property MasterCustomerId() As String
        Property SubCustomerId() As Integer
        Property BoothNumber() As String
        Property BoothTypeCode() As ICode
        Property BoothTypeCodeString() As String
        ''' <summary>
        ''' BoothSize is a String, while Length and Width further down are Decimal, so the two forms
        ''' are held separately.
        ''' </summary>
        Property BoothSize() As String

        '--- Time Stamp and Concurrency Control ---
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As DateTime
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As DateTime
        ReadOnly Property ConcurrencyId() As Long

        Property Priority() As Integer
        Property RequestDate() As Date
        Property Comments() As String
        Property Length() As Decimal
        Property Width() As Decimal

#End Region

    End Interface
End Namespace
