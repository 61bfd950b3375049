' A serializable exception that carries only a message; the info/context constructor lets the
' runtime rebuild it from serialized data.
Imports System.Runtime.Serialization
Namespace BusinessObjects
    <Serializable()> _
    Public Class GeneralException
        Inherits Exception

        Public Sub New(ByVal Message As String)
            MyBase.New(Message)
        End Sub

        Public Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)

            MyBase.New(info, context)
        End Sub
        ''' <summary>
        ''' Adds no fields of its own, so only the base Exception state is serialized.
        ''' </summary>
        Public Overrides Sub GetObjectData(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.GetObjectData(info, context)
        End Sub
    End Class
End Namespace
