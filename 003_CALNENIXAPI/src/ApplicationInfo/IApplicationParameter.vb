Imports CALNENIX.API.Core

Namespace ApplicationInfo
    ''' <summary>
    ''' Collection of application parameters. Fill takes a subsystem and a parameter name, both as
    ''' plain strings, so the subsystem is passed in its string form and not as the ICode on the
    ''' item.
    ''' </summary>
    Public Interface IApplicationParameters
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(
            ByVal nIndex As Integer
        ) As IApplicationParameter

        Function CreateNew() As IApplicationParameter
        Function AddNew() As IApplicationParameter
        Function Add(
            ByVal Item As IApplicationParameter
        ) As Integer

        Sub Remove(
            ByVal Item As IApplicationParameter
        )

        ''' <summary>
        ''' Both keys are Strings; a subsystem held as an ICode must be turned into its code string
        ''' before this call.
        ''' </summary>
        Sub Fill(
            ByVal Subsystem As String,
            ByVal ParameterName As String
        )

    End Interface

    ''' <summary>
    ''' One named parameter. ParameterValue is a String whatever the value means, so callers parse
    ''' numbers, flags or dates themselves. The audit fields are read-only, and ConcurrencyId is a
    ''' Long.
    ''' </summary>
    Public Interface IApplicationParameter
        Inherits IBusinessObject

#Region " Public Interface "

#Region " Properties "


        ''' <summary>
        ''' Gets/Sets the Name of the parameter.
        ''' </summary>
        Property ParameterName() As String

        ''' <summary>
        ''' Gets/Sets the Value of the parameter.
        ''' </summary>
        Property ParameterValue() As String

        ''' <summary>
        ''' Gets/Sets the Description of the Application 
        ''' parameter.
        ''' </summary>
        Property Description() As String

        ''' <summary>
        ''' Gets/Sets the Comments of the application parameter.
        ''' </summary>
        Property Comments() As String

        ''' <summary>
        ''' Gets/Sets the Subsystem.
        ''' </summary>
        Property Subsystem() As ICode

        ''' <summary>
        ''' Gets/Sets the Code string of the Subsystem.
        ''' </summary>
        Property SubsystemString() As String

        ''' <summary>
        ''' Gets the Id of the user who added this record.
        ''' </summary>
        ReadOnly Property AddedBy() As String

        ''' <summary>
        ''' Get the date and time at which this current version of this record
        ''' was added.
        ''' </summary>
        ReadOnly Property AddedOn() As DateTime

        ''' <summary>
        ''' Get the Id of the user logged on when this current version of this 
        ''' record was saved.
        ''' </summary>
        ReadOnly Property ChangedBy() As String

        ''' <summary>
        ''' Get the date and time at which this current version of this record
        ''' was saved.
        ''' </summary>
        ReadOnly Property ChangedOn() As DateTime

        ''' <summary>
        ''' Get the concurrency Id of this record.
        ''' </summary>
        ReadOnly Property ConcurrencyId() As Long


#End Region

#End Region

    End Interface
End Namespace
