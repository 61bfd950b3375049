' Declares the contract for one skill recorded against a customer. Its key region holds master/sub
' customer identifiers and a skill code. These are followed by a coded skill level and evaluation,
' the evaluator's master/sub customer identifiers, comments and read-only audit fields. Unlike the
' other volunteer records here, it has no organization, unit or Long row identifier.
Imports System
Imports CALNENIX.API.Core

Namespace CustomerInfo
    Partial Public Interface ICustomerVolunteerSkill
        Inherits IBusinessObject

#Region " Properties "

#Region " Primary keys "

        Property SubCustomerId() As Integer
        Property MasterCustomerId() As String
        ''' <summary>
        ''' Part of the key is a code, exposed both as an ICode and as its String form.
        ''' </summary>
        Property SkillCode() As ICode
        Property SkillCodeString() As String

#End Region
#Region " Columns "
        Property SkillLevelCode() As ICode
        Property SkillLevelCodeString() As String
        Property SkillLevelEvaluationCode() As ICode
        Property SkillLevelEvaluationCodeString() As String
        Property EvaluatedByMasterCustomerId() As String
        Property EvaluatedBySubCustomerId() As Integer

        Property Comments() As String

        '--- Time Stamp and Concurrency Control ---
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As DateTime
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As DateTime
        ReadOnly Property ConcurrencyId() As Long
#End Region
#End Region

    End Interface
End Namespace
