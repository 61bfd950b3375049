Imports System.Reflection
Imports CALNENIX.API.Core

Namespace Generated

    ''' <summary>
    ''' The classes that take the place of the generated and user business object classes: of a class and the
    ''' classes inheriting it in the loaded CALNENIX.API assemblies, the most derived one, so a collection of the
    ''' framework makes the objects of the customisation that inherits its object class.
    ''' </summary>
    Friend NotInheritable Class CustomisedTypes

        Private Shared ReadOnly _Found As New Dictionary(Of Type, Type)

        Private Sub New()
        End Sub

        Shared Sub New()
            AddHandler AppDomain.CurrentDomain.AssemblyLoad, Sub(sender, e)
                                                                  SyncLock _Found
                                                                      _Found.Clear()
                                                                  End SyncLock
                                                              End Sub
        End Sub

        Public Shared Function MostDerived(ByVal BaseType As Type) As Type
            SyncLock _Found
                Dim Found As Type = Nothing
                If _Found.TryGetValue(BaseType, Found) Then Return Found
                Dim Candidates As New List(Of Type) From {BaseType}
                For Each Loaded As [Assembly] In AppDomain.CurrentDomain.GetAssemblies()
                    If Not Loaded.GetName().Name.StartsWith("CALNENIX.API", StringComparison.OrdinalIgnoreCase) Then Continue For
                    Dim Types As Type()
                    Try
                        Types = Loaded.GetTypes()
                    Catch ex As ReflectionTypeLoadException
                        Types = ex.Types.Where(Function(t) t IsNot Nothing).ToArray()
                    End Try
                    Candidates.AddRange(Types.Where(Function(t) t.IsClass AndAlso Not t.IsAbstract AndAlso t.IsSubclassOf(BaseType)))
                Next
                Dim Leaves As List(Of Type) = Candidates.FindAll(Function(t) Not Candidates.Any(Function(o) o.IsSubclassOf(t)))
                If Leaves.Count > 1 Then
                    Throw New ArgumentException(String.Format("{0} is customised more than once: {1}.", BaseType.FullName, String.Join(", ", Leaves.Select(Function(t) t.FullName).ToArray())))
                End If
                _Found(BaseType) = Leaves(0)
                Return Leaves(0)
            End SyncLock
        End Function

        ''' <summary>
        ''' An object of the class in the place of BaseType: a new one of Container when Row is Nothing, else the
        ''' one of Row.
        ''' </summary>
        Public Shared Function CreateItem(ByVal BaseType As Type, ByVal Container As IBusinessObjectCollection, ByVal Row As DataRow) As BusinessObject
            Dim Arguments As Object() = If(Row Is Nothing, New Object() {Container}, New Object() {Container, Row})
            Return DirectCast(Activator.CreateInstance(MostDerived(BaseType), Arguments), BusinessObject)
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
