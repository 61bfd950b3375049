' Numbers fourteen audit event kinds 0 to 13 in declared order; Unknown is 0, so an unassigned
' field reads as Unknown, and Miscellaneous is last at 13.
Namespace Enumerations.AuditLogging
Public Enum EventType
    Unknown
    EnterpriseUserAuthenticationRequest
    EnterpriseUserAuthenticationSuccessful
    EnterpriseUserAuthenticationFailure
    EnterpriseUserPasswordReset
    EnterpriseUserPasswordChange
    BOESecuritySetup
    PublishScreen
    PublishUserLayerAssembly
    PublishUserGeneratedLayerAssembly
    SQLDML
    SQLDDL
    SQLStoredProcedure
    Miscellaneous
End Enum
End Namespace
