Namespace Exceptions

    ''' <summary>
    ''' How serious a <see cref="BaseException"/> is.
    ''' </summary>
    Public Enum CALNENIXExceptionSeverityLevel
        Informational = 0
        Warning = 1
        Fatal = 2
    End Enum

    ''' <summary>
    ''' The library's general exception, carrying a severity.
    ''' </summary>
    <Serializable()> Public Class CalnenixException
        Inherits BaseException

        Public Sub New(ByVal Message As String, ByVal Severity As CALNENIXExceptionSeverityLevel)
            MyBase.New(Message, Nothing, Severity)
        End Sub

        Public Sub New(ByVal Message As String, ByVal InnerException As Exception, ByVal Severity As CALNENIXExceptionSeverityLevel)
            MyBase.New(Message, InnerException, Severity)
        End Sub

    End Class

End Namespace
