' Holds connection and address-matching settings for the CDQP service as a bag of string
' properties with no logic of its own. Every value is stored and returned exactly as assigned,
' with no parsing, validation or defaults, so turning Port or ConnectionTimeout into numbers, or
' the USA_PERFORM values into flags, falls to whatever code reads them. The Serializable attribute
' lets the whole object, account password included, pass through .NET serialization.
Namespace ThirdPartyInterfaces.CDQP
''' <summary>
''' Formatter-based serialization writes the private fields, so renaming or retyping one changes the
''' stored form and can break reading data saved earlier.
''' </summary>
<Serializable()> _
Public Class CDQPSetup

    ''' <summary>
    ''' Each backing field starts as Nothing and changes only through its property setter.
    ''' </summary>
    Private _AccountId As String
    Private _AccountPassword As String
    Private _ConnectionTimeout As String
    Private _ConnectionType As String
    Private _Port As String
    Private _Host As String
    Private _DedupCDQPServiceName As String
    Private _AddressFormat As String
    Private _OutputCasing As String
    Private _KeepMultimatch As String
    Private _OutputCountryFormat As String
    Private _OutputRecordType As String
    Private _USA_DirectionalMatchStrictness As String
    Private _USA_StreeMatchStrictness As String
    Private _USA_FirmMatchStrictness As String
    Private _USA_DPVSuccessfulStatusCondition As String
    Private _USA_PERFORMDPV As String
    Private _USA_PERFORMESM As String
    Private _USA_PERFORMEWS As String
    Private _USA_PERFORMRDI As String

    ''' <summary>
    ''' Leaves every setting Nothing; callers fill them through the properties.
    ''' </summary>
    Sub New()

    End Sub 'New


    Public Property AccountId() As String
        Get
            Return Me._AccountId
        End Get
        Set(ByVal value As String)
            Me._AccountId = value
        End Set
    End Property 'AccountId 


    ''' <summary>
    ''' Kept as text in memory and included in any serialized copy of this object.
    ''' </summary>
    Public Property AccountPassword() As String
        Get
            Return Me._AccountPassword
        End Get
        Set(ByVal value As String)
            Me._AccountPassword = value
        End Set
    End Property 'AccountPassword 


    ''' <summary>
    ''' Held as text, so conversion to a number and handling of Nothing or non-numeric input are
    ''' left to the reader.
    ''' </summary>
    Public Property ConnectionTimeout() As String
        Get
            Return Me._ConnectionTimeout
        End Get
        Set(ByVal value As String)
            Me._ConnectionTimeout = value
        End Set
    End Property 'ConnectionTimeout 


    Public Property ConnectionType() As String
        Get
            Return Me._ConnectionType
        End Get
        Set(ByVal value As String)
            Me._ConnectionType = value
        End Set
    End Property 'ConnectionType 


    ''' <summary>
    ''' Also text, so a value such as "8080" is not range-checked here.
    ''' </summary>
    Public Property Port() As String
        Get
            Return Me._Port
        End Get
        Set(ByVal value As String)
            Me._Port = value
        End Set
    End Property 'Port 


    Public Property Host() As String
        Get
            Return Me._Host
        End Get
        Set(ByVal value As String)
            Me._Host = value
        End Set
    End Property 'Host 


    Public Property DedupCDQPServiceName() As String
        Get
            Return Me._DedupCDQPServiceName
        End Get
        Set(ByVal value As String)
            Me._DedupCDQPServiceName = value
        End Set
    End Property 'DedupCDQPServiceName 


    Public Property AddressFormat() As String
        Get
            Return Me._AddressFormat
        End Get
        Set(ByVal value As String)
            Me._AddressFormat = value
        End Set
    End Property 'AddressFormat 


    Public Property OutputCasing() As String
        Get
            Return Me._OutputCasing
        End Get
        Set(ByVal value As String)
            Me._OutputCasing = value
        End Set
    End Property 'OutputCasing 


    ''' <summary>
    ''' A string rather than a Boolean, kept without interpretation.
    ''' </summary>
    Public Property KeepMultimatch() As String
        Get
            Return Me._KeepMultimatch
        End Get
        Set(ByVal value As String)
            Me._KeepMultimatch = value
        End Set
    End Property 'KeepMultimatch 


    Public Property OutputCountryFormat() As String
        Get
            Return Me._OutputCountryFormat
        End Get
        Set(ByVal value As String)
            Me._OutputCountryFormat = value
        End Set
    End Property 'OutputCountryFormat 


    Public Property OutputRecordType() As String
        Get
            Return Me._OutputRecordType
        End Get
        Set(ByVal value As String)
            Me._OutputRecordType = value
        End Set
    End Property 'OutputRecordType 


    ''' <summary>
    ''' The USA_ settings from here on are stored the same way, and their allowed values are not
    ''' constrained by this class.
    ''' </summary>
    Public Property USA_DirectionalMatchStrictness() As String
        Get
            Return Me._USA_DirectionalMatchStrictness
        End Get
        Set(ByVal value As String)
            Me._USA_DirectionalMatchStrictness = value
        End Set
    End Property 'USA_DirectionalMatchStrictness 


    Public Property USA_StreeMatchStrictness() As String
        Get
            Return Me._USA_StreeMatchStrictness
        End Get
        Set(ByVal value As String)
            Me._USA_StreeMatchStrictness = value
        End Set
    End Property 'USA_StreeMatchStrictness 


    Public Property USA_FirmMatchStrictness() As String
        Get
            Return Me._USA_FirmMatchStrictness
        End Get
        Set(ByVal value As String)
            Me._USA_FirmMatchStrictness = value
        End Set
    End Property 'USA_FirmMatchStrictness 


    Public Property USA_DPVSuccessfulStatusCondition() As String
        Get
            Return Me._USA_DPVSuccessfulStatusCondition
        End Get
        Set(ByVal value As String)
            Me._USA_DPVSuccessfulStatusCondition = value
        End Set
    End Property 'USA_DPVSuccessfulStatusCondition 


    ''' <summary>
    ''' The value is a string, so "Y", "True" and "1" are all accepted and returned unchanged.
    ''' </summary>
    Public Property USA_PERFORMDPV() As String
        Get
            Return Me._USA_PERFORMDPV
        End Get
        Set(ByVal value As String)
            Me._USA_PERFORMDPV = value
        End Set
    End Property 'USA_PERFORMDPV 


    Public Property USA_PERFORMESM() As String
        Get
            Return Me._USA_PERFORMESM
        End Get
        Set(ByVal value As String)
            Me._USA_PERFORMESM = value
        End Set
    End Property 'USA_PERFORMESM 


    Public Property USA_PERFORMEWS() As String
        Get
            Return Me._USA_PERFORMEWS
        End Get
        Set(ByVal value As String)
            Me._USA_PERFORMEWS = value
        End Set
    End Property 'USA_PERFORMEWS 


    ''' <summary>
    ''' Adding a new setting follows this same pattern of one private field plus one pass-through
    ''' property.
    ''' </summary>
    Public Property USA_PERFORMRDI() As String
        Get
            Return Me._USA_PERFORMRDI
        End Get
        Set(ByVal value As String)
            Me._USA_PERFORMRDI = value
        End Set
    End Property 'USA_PERFORMRDI 
End Class
End Namespace
