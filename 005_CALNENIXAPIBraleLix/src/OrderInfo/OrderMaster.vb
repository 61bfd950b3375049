Imports CALNENIX.API.Core
Imports CALNENIX.Enumerations
Imports System.Runtime.Serialization
Imports CALNENIX.Enumerations.OrderInfoEnumerations
Imports CALNENIX.API.BraleLix.CustomerInfo
Imports CALNENIX.Classes.StringParser

Namespace OrderInfo
  ''' <summary>
  ''' Implementation for IOrderMaster
  ''' </summary>
  ''' <seealso cref="OrderMaster"/>
  ''' <seealso cref="IOrderMaster"/>
  <Serializable()> _
  Public Class OrderMaster : Inherits User.OrderInfo.OrderMaster : Implements IOrderMaster

#Region "Constructors"
    ''' <summary>
    ''' Realizes a new instance of this business object class.
    ''' </summary>
    Public Sub New()
      ' All constructors only forward to the base class; this type adds no members of its own.
      MyBase.New()
    End Sub
    Public Sub New(ByVal Container As IBusinessObjectCollection)
      MyBase.New(Container)
    End Sub
    Public Sub New(ByVal Container As IBusinessObjectCollection, ByVal Row As DataRow)
      MyBase.New(Container, Row)
    End Sub
    Public Sub New(ByVal Schema As ISchema)
      MyBase.New(Schema)
    End Sub
#End Region

#Region "Serialization Constructor"
    ''' <summary>
    ''' Implements the serialization constructor to load a serialized business object.
    ''' </summary>
    ''' <param name="info">SerializationInfo</param>
    ''' <param name="context">StreamingContext</param>
    Public Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
      ' Deserialization looks for a constructor with exactly this signature, so it must not be
      ' removed or changed.
      MyBase.New(info, context)
    End Sub
#End Region

  End Class
End Namespace
