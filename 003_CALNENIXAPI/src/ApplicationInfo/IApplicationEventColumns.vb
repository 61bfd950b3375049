' Declares a typed list of event columns, filled by subsystem, event code and column key. Each
' column record names a table and a column and carries a TestData string.
Imports CALNENIX.API.Core

Namespace ApplicationInfo
    Public Interface IApplicationEventColumns
        Inherits IBusinessObjectCollection

        Default Shadows ReadOnly Property Item(ByVal nIndex As Int32) As IApplicationEventColumn
        Overloads Function CreateNew() As IApplicationEventColumn
        Shadows Function AddNew() As IApplicationEventColumn
        Function Add(ByVal Item As IApplicationEventColumn) As Integer

        Overloads Sub Remove(ByVal Item As IApplicationEventColumn)
        Overloads Sub Fill(ByVal Subsystem As String, ByVal EventCode As String, ByVal ColumnKey As String)
    End Interface

    Public Interface IApplicationEventColumn
        Inherits IBusinessObject

        Property EventCode As Core.ICode
        Property EventCodeString As String
        Property ColumnKey As String
        Property TableName As String
        Property ColumnName As String
        Property TestData As String

        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As DateTime

        ''' <summary>
        ''' Subsystem is an ICode with a String twin here, while Fill takes it as a plain String.
        ''' </summary>
        Property Subsystem As Core.ICode
        Property SubsystemString As String

    End Interface

End Namespace
