Imports CALNENIX.API.Core

Namespace Generated

    ''' <summary>
    ''' The classes that take the place of the generated and user business object classes: of a class and the
    ''' classes inheriting it in the loaded CALNENIX.API assemblies, the most derived one, so a collection of the
    ''' framework makes the objects of the customisation that inherits its object class.
    ''' </summary>
    Friend NotInheritable Class CustomisedTypes

        Private Sub New()
        End Sub

        ''' <summary>
        ''' An object of the class in the place of BaseType: a new one of Container when Row is Nothing, else the
        ''' one of Row.
        ''' </summary>
        Public Shared Function CreateItem(ByVal BaseType As Type, ByVal Container As IBusinessObjectCollection, ByVal Row As DataRow) As BusinessObject
            Dim Arguments As Object() = If(Row Is Nothing, New Object() {Container}, New Object() {Container, Row})
            Return DirectCast(Activator.CreateInstance(CollectionRegistry.MostDerived(BaseType), Arguments), BusinessObject)
        End Function

    End Class

    ''' <summary>
    ''' A code held in one string property of a business object: reading and setting Code go to that property.
    ''' </summary>
    <Serializable()>
    Friend Class PropertyCode
        Implements ICode

        Private ReadOnly _Read As Func(Of String)
        Private ReadOnly _Write As Action(Of String)

        Public Sub New(ByVal Read As Func(Of String), ByVal Write As Action(Of String))
            _Read = Read
            _Write = Write
        End Sub

        Public Property Code As String Implements ICode.Code
            Get
                Return _Read()
            End Get
            Set(ByVal value As String)
                _Write(value)
            End Set
        End Property

        Public ReadOnly Property Description As String Implements ICode.Description
            Get
                Return _Read()
            End Get
        End Property

    End Class

    ''' <summary>
    ''' A date property. A filter value given as text (a date written in the current culture) is handed to the
    ''' database as a date.
    ''' </summary>
    <Serializable()>
    Public Class DateValuePropertyInfo
        Inherits PropertyInfoBase

        Public Sub New()
            Type = GetType(Date)
        End Sub

        Public Overrides Function ToColumnValue(ByVal PropertyValue As Object) As Object
            If TypeOf PropertyValue Is String Then Return CDate(PropertyValue)
            Return MyBase.ToColumnValue(PropertyValue)
        End Function

    End Class

End Namespace
