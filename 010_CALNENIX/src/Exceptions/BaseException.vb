' Builds exceptions that record a severity, a snapshot of the machine and caller identities, and
' caller-supplied details about the failing method. Each BaseException constructor chains into the
' four-argument one, which defaults severity to Informational and debug details to an empty
' DebugInfo unless given. EnvironmentInfo is captured when the exception object is constructed,
' not when it is thrown or caught. EnvironmentInfo and DebugInfo each override ToString to render
' a titled block of labelled lines, which can be concatenated into a readable report.
Imports System.Text

Namespace Exceptions

    '''<summary>
    ''' This is the base exception, all more specific exceptions should be descended from this exception
    ''' as it provides all of the core exception information.
    '''</summary>
    Public Class BaseException
        Inherits Exception

        ''' <summary>
        ''' Fixed at construction; the shorter constructors set Informational.
        ''' </summary>
        Private _Severity As CALNENIXExceptionSeverityLevel
        Private _EnvironmentInfo As EnvironmentInfo
        Private _DebugInfo As DebugInfo

        Public Sub New()
            ' Empty message and no inner exception, giving a bare Informational exception with
            ' empty debug details.
            Me.New("", Nothing, CALNENIXExceptionSeverityLevel.Informational, New DebugInfo())
        End Sub

        Public Sub New(ByVal Message As String)
            Me.New(Message, Nothing, CALNENIXExceptionSeverityLevel.Informational, New DebugInfo())
        End Sub

        Public Sub New(ByVal Message As String, ByVal InnerException As Exception)
            Me.New(Message, InnerException, CALNENIXExceptionSeverityLevel.Informational, New DebugInfo())
        End Sub

        Public Sub New(ByVal Message As String, ByVal InnerException As Exception, ByVal Severity As CALNENIXExceptionSeverityLevel)
            Me.New(Message, InnerException, Severity, New DebugInfo())
        End Sub

        ''' <summary>
        ''' Target of every other constructor, so it is the only place the fields are assigned.
        ''' DebugInfo is stored as passed; passing Nothing leaves the DebugInfo property Nothing.
        ''' </summary>
        Public Sub New(ByVal Message As String, ByVal InnerException As Exception, ByVal Severity As CALNENIXExceptionSeverityLevel, ByVal DebugInfo As DebugInfo)
            MyBase.New(Message, InnerException)

            _Severity = Severity
            ' Taking the snapshot here means TimeThrownUTC marks when the exception was created,
            ' which may precede the actual throw.
            _EnvironmentInfo = New EnvironmentInfo
            _DebugInfo = DebugInfo

        End Sub

        '''<summary>
        ''' Represents the severity of this exception. For exceptions that do not derive from
        ''' <see cref="BaseException"/> the severity should be considered unknown or <see cref="CALNENIXExceptionSeverityLevel.Informational"/>.
        '''</summary>
        Public Overridable ReadOnly Property Severity() As CALNENIXExceptionSeverityLevel
            Get
                Return _Severity
            End Get
        End Property

        '''<summary>
        ''' Represents the information about the environment (threads, users, machine names, etc) for
        ''' this exception.
        '''</summary>
        Public Overridable ReadOnly Property EnvironmentInfo() As EnvironmentInfo
            Get
                Return _EnvironmentInfo
            End Get
        End Property

        '''<summary>
        ''' Represents the information about the method this exception occured on.
        '''</summary>
        Public Overridable ReadOnly Property DebugInfo() As DebugInfo
            Get
                Return _DebugInfo
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Snapshot of where and as whom the code was running, gathered once in the constructor and
    ''' read-only afterwards.
    ''' </summary>
    Public Class EnvironmentInfo
        Private _MachineName As String
        Private _WindowsIdentity As String
        Private _ThreadIdentity As String
        Private _TimeThrownUTC As DateTime

        Public Sub New()
            ' Any failure is swallowed, so fields assigned before the failing step keep their
            ' values and later ones stay Nothing. For example, if CurrentPrincipal is Nothing,
            ' reading Identity fails: time and machine name are set, while both identity strings
            ' remain Nothing. Time is read first so it is captured whenever this block runs at
            ' all.
            Try

                _TimeThrownUTC = DateTime.UtcNow
                _MachineName = System.Environment.MachineName
                _ThreadIdentity = System.Threading.Thread.CurrentPrincipal.Identity.Name
                _WindowsIdentity = System.Security.Principal.WindowsIdentity.GetCurrent().Name

            Catch ex As Exception

            End Try
        End Sub

        Public ReadOnly Property MachineName() As String
            Get
                Return _MachineName
            End Get
        End Property

        Public ReadOnly Property TimeThrownUTC() As DateTime
            Get
                Return _TimeThrownUTC
            End Get
        End Property

        Public ReadOnly Property ThreadIdentity() As String
            Get
                Return _ThreadIdentity
            End Get
        End Property

        Public ReadOnly Property WindowsIdentity() As String
            Get
                Return _WindowsIdentity
            End Get
        End Property

        Public Overrides Function ToString() As String

            Dim sb As StringBuilder = New StringBuilder()

            sb.Append("Environment Info")
            sb.Append(Environment.NewLine)
            sb.Append("================")
            sb.Append(Environment.NewLine)
            sb.Append(String.Format("  Machine Name    : {0}", MachineName))
            sb.Append(Environment.NewLine)
            ' The "s" specifier gives the sortable yyyy-MM-ddTHH:mm:ss pattern with no zone
            ' marker, so readers must know the value is UTC.
            sb.Append(String.Format("  Time Thrown     : {0:s}", TimeThrownUTC))
            sb.Append(Environment.NewLine)
            sb.Append(String.Format("  Thread Identity : {0}", ThreadIdentity))
            sb.Append(Environment.NewLine)
            sb.Append(String.Format("  Windows Identity: {0}", WindowsIdentity))
            sb.Append(Environment.NewLine)

            Return sb.ToString()
        End Function
    End Class

    ''' <summary>
    ''' Caller-described context of the failure: which method, what it was doing, and the arguments
    ''' involved.
    ''' </summary>
    Public Class DebugInfo
        Private _MethodName As String
        Private _Operation As String
        Private _Parameters As System.Collections.Specialized.NameValueCollection

        Public Sub New()
            ' The shorter constructors default to empty strings and a fresh empty collection, so
            ' Parameters is never Nothing unless passed explicitly.
            Me.New("", "", New System.Collections.Specialized.NameValueCollection())
        End Sub

        Public Sub New(ByVal MethodName As String)
            Me.New(MethodName, "", New System.Collections.Specialized.NameValueCollection())
        End Sub

        Public Sub New(ByVal MethodName As String, ByVal Operation As String)
            Me.New(MethodName, Operation, New System.Collections.Specialized.NameValueCollection())
        End Sub

        Public Sub New(ByVal MethodName As String, ByVal Operation As String, ByVal Parameters As System.Collections.Specialized.NameValueCollection)
            _MethodName = MethodName
            _Operation = Operation
            ' NameValueCollection is a reference type, so the collection is shared with the caller
            ' and later changes to it appear in ToString.
            _Parameters = Parameters
        End Sub

        Public ReadOnly Property MethodName() As String
            Get
                Return _MethodName
            End Get
        End Property

        Public ReadOnly Property Operation() As String
            Get
                Return _Operation
            End Get
        End Property

        Public ReadOnly Property Parameters() As System.Collections.Specialized.NameValueCollection
            Get
                Return _Parameters
            End Get
        End Property

        Public Overrides Function ToString() As String
            Dim sb As StringBuilder = New StringBuilder()

            sb.Append("Debug Info")
            sb.Append(Environment.NewLine)
            sb.Append("==========")
            sb.Append(Environment.NewLine)
            sb.Append(String.Format("  Method Name    : {0}", MethodName))
            sb.Append(Environment.NewLine)
            sb.Append(String.Format("  Operation      : {0}", Operation))
            sb.Append(Environment.NewLine)
            sb.Append("  Parameters")
            sb.Append(Environment.NewLine)
            sb.Append("  ----------")
            sb.Append(Environment.NewLine)

            Dim Key As String
            ' Enumerating a NameValueCollection yields its keys; indexing by key returns all
            ' values for that key joined by commas. After Add("id", "1") and Add("id", "2"), this
            ' writes the single line "id = 1,2".
            For Each Key In Parameters
                sb.Append("    ")
                sb.Append(Key)
                sb.Append(" = ")
                sb.Append(Parameters(Key))
                sb.Append(Environment.NewLine)
            Next Key

            Return sb.ToString()
        End Function
    End Class

End Namespace
