' Read-only row contract for customer search results. Every member is ReadOnly and gives customer
' keys, class code in three forms, names, record type, city, state and email.
Imports System
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.OrganizationUnit
Imports CALNENIX.API.Security

Namespace CommitteeInfo

Public Interface ICommitteeSearchRepresentingCustomersView
  Inherits IBusinessObject

#Region " Properties "

  Readonly Property MasterCustomerId() As String
  
  ''' <summary>
  ''' This is typed String, whereas ICommitteeMember and ICommitteeNomination hold sub-customer ids
  ''' as Integer, so values must be converted when passed between them.
  ''' </summary>
  Readonly Property SubCustomerId() As String
  
  Readonly Property CustomerClassCode() As ICode
  Readonly Property CustomerClassCodeString() As String
  Readonly Property ClassCodeDescription() As String
  
  Readonly Property LabelName() As String
  
  Readonly Property LastFirstName() As String
  
  Readonly Property SearchName() As String
  
  Readonly Property RecordType() As String

  Readonly Property City() As String
  
  Readonly Property State() As String
  
  Readonly Property PrimaryEmailAddress() As String

#End Region

End Interface

End Namespace
