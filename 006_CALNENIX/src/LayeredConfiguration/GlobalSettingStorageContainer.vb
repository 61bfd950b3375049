Namespace LayeredConfiguration

  ''' <summary>
  ''' Process-wide list of the setting storages, in the order they are consulted.
  ''' </summary>
  Public Class GlobalSettingStorageContainer
    Private Sub New()
    End Sub

    Public Shared ReadOnly LinkedSettingStorage As New LinkedList(Of ISettingStorage)()
  End Class

End Namespace
